' Handles the main form's input side. Text boxes, option buttons and the hoist-class list copy
' their values into the form's m-prefixed fields, and each change calls RecalculateAll. DataCheck
' validates those fields and reports through DisplayError. The Display helpers share a "CLEAR"
' sentinel that hides their label or list. SaveData writes the section properties and inputs one
' value per line after a header line, and RestoreData reads them back in the same order, rebuilds
' the section, fills the controls and recalculates. Option Strict Off lets each read line convert
' implicitly to its field's type.
Option Strict Off
Option Explicit On
Imports System.io
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Every check runs, and each failure overwrites the same label, so only the last failing
	''' message stays visible. HaveError is only ever set to True here, so the caller must pass it
	''' in as False.
	''' </summary>
	Private Sub DataCheck(ByRef HaveError As Boolean)
		DisplayError(lblError, "CLEAR")
		' The wheel-centre check applies only once span 1 is positive; an unset span 1 is reported
		' further down instead.
		If mSpan1 > 0 And mWheelCentres >= mSpan1 Then
			DisplayError(lblError, "Trolley wheels c/c > span 1")
			HaveError = True
		End If
		If mEndDistanceXe <= 0 Then
			DisplayError(lblError, "End stop distance Xe <=0")
			HaveError = True
		End If
		If mIsSimple = False And mIsCantilever = False Then
			DisplayError(lblError, "Span type not set")
			HaveError = True
		End If
		' A simple span skips this test, but the span 2 K_LTB test below applies whatever the span
		' type.
		If mSpan2 <= 0 And mIsCantilever = True Then
			DisplayError(lblError, "Cantilever span (2) is Zero")
			HaveError = True
		End If
		If mSpan1 <= 0 Then
			DisplayError(lblError, "Span 1 not set")
			HaveError = True
		End If
		If mSpan1_K_LTB <= 0 Then
			DisplayError(lblError, "Span 1 K_LTB <= zero")
			HaveError = True
		End If
		If mSpan2_K_LTB <= 0 Then
			DisplayError(lblError, "Span 2 K_LTB <= zero")
			HaveError = True
		End If


		' Fy values from 100 to 1000 inclusive pass; for example 355 passes, while 99.9 and 1000.1
		' each raise an error.
		If mFy < 100 Then DisplayError(lblError, "Fy < 100 MPa") : HaveError = True
		If mFy > 1000 Then DisplayError(lblError, "Fy > 1000 MPa") : HaveError = True

		If _section.Shape <> "I" Then
			DisplayError(lblError, "Invalid section shape  ( " & _section.Shape & " )")
			HaveError = True
		End If
	End Sub
	''' <summary>
	''' Index 0 selects a simple span and index 1 a cantilever. Any other value leaves both flags as
	''' they were, but still shows the span 1 controls and recalculates. The span 2 inputs are shown
	''' only for a cantilever.
	''' </summary>
	Private Sub SetSpan(ByRef Index As Short)
		lblSpan1.Visible = True
		txtSpan1.Visible = True
		Select Case Index
			Case 0 '"SIMPLE SUPPORTED"
				mIsSimple = True
				mIsCantilever = False
				picSpanSS.Visible = True
				picSpanCant.Visible = False
				lblSpan2.Visible = False
				txtSpan2.Visible = False
				lblspan2_K_LTB.Visible = False
				txtSpan2_K_LTB.Visible = False
			Case 1 '"CANTILEVER"
				mIsSimple = False
				mIsCantilever = True
				picSpanSS.Visible = False
				picSpanCant.Visible = True
				lblSpan2.Visible = True
				txtSpan2.Visible = True
				lblspan2_K_LTB.Visible = True
				txtSpan2_K_LTB.Visible = True

		End Select
		RecalculateAll()

	End Sub
	''' <summary>
	''' The "CLEAR" test ignores case, so a message that is exactly "clear" in any casing hides the
	''' label instead of showing it. Errors use a red background with bold white text.
	''' </summary>
	Private Sub DisplayError(ByRef lbl As Label, ByRef txt As String)
		'These statements display the warning of non-load carrying requirements
		With lbl
			If UCase(txt) = "CLEAR" Then
				.BackColor = System.Drawing.SystemColors.Control
				.Visible = False
			Else
				.BorderStyle = System.Windows.Forms.BorderStyle.None
				.BackColor = System.Drawing.Color.Red
				.ForeColor = System.Drawing.Color.White
				' Builds a bold font from the label's current font on each call.
				.Font = New System.Drawing.Font(lbl.Font, System.Drawing.FontStyle.Bold)
				.Visible = True
				.Text = txt
			End If
		End With
	End Sub
	''' <summary>
	''' Same "CLEAR" rule as DisplayError, but draws a sunken border, black regular text and a
	''' different background.
	''' </summary>
	Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
		'Displays the "Warning" message

		With lbl
			If UCase(txt) = "CLEAR" Then
				.BackColor = System.Drawing.SystemColors.Control
				.Visible = False
			Else
				.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
				.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
				.ForeColor = System.Drawing.Color.Black
				.Font = New System.Drawing.Font(lbl.Font, System.Drawing.FontStyle.Regular)
				.Visible = True
				.Text = txt
			End If
		End With
	End Sub
	''' <summary>
	''' Each call appends one CRLF-terminated line; cmdViewCalcDetails_Click shows the whole
	''' accumulated text.
	''' </summary>
	Private Sub AddCalcDetails(ByRef s As String)
		mCalcDetails = mCalcDetails & s & vbCrLf
	End Sub
	''' <summary>
	''' Messages accumulate as list items until a "CLEAR" call hides the list and empties it.
	''' </summary>
	Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
		'These statements display the error of non-load carrying requirements
		With lst
			If UCase(txt) = "CLEAR" Then
				.BackColor = System.Drawing.SystemColors.Control
				.Visible = False
				.Items.Clear()
			Else
				.BackColor = System.Drawing.Color.White
				.ForeColor = System.Drawing.Color.Black
				.Visible = True
				.Items.Add(txt)
			End If
		End With
	End Sub
	''' <summary>
	''' One value per line, and the sequence is the file format: RestoreData reads the same lines in
	''' the same order, so a field added, removed or moved here must change there too.
	''' mTrolleyWeight and mSWL are written as stored, already multiplied by 1000 from the text
	''' boxes.
	''' </summary>
	Private Sub SaveData(ByVal fname As String)
		' ***************************************************************************************
		' Save data to file
		' ***************************************************************************************
		Dim nFile As Short
		nFile = FreeFile()
		FileOpen(nFile, fname, OpenMode.Output)
		' RestoreData rejects any file whose first line lacks this marker.
		PrintLine(nFile, "BSEN_1993_6")
		With _section
			PrintLine(nFile, .UserDescription)
			' ID reads back the description, so the section type goes in its place.
			PrintLine(nFile, .Descriptor)
			PrintLine(nFile, .Shape)
			PrintLine(nFile, .Depth)
			PrintLine(nFile, .Bflange1)
			PrintLine(nFile, .Bflange2)
			PrintLine(nFile, .Tflange1)
			PrintLine(nFile, .Tflange2)
			PrintLine(nFile, .tweb)
			PrintLine(nFile, .Area)
			PrintLine(nFile, .Ixx)
			PrintLine(nFile, .Iyy)
			PrintLine(nFile, .Zmajor)
			PrintLine(nFile, .Zminor)
			PrintLine(nFile, .Smajor)
			PrintLine(nFile, .Sminor)
			PrintLine(nFile, .Jtorsion)
			PrintLine(nFile, .Iwarping)
			PrintLine(nFile, .WebStiffenerCentres)
			PrintLine(nFile, .AISCtorsion_Eo)
		End With
		PrintLine(nFile, mTrolleyWeight)
		PrintLine(nFile, mSWL)
		PrintLine(nFile, mHoistVelocity)
		PrintLine(nFile, mHoistClass)
		' The Boolean flags are written as text and read back through implicit conversion under
		' Option Strict Off.
		PrintLine(nFile, mIsSimple)
		PrintLine(nFile, mIsCantilever)
		PrintLine(nFile, mSpan1)
		PrintLine(nFile, mSpan2)
		PrintLine(nFile, mSpan1_K_LTB)
		PrintLine(nFile, mSpan2_K_LTB)
		PrintLine(nFile, mFy)
		PrintLine(nFile, mWheelCentres)
		PrintLine(nFile, mEndDistanceXe)
		PrintLine(nFile, mHaveEndSupport)
		PrintLine(nFile, mWheelDistance)
		PrintLine(nFile, mIsFlangeParallel)
		PrintLine(nFile, mIsRolled)

		FileClose(nFile)
		' After a successful write the title bar shows only the file name, without its folder.
		Me.Text = mTitle & "   File: " & Path.GetFileName(fname)
	End Sub
	''' <summary>
	''' Reads into a fresh cSectionProperties, so _section changes only after every line has been
	''' read. If a line is missing or fails to convert, the file is closed and the exception is
	''' rethrown. Any m fields assigned before that line keep their new values.
	''' </summary>
	Private Sub RestoreData(ByVal fname As String)
		Dim s As String
		Dim Message As String
		Dim S1 As New cSectionProperties

		Dim nFile As Short
		nFile = FreeFile()
		FileOpen(nFile, fname, OpenMode.Input)

		Try
		s = LineInput(nFile)
		' The marker may appear anywhere in the first line, and InStr returns 0 when it is absent.
		If InStr(s, "BSEN_1993_6") <= 0 Then
			Message = "This file is not compatible with BS EN 1993-6." & vbCrLf
			MsgBox(Message, MsgBoxStyle.Critical, "WRONG FORMAT")
			FileClose(nFile)
			Exit Sub
		End If

		With S1
			' ID and UserDescription share one field, so the description is set after the ID.
			Dim UserDescription As String = LineInput(nFile).Trim
			.ID = LineInput(nFile).Trim
			.UserDescription = UserDescription
			.Shape = LineInput(nFile).Trim
			.Depth = LineInput(nFile).Trim
			.Bflange1 = LineInput(nFile).Trim
			.Bflange2 = LineInput(nFile).Trim
			.Tflange1 = LineInput(nFile).Trim
			.Tflange2 = LineInput(nFile).Trim
			.tweb = LineInput(nFile).Trim
			' Runs once all seven dimensions are read and before the stored Area and the later
			' properties are assigned.
			S1.SetDimensionsByShape(S1.Shape, S1.Depth, S1.Bflange1, S1.Tflange1, S1.Bflange2, S1.Tflange2, S1.tweb)
			.Area = LineInput(nFile).Trim
			.Ixx = LineInput(nFile).Trim
			.Iyy = LineInput(nFile).Trim
			.Zmajor = LineInput(nFile).Trim
			.Zminor = LineInput(nFile).Trim
			.Smajor = LineInput(nFile).Trim
			.Sminor = LineInput(nFile).Trim
			.Jtorsion = LineInput(nFile).Trim
			.Iwarping = LineInput(nFile).Trim
			.WebStiffenerCentres = LineInput(nFile).Trim
			.AISCtorsion_Eo = LineInput(nFile).Trim
		End With

		mTrolleyWeight = LineInput(nFile).Trim
		mSWL = LineInput(nFile).Trim
		mHoistVelocity = LineInput(nFile).Trim
		' A stored class of 3 gives mHoistClass 3, which selects list index 2 further down.
		mHoistClass = CDbl(LineInput(nFile).Trim)
		mIsSimple = LineInput(nFile).Trim
		mIsCantilever = LineInput(nFile).Trim
		mSpan1 = LineInput(nFile).Trim
		mSpan2 = LineInput(nFile).Trim
		mSpan1_K_LTB = LineInput(nFile).Trim
		mSpan2_K_LTB = LineInput(nFile).Trim
		mFy = LineInput(nFile).Trim
		mWheelCentres = LineInput(nFile).Trim
		mEndDistanceXe = LineInput(nFile).Trim
		mHaveEndSupport = LineInput(nFile).Trim
		mWheelDistance = LineInput(nFile).Trim
		mIsFlangeParallel = LineInput(nFile).Trim
		mIsRolled = LineInput(nFile).Trim
		Catch
			FileClose(nFile)
			Throw
		End Try

		FileClose(nFile)
		' The path joins the recent-file list only after a complete read.
		m_MruList.Add(fname)

		' Set additional Section Properties
		S1.rxx = System.Math.Sqrt(S1.Ixx / S1.Area)
		S1.ryy = System.Math.Sqrt(S1.Iyy / S1.Area)
		S1.Units = "mm"
		_section = S1.CopySection()
		lblSection.Text = _section.UserDescription & "   b = " & _section.Bflange & "   tf = " & _section.Tflange & "   tw = " & _section.tweb

		' Dividing by 1000 reverses the scaling in the TextChanged handlers; for example a stored
		' 2500 shows as 2.5. InvariantCulture writes a period decimal point, which is the only
		' separator Val reads back.
		txtTrolleyWeight.Text = Convert.ToString(mTrolleyWeight / 1000, System.Globalization.CultureInfo.InvariantCulture)
		txtSWL.Text = Convert.ToString(mSWL / 1000, System.Globalization.CultureInfo.InvariantCulture)
		txtHoistVelocity.Text = Convert.ToString(mHoistVelocity, System.Globalization.CultureInfo.InvariantCulture)
		' Hoist class 1 maps to index 0. A class outside the list's range throws here, after the
		' file has already been closed.
		cboHoistClass.SelectedIndex = mHoistClass - 1
		' Checking a span option runs SetSpan through its CheckedChanged handler, which updates
		' the span flags and control visibility.
		If mIsSimple = True Then optSpanSimple.Checked = True Else optSpanCantilever.Checked = True
		txtSpan1.Text = Convert.ToString(mSpan1, System.Globalization.CultureInfo.InvariantCulture)
		txtSpan2.Text = Convert.ToString(mSpan2, System.Globalization.CultureInfo.InvariantCulture)
		txtSpan1_K_LTB.Text = Convert.ToString(mSpan1_K_LTB, System.Globalization.CultureInfo.InvariantCulture)
		txtSpan2_K_LTB.Text = Convert.ToString(mSpan2_K_LTB, System.Globalization.CultureInfo.InvariantCulture)
		txtFy.Text = Convert.ToString(mFy, System.Globalization.CultureInfo.InvariantCulture)
		txtWheelCentres.Text = Convert.ToString(mWheelCentres, System.Globalization.CultureInfo.InvariantCulture)
		txtEndStopDistance.Text = Convert.ToString(mEndDistanceXe, System.Globalization.CultureInfo.InvariantCulture)
		chkEndStop.Checked = (mHaveEndSupport = True)
		txtWheelDistance.Text = Convert.ToString(mWheelDistance, System.Globalization.CultureInfo.InvariantCulture)
		If mIsFlangeParallel = True Then optFlangeParallel.Checked = True Else optFlangeTaper.Checked = True
		If mIsRolled = True Then optRolled.Checked = True Else optWelded.Checked = True

		Me.Text = mTitle & "   File: " & Path.GetFileName(fname)
		' TextChanged and CheckedChanged do not fire when a control's value is unchanged, so this
		' closing call guarantees one recalculation with the loaded values.
		RecalculateAll()

	End Sub
	''' <summary>
	''' Opening a recent file goes through the same path as any other load, so read exceptions
	''' propagate to whatever raised this event.
	''' </summary>
	Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
		RestoreData(file_name)
	End Sub
	Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
		'These statements display the error of non-load carrying requirements
		With lst
			If UCase(txt) = "CLEAR" Then
				.BackColor = System.Drawing.SystemColors.Control
				.Visible = False
				.Items.Clear()
			Else
				.BackColor = System.Drawing.Color.White
				.ForeColor = System.Drawing.Color.Black
				.Visible = True
				.Items.Add(txt)
			End If
		End With
	End Sub
	Private Sub cmdViewCalcDetails_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdViewCalcDetails.Click
		' Each click overwrites the shown text with the calculation details as they stand now.
		With frmCodeData
			.Show()
			.Width = 700
			.Text = "Calculation details"
			.txtData.Text = mCalcDetails
			.BringToFront()
		End With
	End Sub
	Private Sub cboHoistClass_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboHoistClass.SelectedIndexChanged
		If IsInitialising = True Then Exit Sub
		' Index 0 maps to class 1; for example index 2 gives class 3, matching the index - 1
		' mapping in RestoreData.
		mHoistClass = cboHoistClass.SelectedIndex + 1
		RecalculateAll()
	End Sub
	Private Sub lstSections_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSections.SelectedIndexChanged
		Dim s As String = ""
		' Each selection builds a new section from the list index rather than editing the current
		' one; s only receives output that is not used here.
		_section = New cSectionProperties()
		CalculateSectionProps(_section, lstSections.SelectedIndex, s)

		lblSection.Text = _section.UserDescription & "   b = " & _section.Bflange & "   tf = " & _section.Tflange & "   tw = " & _section.tweb

		RecalculateAll()
	End Sub
	Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
		' Closes the main form first, then frmDefinitions.
		Me.Close()
		frmDefinitions.Close()
	End Sub
	Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
		DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAppAboutMessage, mRegisteredUser)
	End Sub
	Private Sub optFlangeParallel_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFlangeParallel.CheckedChanged
		If IsInitialising = True Then Exit Sub
		' Both buttons of a pair raise CheckedChanged when the choice changes, and only the newly
		' checked one acts, so each switch triggers one recalculation. Checked is late-bound on
		' Object under Option Strict Off.
		If eventSender.Checked Then
			mIsFlangeParallel = True
			RecalculateAll()
		End If
	End Sub
	Private Sub optFlangeTaper_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFlangeTaper.CheckedChanged
		If IsInitialising = True Then Exit Sub
		If eventSender.Checked Then
			mIsFlangeParallel = False
			RecalculateAll()
		End If
	End Sub
	Private Sub optRolled_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRolled.CheckedChanged
		If IsInitialising = True Then Exit Sub
		If eventSender.Checked Then
			If optRolled.Checked = True Then mIsRolled = True
			RecalculateAll()
		End If
	End Sub
	''' <summary>
	''' Unlike its partner optRolled, this handler has no IsInitialising guard.
	''' </summary>
	Private Sub optWelded_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optWelded.CheckedChanged
		If eventSender.Checked Then
			mIsRolled = False
			RecalculateAll()
		End If
	End Sub
	Private Sub optSpanCantilever_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSpanCantilever.CheckedChanged
		' Changes to the span type go through SetSpan, which sets the flags, shows or hides the
		' span 2 inputs and recalculates.
		If eventSender.Checked Then SetSpan(1)

	End Sub
	Private Sub optSpanSimple_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSpanSimple.CheckedChanged
		If eventSender.Checked Then SetSpan(0)
	End Sub
	Private Sub txtSpan1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan1.KeyPress
		KeyPress_TAB(e)

	End Sub
	Private Sub txtSpan1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan1.TextChanged
		If IsInitialising = True Then Exit Sub
		' Val reads the leading numeric part with a period decimal point: "12.5m" gives 12.5,
		' while empty or non-numeric text gives 0, which DataCheck then reports.
		mSpan1 = Val(txtSpan1.Text)
		RecalculateAll()
	End Sub
	Private Sub txtSpan1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan1.Enter
		Got_focus_txt(txtSpan1)
	End Sub
	Private Sub txtSpan1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan1.Leave
		Lost_focus_txt(txtSpan1)
	End Sub
	Private Sub txtSpan2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan2.KeyPress
		KeyPress_TAB(e)
	End Sub
	Private Sub txtSpan2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan2.TextChanged
		' No IsInitialising guard, so this also fires while RestoreData fills the controls.
		mSpan2 = Val(txtSpan2.Text)
		RecalculateAll()
	End Sub
	Private Sub txtSpan2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan2.Enter
		Got_focus_txt(txtSpan2)
	End Sub
	Private Sub txtSpan2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan2.Leave
		Lost_focus_txt(txtSpan2)
	End Sub
	Private Sub txtSpan1_K_LTB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan1_K_LTB.KeyPress
		KeyPress_TAB(e)
	End Sub
	Private Sub txtSpan1_K_LTB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan1_K_LTB.TextChanged
		If IsInitialising = True Then Exit Sub
		mSpan1_K_LTB = Val(txtSpan1_K_LTB.Text)
		RecalculateAll()
	End Sub
	Private Sub txtSpan1_K_LTB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan1_K_LTB.Enter
		Got_focus_txt(txtSpan1_K_LTB)
	End Sub
	Private Sub txtSpan1_K_LTB_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan1_K_LTB.Leave
		Lost_focus_txt(txtSpan1_K_LTB)
	End Sub
	Private Sub txtSpan2_K_LTB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan2_K_LTB.KeyPress
		KeyPress_TAB(e)
	End Sub
	Private Sub txtSpan2_K_LTB_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan2_K_LTB.TextChanged
		If IsInitialising = True Then Exit Sub
		mSpan2_K_LTB = Val(txtSpan2_K_LTB.Text)
		RecalculateAll()
	End Sub
	Private Sub txtSpan2_K_LTB_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan2_K_LTB.Enter
		Got_focus_txt(txtSpan2_K_LTB)
	End Sub
	Private Sub txtSpan2_K_LTB_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan2_K_LTB.Leave
		Lost_focus_txt(txtSpan2_K_LTB)
	End Sub
	Private Sub txtEndStopDistance_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtEndStopDistance.KeyPress

		KeyPress_TAB(e)
	End Sub
	Private Sub txtEndStopDistance_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEndStopDistance.TextChanged
		' A value of zero or less is flagged by DataCheck as an invalid end stop distance.
		mEndDistanceXe = Val(txtEndStopDistance.Text)
		RecalculateAll()
	End Sub
	Private Sub txtEndStopDistance_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEndStopDistance.Enter
		Got_focus_txt(txtEndStopDistance)
	End Sub
	Private Sub txtEndStopDistance_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEndStopDistance.Leave
		Lost_focus_txt(txtEndStopDistance)
	End Sub
	Private Sub txtFy_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFy.KeyPress
		KeyPress_TAB(e)
	End Sub
	Private Sub txtFy_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.TextChanged
		' Values outside 100 to 1000 are accepted here and flagged by DataCheck.
		mFy = Val(txtFy.Text)
		RecalculateAll()
	End Sub
	Private Sub txtFy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Enter
		Got_focus_txt(txtFy)
	End Sub
	Private Sub txtFy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFy.Leave
		Lost_focus_txt(txtFy)
	End Sub
	Private Sub txtHoistVelocity_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHoistVelocity.KeyPress
		KeyPress_TAB(e)
	End Sub
	Private Sub txtHoistVelocity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHoistVelocity.TextChanged
		mHoistVelocity = Val(txtHoistVelocity.Text)
		RecalculateAll()
	End Sub
	Private Sub txtHoistVelocity_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHoistVelocity.Enter
		Got_focus_txt(txtHoistVelocity)
	End Sub
	Private Sub txtHoistVelocity_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHoistVelocity.Leave
		Lost_focus_txt(txtHoistVelocity)
	End Sub
	Private Sub txtSWL_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSWL.KeyPress
		KeyPress_TAB(e)
	End Sub
	Private Sub txtSWL_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSWL.TextChanged
		' Stored as the typed value times 1000; for example "2.5" gives 2500. SaveData writes that
		' scaled number, and RestoreData divides by 1000 for display.
		mSWL = Val(txtSWL.Text) * 1000
		RecalculateAll()
	End Sub
	Private Sub txtSWL_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSWL.Enter
		Got_focus_txt(txtSWL)
	End Sub
	Private Sub txtSWL_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSWL.Leave
		Lost_focus_txt(txtSWL)
	End Sub
	Private Sub txtTrolleyWeight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTrolleyWeight.KeyPress
		KeyPress_TAB(e)
	End Sub
	Private Sub txtTrolleyWeight_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTrolleyWeight.TextChanged
		' Uses the same times-1000 scaling as txtSWL, and RestoreData divides it back for display.
		mTrolleyWeight = Val(txtTrolleyWeight.Text) * 1000
		RecalculateAll()
	End Sub
End Class
