' Event handlers for the joint input form: each text box routes its keystrokes, focus changes and
' edits to shared helpers, the joint option buttons set the joint type code and trigger a full
' recalculation, and the menu items open and save data files, print, and open the resistance
' factors form. InputData receives the box's number so one routine can handle all eighteen boxes.
' The joint code in mJointType is read elsewhere by Recalculate_All. PrintGammaWord works on the
' Word automation object mobjWord, so a document selection must already exist when it is called.
Option Strict Off
Option Explicit On

Partial Public Class frmJointPunch1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The font is switched before each typetext call because typed text takes the font in effect
	''' at the insertion point. Swapping the order would print the letter in Arial or the subscript
	''' in the symbol font. The font name is always reset to "arial" at the end, whatever font was
	''' active before the call.
	''' </summary>
	Private Sub PrintGammaWord(ByRef s As String)
		'--------------------------------------------------
		'Purpose: Prints a gamma symbol followed by the given
		'       text into the document at the current selection.
		'Inputs : s - text to be inserted after the symbol.
		'Outputs: None.
		'--------------------------------------------------

		With mobjWord.Selection
			'Set the selection to the symbol font
			.font.Name = "symbol"
			' Raises the size relative to the current one, so a 10 point selection types the
			' symbol at 12 points.
			.font.SIZE = .font.SIZE + 2

			'Insert the letter 'g'
			.typetext("g")

			'Switch back to Arial and put it in the correct font
			.font.Name = "arial"
			' Subtracts the same 2 points, so the 12 point example returns to 10 and later text
			' keeps the size it had before the call.
			.font.SIZE = .font.SIZE - 2

			'Insert the subscript
			.typetext(s)
		End With
	End Sub

	''' <summary>
	''' Nothing is loaded if the dialog is cancelled. The filter allows every file type, so
	''' OpenDataFile gets whatever path the user picks.
	''' </summary>
	Private Sub mnuFileOpen_Click() Handles mnuFileOpen.Click
		Dim FName As String
		With dlgOpen
			.Title = "Open existing load data file"
			.Filter = "All files (*.*)|*.*"
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				FName = .FileName
				OpenDataFile(FName)
				' Writes the chosen path back to the dialog after the load, so the next opening
				' starts from that name.
				.FileName = FName
			End If
		End With
	End Sub

	''' <summary>
	''' No filter or default extension is set here, so the dialog uses whatever settings it already
	''' holds, and SaveDataFile receives the path exactly as typed or picked.
	''' </summary>
	Private Sub mnuFileSave_Click() Handles mnuFileSave.Click
		Dim FName As String
		With dlgSave
			.Title = "Save load data"
			If .ShowDialog() = Windows.Forms.DialogResult.OK Then
				FName = .FileName
				SaveDataFile(FName)
				.FileName = FName
			End If
		End With
	End Sub

	''' <summary>
	''' CheckedChanged fires both for the button being cleared and for the one being set. The
	''' Checked test limits each switch to one code change and one recalculation, from the newly
	''' selected button.
	''' </summary>
	Private Sub optJoint_0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_0.CheckedChanged
		If optJoint_0.Checked Then
			' The letters "K", "T/Y" and "X" are the values stored in mJointType. Other code
			' compares against these exact strings, so changing a label here would break those
			' comparisons.
			mJointType = "K"
			Recalculate_All()
		End If
	End Sub

	Private Sub optJoint_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_1.CheckedChanged
		If optJoint_1.Checked Then
			mJointType = "T/Y"
			Recalculate_All()
		End If
	End Sub

	Private Sub optJoint_2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_2.CheckedChanged
		If optJoint_2.Checked Then
			mJointType = "X"
			Recalculate_All()
		End If
	End Sub

	Private Sub optJoint_3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optJoint_3.CheckedChanged
	End Sub

	''' <summary>
	''' Every box passes its key event arguments to KeyPress_TAB. Any change that helper makes to e,
	''' such as marking the key as handled, applies to the keystroke in this box.
	''' </summary>
	Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
		KeyPress_TAB(e)
	End Sub

	''' <summary>
	''' The focus helpers get the control itself, so one routine serves every box. Each handler must
	''' pass its own box, or the wrong control would be changed.
	''' </summary>
	Private Sub txtInput_0_GotFocus() Handles txtInput_0.GotFocus
		Got_focus_txt(txtInput_0)
	End Sub

	Private Sub txtInput_0_LostFocus() Handles txtInput_0.LostFocus
		Lost_focus_txt(txtInput_0)
	End Sub

	''' <summary>
	''' TextChanged fires on every edit, including text set from code, so InputData runs once per
	''' character typed and once for each value written into a box. The number passed must match the
	''' box's own suffix, because that number is the only way InputData can tell the boxes apart.
	''' </summary>
	Private Sub txtInput_0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.TextChanged
		InputData(0)
	End Sub

	Private Sub txtInput_1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_1.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_1_GotFocus() Handles txtInput_1.GotFocus
		Got_focus_txt(txtInput_1)
	End Sub

	Private Sub txtInput_1_LostFocus() Handles txtInput_1.LostFocus
		Lost_focus_txt(txtInput_1)
	End Sub

	Private Sub txtInput_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_1.TextChanged
		InputData(1)
	End Sub

	Private Sub txtInput_2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_2_GotFocus() Handles txtInput_2.GotFocus
		Got_focus_txt(txtInput_2)
	End Sub

	Private Sub txtInput_2_LostFocus() Handles txtInput_2.LostFocus
		Lost_focus_txt(txtInput_2)
	End Sub

	Private Sub txtInput_2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_2.TextChanged
		InputData(2)
	End Sub

	''' <summary>
	''' This handler, like those for boxes 4 to 10, omits the sender and e parameters. Visual Basic
	''' still allows Handles here because the method does not use the event arguments.
	''' </summary>
	Private Sub txtInput_3_TextChanged() Handles txtInput_3.TextChanged
		InputData(3)
	End Sub

	Private Sub txtInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_3_GotFocus() Handles txtInput_3.GotFocus
		Got_focus_txt(txtInput_3)
	End Sub

	Private Sub txtInput_3_LostFocus() Handles txtInput_3.LostFocus
		Lost_focus_txt(txtInput_3)
	End Sub

	Private Sub txtInput_4_TextChanged() Handles txtInput_4.TextChanged
		InputData(4)
	End Sub

	Private Sub txtInput_4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_4_GotFocus() Handles txtInput_4.GotFocus
		Got_focus_txt(txtInput_4)
	End Sub

	Private Sub txtInput_4_LostFocus() Handles txtInput_4.LostFocus
		Lost_focus_txt(txtInput_4)
	End Sub

	Private Sub txtInput_5_TextChanged() Handles txtInput_5.TextChanged
		InputData(5)
	End Sub

	Private Sub txtInput_5_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_5_GotFocus() Handles txtInput_5.GotFocus
		Got_focus_txt(txtInput_5)
	End Sub

	Private Sub txtInput_5_LostFocus() Handles txtInput_5.LostFocus
		Lost_focus_txt(txtInput_5)
	End Sub

	Private Sub txtInput_6_TextChanged() Handles txtInput_6.TextChanged
		InputData(6)
	End Sub

	Private Sub txtInput_6_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_6_GotFocus() Handles txtInput_6.GotFocus
		Got_focus_txt(txtInput_6)
	End Sub

	Private Sub txtInput_6_LostFocus() Handles txtInput_6.LostFocus
		Lost_focus_txt(txtInput_6)
	End Sub

	Private Sub txtInput_7_TextChanged() Handles txtInput_7.TextChanged
		InputData(7)
	End Sub

	Private Sub txtInput_7_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_7_GotFocus() Handles txtInput_7.GotFocus
		Got_focus_txt(txtInput_7)
	End Sub

	Private Sub txtInput_7_LostFocus() Handles txtInput_7.LostFocus
		Lost_focus_txt(txtInput_7)
	End Sub

	Private Sub txtInput_8_TextChanged() Handles txtInput_8.TextChanged
		InputData(8)
	End Sub

	Private Sub txtInput_8_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_8_GotFocus() Handles txtInput_8.GotFocus
		Got_focus_txt(txtInput_8)
	End Sub

	Private Sub txtInput_8_LostFocus() Handles txtInput_8.LostFocus
		Lost_focus_txt(txtInput_8)
	End Sub

	Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged
		InputData(9)
	End Sub

	Private Sub txtInput_9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_9_GotFocus() Handles txtInput_9.GotFocus
		Got_focus_txt(txtInput_9)
	End Sub

	Private Sub txtInput_9_LostFocus() Handles txtInput_9.LostFocus
		Lost_focus_txt(txtInput_9)
	End Sub

	Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged
		InputData(10)
	End Sub

	Private Sub txtInput_10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_10_GotFocus() Handles txtInput_10.GotFocus
		Got_focus_txt(txtInput_10)
	End Sub

	Private Sub txtInput_10_LostFocus() Handles txtInput_10.LostFocus
		Lost_focus_txt(txtInput_10)
	End Sub

	''' <summary>
	''' Boxes 11 to 17 repeat the same four-event wiring. A new box needs all four handlers and a
	''' TextChanged call with its own number, or its value never reaches InputData.
	''' </summary>
	Private Sub txtInput_11_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_11.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_11_GotFocus() Handles txtInput_11.GotFocus
		Got_focus_txt(txtInput_11)
	End Sub

	Private Sub txtInput_11_LostFocus() Handles txtInput_11.LostFocus
		Lost_focus_txt(txtInput_11)
	End Sub

	Private Sub txtInput_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_11.TextChanged
		InputData(11)
	End Sub

	Private Sub txtInput_12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_12.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_12_GotFocus() Handles txtInput_12.GotFocus
		Got_focus_txt(txtInput_12)
	End Sub

	Private Sub txtInput_12_LostFocus() Handles txtInput_12.LostFocus
		Lost_focus_txt(txtInput_12)
	End Sub

	Private Sub txtInput_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_12.TextChanged
		InputData(12)
	End Sub

	Private Sub txtInput_13_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_13.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_13_GotFocus() Handles txtInput_13.GotFocus
		Got_focus_txt(txtInput_13)
	End Sub

	Private Sub txtInput_13_LostFocus() Handles txtInput_13.LostFocus
		Lost_focus_txt(txtInput_13)
	End Sub

	Private Sub txtInput_13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_13.TextChanged
		InputData(13)
	End Sub

	Private Sub txtInput_14_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_14.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_14_GotFocus() Handles txtInput_14.GotFocus
		Got_focus_txt(txtInput_14)
	End Sub

	Private Sub txtInput_14_LostFocus() Handles txtInput_14.LostFocus
		Lost_focus_txt(txtInput_14)
	End Sub

	Private Sub txtInput_14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_14.TextChanged
		InputData(14)
	End Sub

	Private Sub txtInput_15_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_15.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_15_GotFocus() Handles txtInput_15.GotFocus
		Got_focus_txt(txtInput_15)
	End Sub

	Private Sub txtInput_15_LostFocus() Handles txtInput_15.LostFocus
		Lost_focus_txt(txtInput_15)
	End Sub

	Private Sub txtInput_15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_15.TextChanged
		InputData(15)
	End Sub

	Private Sub txtInput_16_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_16.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_16_GotFocus() Handles txtInput_16.GotFocus
		Got_focus_txt(txtInput_16)
	End Sub

	Private Sub txtInput_16_LostFocus() Handles txtInput_16.LostFocus
		Lost_focus_txt(txtInput_16)
	End Sub

	Private Sub txtInput_16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_16.TextChanged
		InputData(16)
	End Sub

	Private Sub txtInput_17_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_17.KeyPress
		KeyPress_TAB(e)
	End Sub

	Private Sub txtInput_17_GotFocus() Handles txtInput_17.GotFocus
		Got_focus_txt(txtInput_17)
	End Sub

	Private Sub txtInput_17_LostFocus() Handles txtInput_17.LostFocus
		Lost_focus_txt(txtInput_17)
	End Sub

	Private Sub txtInput_17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_17.TextChanged
		InputData(17)
	End Sub

	''' <summary>
	''' The Boolean flag is the only difference between this item and the preview item below: False
	''' here, True there. Both go through the same PrintOutput routine.
	''' </summary>
	Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
		PrintOutput(False)
	End Sub

	Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
		PrintOutput(True)
	End Sub

	''' <summary>
	''' Word output goes through a separate routine from PrintOutput and takes no preview flag.
	''' </summary>
	Private Sub mnuPrintMSWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintMSWord.Click
		PrintOutputWord()
	End Sub

	Private Sub ChangeFactorsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResistanceFactors.Click
		' My.Forms returns the default instance, so repeated clicks bring back the same factors
		' form instead of opening a new one. CallingForm is assigned after Show, so on the first
		' opening the form is already loaded and visible before it receives this reference.
		My.Forms.frm19902_Resistance_gammas.Show()
		My.Forms.frm19902_Resistance_gammas.CallingForm = Me
	End Sub

End Class
