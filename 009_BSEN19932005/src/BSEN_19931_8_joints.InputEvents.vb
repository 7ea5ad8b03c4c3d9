' Wires the joint form's text boxes, check box, buttons and menu items to helper routines in the
' rest of the partial class. The handlers for the numbered input boxes all follow one pattern:
' Got_focus_txt on entry, Lost_focus_txt on leave, and KeyPress_TAB on every keystroke. On each
' text change, a box passes its fixed index to txtIn_TextChanged, and reinforcement boxes pass
' theirs to txtReinforcement_Changed. Printing and preview are gated by mIsPrintAllowed. The
' overlap-weld box updates mOverlapIsWelded before it calls Recalculate_All. File open and save go
' through the form's dialogs into OpenFile and SaveDataFile.
Option Explicit On

Imports System
Imports System.Math

Partial Public Class BSEN_19931_8_joints
	Inherits System.Windows.Forms.Form

	'Version number shared by all Forms in the project

	'Application name
	'Access via printout command enabled

	Private Sub txtIn_25_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_25.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' The index matches the number in the control's name, so the shared txtIn_TextChanged routine
	''' can tell which input changed from this one integer (25 here). A new box needs its own index
	''' passed the same way, or its edits would be attributed to another input.
	''' </summary>
	Private Sub txtIn_25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_25.TextChanged
		Dim index As Int32
		index = 25
		txtIn_TextChanged(index)
	End Sub

	''' <summary>
	''' Entry and leave are routed to the shared focus helpers and passed the box itself, so every
	''' input gets the same on-focus and off-focus treatment.
	''' </summary>
	Private Sub txtIn_26_Enter() Handles txtIn_26.Enter
		Got_focus_txt(txtIn_26)
	End Sub
	Private Sub txtIn_26_Leave() Handles txtIn_26.Leave
		Lost_focus_txt(txtIn_26)
	End Sub
	''' <summary>
	''' Every keystroke passes its event arguments to KeyPress_TAB, which receives e and can
	''' therefore act on the key before the box accepts it.
	''' </summary>
	Private Sub txtIn_26_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_26.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_26.TextChanged
		Dim index As Int32
		index = 26
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_27_Enter() Handles txtIn_27.Enter
		Got_focus_txt(txtIn_27)
	End Sub
	Private Sub txtIn_27_Leave() Handles txtIn_27.Leave
		Lost_focus_txt(txtIn_27)
	End Sub
	Private Sub txtIn_27_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_27.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_27.TextChanged
		Dim index As Int32
		index = 27
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_28_Enter() Handles txtIn_28.Enter
		Got_focus_txt(txtIn_28)
	End Sub
	Private Sub txtIn_28_Leave() Handles txtIn_28.Leave
		Lost_focus_txt(txtIn_28)
	End Sub
	Private Sub txtIn_28_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_28.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_28_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_28.TextChanged
		Dim index As Int32
		index = 28
		txtIn_TextChanged(index)
	End Sub

	''' <summary>
	''' Indices follow the control names rather than running in sequence, so this box reports 31
	''' straight after the box that reports 28.
	''' </summary>
	Private Sub txtIn_31_Enter() Handles txtIn_31.Enter
		Got_focus_txt(txtIn_31)
	End Sub
	Private Sub txtIn_31_Leave() Handles txtIn_31.Leave
		Lost_focus_txt(txtIn_31)
	End Sub
	Private Sub txtIn_31_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_31.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_31_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_31.TextChanged
		Dim index As Int32
		index = 31
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_32_Enter() Handles txtIn_32.Enter
		Got_focus_txt(txtIn_32)
	End Sub
	Private Sub txtIn_32_Leave() Handles txtIn_32.Leave
		Lost_focus_txt(txtIn_32)
	End Sub
	Private Sub txtIn_32_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_32.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_32_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_32.TextChanged
		Dim index As Int32
		index = 32
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_33_Enter() Handles txtIn_33.Enter
		Got_focus_txt(txtIn_33)
	End Sub
	Private Sub txtIn_33_Leave() Handles txtIn_33.Leave
		Lost_focus_txt(txtIn_33)
	End Sub
	Private Sub txtIn_33_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_33.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_33_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_33.TextChanged
		Dim index As Int32
		index = 33
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_34_Enter() Handles txtIn_34.Enter
		Got_focus_txt(txtIn_34)
	End Sub
	Private Sub txtIn_34_Leave() Handles txtIn_34.Leave
		Lost_focus_txt(txtIn_34)
	End Sub
	Private Sub txtIn_34_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_34.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_34_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_34.TextChanged
		Dim index As Int32
		index = 34
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_35_Enter() Handles txtIn_35.Enter
		Got_focus_txt(txtIn_35)
	End Sub
	Private Sub txtIn_35_Leave() Handles txtIn_35.Leave
		Lost_focus_txt(txtIn_35)
	End Sub
	Private Sub txtIn_35_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_35.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_35_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_35.TextChanged
		Dim index As Int32
		index = 35
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_36_Enter() Handles txtIn_36.Enter
		Got_focus_txt(txtIn_36)
	End Sub
	Private Sub txtIn_36_Leave() Handles txtIn_36.Leave
		Lost_focus_txt(txtIn_36)
	End Sub
	Private Sub txtIn_36_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_36.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_36_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_36.TextChanged
		Dim index As Int32
		index = 36
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_37_Enter() Handles txtIn_37.Enter
		Got_focus_txt(txtIn_37)
	End Sub
	Private Sub txtIn_37_Leave() Handles txtIn_37.Leave
		Lost_focus_txt(txtIn_37)
	End Sub
	Private Sub txtIn_37_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_37.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_37_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_37.TextChanged
		Dim index As Int32
		index = 37
		txtIn_TextChanged(index)
	End Sub

	Private Sub txtIn_38_Enter() Handles txtIn_38.Enter
		Got_focus_txt(txtIn_38)
	End Sub
	Private Sub txtIn_38_Leave() Handles txtIn_38.Leave
		Lost_focus_txt(txtIn_38)
	End Sub
	Private Sub txtIn_38_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_38.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	Private Sub txtIn_38_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_38.TextChanged
		Dim index As Int32
		index = 38
		txtIn_TextChanged(index)
	End Sub


	Private Sub txtReinforcement_0_Enter() Handles txtReinforcement_0.Enter
		Got_focus_txt(txtReinforcement_0)
	End Sub
	Private Sub txtReinforcement_0_Leave() Handles txtReinforcement_0.Leave
		Lost_focus_txt(txtReinforcement_0)
	End Sub
	Private Sub txtReinforcement_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReinforcement_0.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' Reinforcement boxes use their own routine and index range, so index 0 here is distinct from
	''' the txtIn indices and is not confused with them.
	''' </summary>
	Private Sub txtReinforcement_0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReinforcement_0.TextChanged
		txtReinforcement_Changed(0)
	End Sub
	'User wishes to change the value
	Private Sub txtReinforcement_2_Enter() Handles txtReinforcement_2.Enter
		Got_focus_txt(txtReinforcement_2)
	End Sub
	Private Sub txtReinforcement_2_Leave() Handles txtReinforcement_2.Leave
		Lost_focus_txt(txtReinforcement_2)
	End Sub
	Private Sub txtReinforcement_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtReinforcement_2.KeyPress
		'Allow only numbers to be input
		KeyPress_TAB(e)
	End Sub
	''' <summary>
	''' Passes 2 for the second reinforcement box, matching the number in its name.
	''' </summary>
	Private Sub txtReinforcement_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReinforcement_2.TextChanged
		txtReinforcement_Changed(2)
	End Sub

#Region "Menu functions"

	''' <summary>
	''' The End statement terminates the application immediately, without raising the form's closing
	''' events.
	''' </summary>
	Private Sub mnuFileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileExit.Click
		End
	End Sub
	'Printing and Print Preview allowed, depending on whether there is a Messages object
	Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
		' Printing runs only when mIsPrintAllowed is True. Otherwise the user is shown a critical
		' message box and no output is produced.
		If mIsPrintAllowed = True Then
			PrintOutput(False)
		Else
			Dim errMsg As String
			errMsg = "Cannot print. Insufficient data. Have you any input errors?"
			MsgBox(errMsg, MsgBoxStyle.Critical, "Printing error")
		End If
	End Sub
	''' <summary>
	''' Shares the same guard as printing. It differs only in passing True, which PrintOutput
	''' receives as its single Boolean argument.
	''' </summary>
	Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
		If mIsPrintAllowed = True Then
			PrintOutput(True)
		Else
			Dim errMsg As String
			errMsg = "Cannot print. Insufficient data. Have you any input errors?"
			MsgBox(errMsg, MsgBoxStyle.Critical, "Printing error")
		End If
	End Sub

	''' <summary>
	''' The flag is updated before Recalculate_All runs, so the recalculation sees the new weld
	''' state. Swapping these two lines would make results lag one toggle behind.
	''' </summary>
	Private Sub chkOverlapWeld_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverlapWeld.CheckedChanged
		If chkOverlapWeld.Checked Then
			mOverlapIsWelded = True
		Else
			mOverlapIsWelded = False
		End If
		Recalculate_All()
	End Sub
	''' <summary>
	''' A new frmCodeData instance is created on every click, so each view shows a separate snapshot
	''' of mCalcDetails taken at that moment.
	''' </summary>
	Private Sub cmdViewCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewCalcDetails.Click
		'Display latest piece of code in a form for user to copy/save
		Dim newForm As New frmCodeData
		newForm.txtData.Text = mCalcDetails
		newForm.Show()
	End Sub

#End Region

#Region "File menu"

	''' <summary>
	''' The filter offers all files, so any file can be chosen. What happens with its contents is
	''' left to OpenFile.
	''' </summary>
	Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click

		'Load the old dataset from file.
		With dlgOpen
			.Title = "Open existing joint data file"
			.Filter = "All files (*.*)|*.*"
			If .ShowDialog = DialogResult.OK Then
				OpenFile(.FileName)
			End If

		End With
	End Sub
	''' <summary>
	''' The chosen name is added to m_MruList only after SaveDataFile returns. If the save raises an
	''' exception, the list is left unchanged.
	''' </summary>
	Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click

		'Save the new dataset.
		With dlgSave
			.Title = "Save joint data"
			If .ShowDialog = DialogResult.OK Then
				SaveDataFile(.FileName)
				m_MruList.Add(dlgSave.FileName)
			End If
		End With
	End Sub

#End Region

#Region "Help menu"


	Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
		' Passes the form as owner together with the application's name, version, version date,
		' about text and registered user held on the form.
		DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAppAboutMessage, mRegisteredUser)
	End Sub

	''' <summary>
	''' Builds the help text line by line, starting with a blank line, and shows it in the shared
	''' frmCodeData window.
	''' </summary>
	Private Sub cmdHelpChordStress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpChordStress.Click
		Dim str As String

		str = ""
		str = vbNewLine & "The chord stress ratio factor n  (1.5 (5)) determines the stress" & vbNewLine
		str = str & "in the chord on the connected surface." & vbNewLine
		str = str & "A positive compression load (No.Ed) puts the chord into compression." & vbNewLine
		str = str & "A positive moment (Mo.Ed) puts the top flange (the connected face) into compression." & vbNewLine
		str = str & "A negative moment (Mo.Ed) puts the top flange (the connected face) into tension." & vbNewLine

		' This uses the default instance of frmCodeData, not a new one. Repeated clicks therefore
		' reuse one window and overwrite its title and text.
		frmCodeData.Show()
		frmCodeData.Text = "Help on chord stress ratio n factor"
		frmCodeData.txtData.Text = str

	End Sub

#End Region


End Class
