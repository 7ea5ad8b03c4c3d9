' Handles the joint form's menu, text-box, combo-box and option-button events, mostly by
' forwarding to helpers kept elsewhere in the partial class. Each numbered input box routes Enter,
' Leave, KeyPress and TextChanged to the same four shared helpers, passing its own number to
' txtIn_TextChanged. Picking a section file reloads mSectPropData and refills the chord and both
' brace combo boxes. Picking a section copies its depth, flange width and web thickness into that
' member's three boxes, then calls Recalculate_All. The flags mIsLoading, mIsInitialising and
' mIsPrintAllowed stop handlers from acting while the form is being filled or when input is not
' usable.
Option Strict Off
Option Explicit On

Imports AI_Error
Imports ExtendedRichTextBox
Imports General1
Imports SecureOnline
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing

Namespace AISC_360_22
Partial Public Class frmAISC360_22_joints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves through FileSave and then records the chosen path in the recent-files list, so a
    ''' cancelled dialog changes neither the file nor the list.
    ''' </summary>
    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        'Save data
        With dlgSave
            .Title = "Save joint data"
            If (.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                FileSave(.FileName)
                ' Added only after FileSave returns, so a path reaches the list only when the save
                ' call did not throw.
                m_MruList.Add(.FileName)
            End If
        End With
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' Passes the form and the module-level application name, version, version date, about text
        ' and registered user straight to the shared about dialog.
        DisplayAboutForm(Me, mAppName, mVersion, mVersionDate, mAppAboutMessage, mRegisteredUser)
    End Sub

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        ' mIsPrintAllowed is set outside these handlers; when it is False the user gets a message
        ' instead of output, so PrintOutput is never reached with unusable data.
        If (mIsPrintAllowed) Then
            PrintOutput(False)
        Else
            Dim Msg As String = "Cannot print. Insufficient data. Have you any input errors?"
            MsgBox(Msg, MsgBoxStyle.Critical, "Printing error")
        End If
    End Sub

    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        If (mIsPrintAllowed) Then
            ' Same guard as the print handler; the only difference is the True argument handed to
            ' PrintOutput.
            PrintOutput(True)
        Else
            Dim Msg As String = "Cannot print. Insufficient data. Have you any input errors?"
            MsgBox(Msg, MsgBoxStyle.Critical, "Printing error")
        End If
    End Sub

    '-----------------------------------------------------------------------
    ' TEXT BOX METHODS
    '
    ' GOTFOCUS FLAGS THAT THE CONTENTS SHOULD BE SELECTED
    ' LOSTFOCUS CHECKS THAT THE CONTENTS ARE OF THE CORRECT FORMAT
    ' AND WITHIN THE CORRECT RANGE
    ' (FOR INTEGER and DOUBLE ONLY - STRINGS DON'T MATTER)
    '-----------------------------------------------------------------------
    Private Sub txtIn_01_Enter() Handles txtIn_01.Enter
        ' Every numbered box uses this same four-handler pattern, so adding a box means copying
        ' all four and passing the box's own number to txtIn_TextChanged.
        Got_focus_txt(txtIn_01)
    End Sub
    Private Sub txtIn_01_Leave() Handles txtIn_01.Leave
        ' Lost_focus_txt receives the control itself rather than its number, so the numbering used
        ' by txtIn_TextChanged does not apply to it.
        Lost_focus_txt(txtIn_01)
    End Sub
    Private Sub txtIn_01_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_01.KeyPress
        ' One shared key handler for all boxes; it receives the KeyPressEventArgs, so it can
        ' change how the key is handled for whichever box raised it.
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_01_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_01.TextChanged
        ' The number passed here must match the box name, because the shared handler only receives
        ' the number and not the control.
        txtIn_TextChanged(1)
    End Sub
    '
    Private Sub txtIn_02_Enter() Handles txtIn_02.Enter
        Got_focus_txt(txtIn_02)
    End Sub
    Private Sub txtIn_02_Leave() Handles txtIn_02.Leave
        Lost_focus_txt(txtIn_02)
    End Sub
    Private Sub txtIn_02_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_02.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_02_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_02.TextChanged
        txtIn_TextChanged(2)
    End Sub
    '
    Private Sub txtIn_03_Enter() Handles txtIn_03.Enter
        Got_focus_txt(txtIn_03)
    End Sub
    Private Sub txtIn_03_Leave() Handles txtIn_03.Leave
        Lost_focus_txt(txtIn_03)
    End Sub
    Private Sub txtIn_03_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_03.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_03_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_03.TextChanged
        txtIn_TextChanged(3)
    End Sub
    '
    Private Sub txtIn_04_Enter() Handles txtIn_04.Enter
        Got_focus_txt(txtIn_04)
    End Sub
    Private Sub txtIn_04_Leave() Handles txtIn_04.Leave
        Lost_focus_txt(txtIn_04)
    End Sub
    Private Sub txtIn_04_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_04.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_04_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_04.TextChanged
        txtIn_TextChanged(4)
    End Sub
    '
    Private Sub txtIn_06_Enter() Handles txtIn_06.Enter
        Got_focus_txt(txtIn_06)
    End Sub
    Private Sub txtIn_06_Leave() Handles txtIn_06.Leave
        Lost_focus_txt(txtIn_06)
    End Sub
    Private Sub txtIn_06_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_06.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_06_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_06.TextChanged
        ' Numbers are not contiguous, so txtIn_TextChanged must work from the number given and not
        ' assume a dense range.
        txtIn_TextChanged(6)
    End Sub
    '
    Private Sub txtIn_07_Enter() Handles txtIn_07.Enter
        Got_focus_txt(txtIn_07)
    End Sub
    Private Sub txtIn_07_Leave() Handles txtIn_07.Leave
        Lost_focus_txt(txtIn_07)
    End Sub
    Private Sub txtIn_07_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_07.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_07_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_07.TextChanged
        txtIn_TextChanged(7)
    End Sub
    '
    Private Sub txtIn_11_Enter() Handles txtIn_11.Enter
        Got_focus_txt(txtIn_11)
    End Sub
    Private Sub txtIn_11_Leave() Handles txtIn_11.Leave
        Lost_focus_txt(txtIn_11)
    End Sub
    Private Sub txtIn_11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_11.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_11.TextChanged
        txtIn_TextChanged(11)
    End Sub
    '
    Private Sub txtIn_12_Enter() Handles txtIn_12.Enter
        Got_focus_txt(txtIn_12)
    End Sub
    Private Sub txtIn_12_Leave() Handles txtIn_12.Leave
        Lost_focus_txt(txtIn_12)
    End Sub
    Private Sub txtIn_12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_12.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_12.TextChanged
        txtIn_TextChanged(12)
    End Sub
    '
    Private Sub txtIn_13_Enter() Handles txtIn_13.Enter
        Got_focus_txt(txtIn_13)
    End Sub
    Private Sub txtIn_13_Leave() Handles txtIn_13.Leave
        Lost_focus_txt(txtIn_13)
    End Sub
    Private Sub txtIn_13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_13.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_13.TextChanged
        txtIn_TextChanged(13)
    End Sub
    '
    Private Sub txtIn_14_Enter() Handles txtIn_14.Enter
        Got_focus_txt(txtIn_14)
    End Sub
    Private Sub txtIn_14_Leave() Handles txtIn_14.Leave
        Lost_focus_txt(txtIn_14)
    End Sub
    Private Sub txtIn_14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_14.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_14.TextChanged
        txtIn_TextChanged(14)
    End Sub
    '
    Private Sub txtIn_15_Enter() Handles txtIn_15.Enter
        Got_focus_txt(txtIn_15)
    End Sub
    Private Sub txtIn_15_Leave() Handles txtIn_15.Leave
        Lost_focus_txt(txtIn_15)
    End Sub
    Private Sub txtIn_15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_15.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_15.TextChanged
        txtIn_TextChanged(15)
    End Sub
    '
    Private Sub txtIn_16_Enter() Handles txtIn_16.Enter
        Got_focus_txt(txtIn_16)
    End Sub
    Private Sub txtIn_16_Leave() Handles txtIn_16.Leave
        Lost_focus_txt(txtIn_16)
    End Sub
    Private Sub txtIn_16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_16.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_16.TextChanged
        txtIn_TextChanged(16)
    End Sub
    '
    Private Sub txtIn_17_Enter() Handles txtIn_17.Enter
        Got_focus_txt(txtIn_17)
    End Sub
    Private Sub txtIn_17_Leave() Handles txtIn_17.Leave
        Lost_focus_txt(txtIn_17)
    End Sub
    Private Sub txtIn_17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_17.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_17.TextChanged
        txtIn_TextChanged(17)
    End Sub
    '
    Private Sub txtIn_18_Enter() Handles txtIn_18.Enter
        Got_focus_txt(txtIn_18)
    End Sub
    Private Sub txtIn_18_Leave() Handles txtIn_18.Leave
        Lost_focus_txt(txtIn_18)
    End Sub
    Private Sub txtIn_18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_18.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_18.TextChanged
        txtIn_TextChanged(18)
    End Sub
    '
    Private Sub txtIn_21_Enter() Handles txtIn_21.Enter
        Got_focus_txt(txtIn_21)
    End Sub
    Private Sub txtIn_21_Leave() Handles txtIn_21.Leave
        Lost_focus_txt(txtIn_21)
    End Sub
    Private Sub txtIn_21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_21.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_21.TextChanged
        txtIn_TextChanged(21)
    End Sub
    '
    Private Sub txtIn_22_Enter() Handles txtIn_22.Enter
        Got_focus_txt(txtIn_22)
    End Sub
    Private Sub txtIn_22_Leave() Handles txtIn_22.Leave
        Lost_focus_txt(txtIn_22)
    End Sub
    Private Sub txtIn_22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_22.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_22_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_22.TextChanged
        txtIn_TextChanged(22)
    End Sub
    '
    Private Sub txtIn_23_Enter() Handles txtIn_23.Enter
        Got_focus_txt(txtIn_23)
    End Sub
    Private Sub txtIn_23_Leave() Handles txtIn_23.Leave
        Lost_focus_txt(txtIn_23)
    End Sub
    Private Sub txtIn_23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_23.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_23_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_23.TextChanged
        txtIn_TextChanged(23)
    End Sub
    '
    Private Sub txtIn_24_Enter() Handles txtIn_24.Enter
        Got_focus_txt(txtIn_24)
    End Sub
    Private Sub txtIn_24_Leave() Handles txtIn_24.Leave
        Lost_focus_txt(txtIn_24)
    End Sub
    Private Sub txtIn_24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_24.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_24_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_24.TextChanged
        txtIn_TextChanged(24)
    End Sub
    '
    Private Sub txtIn_25_Enter() Handles txtIn_25.Enter
        Got_focus_txt(txtIn_25)
    End Sub
    Private Sub txtIn_25_Leave() Handles txtIn_25.Leave
        Lost_focus_txt(txtIn_25)
    End Sub
    Private Sub txtIn_25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_25.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_25.TextChanged
        txtIn_TextChanged(25)
    End Sub
    '
    Private Sub txtIn_26_Enter() Handles txtIn_26.Enter
        Got_focus_txt(txtIn_26)
    End Sub
    Private Sub txtIn_26_Leave() Handles txtIn_26.Leave
        Lost_focus_txt(txtIn_26)
    End Sub
    Private Sub txtIn_26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_26.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_26.TextChanged
        txtIn_TextChanged(26)
    End Sub
    '
    Private Sub txtIn_27_Enter() Handles txtIn_27.Enter
        Got_focus_txt(txtIn_27)
    End Sub
    Private Sub txtIn_27_Leave() Handles txtIn_27.Leave
        Lost_focus_txt(txtIn_27)
    End Sub
    Private Sub txtIn_27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_27.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_27_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_27.TextChanged
        txtIn_TextChanged(27)
    End Sub
    '
    Private Sub txtIn_28_Enter() Handles txtIn_28.Enter
        Got_focus_txt(txtIn_28)
    End Sub
    Private Sub txtIn_28_Leave() Handles txtIn_28.Leave
        Lost_focus_txt(txtIn_28)
    End Sub
    Private Sub txtIn_28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIn_28.KeyPress
        KeyPress_TAB(e)
    End Sub
    Private Sub txtIn_28_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIn_28.TextChanged
        txtIn_TextChanged(28)
    End Sub

    Private Sub cmdShape_reverse_Click(sender As Object, e As EventArgs) Handles cmdShape_reverse.Click
        ' Flips the sort direction on every click; the section-file handler resets it to False so
        ' a later click always starts from the loaded order.
        mReverseOrder = Not mReverseOrder
        ' Loads through a newly created cSectionPropertiesData instance, not through
        ' mSectPropData, which the section-file handler fills with Read_Input_File.
        Dim obj As New cSectionPropertiesData
        Dim howmany As Integer
        ' The same "[]" shape filter and current direction are applied to all three combo boxes,
        ' so chord and braces always share one order; the last argument is True here but False in
        ' the section-file handler.
        howmany = obj.LoadSectionsComboBoxByShape("[]", cboSectionChord, mReverseOrder, True)
        howmany = obj.LoadSectionsComboBoxByShape("[]", cboSectionBrace1, mReverseOrder, True)
        howmany = obj.LoadSectionsComboBoxByShape("[]", cboSectionBrace2, mReverseOrder, True)
    End Sub

    Private Sub txtIn_Lend_TextChanged(sender As Object, e As EventArgs) Handles txtIn_Lend.TextChanged
        ' Shares the numbered handler but passes 99, so any change to how txtIn_TextChanged reads
        ' its index has to keep this value in step.
        txtIn_TextChanged(99)
    End Sub
    Private Sub cmdHelpChordStress_Click(sender As Object, e As EventArgs) Handles cmdHelpChordStress.Click
        ' Code stress help text
        ' No control over the font size or colour.
        Dim msg As String = ""
        'Load RichTextBox
        Dim frmResults As New frmCodeData
        'Contruct text
        msg = vbCrLf & " The chord stress state factor U (K1-6) determines the stress" & vbCrLf
        ' Text is built with vbCrLf line breaks because it is shown in a plain text box on
        ' frmCodeData, which has no formatting.
        msg += " in the chord on the connected surface." & vbCrLf
        msg += " A positive axial load (Pro) puts the chord into compression." & vbCrLf
        msg += " A positive moment (Mro) puts the connected face into compression." & vbCrLf
        msg += " A negative moment (Mro) puts the connected face into tension." & vbCrLf & vbCrLf
        msg += " Note that K1.3. (page 16.1-160) states" & vbCrLf
        msg += " ...where Pro And Mro are determined in the HSS chord member on the side of the" & vbCrLf
        msg += "joint that has lower compression stress for round HSS and higher compression" & vbCrLf
        msg += "stress for rectangular HSS. Pro and Mro refer to required strengths in the HSS" & vbCrLf
        msg += "chord:  Pro = Pu For LRFD, And Pa For ASD; Mro = Mu For LRFD, And Ma For ASD." & vbCrLf
        msg += "Ensure that the appropriate values of Mro for the chord shape are entered." & vbCrLf & vbCrLf
        msg += "The values for chord loads Pro amd Mro are entered in the Pr and Mr-ip cells on the chord line."
        'Size and Show
        frmResults.Width = 500
        frmResults.Height = 400
        ' The form is shown before its caption and text are set, so the text assignment goes to a
        ' form that is already open.
        frmResults.Show()
        frmResults.Text = "Help on U factor"
        frmResults.txtData.Text = msg
    End Sub

    Private Sub mnuFileExit_Click(sender As Object, e As EventArgs) Handles mnuFileExit.Click
        ' Closing the form raises its normal closing events, so any save prompt or cleanup
        ' attached to them runs here as well.
        Me.Close()
    End Sub

    Private Sub cboSectionFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSectionFile.SelectedIndexChanged
        Dim FilePath As String = ""
        ' Only the two listed texts set a file name; any other text leaves FilePath at its initial
        ' value before it is read.
        Select Case cboSectionFile.Text
            Case "British"
                FilePath = "Sect_UK.dat"
            Case "American"
                FilePath = "Sect_US.dat"
        End Select
        ' Reads the chosen file into mSectPropData, the same object that the section-selection
        ' handlers later query with SectionByID.
        mSectPropData.Read_Input_File(FilePath, dlgOpen, False)
        ' Reset here because the lists below are reloaded in unreversed order, so the flag must
        ' match what is on screen.
        mReverseOrder = False
        mSectPropData.LoadSectionsComboBoxByShape("[]", cboSectionChord, False, False)
        mSectPropData.LoadSectionsComboBoxByShape("[]", cboSectionBrace1, False, False)
        mSectPropData.LoadSectionsComboBoxByShape("[]", cboSectionBrace2, False, False)
        ' Placeholder text is set after the reload so the boxes show no real section until the
        ' user picks one.
        cboSectionChord.Text = "Select section"
        cboSectionBrace1.Text = "Select section"
        cboSectionBrace2.Text = "Select section"
    End Sub

    Private Sub optStandardSection_CheckedChanged(sender As Object, e As EventArgs) Handles optStandardSection.CheckedChanged
        If mIsInitialising Then Exit Sub
        ' CheckedChanged fires for the button being cleared as well as the one being set, so the
        ' Checked test ensures only the selected option changes mIsStandardRHS and the panel.
        If optStandardSection.Checked = True Then
            mIsStandardRHS = True
            pnlStandardSections.Visible = True
        End If
    End Sub

    Private Sub optUserSection_CheckedChanged(sender As Object, e As EventArgs) Handles optUserSection.CheckedChanged
        ' Skipped during initialisation so setting the default option at startup does not flip
        ' mIsStandardRHS or hide the panel.
        If mIsInitialising Then Exit Sub
        If optUserSection.Checked = True Then
            mIsStandardRHS = False
            pnlStandardSections.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Copies the chosen chord section's dimensions into boxes 01 to 03, sets mIsChordSet to True
    ''' (the brace handlers set no such flag) and then recalculates.
    ''' </summary>
    Private Sub cboSectionChord_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSectionChord.SelectedIndexChanged
        ' While data is being loaded the combo box is filled programmatically, and this guard
        ' stops each such change from overwriting boxes and recalculating.
        If (mIsLoading) Then Exit Sub
        ' Relies on Option Strict Off to compare the Object SelectedItem with a string, so an
        ' empty entry ends the handler before any lookup.
        If (cboSectionChord.SelectedItem = "") Then Exit Sub

        ' Assigned before the lookup so that if SectionByID throws, the reads below use this fresh
        ' object rather than the previously selected section.
        mS_chord0 = New cSectionProperties
        Try
            ' Trim removes padding around the displayed item so the lookup uses the bare section
            ' ID.
            mS_chord0 = mSectPropData.SectionByID(Microsoft.VisualBasic.Trim(cboSectionChord.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, vbExclamation)
        End Try
        'set units
        Dim fac As Double
        ' UK values are shown unchanged as whole numbers; otherwise each value is divided by 25.4
        ' and shown to two decimals, for example a depth of 203.2 becomes 8.00.
        If mUnits = "UK" Then
            fac = 1.0
            ' Each Text assignment raises TextChanged for that box, so txtIn_TextChanged runs for
            ' 1, 2 and 3 before Recalculate_All is called.
            txtIn_01.Text = (mS_chord0.Depth / fac).ToString("0")
            txtIn_02.Text = (mS_chord0.Bflange1 / fac).ToString("0")
            txtIn_03.Text = (mS_chord0.tweb / fac).ToString("0")
        Else
            fac = 25.4
            txtIn_01.Text = (mS_chord0.Depth / fac).ToString("0.00")
            txtIn_02.Text = (mS_chord0.Bflange1 / fac).ToString("0.00")
            txtIn_03.Text = (mS_chord0.tweb / fac).ToString("0.00")
        End If
        'Flag that section has been set
        mIsChordSet = True
        'enable/disable chord input controls
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' Works like the chord handler but fills boxes 11 to 13 from mS_brace1 and sets no section
    ''' flag.
    ''' </summary>
    Private Sub cboSectionBrace1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSectionBrace1.SelectedIndexChanged
        If (mIsLoading) Then Exit Sub
        ' Exits early on an empty selection, using the same late-bound comparison as the chord
        ' handler.
        If (cboSectionBrace1.SelectedItem = "") Then Exit Sub

        mS_brace1 = New cSectionProperties
        Try
            mS_brace1 = mSectPropData.SectionByID(Microsoft.VisualBasic.Trim(cboSectionBrace1.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, vbExclamation)
        End Try
        'set units
        Dim fac As Double = 25.4
        If mUnits = "UK" Then
            fac = 1.0
            ' Whole-number display for UK units, for example a 100.4 flange width becomes 100.
            txtIn_11.Text = (mS_brace1.Depth / fac).ToString("0")
            txtIn_12.Text = (mS_brace1.Bflange1 / fac).ToString("0")
            txtIn_13.Text = (mS_brace1.tweb / fac).ToString("0")
        Else
            fac = 25.4
            ' Two decimals after dividing by 25.4, for example a 6.35 web thickness becomes 0.25.
            txtIn_11.Text = (mS_brace1.Depth / fac).ToString("0.00")
            txtIn_12.Text = (mS_brace1.Bflange1 / fac).ToString("0.00")
            txtIn_13.Text = (mS_brace1.tweb / fac).ToString("0.00")
        End If
        'enable/disable chord input controls
        Recalculate_All()
    End Sub

    ''' <summary>
    ''' Same pattern for the second brace, writing to boxes 21 to 23 from mS_brace2.
    ''' </summary>
    Private Sub cboSectionBrace2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboSectionBrace2.SelectedIndexChanged
        If (mIsLoading) Then Exit Sub
        If (cboSectionBrace2.SelectedItem = "") Then Exit Sub

        mS_brace2 = New cSectionProperties
        Try
            mS_brace2 = mSectPropData.SectionByID(Microsoft.VisualBasic.Trim(cboSectionBrace2.SelectedItem.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString, vbExclamation)
        End Try
        'set units
        Dim fac As Double = 25.4
        If mUnits = "UK" Then
            fac = 1.0
            ' Setting these texts fires txtIn_TextChanged for 21, 22 and 23 before the final
            ' recalculation.
            txtIn_21.Text = (mS_brace2.Depth / fac).ToString("0")
            txtIn_22.Text = (mS_brace2.Bflange1 / fac).ToString("0")
            txtIn_23.Text = (mS_brace2.tweb / fac).ToString("0")
        Else
            fac = 25.4
            ' Uses the same 25.4 divisor and two-decimal format as the chord and first brace, so
            ' all three members show values in the same units.
            txtIn_21.Text = (mS_brace2.Depth / fac).ToString("0.00")
            txtIn_22.Text = (mS_brace2.Bflange1 / fac).ToString("0.00")
            txtIn_23.Text = (mS_brace2.tweb / fac).ToString("0.00")
        End If
        'enable/disable chord input controls
        Recalculate_All()
    End Sub

    Private Sub mnuHelpChapterK_Click(sender As Object, e As EventArgs) Handles mnuHelpChapterK.Click
        ' The message is built as one string with vbCrLf breaks and shown in frmCodeData, the same
        ' viewer used by the chord stress help.
        Dim Msg As String = vbCrLf & "360-22 Chapter K differs significantly from 360-16 and 10 " & vbCrLf
        Msg += "360-16 removes a number of limit state equations and refers users to Chapter J." & vbCrLf
        Msg += "To avoid possible confusion, this program uses 360-16 provisions for all round HSS (CHS) " & vbCrLf
        Msg += "but limits the provisions for rectangular HSS (RHS) to those of table K3.2, K joints (gapped and overlapped)." & vbCrLf
        Msg += "For all RHS T, Y and X joints users are referred to 360-10." & vbCrLf

        Dim frmResults As New frmCodeData
        ' Unlike the chord stress help, no size or caption is set, so the form keeps its default
        ' size and title.
        frmResults.Show()
        frmResults.txtData.Text = Msg
    End Sub
End Class
'
End Namespace
