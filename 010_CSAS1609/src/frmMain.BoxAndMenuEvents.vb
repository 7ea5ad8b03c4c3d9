' Handles the main form's text box, menu and button events. Text boxes 2 through 10 each send
' their index to InputData on every text change and pass key presses and focus changes to
' General1. The menu handlers show help, the about box, and the open and save dialogs. The shape
' buttons refill lstSections through modSectionPropertiesData.LoadSectionsListBoxByShape. The form
' keeps two fields across clicks: mSelectedShape and mReverseOrder. The reverse button needs both,
' so a shape button should be pressed before it.
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    '   program references

    '   application properties


    Private Sub txtInput_2_TextChanged() Handles txtInput_2.TextChanged
        ' The box number is the only argument, so one InputData routine serves all nine boxes.
        ' TextChanged fires on every change to Text, including assignments made in code, so
        ' InputData runs for those as well.
        InputData(2)
    End Sub

    Private Sub txtInput_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_2.KeyPress
        ' The key press arguments are passed on unchanged, so General1.KeyPress_TAB decides what
        ' happens to the key. Boxes 2 through 10 all make this same call.
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_2_GotFocus() Handles txtInput_2.GotFocus
        ' The box itself is passed, so Got_focus_txt can act on that control. It pairs with
        ' Lost_focus_txt in the LostFocus handler just below.
        General1.Got_focus_txt(txtInput_2)
    End Sub

    Private Sub txtInput_2_LostFocus() Handles txtInput_2.LostFocus
        General1.Lost_focus_txt(txtInput_2)
    End Sub

    Private Sub txtInput_3_TextChanged() Handles txtInput_3.TextChanged
        InputData(3)
    End Sub

    Private Sub txtInput_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_3.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_3_GotFocus() Handles txtInput_3.GotFocus
        General1.Got_focus_txt(txtInput_3)
    End Sub

    Private Sub txtInput_3_LostFocus() Handles txtInput_3.LostFocus
        General1.Lost_focus_txt(txtInput_3)
    End Sub

    Private Sub txtInput_4_TextChanged() Handles txtInput_4.TextChanged
        InputData(4)
    End Sub

    Private Sub txtInput_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_4.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_4_GotFocus() Handles txtInput_4.GotFocus
        General1.Got_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_4_LostFocus() Handles txtInput_4.LostFocus
        General1.Lost_focus_txt(txtInput_4)
    End Sub

    Private Sub txtInput_5_TextChanged() Handles txtInput_5.TextChanged
        InputData(5)
    End Sub

    Private Sub txtInput_5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_5.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_5_GotFocus() Handles txtInput_5.GotFocus
        General1.Got_focus_txt(txtInput_5)
    End Sub

    Private Sub txtInput_5_LostFocus() Handles txtInput_5.LostFocus
        General1.Lost_focus_txt(txtInput_5)
    End Sub

    Private Sub txtInput_6_TextChanged() Handles txtInput_6.TextChanged
        InputData(6)
    End Sub

    Private Sub txtInput_6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_6.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_6_GotFocus() Handles txtInput_6.GotFocus
        General1.Got_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_6_LostFocus() Handles txtInput_6.LostFocus
        General1.Lost_focus_txt(txtInput_6)
    End Sub

    Private Sub txtInput_7_TextChanged() Handles txtInput_7.TextChanged
        InputData(7)
    End Sub

    Private Sub txtInput_7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_7.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_7_GotFocus() Handles txtInput_7.GotFocus
        General1.Got_focus_txt(txtInput_7)
    End Sub

    Private Sub txtInput_7_LostFocus() Handles txtInput_7.LostFocus
        General1.Lost_focus_txt(txtInput_7)
    End Sub

    Private Sub txtInput_8_TextChanged() Handles txtInput_8.TextChanged
        InputData(8)
    End Sub

    Private Sub txtInput_8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_8.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_8_GotFocus() Handles txtInput_8.GotFocus
        General1.Got_focus_txt(txtInput_8)
    End Sub

    Private Sub txtInput_8_LostFocus() Handles txtInput_8.LostFocus
        General1.Lost_focus_txt(txtInput_8)
    End Sub

    Private Sub txtInput_9_TextChanged() Handles txtInput_9.TextChanged
        InputData(9)
    End Sub

    Private Sub txtInput_9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_9.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_9_GotFocus() Handles txtInput_9.GotFocus
        General1.Got_focus_txt(txtInput_9)
    End Sub

    Private Sub txtInput_9_LostFocus() Handles txtInput_9.LostFocus
        General1.Lost_focus_txt(txtInput_9)
    End Sub

    ''' <summary>
    ''' Box 10 is the highest index routed to InputData in this part of the class.
    ''' </summary>
    Private Sub txtInput_10_TextChanged() Handles txtInput_10.TextChanged
        InputData(10)
    End Sub

    Private Sub txtInput_10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_10.KeyPress
        General1.KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_10_GotFocus() Handles txtInput_10.GotFocus
        General1.Got_focus_txt(txtInput_10)
    End Sub

    Private Sub txtInput_10_LostFocus() Handles txtInput_10.LostFocus
        General1.Lost_focus_txt(txtInput_10)
    End Sub


    'UPGRADE_WARNING: Event mnuHelp.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click

        Dim bResult As Boolean

        ' The help file is looked up by the name held in mAppHelpFileName before any viewer is
        ' opened.
        bResult = General1.FileExists(mAppHelpFileName)

        'check for existence of help file
        If bResult Then
            ' Help opens at its table of contents, not at a topic.
            System.Windows.Forms.Help.ShowHelp(Me, mAppHelpFileName, Windows.Forms.HelpNavigator.TableOfContents)
        Else
            Dim tMsg As String
            Dim iStyle As MsgBoxStyle
            Dim iResponse As MsgBoxResult
            Dim tTitle As String


            ' The message tells the user which file name was searched for, then offers a manual
            ' search.
            tMsg = "Help file " + mAppHelpFileName + " not found." + vbCrLf
            tMsg = tMsg + "Do you wish to find this file yourself? "

            ' The style flags are added together. DefaultButton2 makes No the default button, so
            ' pressing Enter declines the search.
            iStyle = MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2
            tTitle = "Help file not found"
            iResponse = MsgBox(tMsg, iStyle, tTitle)

            ' Only a Yes answer opens the dialog. A No answer closes the message and nothing else
            ' happens.
            If iResponse = MsgBoxResult.Yes Then

                'find help file if it exists
                With dlgOpen
                    ' dlgOpen is also used by mnuOpen_Click, which sets its own Title and Filter
                    ' each time. Changing these values here does not affect opening data files.
                    .Title = ""
                    ' The filter limits the list to files with a .chm extension.
                    .Filter = "Help files (*.chm)|*.chm"
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        ' The chosen file is opened through Process.Start, so the shell's default
                        ' handler for that file type shows it, not Help.ShowHelp. mAppHelpFileName
                        ' is not changed, so the next help click looks for the original name
                        ' again.
                        System.Diagnostics.Process.Start(.FileName)
                    End If
                End With
            Else
                'do nothing

            End If

        End If
    End Sub

    'UPGRADE_WARNING: Event mnuHelpAbout.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' The about form gets the application name, version, version date, message and registered
        ' user from the form's fields, together with the form itself.
        General1.DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mHelpAboutMessage, mRegisteredUser)
    End Sub


    'UPGRADE_WARNING: Event mnuOpen.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        With dlgOpen
            ' Title and Filter are set again on every call because mnuHelp_Click leaves dlgOpen
            ' filtered to .chm files.
            .Title = "Open existing data file"
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' RestoreData runs only when the user confirms a file. Cancel leaves the current
                ' data as it is.
                RestoreData(.FileName)
            End If
        End With
    End Sub

    'UPGRADE_WARNING: Event mnuSave.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        ' Only the Title is set here, so dlgSave keeps whatever filter and default settings it
        ' already has.
        With dlgSave
            .Title = "Save code check data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The file is saved first and added to the recent-files list afterwards. If
                ' SaveData throws, the list is not updated.
                SaveData(.FileName)

                'Add the file to the MRU list of open files
                m_MruList.Add(.FileName)    ' Update the menu items
            End If
        End With
    End Sub

    'UPGRADE_WARNING: Event cmdShape_I.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click
        Dim iCount As Integer
        ' "I" is passed as the shape code, along with the list box to fill and the current sort
        ' direction. The call returns how many sections it loaded.
        iCount = modSectionPropertiesData.LoadSectionsListBoxByShape("I", lstSections, mReverseOrder)
        ' When the count is zero, mSelectedShape keeps its previous value, so the reverse button
        ' keeps working with the last shape that loaded.
        If iCount = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If
    End Sub

    'UPGRADE_WARNING: Event cmdShape_C.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_C.Click
        Dim iCount As Integer
        ' The channel shape is passed as the code "[", and the same code is stored on success.
        iCount = modSectionPropertiesData.LoadSectionsListBoxByShape("[", lstSections, mReverseOrder)
        If iCount = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If
    End Sub

    'UPGRADE_WARNING: Event cmdShape_RHS.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdShape_RHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_RHS.Click
        Dim iCount As Integer
        ' Hollow rectangular sections use the code "[]".
        iCount = modSectionPropertiesData.LoadSectionsListBoxByShape("[]", lstSections, mReverseOrder)
        If iCount = 0 Then
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If
    End Sub

    'UPGRADE_WARNING: Event cmdShape_CHS.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdShape_CHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_CHS.Click
        Dim iCount As Integer
        ' Circular hollow sections use the code "O".
        iCount = modSectionPropertiesData.LoadSectionsListBoxByShape("O", lstSections, mReverseOrder)
        If iCount = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "O"
        End If
    End Sub

    'UPGRADE_WARNING: Event cmdShape_All.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdShape_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_All.Click
        Dim iCount As Integer
        ' "ALL" is passed in the same shape argument as the codes, and it is stored like a shape
        ' on success.
        iCount = modSectionPropertiesData.LoadSectionsListBoxByShape("ALL", lstSections, mReverseOrder)
        If iCount = 0 Then
            MsgBox("No sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If
    End Sub

    'UPGRADE_WARNING: Event cmdShape_reverse.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_reverse.Click
        ' The direction is flipped before the reload, so the list is rebuilt in the new order. For
        ' example, if it was False, the reload runs with True.
        mReverseOrder = Not mReverseOrder
        ' The last stored shape code is reused here. The count is discarded, so an empty result
        ' shows no message, unlike the shape buttons.
        Dim iCount As Integer = modSectionPropertiesData.LoadSectionsListBoxByShape(mSelectedShape, lstSections, mReverseOrder)

    End Sub

	'UPGRADE_WARNING: Event cmdContinuousBeam.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdContinuousBeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdContinuousBeam.Click

		' Each click creates a new instance, so several analysis windows can be open at once.
		Dim frm As New frmSpanAnalysis
		frm.Show()
		' These properties are set after Show. Show raises the new form's Load event, so code in
		' Load sees their default values.
		frm.CallingForm = Me
		frm.IsCalledFromExe = True

		' Only the exact value "US" selects US units. Any other value of mLoadUnits, including an
		' empty string, selects SI.
		If mLoadUnits = "US" Then
			frm.Units = "US"
		Else
			frm.Units = "SI"
		End If

		' Both buttons are made visible only when the form is opened from here.
		frm.cmdUseMomentValue.Visible = True
		frm.cmdUseShearValue.Visible = True


	End Sub


End Class
