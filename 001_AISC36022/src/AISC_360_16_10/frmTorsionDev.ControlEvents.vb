' Event handlers for the torsion code-check form. Text-box focus, key and text-change events go to
' shared helpers, with InputTextChanged given a number that identifies the field. Menu handlers
' cover printing, opening and saving data files, and help; other handlers load section files and
' shapes, pick the load case, and start the check or the 2D analysis. Handlers share state in
' mDesignMethod, mSelectedShape, mReverseOrder, mLoadCase and mUseCheckPointsTable. The 2D path
' needs an order: Run 2D analysis must be pressed first, because it is what enables the button
' that checks the analysis.
Option Strict Off
Option Explicit On

Imports SecureOnCloudClient

Imports ExtendedRichTextBox
Imports devDeptShared
Imports AISC_360_16_10.clsUtility
Imports UserData_NET


Namespace AISC_360_22
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form

    ' Expanded (True) or normal layout of the top-10, flexure points and results grids.
    Private mTop10Expanded, mFlexPointsExpanded, mResultsExpanded As Boolean

#Region " frmMain.frm"
    'static form, no dynamic controls created


















    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        ' The Boolean passed to PrintOutput is the only difference between printing and
        ' previewing; preview passes True.
        Call PrintOutput(False)

    End Sub
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        Call PrintOutput(True)

    End Sub

    Private Sub mnuPrintWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'writing to Word would be very useful
        'but time consuming

    End Sub
    Private Sub cmdMoreData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        'create a dic for the user manual pages
        mCrun.DataDisplayContents = "codedata"

    End Sub
    Private Sub txtInput_0_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.GotFocus
        Call Got_focus_txt(txtInput_0)
    End Sub

    Private Sub txtInput_0_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInput_0.KeyPress
        Call KeyPress_TAB(e)
    End Sub

    Private Sub txtInput_0_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_0.LostFocus
        Call Lost_focus_txt(txtInput_0)
    End Sub

    ''' <summary>
    ''' The number passed to InputTextChanged identifies the field. This file uses 0, 1, 2, 3, 4 and
    ''' 12.
    ''' </summary>
    Private Sub txtInput_0_TextChanged() Handles txtInput_0.TextChanged
        'Cb
        Call InputTextChanged(0)

    End Sub
    ''' <summary>
    ''' These txtInput_3 handlers are wired to txt_Lb_LTB, not to a control named txtInput_3, and
    ''' report field index 3.
    ''' </summary>
    Private Sub txtInput_3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Lb_LTB.GotFocus
        Call Got_focus_txt(txt_Lb_LTB)
    End Sub
    Private Sub txtInput_3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Lb_LTB.KeyPress
        Call KeyPress_TAB(e)
    End Sub
    Private Sub txtInput_3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Lb_LTB.LostFocus
        Call Lost_focus_txt(txt_Lb_LTB)
    End Sub
    Private Sub txtInput_3_TextChanged() Handles txt_Lb_LTB.TextChanged
        'B1 and B3 (B2 is the plate inertia)
        Call InputTextChanged(3)
    End Sub
    ''' <summary>
    ''' This handler has no Handles clause, so it only runs if attached elsewhere; it reports field
    ''' index 12.
    ''' </summary>
    Private Sub txtMz_Torsion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Mz
        Call InputTextChanged(12)
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        AISC_360_16_10.frmTorsionHelp.Show()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click

        Call DisplayAboutForm(Me, mAppName, mAppVersion, mAppVersionDate, mAppAboutMessage, mRegisteredUser)

    End Sub
    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        'open existing data file
        With dlgOpen
            .Title = "Open existing data file"
            ' The filter allows any extension, so FileRead gets whatever file the user picks.
            .Filter = "All files (*.*)|*.*"
            ' Cancelling the dialog reads nothing.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call FileRead(.FileName)
            End If
        End With

    End Sub
    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        With dlgSave
            'code checks - AISC 360 convention, e.g. F2-2 means torsion for rectangular plates and box sections
            .Title = "Save code check data"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                Call FileSave(.FileName)
                ' A file joins the recent-files list only after a successful save dialog; opening
                ' a file does not add it here.
                m_MruList.Add(.FileName)

            End If

        End With

    End Sub
    Private Sub optDesignLRFD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesignLRFD.CheckedChanged
        ' Skips the update while the form is initialising, so setting the radio buttons in code
        ' does not redraw the screen.
        If IsInitialising Then Exit Sub

        ' Only the radio that becomes checked writes mDesignMethod, but SetScreenForDesignMethod
        ' runs for both the unchecked and the checked button's events.
        If optDesignLRFD.Checked Then mDesignMethod = "LRFD"
        Call SetScreenForDesignMethod()

    End Sub

    Private Sub optDesignASD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDesignASD.CheckedChanged
        If IsInitialising Then Exit Sub

        If optDesignASD.Checked Then mDesignMethod = "ASD"
        Call SetScreenForDesignMethod()

    End Sub

    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click
        Dim intSections As Integer
        ' The shape code "I" filters the combo box, and the call returns how many sections
        ' matched. On zero, mSelectedShape keeps its previous value, so the reverse button reloads
        ' the old shape.
        intSections = mSectPropsData.LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)
        If intSections = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If

    End Sub
    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_C.Click
        Dim intSections As Integer
        ' Channels are selected with the code "[", which is also the value stored in
        ' mSelectedShape.
        intSections = mSectPropsData.LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)
        If intSections = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If

    End Sub

    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_reverse.Click
        Dim intSections As Integer

        ' Toggles the order and reloads the list for the current shape; the returned count is not
        ' used here.
        mReverseOrder = Not mReverseOrder
        intSections = mSectPropsData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

    End Sub


    Private Sub cboSectionFile_SelectedIndexChanged() Handles cboSectionFile.SelectedIndexChanged

        Dim intSections As Integer

        ' The combo text is resolved to a data file, which is read before the list is rebuilt.
        ' Shape and order are then reset to "ALL" and forward so that no earlier filter carries
        ' over to the new file.
        mSectionDataFile = mSectPropsData.SectionsListBoxSelected(Me.cboSectionFile.Text, Me.dlgOpen)
        mSectPropsData.Read_Input_File(mSectionDataFile, Me.dlgOpen, False)

        mSelectedShape = "ALL"
        mReverseOrder = False

        intSections = mSectPropsData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

        ' A file that gave no sections leaves nothing to select.
        If intSections > 0 Then cboSections.SelectedIndex = 0

        ' SaveSetting stores the chosen file name in the user's Visual Basic application settings
        ' in the registry.
        SaveSetting("AISC_360Torsion", "Sectionfile", "datafile", Me.cboSectionFile.Text)

    End Sub

    Private Sub txtTorque_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTorque.Enter
        'P
        Call Got_focus_txt(txtTorque)
        ' Entering the torque, alpha L or span box enables lbl_Fy_set; nothing in this file
        ' disables it again.
        lbl_Fy_set.Enabled = True

    End Sub

    Private Sub txtTorque_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTorque.Leave
        'P
        Call Lost_focus_txt(txtTorque)

    End Sub
    Private Sub txtTorque_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTorque.KeyPress
        'P
        Call KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtTorque_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTorque.TextChanged
        Call InputTextChanged(1)

    End Sub

    ''' <summary>
    ''' The txtZ_ handlers are wired to txtAlphaL and report field index 2.
    ''' </summary>
    Private Sub txtZ_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaL.Enter
        'P
        Call Got_focus_txt(txtAlphaL)
        lbl_Fy_set.Enabled = True

    End Sub

    Private Sub txtZ_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaL.Leave
        'P
        Call Lost_focus_txt(txtAlphaL)

    End Sub

    Private Sub txtZ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAlphaL.KeyPress
        'P
        Call KeyPress_TAB(eventArgs)
    End Sub

    Private Sub txtZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlphaL.TextChanged
        'B
        Call InputTextChanged(2)

    End Sub
    Private Sub txtSpan_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan.Enter
        Call Got_focus_txt(txtSpan)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtSpan_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan.Leave
        'P
        Call Lost_focus_txt(txtSpan)

    End Sub
    Private Sub txtSpan_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan.KeyPress
        'P
        Call KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtSpan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpan.TextChanged
        Call InputTextChanged(4)
    End Sub
    Private Sub btnRunCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunCheck.Click
        ' mUseCheckPointsTable is True for the direct check and False for the 2D run, so RunCheck
        ' and Run2D can tell which source of check points to use.
        mUseCheckPointsTable = True
        Call RunCheck()
    End Sub
    Private Sub btnDGVdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDGVdelete.Click
        ' Selected rows are removed one by one, and an exception on one row is swallowed so the
        ' loop continues with the next.
        For Each row As DataGridViewRow In Me.dgvFlexPoints.SelectedRows
            Try
                dgvFlexPoints.Rows.Remove(row)
            Catch ex As Exception
                'in this case there is no problem so ignore it and move on to the next one
            End Try
        Next

    End Sub
    ''' <summary>
    ''' There is no Handles clause, so the save runs only if this handler is attached elsewhere.
    ''' </summary>
    Private Sub btnDGVsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call SaveCheckPointsCollection()
    End Sub

    Private Sub lsvLoadCases_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lsvLoadCases.SelectedIndexChanged
        Dim lngItemNo As Integer

        ' Item 0 never becomes a load case. The list index is used directly as the case number and
        ' as the image index, so selecting item 3 sets mLoadCase to 3, shows image 3 and labels it
        ' "Case 3".
        If lsvLoadCases.FocusedItem.Index > 0 Then
            lngItemNo = lsvLoadCases.FocusedItem.Index
            mLoadCase = lngItemNo
            picLoadcase.Image = imgListLoadCases.Images(lsvLoadCases.FocusedItem.Index)
            lblLoadCase.Visible = False
            lblSelectedCase.Text = "Case " & mLoadCase

            Select Case mLoadCase
                ' Alpha L can be edited only for cases 3 and 5.
                Case 3, 5
                    lblAlphaL.Enabled = True
                    txtAlphaL.Enabled = True
                Case 1, 7
                    ' With Option Strict Off, the integer 1 is converted to the text "1". The
                    ' change raises txtAlphaL.TextChanged and so InputTextChanged(2). In cases
                    ' other than 1, 3, 5 and 7, the box is disabled but keeps its old value.
                    txtAlphaL.Text = 1
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
                Case Else
                    lblAlphaL.Enabled = False
                    txtAlphaL.Enabled = False
            End Select

        End If

    End Sub

    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        ' CallingObject is set before Show so the user-section form knows which form opened it.
        ' The CHS, RHS and symmetry option 1 choices are disabled after the form is shown.
        frmUserSection.CallingObject = Me
        frmUserSection.Show()
        frmUserSection.optShape_CHS.Enabled = False
        frmUserSection.optShape_RHS.Enabled = False
        frmUserSection.optSymmetry_1.Enabled = False

        ' Any value of mLoadUnits other than "US" gives millimetres.
        If mLoadUnits = "US" Then
            frmUserSection.CodeCheckUnits = "in"
        Else
            frmUserSection.CodeCheckUnits = "mm"
        End If

    End Sub

    Private Sub btnRun2Danalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun2Danalysis.Click
        mUseCheckPointsTable = False
        Call Run2D()
        ' The Analyse 2D button becomes usable only once Run2D has been called.
        btnAnalyse2D.Enabled = True

    End Sub

    Private Sub btnAnalyse2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnalyse2D.Click
        Call Run2DAnalysisCheck()
    End Sub

    Private Sub btnHelp2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp2D.Click
        Dim strHelp As String

        strHelp = "Press the 'Run 2D analysis' button to see the analysis form." & vbCrLf
        strHelp = strHelp & "Enter the (non-torsional) beam loading and when done press the 'Code check results' button. This will then display the output." & vbCrLf
        strHelp = strHelp & "It is not necessary to close the 2D analysis form before pressing the 'Code check the analysis' button."

        MsgBox(strHelp, MsgBoxStyle.Information, "Help on 2D")

    End Sub

    ''' <summary>
    ''' Cells are compared as Single, not as text, so "9" sorts before "10". Setting Handled stops
    ''' the grid's default text comparison. Neither sort handler has a Handles clause.
    ''' </summary>
    Private Sub dgvTop10_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs)
        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True

    End Sub
    Private Sub dgvResults_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs)
        e.SortResult = CSng(e.CellValue1).CompareTo(CSng(e.CellValue2))
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Despite its name, this runs on a cell double-click and toggles between two layouts. Expanded
    ''' is Top 0 with height 261, and normal is Top 82 with height 179, so the bottom edge stays at
    ''' 261 either way. BringToFront keeps the enlarged grid above overlapping controls.
    ''' </summary>
    Private Sub dgvTop10_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTop10.CellDoubleClick
        mTop10Expanded = Not mTop10Expanded
        With dgvTop10
            .BringToFront()
            If mTop10Expanded Then
                .Top = 0
                .Height = 261
            Else
                .Top = 82
                .Height = 179
            End If
        End With

    End Sub

    ''' <summary>
    ''' Expanded, the grid spans 0 to 260. Normal, it spans 60 to 221, so in this grid the bottom
    ''' edge also moves.
    ''' </summary>
    Private Sub dgvFlexPoints_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFlexPoints.CellDoubleClick
        mFlexPointsExpanded = Not mFlexPointsExpanded
        With dgvFlexPoints
            .BringToFront()
            If mFlexPointsExpanded Then
                .Top = 0
                .Height = 260
            Else
                .Top = 60
                .Height = 161
            End If
        End With

    End Sub
    ''' <summary>
    ''' The results grid keeps its bottom edge at 622 in both layouts: 36 + 586 expanded and 416 +
    ''' 206 normal.
    ''' </summary>
    Private Sub dgvResults_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResults.CellDoubleClick
        mResultsExpanded = Not mResultsExpanded
        With dgvResults
            .BringToFront()
            If mResultsExpanded Then
                .Top = 36
                .Height = 586
            Else
                .Top = 416
                .Height = 206
            End If
        End With

    End Sub


#End Region 'frmMain.frm

End Class
End Namespace
