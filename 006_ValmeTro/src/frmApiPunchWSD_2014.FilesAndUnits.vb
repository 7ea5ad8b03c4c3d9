' Form code for a tubular joint punching check. It records the thickened-can step of the
' calculation to the calculation details, adjusting the axial resistances by a can factor. It
' saves and loads the form's inputs as a plain line-per-value text file, with the MRU list and the
' File menu driving both. It also sets the unit labels and scale factors, and wires the input
' boxes, print and help menus to shared helpers. Loading a file refills the boxes, which raises
' their change handlers, and then ends with one full recalculation.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Friend Class frmApiPunchWSD_2014
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Scales the basic axial resistances for a chord can, but only for T/Y and X joints. K joints
	''' and any other type take the final branch. mPa_C and mPa_T are multiplied in place, so on
	''' entry they must hold the basic values; a second call without recomputing them would apply
	''' the factor twice. Every path sets mCanFactor, so it never keeps a value from an earlier run.
	''' </summary>
	Private Sub c4_3_5_XY_cans()

        AddCalcDetails("Joint type = " & mJointType)
        AddCalcDetails("Chord can = " & mHaveChordCan & vbCrLf)

        If (mJointType = "T/Y" Or mJointType = "X") Then
            AddCalcDetails("7.3.5 Joints with thickened cans")
            AddCalcDetails("Basic axial resistances")
            AddCalcDetails("Pa (C) = " & VB.Format(mPa_C, "0.000"))
            AddCalcDetails("Pa (T) = " & VB.Format(mPa_T, "0.000"))

            ' r grows with the can length Lc relative to chord diameter D. Example: beta 0.8, Lc
            ' 1000, D 500 gives r = 1000 / (2.5 * 500) = 0.8. For beta above 0.9 the (4*beta - 3)
            ' term rises from 0.6 toward 1 at beta = 1, so r = Lc / (1.5 D) at beta 1.
            If (mHaveChordCan) Then
                Dim racan As Double
                If (mBeta <= 0.9) Then
                    racan = mChordCanL / (2.5 * mChordD)
                Else
                    racan = (4 * mBeta - 3) * mChordCanL / (1.5 * mChordD)
                End If

                ' r is capped at 1 and only from above. With r = 1 the can factor reduces to
                ' exactly 1 and the resistances are unchanged.
                If (racan > 1) Then
                    AddCalcDetails(" r > 1. Let r = 1")
                    racan = 1
                End If

                ' Blends full can strength (weight r) with the nominal-to-can thickness ratio
                ' squared (weight 1 - r). Example: r 0.8, Tnom 20, Tcan 25 gives 0.8 + 0.2 * 0.64
                ' = 0.928. A zero Tcan makes this divide by zero.
                mCanFactor = racan + (1 - racan) * ((mChordTnom / mChordTcan) ^ 2)

                AddCalcDetails("r = " & VB.Format(racan, "0.000") & "  Tn/Tc = " & VB.Format(mChordTnom / mChordT, "0.00"))
                AddCalcDetails("Chord length Lc = " & mChordCanL)
                AddCalcDetails("Can factor = " & VB.Format(mCanFactor, "0.000") & vbCrLf)

                mPa_T = mPa_T * mCanFactor
                mPa_C = mPa_C * mCanFactor

                AddCalcDetails("Can axial resistances (= Basic resistance * can factor)")
                AddCalcDetails("Pa (C) = " & VB.Format(mPa_C, "0.000"))
                AddCalcDetails("Pa (T) = " & VB.Format(mPa_T, "0.000") & vbCrLf)
            Else
                AddCalcDetails("No can specified")
                mCanFactor = 1
            End If
        Else
            AddCalcDetails("7.3.5 Joints with thickened cans")
            AddCalcDetails("Joint type is not Y or X. Clause not considered" & vbCrLf)
            mCanFactor = 1
        End If

	End Sub
	
    ''' <summary>
    ''' Writes 18 lines with PrintLine, one value per line: the file name itself, a fixed header
    ''' text, the joint type, then 16 numbers. OpenMode.Output replaces any existing file of that
    ''' name. OpenDataFile reads the lines back purely by position, so adding, removing or
    ''' reordering a line here needs the same change there.
    ''' </summary>
    Private Sub SaveDataFile(ByRef fname As Object)
		Dim iFreeFile As Short
		
		' FreeFile gives an unused file number so this handle cannot clash with another open one.
		iFreeFile = VB.FreeFile()
		
		FileOpen(iFreeFile, fname, OpenMode.Output)
		
		PrintLine(iFreeFile, fname)
		PrintLine(iFreeFile, "API 2014 punch input")
		
		PrintLine(iFreeFile, mJointType)
		PrintLine(iFreeFile, mChordD)
		PrintLine(iFreeFile, mChordTnom)
		PrintLine(iFreeFile, mChordFy)
		PrintLine(iFreeFile, mChordTcan)
		
		PrintLine(iFreeFile, mChordAx)
		PrintLine(iFreeFile, mChordMip)
		PrintLine(iFreeFile, mChordMop)
		
		PrintLine(iFreeFile, mBraceD)
		PrintLine(iFreeFile, mBraceT)
		PrintLine(iFreeFile, mBraceFy)
		
		PrintLine(iFreeFile, mBraceAx)
		PrintLine(iFreeFile, mBraceMip)
		PrintLine(iFreeFile, mBraceMop)
		
		' mTheta is held in radians but stored in degrees. For example, pi/4 rad is written as 45.
		PrintLine(iFreeFile, mTheta * 180 / mPi)
		PrintLine(iFreeFile, mGap)
		
		PrintLine(iFreeFile, mChordCanL)
		
		FileClose(iFreeFile)
		
	End Sub
	
	''' <summary>
	''' Raised when the user picks an entry from the recent-files list. The name is added only after
	''' OpenDataFile returns, so an open that throws does not add it.
	''' </summary>
	Private Sub m_MruList_OpenFile(ByVal file_name As String) Handles m_MruList.OpenFile
		Call OpenDataFile(file_name)
		m_MruList.Add(file_name)
	End Sub
	
    ''' <summary>
    ''' Reads the format written by SaveDataFile strictly by position, so the file must have at
    ''' least 19 lines. The header line is read but never checked against the expected text. Numbers
    ''' go into the text boxes as strings rather than straight into fields, and the single
    ''' Recalculate_All at the end works from the refilled boxes.
    ''' </summary>
    Private Sub OpenDataFile(ByRef fname As String)
		Dim iFreeFile As Short
		Dim sLine As String
        iFreeFile = VB.FreeFile()

        FileOpen(iFreeFile, fname, OpenMode.Input)

        sLine = LineInput(iFreeFile) ' This line contains the fully qualified file name.
        ' Skips the header line, then reads the joint-type line into sLine.
        sLine = LineInput(iFreeFile)
        sLine = LineInput(iFreeFile)

        mJointType = sLine
        ' Sets the joint option button to match the stored type. A type that matches no listed
        ' case checks no button here, while mJointType still takes the raw text.
        Select Case mJointType
            Case "K"
                optJoint_0.Checked = True
            Case "T/Y"
                optJoint_1.Checked = True
            Case "X"
                optJoint_2.Checked = True
            Case "X with"
        End Select
        ' The 16 numeric lines go back into their boxes in the order SaveDataFile writes them.
        txtInput_0.Text = LineInput(iFreeFile)
        ' Each assignment raises that box's TextChanged handler, so txtInput_Change runs once per
        ' box while the file is still open. txtInput_16 is not read from the file and keeps its
        ' current text.
        txtInput_1.Text = LineInput(iFreeFile)
        txtInput_2.Text = LineInput(iFreeFile)
        txtInput_3.Text = LineInput(iFreeFile)
        txtInput_4.Text = LineInput(iFreeFile)
        txtInput_5.Text = LineInput(iFreeFile)
        txtInput_6.Text = LineInput(iFreeFile)
        txtInput_7.Text = LineInput(iFreeFile)
        txtInput_8.Text = LineInput(iFreeFile)
        txtInput_9.Text = LineInput(iFreeFile)
        txtInput_10.Text = LineInput(iFreeFile)
        txtInput_11.Text = LineInput(iFreeFile)
        txtInput_12.Text = LineInput(iFreeFile)
        txtInput_13.Text = LineInput(iFreeFile)
        txtInput_14.Text = LineInput(iFreeFile)
        txtInput_15.Text = LineInput(iFreeFile)
        FileClose(iFreeFile)

        ' Runs once after every box is filled, so the result reflects the whole loaded data set
        ' rather than a partial one.
        Recalculate_All()
	
	End Sub
	
	''' <summary>
	''' Any mUnits value other than "US", including an empty one, selects the metric labels and
	''' factors. In US units all five factors are 1 because inputs are already in inch, ksi, kip and
	''' kip-inch.
	''' </summary>
	Private Sub SetUpScreenForUnits()
		Select Case mUnits
			Case "US"
                lblUnits_1.Text = "Units are inch, ksi"
                lblUnits_2.Text = "Loads are kip, kip-inch. compression is +ve"

                mcvL = 1.0#
                mcvA = 1.0#
                mcvP = 1.0#
                mcvF = 1.0#
                mcvM = 1.0#

			Case Else
				lblUnits_1.Text = "Units are mm, MPa"
                lblUnits_2.Text = "Loads are kN, kNm. compression is +ve"

                mcvL = 1.0#
                mcvA = 1.0#
                ' In metric, mcvP = 1000 and mcvM = 1,000,000 match 1 kN = 1000 N and 1 kNm =
                ' 1,000,000 Nmm. These are consistent with lengths in mm and stresses in MPa
                ' (N/mm²).
                mcvP = 1000.0#
                mcvF = 1.0#
                mcvM = 1000000.0#

		End Select
	End Sub
	
	''' <summary>
	''' All seventeen boxes, txtInput_0 to txtInput_16, pass their KeyPress events to the same
	''' General1.KeyPress_TAB routine. Any new input box needs a matching handler here to behave the
	''' same way.
	''' </summary>
	Private Sub txtInput_0_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub
	
	Private Sub txtInput_1_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_2_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_3_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_4_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_5_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_6_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_7_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_8_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_9_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_10_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_11_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_11.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_12_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_12.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_13_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_13.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_14_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_14.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_15_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_15.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtInput_16_KeyPress(ByVal sender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_16.KeyPress
		General1.KeyPress_TAB(eventArgs)
    End Sub
	
    ''' <summary>
    ''' Every box's TextChanged passes its own index to txtInput_Change, so the number in each
    ''' handler must match the box number. Enter and Leave pass the box itself to the General1 focus
    ''' routines.
    ''' </summary>
    Private Sub txtInput_0_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.TextChanged
		txtInput_Change(0)
    End Sub
	
    Private Sub txtInput_0_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.Enter
        General1.Got_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_0_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_0.Leave
        General1.Lost_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.TextChanged
        txtInput_Change(1)
    End Sub

    Private Sub txtInput_1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.Enter
        General1.Got_focus_txt(txtInput_1)
    End Sub
    Private Sub txtInput_1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_1.Leave
		General1.Lost_focus_txt(txtInput_1)
    End Sub

    Private Sub txtInput_2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.TextChanged
		txtInput_Change(2)
    End Sub
	
    Private Sub txtInput_2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.Enter
        General1.Got_focus_txt(txtInput_2)
    End Sub
	Private Sub txtInput_2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_2.Leave
		General1.Lost_focus_txt(txtInput_2)
    End Sub

    Private Sub txtInput_3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.TextChanged
		txtInput_Change(3)
    End Sub

    Private Sub txtInput_3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.Enter
        General1.Got_focus_txt(txtInput_3)
    End Sub

    Private Sub txtInput_3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_3.Leave
		General1.Lost_focus_txt(txtInput_3)
    End Sub

    Private Sub txtInput_4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.TextChanged
		txtInput_Change(4)
    End Sub

    Private Sub txtInput_4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.Enter
        General1.Got_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_4.Leave
		General1.Lost_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.TextChanged
		txtInput_Change(5)
    End Sub

    Private Sub txtInput_5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.Enter
        General1.Got_focus_txt(txtInput_5)
    End Sub
    Private Sub txtInput_5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_5.Leave
		General1.Lost_focus_txt(txtInput_5)
    End Sub

    Private Sub txtInput_6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.TextChanged
		txtInput_Change(6)
    End Sub

    Private Sub txtInput_6_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.Enter
        General1.Got_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_6.Leave
		General1.Lost_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.TextChanged
		txtInput_Change(7)
    End Sub
	
    Private Sub txtInput_7_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.Enter
        General1.Got_focus_txt(txtInput_7)
    End Sub
    Private Sub txtInput_7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_7.Leave
		General1.Lost_focus_txt(txtInput_7)
    End Sub

    Private Sub txtInput_8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.TextChanged
		txtInput_Change(8)
    End Sub
	
	Private Sub txtInput_8_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.Enter
        General1.Got_focus_txt(txtInput_8)
    End Sub
    Private Sub txtInput_8_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_8.Leave
		General1.Lost_focus_txt(txtInput_8)
    End Sub

    Private Sub txtInput_9_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.TextChanged
		txtInput_Change(9)
    End Sub
	
    Private Sub txtInput_9_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.Enter
        General1.Got_focus_txt(txtInput_9)
    End Sub
    Private Sub txtInput_9_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_9.Leave
		General1.Lost_focus_txt(txtInput_9)
    End Sub

    Private Sub txtInput_10_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.TextChanged
		txtInput_Change(10)
    End Sub
	
	Private Sub txtInput_10_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.Enter
        General1.Got_focus_txt(txtInput_10)
    End Sub
    Private Sub txtInput_10_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_10.Leave
		General1.Lost_focus_txt(txtInput_10)
    End Sub

    Private Sub txtInput_11_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.TextChanged
		txtInput_Change(11)
    End Sub
	
    Private Sub txtInput_11_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.Enter
        General1.Got_focus_txt(txtInput_11)
    End Sub
    Private Sub txtInput_11_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_11.Leave
		General1.Lost_focus_txt(txtInput_11)
    End Sub

    Private Sub txtInput_12_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.TextChanged
		txtInput_Change(12)
    End Sub
	
	Private Sub txtInput_12_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.Enter
        General1.Got_focus_txt(txtInput_12)
    End Sub
    Private Sub txtInput_12_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_12.Leave
		General1.Lost_focus_txt(txtInput_12)
    End Sub

    Private Sub txtInput_13_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_13.TextChanged
		txtInput_Change(13)
    End Sub
	
    Private Sub txtInput_13_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_13.Enter
        General1.Got_focus_txt(txtInput_13)
    End Sub

    Private Sub txtInput_13_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_13.Leave
		General1.Lost_focus_txt(txtInput_13)
    End Sub

    Private Sub txtInput_14_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_14.TextChanged
		txtInput_Change(14)
    End Sub
	
    Private Sub txtInput_14_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_14.Enter
        General1.Got_focus_txt(txtInput_14)
    End Sub
    Private Sub txtInput_14_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_14.Leave
		General1.Lost_focus_txt(txtInput_14)
    End Sub

    Private Sub txtInput_15_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.TextChanged
		txtInput_Change(15)
    End Sub

    Private Sub txtInput_15_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.Enter
        General1.Got_focus_txt(txtInput_15)
    End Sub
    Private Sub txtInput_15_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_15.Leave
		General1.Lost_focus_txt(txtInput_15)
    End Sub

    Private Sub txtInput_16_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_16.TextChanged
		txtInput_Change(16)
    End Sub

    Private Sub txtInput_16_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_16.Enter
        General1.Got_focus_txt(txtInput_16)
    End Sub
    Private Sub txtInput_16_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtInput_16.Leave
		General1.Lost_focus_txt(txtInput_16)
    End Sub
    ''' <summary>
    ''' mIsPrintPreview is form state that PrintOutput depends on, so it must be set before the
    ''' call. Both print menu items share PrintOutput and differ only in this flag.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        mIsPrintPreview = False
        PrintOutput()
    End Sub
	
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        mIsPrintPreview = True
        PrintOutput()
    End Sub
	
    Private Sub mnuPrintMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintMSWord.Click
        PrintOutputWord()
    End Sub
	
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

    End Sub

    Private Sub mnuHelpProg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpProg.Click
        DisplayThisScreenHelp()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' Passes the form as owner along with the application name, version, version date, about
        ' message and registered user. The version details come from frmMain.
        DisplayAboutForm(Me, mAppName, frmMain.AppVersion, frmMain.AppVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub

    ''' <summary>
    ''' Checking the box sets mUserSetA, shows the editable chord-A box in place of its label and
    ''' moves focus there. Unchecking only clears the flag; this handler does not change the box's
    ''' or label's visibility. Both paths then recalculate so the results follow the new setting.
    ''' </summary>
    Private Sub chkUserA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserA.CheckedChanged
        If chkUserA.Checked Then
            mUserSetA = True
            txt_chord_A.Visible = True
            lbl_chord_A.Visible = False
            txt_chord_A.Focus()
        Else
            mUserSetA = False
        End If
        Recalculate_All()
    End Sub
	
	Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click
		' The filter allows any file, so a file not written by SaveDataFile can be chosen. It is
		' still parsed by line position alone. A file picked here is not added to the recent-files
		' list.
		With dlgOpen
			.Title = "Open existing load data file"
			.Filter = "All files (*.*)|*.*"
			If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				OpenDataFile(.FileName)
			End If
		End With
	End Sub
	
	''' <summary>
	''' The MRU entry is added only after SaveDataFile returns, so a save that throws leaves the
	''' list unchanged.
	''' </summary>
	Private Sub mnuFileSave_Click() Handles mnuFileSave.Click
		With dlgSave
			.Title = "Save load data"
			If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				SaveDataFile(.FileName)
				m_MruList.Add(.FileName)
			End If
		End With
	End Sub
End Class
