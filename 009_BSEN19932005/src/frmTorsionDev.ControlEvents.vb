' Event handlers for the torsion design form, which pass user actions on to the form's shared
' routines and state. The shape buttons and the section-file combo reload cboSections through
' LoadSectionsComboBoxByShape, using the shape filter and sort order held in mSelectedShape and
' mReverseOrder. The input text boxes send focus and key events to common helpers and report each
' edit to InputTextChanged with a fixed field index. The run buttons set mUseCheckpointsTable
' before calling RunCheck or Run2D. The load-case list sets mLoadCase and decides whether the l/L
' input can be edited, and a double-click on a results grid toggles it between two sizes.
Option Explicit On
Option Strict Off

Imports System.Math
Partial Public Class frmTorsionDev
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' mSelectedShape changes only when the filter matches at least one section, so an empty result
    ''' leaves the reverse button re-sorting the last shape that did match.
    ''' </summary>
    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click
        Dim nCount As Integer

        nCount = LoadSectionsComboBoxByShape("I", Me.cboSections, mREverseOrder)
        If nCount = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If

    End Sub

    ''' <summary>
    ''' Channel sections are filtered by the key "[" rather than a letter, and that same key is
    ''' stored in mSelectedShape for later reloads.
    ''' </summary>
    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_C.Click
        Dim nCount As Integer

        nCount = LoadSectionsComboBoxByShape("[", Me.cboSections, mREverseOrder)
        If nCount = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If

    End Sub

    ''' <summary>
    ''' The sort order is flipped first and the list is then reloaded with the current shape filter;
    ''' right after a file change that filter is "ALL".
    ''' </summary>
    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_reverse.Click
        Dim nCount As Integer

        mReverseOrder = Not mREverseOrder
        nCount = LoadSectionsComboBoxByShape(mSelectedShape, Me.cboSections, mREverseOrder)

    End Sub


    ''' <summary>
    ''' The handler has no parameters, which Visual Basic accepts for an event through relaxed
    ''' delegate conversion.
    ''' </summary>
    Private Sub cboSectionFile_SelectedIndexChanged() Handles cboSectionFile.SelectedIndexChanged
        Dim nCount As Integer

        ' SectionsListBoxSelected resolves the combo text to a file path, and the path is read
        ' straight away, so the section data is replaced before the list is rebuilt.
        mSectionDataFile = modSectionPropertiesData.SectionsListBoxSelected(cboSectionFile.Text, dlgOpen)
        modSectionPropertiesData.Read_Input_File(mSectionDataFile, dlgOpen, False)

        ' The filter and order are reset so a newly loaded file lists every section in the default
        ' order, and a shape left over from the previous file cannot hide sections.
        mSelectedShape = "ALL"
        mREverseOrder = False
        nCount = LoadSectionsComboBoxByShape(mSelectedShape, Me.cboSections, mREverseOrder)

        ' Index 0 is selected only when a section loaded, since selecting index 0 of an empty list
        ' raises an exception.
        If nCount > 0 Then
            Me.cboSections.SelectedIndex = 0
        End If
        ' The chosen file name is written to the per-user application settings store under the
        ' "SpanAnalysis" / "Sectionfile" / "datafile" keys.
        SaveSetting("SpanAnalysis", "Sectionfile", "datafile", Me.cboSectionFile.Text)

    End Sub

    ''' <summary>
    ''' Each input box follows the same pattern: Enter and Leave go to the shared focus helpers,
    ''' KeyPress goes to KeyPress_TAB, and entering a box also enables lbl_Fy_set.
    ''' </summary>
    Private Sub txtTorque_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTorque.Enter
        Got_focus_txt(txtTorque)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtTorque_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTorque.Leave
        Lost_focus_txt(txtTorque)
    End Sub
    Private Sub txtTorque_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTorque.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtTorque_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTorque.TextChanged
        ' Each TextChanged handler passes a fixed index that identifies its field: 0 txtInput_11,
        ' 1 torque, 2 txtAlphaL, 3 txtLb_LTB, 4 span, 5 txtInput_12, 7 txtInput_Cmz.
        InputTextChanged(1)
    End Sub

    ''' <summary>
    ''' These handlers are named txtZ but are wired to txtAlphaL through their Handles clauses, and
    ''' the Handles clause is what decides which control raises them.
    ''' </summary>
    Private Sub txtZ_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaL.Enter
        Got_focus_txt(txtAlphaL)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtZ_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAlphaL.Leave
        Lost_focus_txt(txtAlphaL)

    End Sub
    Private Sub txtZ_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAlphaL.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtZ_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAlphaL.TextChanged
        InputTextChanged(2)
    End Sub

    Private Sub txtSpan_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan.Enter
        Got_focus_txt(Me.txtSpan)
        lbl_Fy_set.Enabled = True
    End Sub
    Private Sub txtSpan_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSpan.Leave
        Lost_focus_txt(Me.txtSpan)

    End Sub
    Private Sub txtSpan_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtSpan.KeyPress
        KeyPress_TAB(eventArgs)
    End Sub
    Private Sub txtSpan_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpan.TextChanged
        InputTextChanged(4)
    End Sub

	''' <summary>
	''' The flag is set to True before RunCheck and to False on the 2D path, so its value tells the
	''' shared check code which source of in-plane loading is active.
	''' </summary>
	Private Sub btnRunCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunCheck.Click
        mUseCHeckpointsTable = True

        RunCheck()

    End Sub

    ''' <summary>
    ''' A row that the grid refuses to remove, such as the uncommitted new row, raises an exception.
    ''' That exception is swallowed so the loop goes on to the other selected rows.
    ''' </summary>
    Private Sub btnDGVdelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDGVdelete.Click

        Dim row As DataGridViewRow
        For Each row In dgvFlexPoints.SelectedRows
            Try
                dgvFlexPoints.Rows.Remove(row)
            Catch ex As Exception
            End Try
        Next

    End Sub

    Private Sub btnDGVsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        SaveCheckPointsCollection()

    End Sub

    ''' <summary>
    ''' The list index doubles as the case number and also picks the image from imgListLoadCases,
    ''' and index 0 is ignored. For example, selecting item 3 sets mLoadCase to 3, shows image 3 and
    ''' the text "Case 3", and enables the l/L input.
    ''' </summary>
    Private Sub lsvLoadCases_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvLoadCases.SelectedIndexChanged

        Dim icase As Integer

        If lsvLoadCases.FocusedItem.Index > 0 Then

            mLoadCase = lsvLoadCases.FocusedItem.Index
            Me.picLoadcase.Image = imgListLoadCases.Images.Item(lsvLoadcases.FocusedItem.Index)
            Me.lblLoadCase.Visible = False
            Me.lblSelectedCase.Text = "Case " & (mLoadCase)

            ' Some cases have non=zero l/L, others (1 and 7) do not.
            ' If the case is changed then reset the l/L and the textboxes.
            Select Case mLoadCase
                Case 3, 5
                    Me.lblALphaL.Enabled = True
                    Me.txtAlphal.Enabled = True
                ' Cases 1 and 7 force l/L to 1 before the box is disabled, and setting Text raises
                ' TextChanged, so InputTextChanged(2) also runs with the forced value.
                Case 1, 7
                    Me.txtAlphaL.Text = CStr(1)
                    Me.lblAlphaL.Enabled = False
                    Me.txtAlphal.Enabled = False
				' Other cases disable the box but keep whatever value was last typed in it.
				Case Else
                    Me.lblAlphaL.Enabled = False
                    Me.txtAlphal.Enabled = False
            End Select

        End If

    End Sub

    ''' <summary>
    ''' Show is modeless, so the shape options and units on frmUserSection are set after it opens.
    ''' Units are "in" when mLoadUnits is "US" and "mm" for any other value.
    ''' </summary>
    Private Sub cmdUserSection_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUserSection.Click
        frmUserSection.CallingObject = Me
        frmUserSection.Show()
        frmUserSection.optShape_CHS.Enabled = False
        frmUserSection.optShape_RHS.Enabled = False
        If mLoadUnits = "US" Then
            frmUserSection.CodeCheckUnits = "in"
        Else
            frmUserSection.CodeCheckUnits = "mm"
        End If

    End Sub

    ''' <summary>
    ''' cmdAnalyse2D is enabled here, after Run2D returns, so the code check on the 2D results comes
    ''' after a 2D run.
    ''' </summary>
    Private Sub cmdRun2Danalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRun2Danalysis.Click

        mUseCheckPointsTable = False

        Run2D()
        Me.cmdAnalyse2D.Enabled = True

    End Sub

    Private Sub cmdAnalyse2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAnalyse2D.Click
        Run2DAnalysisCheck()
    End Sub

    Private Sub btnHelp2D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp2D.Click
        Dim msg As String
        msg = "Press the 'Run 2D analysis' button to see the analysis form." & vbNewLine
        msg = msg & "Enter the beam loading and when done press the 'Code check results' button. This will then display the output." & vbNewLine
        msg = msg & "It is not necessary to close the 2D analysis form before pressing the 'Code check the analysis' button."
        MsgBox(msg, MsgBoxStyle.Information, "Help on 2D")

    End Sub

    ''' <summary>
    ''' Cells are compared as Single, so 9.5 sorts before 10, whereas plain text order would put
    ''' "10" first. A cell holding Nothing converts to 0, and e.Handled stops the grid's own text
    ''' comparison.
    ''' </summary>
    Private Sub dgvTop10_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgvTop10.SortCompare
        e.SortResult = (CType(e.CellValue1, Single)).CompareTo(CType(e.CellValue2, Single))
        e.Handled = True
    End Sub

    Private Sub dgvResults_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles dgvResults.SortCompare
        e.SortResult = (CType(e.CellValue1, Single)).CompareTo(CType(e.CellValue2, Single))
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Each grid has its own flag, which starts False, so the first double-click expands the grid
    ''' and the next one restores it. For dgvTop10 both layouts end at the same bottom edge: 82 +
    ''' 179 = 261 and 0 + 261 = 261.
    ''' </summary>
    Private mblnExpandTopTen As Boolean
    Private Sub dgvTop10_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTop10.CellDoubleClick
        mblnExpandTopTen = Not mblnExpandTopTen
        With dgvTop10
            .BringToFront()
            If mblnExpandTopTen Then
                .Top = 0
                .Height = 261
            Else
                .Top = 82
                .Height = 179
            End If
        End With
    End Sub

    Private mblnExpandFP As Boolean
    ''' <summary>
    ''' Despite the handler's name it runs on CellDoubleClick. The normal layout ends at 60 + 161 =
    ''' 221 and the expanded one at 260, so the expanded grid reaches lower as well as higher.
    ''' </summary>
    Private Sub dgvFlexPoints_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFlexPoints.CellDoubleClick
        mblnExpandFP = Not mblnExpandFP
        With dgvFlexPoints
            .BringToFront()
            If mblnExpandFP Then
                .Top = 0
                .Height = 260
            Else
                .Top = 60
                .Height = 161
            End If
        End With
    End Sub

    Private mblnExpandResults As Boolean
    ''' <summary>
    ''' As with dgvTop10, the bottom edge stays fixed: 416 + 206 = 622 and 36 + 586 = 622, so the
    ''' grid grows upward only.
    ''' </summary>
    Private Sub dgvResults_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResults.CellDoubleClick
        mblnExpandResults = Not mblnExpandResults
        With dgvResults
            .BringToFront()
            If mblnExpandResults Then
                .Top = 36
                .Height = 586
            Else
                .Top = 416
                .Height = 206
            End If
        End With
    End Sub

    ''' <summary>
    ''' The icon is copied before ShowDialog, and the dialog blocks this form until it is closed,
    ''' unlike the modeless help forms below.
    ''' </summary>
    Private Sub cmdBetaFactors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBetaFactors.Click
        frmCm_EC3_2005.Icon = Me.Icon
        frmCm_EC3_2005.ShowDialog()
    End Sub

    Private Sub cmdSN003_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSN003.Click
        frmC1C2.Show()

    End Sub

    Private Sub txtLb_LTB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLb_LTB.TextChanged
        InputTextChanged(3)
    End Sub

    Private Sub txtInput_11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_11.TextChanged
        InputTextChanged(0)
    End Sub

    Private Sub txtInput_12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_12.TextChanged
        InputTextChanged(5)
    End Sub

    Private Sub txtInput_Cmz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput_Cmz.TextChanged
        InputTextChanged(7)
    End Sub

    Private Sub btnViewCalcDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewCalcDetails.Click
        DisplayCalcDetails()
    End Sub

    Private Sub cmdHelpB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpB3.Click
        frmTableB3_Cmz.Show()
    End Sub

    Private Sub cmdHelpChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelpChannels.Click
        frmHelpChannels.Show()

    End Sub


End Class
