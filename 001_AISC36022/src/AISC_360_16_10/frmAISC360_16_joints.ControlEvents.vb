' Event handlers for the joint-check form. Menu commands open, save, print, preview, exit and show
' help or about windows. Each numbered input box passes its focus, key and text-change events to
' shared helpers, and text changes carry the box's number. The section combo boxes copy section
' dimensions into the matching input boxes and then call Recalculate_All. Form-level flags link
' these handlers: mIsLoading silences the combo handlers, mIsPrintAllowed gates printing, and
' mUnits picks the unit conversion and number format.
Option Strict Off
Option Explicit On 

Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
	Inherits System.Windows.Forms.Form
	
	' Members

	Private Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
		
		' The filter shows every file, so no extension is enforced on the joint data file chosen
		' here.
		With dlgOpen
			.Title = "Open existing joint data file"
			.Filter = "All files (*.*)|*.*"
			If .ShowDialog = Windows.Forms.DialogResult.OK Then
				' The extra parentheses turn the file name into an expression, so OpenFile gets a
				' copy even if its parameter is ByRef, and it cannot write back into the dialog's
				' FileName.
				OpenFile((.FileName))
			End If
		End With
		
	End Sub
	
	Private Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
		With dlgSave
			.Title = "Save joint data"
			If .ShowDialog = Windows.Forms.DialogResult.OK Then
				' FileSave runs first, so the name is added to the recent-files list only after
				' the save call returns without throwing.
				FileSave(.FileName)
				m_MruList.Add((.FileName))
			End If
		End With
		
	End Sub
	
	Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
		' The form is passed as the owner, together with the application's name, version, version
		' date, about text and registered-user fields.
		DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAppAboutMessage, mRegisteredUser)
	End Sub
	
	Private Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
		' mIsPrintAllowed is set outside these handlers; when it is false, both print and preview
		' show the same error instead of calling PrintOutput.
		If mIsPrintAllowed Then
			' False sends the output to print, while the preview handler below passes True for the
			' same routine.
			PrintOutput(False)
		Else
			Dim msg As String = "Cannot print. Insufficient data. Have you any input errors?"
			MsgBox(msg, MsgBoxStyle.Critical, "Printing error")
		End If
	End Sub
	
	Private Sub mnuPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintPreview.Click
		' Same guard as the print command, so preview is refused in exactly the cases where
		' printing is refused.
		If mIsPrintAllowed Then
			PrintOutput(True)
		Else
			Dim msg As String = "Cannot print. Insufficient data. Have you any input errors?"
			MsgBox(msg, MsgBoxStyle.Critical, "Printing error")
		End If
	End Sub
	
	''' <summary>
	''' Every numbered input box follows the same four-handler pattern: Enter and Leave go to the
	''' shared focus helpers with the box itself, KeyPress goes to KeyPress_TAB with the event args
	''' so that helper can act on the key, and TextChanged calls txtIn_TextChanged with the number
	''' from the box's name.
	''' </summary>
	Private Sub txtIn_01_Enter() Handles txtIn_01.Enter
		Got_focus_txt(Me.txtIn_01)
	End Sub
	
	Private Sub txtIn_01_Leave() Handles txtIn_01.Leave
		Lost_focus_txt(Me.txtIn_01)
	End Sub

    Private Sub txtIn_01_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_01.KeyPress
        KeyPress_TAB(e)
    End Sub
	
	Private Sub txtIn_01_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_01.TextChanged
		' The argument 1 matches the suffix of txtIn_01; any new box must pass its own suffix
		' number so txtIn_TextChanged handles the right input.
		txtIn_TextChanged(1)
	End Sub
	
	Private Sub txtIn_02_Enter() Handles txtIn_02.Enter
		Got_focus_txt(Me.txtIn_02)
	End Sub
	
	Private Sub txtIn_02_Leave() Handles txtIn_02.Leave
		Lost_focus_txt(Me.txtIn_02)
	End Sub
	
	Private Sub txtIn_02_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_02.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_02_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_02.TextChanged
		txtIn_TextChanged(2)
	End Sub
	
	Private Sub txtIn_03_Enter() Handles txtIn_03.Enter
		Got_focus_txt(Me.txtIn_03)
	End Sub
	
	Private Sub txtIn_03_Leave() Handles txtIn_03.Leave
		Lost_focus_txt(Me.txtIn_03)
	End Sub
	
	Private Sub txtIn_03_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_03.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_03_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_03.TextChanged
		txtIn_TextChanged(3)
	End Sub
	
	Private Sub txtIn_04_Enter() Handles txtIn_04.Enter
		Got_focus_txt(Me.txtIn_04)
	End Sub
	
	Private Sub txtIn_04_Leave() Handles txtIn_04.Leave
		Lost_focus_txt(Me.txtIn_04)
	End Sub
	
	Private Sub txtIn_04_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_04.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_04_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_04.TextChanged
		txtIn_TextChanged(4)
	End Sub
	
	Private Sub txtIn_06_Enter() Handles txtIn_06.Enter
		Got_focus_txt(Me.txtIn_06)
	End Sub
	
	Private Sub txtIn_06_Leave() Handles txtIn_06.Leave
		Lost_focus_txt(Me.txtIn_06)
	End Sub
	
	Private Sub txtIn_06_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_06.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_06_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_06.TextChanged
		' The index jumps from 4 to 6 because only the boxes shown here are wired, and each passes
		' its own suffix rather than a running count.
		txtIn_TextChanged(6)
	End Sub
	
	Private Sub txtIn_07_Enter()
		Got_focus_txt(Me.txtIn_07)
	End Sub
	
	Private Sub txtIn_07_Leave()
		Lost_focus_txt(Me.txtIn_07)
	End Sub
	
	Private Sub txtIn_07_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_07.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_07_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_07.TextChanged
		txtIn_TextChanged(7)
	End Sub
	
	Private Sub txtIn_11_Enter() Handles txtIn_11.Enter
		Got_focus_txt(Me.txtIn_11)
	End Sub
	
	Private Sub txtIn_11_Leave() Handles txtIn_11.Leave
		Lost_focus_txt(Me.txtIn_11)
	End Sub
	
	Private Sub txtIn_11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_11.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_11.TextChanged
		' Inputs numbered in the teens belong to the boxes that cboSectionBrace1 fills (11 to 13),
		' just as 1 to 3 are filled by the chord combo.
		txtIn_TextChanged(11)
	End Sub
	
	Private Sub txtIn_12_Enter() Handles txtIn_12.Enter
		Got_focus_txt(Me.txtIn_12)
	End Sub
	
	Private Sub txtIn_12_Leave() Handles txtIn_12.Leave
		Lost_focus_txt(Me.txtIn_12)
	End Sub
	
	Private Sub txtIn_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_12.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_12.TextChanged
		txtIn_TextChanged(12)
	End Sub
	
	Private Sub txtIn_13_Enter() Handles txtIn_13.Enter
		Got_focus_txt(Me.txtIn_13)
	End Sub
	
	Private Sub txtIn_13_Leave() Handles txtIn_13.Leave
		Lost_focus_txt(Me.txtIn_13)
	End Sub
	
	Private Sub txtIn_13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_13.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_13.TextChanged
		txtIn_TextChanged(13)
	End Sub
	
	Private Sub txtIn_14_Enter() Handles txtIn_14.Enter
		Got_focus_txt(Me.txtIn_14)
	End Sub
	
	Private Sub txtIn_14_Leave() Handles txtIn_14.Leave
		Lost_focus_txt(Me.txtIn_14)
	End Sub
	
	Private Sub txtIn_14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_14.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_14.TextChanged
		txtIn_TextChanged(14)
	End Sub
	
	Private Sub txtIn_15_Enter() Handles txtIn_15.Enter
		Got_focus_txt(Me.txtIn_15)
	End Sub
	
	Private Sub txtIn_15_Leave() Handles txtIn_15.Leave
		Lost_focus_txt(Me.txtIn_15)
	End Sub
	
	Private Sub txtIn_15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_15.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_15.TextChanged
		txtIn_TextChanged(15)
	End Sub
	
	Private Sub txtIn_16_Enter() Handles txtIn_16.Enter
		Got_focus_txt(Me.txtIn_16)
	End Sub
	
	Private Sub txtIn_16_Leave() Handles txtIn_16.Leave
		Lost_focus_txt(Me.txtIn_16)
	End Sub
	
	Private Sub txtIn_16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_16.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_16.TextChanged
		txtIn_TextChanged(16)
	End Sub
	
	Private Sub txtIn_17_Enter() Handles txtIn_17.Enter
		Got_focus_txt(Me.txtIn_17)
	End Sub
	
	Private Sub txtIn_17_Leave() Handles txtIn_17.Leave
		Lost_focus_txt(Me.txtIn_17)
	End Sub
	
	Private Sub txtIn_17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_17.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_17.TextChanged
		txtIn_TextChanged(17)
	End Sub
	
	Private Sub txtIn_18_Enter()
		Got_focus_txt(Me.txtIn_18)
	End Sub
	
	Private Sub txtIn_18_Leave()
		Lost_focus_txt(Me.txtIn_18)
	End Sub
	
	Private Sub txtIn_18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_18.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_18.TextChanged
		txtIn_TextChanged(18)
	End Sub
	
	Private Sub txtIn_21_Enter() Handles txtIn_21.Enter
		Got_focus_txt(Me.txtIn_21)
	End Sub
	
	Private Sub txtIn_21_Leave() Handles txtIn_21.Leave
		Lost_focus_txt(Me.txtIn_21)
	End Sub
	
	Private Sub txtIn_21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_21.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_21.TextChanged
		' Inputs numbered in the twenties belong to the boxes that cboSectionBrace2 fills (21 to
		' 23).
		txtIn_TextChanged(21)
	End Sub
	
	Private Sub txtIn_22_Enter() Handles txtIn_22.Enter
		Got_focus_txt(Me.txtIn_22)
	End Sub
	
	Private Sub txtIn_22_Leave() Handles txtIn_22.Leave
		Lost_focus_txt(Me.txtIn_22)
	End Sub
	
	Private Sub txtIn_22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_22.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_22.TextChanged
		txtIn_TextChanged(22)
	End Sub
	
	Private Sub txtIn_23_Enter() Handles txtIn_23.Enter
		Got_focus_txt(Me.txtIn_23)
	End Sub
	
	Private Sub txtIn_23_Leave() Handles txtIn_23.Leave
		Lost_focus_txt(Me.txtIn_23)
	End Sub
	
	Private Sub txtIn_23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_23.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_23.TextChanged
		txtIn_TextChanged(23)
	End Sub
	
	Private Sub txtIn_24_Enter() Handles txtIn_24.Enter
		Got_focus_txt(Me.txtIn_24)
	End Sub
	
	Private Sub txtIn_24_Leave() Handles txtIn_24.Leave
		Lost_focus_txt(Me.txtIn_24)
	End Sub
	
	Private Sub txtIn_24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_24.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_24.TextChanged
		txtIn_TextChanged(24)
	End Sub
	
	Private Sub txtIn_25_Enter() Handles txtIn_25.Enter
		Got_focus_txt(Me.txtIn_25)
	End Sub
	
	Private Sub txtIn_25_Leave() Handles txtIn_25.Leave
		Lost_focus_txt(Me.txtIn_25)
	End Sub
	
	Private Sub txtIn_25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_25.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_25.TextChanged
        txtIn_TextChanged(25)
	End Sub
	
	Private Sub txtIn_26_Enter()
		Got_focus_txt(Me.txtIn_26)
	End Sub
	
	Private Sub txtIn_26_Leave()
		Lost_focus_txt(Me.txtIn_26)
	End Sub
	
	Private Sub txtIn_26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_26.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_26.TextChanged
        txtIn_TextChanged(26)
	End Sub
	
	Private Sub txtIn_27_Enter() Handles txtIn_27.Enter
		Got_focus_txt(Me.txtIn_27)
	End Sub
	
	Private Sub txtIn_27_Leave() Handles txtIn_27.Leave
		Lost_focus_txt(Me.txtIn_27)
	End Sub
	
	Private Sub txtIn_27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_27.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_27.TextChanged
		txtIn_TextChanged(27)
	End Sub
	
	Private Sub txtIn_28_Enter() Handles txtIn_28.Enter
		Got_focus_txt(Me.txtIn_28)
	End Sub
	
	Private Sub txtIn_28_Leave() Handles txtIn_28.Leave
		Lost_focus_txt(Me.txtIn_28)
	End Sub
	
	Private Sub txtIn_28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_28.KeyPress
		KeyPress_TAB(e)
	End Sub
	
	Private Sub txtIn_28_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_28.TextChanged
		txtIn_TextChanged(28)
	End Sub
	
	
	Private Sub txtIn_Lend_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_Lend.TextChanged
		' txtIn_Lend has no number in its name, so it uses 99, which none of the numbered boxes
		' pass, to set it apart in txtIn_TextChanged; only its TextChanged event is handled here.
		txtIn_TextChanged(99)
	End Sub
	
	Private Sub cmdHelpChordStress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHelpChordStress.Click
		
		Dim s As String = ""
		' A new frmCodeData is created on every click, so repeated clicks open separate help
		' windows.
		Dim frmT As frmCodeData = New frmCodeData
		
		' The text starts with a line break, and every line ends with vbCrLf, so each sentence
		' shows on its own line in the multi-line text box.
		s = vbCrLf & " The chord stress state factor U (K2-4) determines the stress" & vbCrLf
		s = s & " in the chord on the connected surface." & vbCrLf
		s = s & " A positive axial load (Pro) puts the chord into compression." & vbCrLf
		s = s & " A positive moment (Mro) puts the top flange (the connected face) into compression." & vbCrLf
		s = s & " A negative moment (Mro) puts the top flange (the connected face) into tension." & vbCrLf
				
		With frmT
			.Width = 500
			.Height = 200
			' Show is non-modal, so the user can keep working on the joint form while the help
			' window stays open; the caption and text are set after the window appears.
			.Show()
			.Text = "Help on U factor"
			.txtData.Text = s
		End With
		
	End Sub
	
	Private Sub chkCordIsFabricated_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCordIsFabricated.CheckedChanged
		If chkCordIsFabricated.Checked Then
			' The flag mirrors the check box, and Recalculate_All runs afterwards so the results
			' reflect the new chord fabrication setting at once.
			mChordIsFabricated = True
		Else
			mChordIsFabricated = False
		End If
		Call Recalculate_All()
	End Sub
	
	Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
		' Closing goes through the normal form close sequence, so any closing handlers elsewhere
		' still run.
		Me.Close()
	End Sub
	
	Private Sub cboSectionFile_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionFile.SelectedIndexChanged
				
		Dim file_name As String = ""
		' Only the two listed choices map to a section data file; any other text leaves file_name
		' at its initial value and passes it on unchanged.
		Select Case cboSectionFile.Text
			
			Case "British"
				file_name = "Sect_UK.dat"
			Case "American"
				file_name = "Sect_US.dat"
		End Select
		
		' The section library has to be read before the three combo boxes are refilled, because
		' the loading calls below take their entries from mSectPropData.
		mSectPropData.Read_Input_File(file_name, Me.dlgOpen, False)
		
		' All three combos are filtered by the same shape code "[]", so chord and braces are
		' picked from one shape family.
		mSectPropData.LoadSectionsComboBoxByShape("[]", Me.cboSectionChord, False)
		mSectPropData.LoadSectionsComboBoxByShape("[]", Me.cboSectionBrace1, False)
		mSectPropData.LoadSectionsComboBoxByShape("[]", Me.cboSectionBrace2, False)
		
        ' Resetting the visible text to a prompt replaces any name from the old library, and none
        ' of the three combos has a selected item until the user picks one.
        cboSectionChord.Text = "Select section"
        cboSectionBrace1.Text = "Select section"
        cboSectionBrace2.Text = "Select section"
		
	End Sub
	
	Private Sub optStandardSection_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optStandardSection.CheckedChanged
		' CheckedChanged fires on both the button being cleared and the one being set, so each
		' handler acts only when its own button becomes checked; this keeps mIsStandardRHS and the
		' panel visibility in step.
		If optStandardSection.Checked Then
			mIsStandardRHS = True
			pnlStandardSections.Visible = True
		End If

	End Sub
	
	Private Sub optUserSection_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optUserSection.CheckedChanged
		If optUserSection.Checked Then
			mIsStandardRHS = False
			pnlStandardSections.Visible = False
		End If

	End Sub
	
	Private Sub cboSectionChord_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionChord.SelectedIndexChanged
		Dim factor1 As Double
		' While mIsLoading is set, the handler does nothing, so filling the combos during a load
		' does not overwrite the loaded dimension boxes or trigger a recalculation.
		If mIsLoading Then
			Exit Sub
		End If
		' An empty selection returns early; comparing the Object SelectedItem to a String compiles
		' only because Option Strict is Off.
		If cboSectionChord.SelectedItem = "" Then
			Exit Sub
		End If
		' If SectionByID throws, the error is shown and mS_chord0 stays the fresh object created
		' here, and the code below still fills the boxes from it and marks the chord as set.
		mS_chord0 = New cSectionProperties
		Try
			mS_chord0 = mSectPropData.SectionByID(Trim(cboSectionChord.SelectedItem.ToString))
		Catch ex As Exception
			MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
		End Try
		
		' Section dimensions are divided by factor1: in UK units the factor is 1 and values are
		' rounded to whole numbers, e.g. a depth of 203.2 shows as "203". Otherwise the value is
		' divided by 25.4 and shown to two decimals, e.g. 203.2 becomes "8.00" and a wall of 6.35
		' becomes "0.25".
		If mUnits = "UK" Then
            factor1 = 1.0#
            ' Depth goes to box 1, Bflange1 to box 2 and tweb to box 3; setting these texts raises
            ' their TextChanged handlers before Recalculate_All runs below.
            txtIn_01.Text = (mS_chord0.Depth / factor1).ToString("0")
            txtIn_02.Text = (mS_chord0.Bflange1 / factor1).ToString("0")
            txtIn_03.Text = (mS_chord0.tweb / factor1).ToString("0")
		Else
			factor1 = 25.4 ' inches
            txtIn_01.Text = (mS_chord0.Depth / factor1).ToString("0.00")
            txtIn_02.Text = (mS_chord0.Bflange1 / factor1).ToString("0.00")
            txtIn_03.Text = (mS_chord0.tweb / factor1).ToString("0.00")
		End If
		
		' Only the chord handler sets mIsChordSet; the brace handlers fill their boxes and
		' recalculate without touching any such flag.
		mIsChordSet = True
		Call Recalculate_All()
	End Sub
	
	Private Sub cboSectionBrace1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionBrace1.SelectedIndexChanged
		Dim factor1 As Double
		If mIsLoading Then
			Exit Sub
		End If
		' Same empty-selection exit as the chord handler, using the same late-bound comparison.
		If cboSectionBrace1.SelectedItem = "" Then
			Exit Sub
		End If
		mS_brace1 = New cSectionProperties
		Try
			' On a lookup failure, mS_brace1 keeps the blank object created above and its values
			' still flow into boxes 11 to 13.
			mS_brace1 = mSectPropData.SectionByID(Trim(cboSectionBrace1.SelectedItem.ToString))
		Catch ex As Exception
			MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
		End Try
		factor1 = 25.4 ' inches
		' The unit rule is the same as for the chord: whole numbers when mUnits is "UK", otherwise
		' divided by 25.4 with two decimals.
		If mUnits = "UK" Then
            factor1 = 1.0#
            txtIn_11.Text = (mS_brace1.Depth / factor1).ToString("0")
            txtIn_12.Text = (mS_brace1.Bflange1 / factor1).ToString("0")
            txtIn_13.Text = (mS_brace1.tweb / factor1).ToString("0")
		Else
			factor1 = 25.4 ' inches
            txtIn_11.Text = (mS_brace1.Depth / factor1).ToString("0.00")
            txtIn_12.Text = (mS_brace1.Bflange1 / factor1).ToString("0.00")
            txtIn_13.Text = (mS_brace1.tweb / factor1).ToString("0.00")
		End If
		' Recalculation runs after all three brace boxes are written, so it sees the complete new
		' section.
		Call Recalculate_All()
	End Sub
	
	Private Sub cboSectionBrace2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSectionBrace2.SelectedIndexChanged
		Dim factor1 As Double
		If mIsLoading Then
			Exit Sub
		End If
		If cboSectionBrace2.SelectedItem = "" Then
			Exit Sub
		End If
		mS_brace2 = New cSectionProperties
		Try
			' On a lookup failure, mS_brace2 keeps the blank object created above and its values
			' still flow into boxes 21 to 23.
			mS_brace2 = mSectPropData.SectionByID(Trim(cboSectionBrace2.SelectedItem.ToString))
		Catch ex As Exception
			MsgBox(ex.ToString, MsgBoxStyle.Exclamation)
		End Try
		
		factor1 = 25.4 ' inches
		' The conversion and formatting match the other two section handlers; only the target
		' boxes 21 to 23 differ.
		If mUnits = "UK" Then
            factor1 = 1.0#
            txtIn_21.Text = (mS_brace2.Depth / factor1).ToString("0")
            txtIn_22.Text = (mS_brace2.Bflange1 / factor1).ToString("0")
            txtIn_23.Text = (mS_brace2.tweb / factor1).ToString("0")
		Else
			factor1 = 25.4 ' inches
            txtIn_21.Text = (mS_brace2.Depth / factor1).ToString("0.00")
            txtIn_22.Text = (mS_brace2.Bflange1 / factor1).ToString("0.00")
            txtIn_23.Text = (mS_brace2.tweb / factor1).ToString("0.00")
		End If
		Call Recalculate_All()
	End Sub
	
	Private Sub mnuHelpChapterK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpChapterK.Click
		Dim frmT As frmMainTextEditor
		' Each line ends with vbCrLf so the rich text box shows one statement per line, starting
		' after a blank first line.
		Dim s As String = vbCrLf & "360-16 Chapter K differs significantly from 360-10 in the content of tables K3.2 and K4.2. " & vbCrLf
		s = s & "360-16 removes a number of limit state equations and refers users to Chapter J." & vbCrLf
		s = s & "To avoid possible confusion, this program uses 360-16 provisions for all round HSS (CHS) " & vbCrLf
		s = s & "but limits the provisions for rectangular HSS (RHS) to those of table K3.2, K joints (gapped and overlapped)." & vbCrLf
		s = s & "For all RHS T, Y and X joints users are referred to 360-10." & vbCrLf
		
		' A new editor window is created on every click; BringToFront after Show keeps it from
		' opening behind the joint form.
		frmT = New frmMainTextEditor
		With frmT
			.Show()
			.BringToFront()
			.rtbDoc.Text = s
		End With
	End Sub

End Class

End Namespace
