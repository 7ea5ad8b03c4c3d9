' Form event handlers that collect beam input (span lengths, loads for each span, cross-sections
' and end conditions) and then start the stiffness analysis. Loads are held in five grids, one per
' tab, and are copied into the mcBeams items only when the analysis runs. Span lengths and
' sections are written straight into mcBeams items 1 to 5 as they are entered. Tab index 0 to 4
' maps to span, grid and beam 1 to 5 throughout. Most edits end with DrawLoading, and the section
' handlers share mSelectedShape and mReverseOrder so that a re-sort repeats the last successful
' shape search.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The row is written to the grid only after check_load_data runs. bError decides whether the
    ''' row is written and the span label and drawing are refreshed.
    ''' </summary>
    Private Sub cmdAddLoad_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles cmdAddLoad.Click
        'it's easier to build the collection from the dgv than it is
        'to add from here so we get here to set what span we are working
        'on and set that dgv to add to; we then initiate the dgv add sub
        'then we copy the dgv to the collection to run analysis
        Dim dgvToAddTo As DataGridView
        Dim bError As Boolean = False
        Dim sType As String = ""
        Dim dPa As Double
        Dim dPb As Double
        Dim dDist_a As Double
        Dim dDist_b As Double

        ' Val reads only the leading numeric part of each box, so empty or non-numeric text
        ' becomes 0 and text such as "3.5kN" becomes 3.5.
        dPa = Val(txt_load_w_0.Text)
        dPb = Val(txt_load_w_1.Text)
        dDist_a = Val(txt_dist_l_0.Text)
        dDist_b = Val(txt_dist_l_1.Text)

        ' Clear the message first so that a message from an earlier click does not stay on screen
        ' after a valid add.
        DisplayError(lblError, "clear")

        'simple save check
        If dPa = 0 And dPb = 0 And dDist_a = 0 And dDist_b = 0 Then
            DisplayError(lblError, "Enter load and distance values")
            Exit Sub
        End If

        'set grid
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                dgvToAddTo = dgvSpan1
            Case 1
                dgvToAddTo = dgvSpan2
            Case 2
                dgvToAddTo = dgvSpan3
            Case 3
                dgvToAddTo = dgvSpan4
            Case 4
                dgvToAddTo = dgvSpan5
        End Select

        'load type for display
        Select Case mLoadKey
            Case 1
                sType = "point"
            Case 2
                sType = "moment"
            Case 3
                sType = "UDL"
            Case 4
                sType = "trapz."
        End Select

        ' check against span
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                check_load_data(mcBeams.Item(1).span, _
                  mLoadKey, dPa, dPb, dDist_a, dDist_b, _
                  bError, 1)

            Case 1
                check_load_data(mcBeams.Item(2).span, _
                  mLoadKey, dPa, dPb, dDist_a, dDist_b, _
                  bError, 2)

            Case 2
                check_load_data(mcBeams.Item(3).span, _
                  mLoadKey, dPa, dPb, dDist_a, dDist_b, _
                  bError, 3)

            Case 3
                check_load_data(mcBeams.Item(4).span, _
                  mLoadKey, dPa, dPb, dDist_a, dDist_b, _
                  bError, 4)

            Case 4
                check_load_data(mcBeams.Item(5).span, _
                  mLoadKey, dPa, dPb, dDist_a, dDist_b, _
                  bError, 5)
        End Select

        ' A failed check returns before anything is written, so the grid, label and drawing stay
        ' as they were.
        If bError Then
            Exit Sub
        End If

        'routine to add to grid
        WriteLoadToDGV(dgvToAddTo, mLoadKey, _
                       sType, dPa, dPb, _
                       dDist_a, dDist_b)

        ' Reset the label, then show which span is being loaded, matching what
        ' tabSpanLoads_SelectedIndexChanged shows.
        DisplayWarning(lblError, "CLEAR")
        'update span drawing
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select
        ' Redraw so the new row shows on the span diagram.
        DrawLoading()
    End Sub
    Private Sub txtSpanL1_TextChanged(sender As System.Object, e As System.EventArgs) _
                                    Handles txtSpanL1.TextChanged
        ' Store the span before CheckSpanInput so the check sees the new value. This runs on every
        ' keystroke, so a half-typed or empty box briefly stores 0.
        mcBeams.Item(1).span = Val(txtSpanL1.Text)
        Dim bError As Boolean = False
        ' The drawing is refreshed only when CheckSpanInput does not set bError, so an invalid
        ' span leaves the last good drawing on screen.
        CheckSpanInput(bError)
        If bError Then Exit Sub

        DrawLoading()
    End Sub
    Private Sub txtSpanL2_TextChanged(sender As System.Object, e As System.EventArgs) _
                                    Handles txtSpanL2.TextChanged
        ' Same pattern as span 1: store first, check, then redraw only if the check passes.
        mcBeams.Item(2).span = Val(txtSpanL2.Text)
        Dim bError As Boolean = False
        CheckSpanInput(bError)
        If bError Then Exit Sub
        DrawLoading()
    End Sub

    Private Sub txtSpanL3_TextChanged(sender As System.Object,
                                      e As System.EventArgs) _
                                    Handles txtSpanL3.TextChanged
        ' Same pattern as span 1, for beam item 3.
        mcBeams.Item(3).span = Val(txtSpanL3.Text)
        Dim bError As Boolean = False
        CheckSpanInput(bError)
        If bError Then Exit Sub
        DrawLoading()
    End Sub

    Private Sub txtSpanL4_TextChanged(sender As System.Object, e As System.EventArgs) _
                                    Handles txtSpanL4.TextChanged
        ' Same pattern as span 1, for beam item 4.
        mcBeams.Item(4).span = Val(txtSpanL4.Text)
        Dim bError As Boolean = False
        CheckSpanInput(bError)
        If bError Then Exit Sub
        DrawLoading()
    End Sub

    Private Sub txtSpanL5_TextChanged(sender As System.Object, e As System.EventArgs) _
                                    Handles txtSpanL5.TextChanged
        ' Same pattern as span 1, for beam item 5.
        mcBeams.Item(5).span = Val(txtSpanL5.Text)
        Dim bError As Boolean = False
        CheckSpanInput(bError)
        If bError Then Exit Sub
        DrawLoading()
    End Sub

    ''' <summary>
    ''' A value edited directly in a grid cell changes the loading, so redraw once the edit is
    ''' committed.
    ''' </summary>
    Private Sub dgvSpan1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan1.CellEndEdit
        DrawLoading()
    End Sub
    ''' <summary>
    ''' Redraw after an edit in the span 2 grid.
    ''' </summary>
    Private Sub dgvSpan2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan2.CellEndEdit
        DrawLoading()
    End Sub
    ''' <summary>
    ''' Redraw after an edit in the span 3 grid.
    ''' </summary>
    Private Sub dgvSpan3_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan3.CellEndEdit
        DrawLoading()
    End Sub
    ''' <summary>
    ''' Redraw after an edit in the span 4 grid.
    ''' </summary>
    Private Sub dgvSpan4_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan4.CellEndEdit
        DrawLoading()
    End Sub
    ''' <summary>
    ''' Redraw after an edit in the span 5 grid.
    ''' </summary>
    Private Sub dgvSpan5_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSpan5.CellEndEdit
        DrawLoading()
    End Sub

#Region "row delete sub"
    ''' <summary>
    ''' Removes the selected rows of one span grid and redraws.
    ''' </summary>
    Private Sub DeleteDGVrows(dgv As DataGridView)
        Dim row As DataGridViewRow
        For Each row In dgv.SelectedRows
            ' Any exception from Remove is swallowed and the loop goes on to the next selected
            ' row. For example, DataGridView throws when asked to remove the uncommitted new-row
            ' placeholder.
            Try 'this error only happens if the dgv is empty
                dgv.Rows.Remove(row)
            Catch ex As Exception

            End Try
        Next

        DrawLoading() 'so loading is updated
    End Sub
#End Region

#Region "section handlers"
    ''' <summary>
    ''' Fires when a section file is picked. It reads the file, refills the section list with every
    ''' shape in file order, selects the first entry and remembers the file.
    ''' </summary>
    Private Sub cboSectionFile_SelectedIndexChanged(sender As System.Object, _
                                                    e As System.EventArgs) Handles cboSectionFile.SelectedIndexChanged

        Dim iRes As Integer

        'A section file has been selected get the file name
        mSectionDataFile = modSectionPropertiesData.SectionsListBoxSelected(cboSectionFile.Text, dlgOpen)
        'Using the file name read in the section data
        modSectionPropertiesData.Read_Input_File(mSectionDataFile, dlgOpen, False)
        'No shape is selected, but run sub anyway to put all
        'shapes into combo box labels same as shape lookup buttons
        mSelectedShape = "ALL"
        ' order of shapes is find order in file
        mReverseOrder = False
        'load specific shape string to combo box
        iRes = LoadSectionsComboBoxByShape(mSelectedShape, _
                                           cboSections, _
                                           mReverseOrder)
        'Set box to the first data item
        If cboSections.Items.Count > 0 Then cboSections.SelectedIndex = 0
        ' save selected section file in registry
        SaveSetting("SpanAnalysis", "Sectionfile", "datafile", _
                     cboSectionFile.Text)
    End Sub
    ''' <summary>
    ''' Each shape button fills the list with one shape code and returns the number found.
    ''' </summary>
    Private Sub cmdShape_I_Click(sender As System.Object,
                                 e As System.EventArgs) _
                            Handles cmdShape_I.Click

        Dim iResult As Integer

        iResult = LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)
        ' A zero count leaves mSelectedShape unchanged, so the reverse button keeps using the last
        ' shape that found sections.
        If iResult = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If
    End Sub
    Private Sub cmdShape_C_Click(sender As System.Object, _
                                 e As System.EventArgs) _
                            Handles cmdShape_C.Click
        Dim iResult As Integer

        ' "[" is the shape code passed for channels. It is kept in mSelectedShape only when
        ' sections are found.
        iResult = LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)
        If iResult = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If
    End Sub

    Private Sub cmdShape_RHS_Click(sender As System.Object, _
                                   e As System.EventArgs) _
                            Handles cmdShape_RHS.Click

        Dim iRes As Integer

        ' "[]" is the shape code passed for RHS/HSS sections. It is kept only when sections are
        ' found.
        iRes = LoadSectionsComboBoxByShape("[]", cboSections, mReverseOrder)
        If iRes = 0 Then
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If

    End Sub
    Private Sub cmdShape_CHS_Click(sender As System.Object, _
                                   e As System.EventArgs) _
                            Handles cmdShape_CHS.Click

        Dim iRes As Integer

        ' "O" is the shape code passed for CHS/pipe sections. It is kept only when sections are
        ' found.
        iRes = LoadSectionsComboBoxByShape("O", cboSections, mReverseOrder)
        If iRes = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "O"
        End If

    End Sub
    Private Sub cmdShape_All_Click(sender As System.Object, _
                                   e As System.EventArgs) _
                            Handles cmdShape_All.Click

        Dim iRes As Integer

        ' "ALL" fills the list with every shape, the same search
        ' cboSectionFile_SelectedIndexChanged runs.
        iRes = LoadSectionsComboBoxByShape("ALL", cboSections, mReverseOrder)
        If iRes = 0 Then
            MsgBox("No sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If
    End Sub
    ''' <summary>
    ''' Toggles the sort direction and repeats the current shape search. The returned count is
    ''' ignored, so an empty result shows no message.
    ''' </summary>
    Private Sub cmdShape_reverse_Click(sender As System.Object, _
                                       e As System.EventArgs) Handles cmdShape_reverse.Click

        Dim iRes As Integer

        mReverseOrder = Not mReverseOrder

        'Will redo search and refill comboBox
        iRes = LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)

    End Sub
    ''' <summary>
    ''' Exit on an empty selection so SetSections runs only for a real section name.
    ''' </summary>
    Private Sub cboSections_SelectedIndexChanged(sender As System.Object, _
                                                   e As System.EventArgs) _
                                                   Handles cboSections.SelectedIndexChanged

        'The user has changed the selected section with the mouse

        If cboSections.SelectedItem = "" Then Exit Sub

        SetSections()

    End Sub
    ''' <summary>
    ''' Writes the chosen section's area and bending inertia into the beams selected by the check
    ''' boxes. The analysis later requires both values to be above zero.
    ''' </summary>
    Private Sub cmdApplySections_Click() Handles cmdApplySections.Click

        Dim dConvert As Double

        Try
            ' Tab 0 uses a catalog section from mBeamSection. Any other tab uses the values typed
            ' by the user, which are stored without conversion.
            If tabSection.SelectedIndex = 0 Then
                ' dConvert scales a length. If mUnits is neither "SI" nor "US", it stays 0, so Ax
                ' and Ibend become 0 and cmdRunAnalysis_Click then reports "has no section".
                If mUnits = "SI" Then
                    dConvert = 1
                ElseIf mUnits = "US" Then
                    dConvert = 0.03937007874015748
                    'these unit changes are going to mess with whether a solve button was used,
                    'or if the file was saved and reloaded when can they occur?
                Else
                End If
                'catalog sections
                If chkSectionAll.Checked = True Then ' all spans
                    For Each mBeam As cBeam In mcBeams
                        With mBeam
                            .Description = cboSections.Text
                            .Notes = ("All = " & cboSections.Text)
                            ' Area is scaled by dConvert squared and inertia by dConvert to the
                            ' fourth. For example, an area of 1000 in "US" gives 1000 ×
                            ' 0.0393700787² ≈ 1.55.
                            .Ax = mBeamSection.Area * dConvert ^ 2
                            .Ibend = mBeamSection.Imajor * dConvert ^ 4
                        End With
                    Next
                Else
                    ' Each span box is checked on its own, so any mix of spans can take the same
                    ' section in one click.
                    If chkSection1.Checked = True Then
                        With mcBeams.Item(1)
                            .Description = cboSections.Text
                            .Notes = ("1 = " & cboSections.Text)
                            .Ax = mBeamSection.Area * dConvert ^ 2
                            .Ibend = mBeamSection.Imajor * dConvert ^ 4
                        End With
                    End If
                    If chkSection2.Checked = True Then
                        With mcBeams.Item(2)
                            .Description = cboSections.Text
                            .Notes = ("2 = " & cboSections.Text)
                            .Ax = mBeamSection.Area * dConvert ^ 2
                            .Ibend = mBeamSection.Imajor * dConvert ^ 4
                        End With
                    End If
                    If chkSection3.Checked = True Then
                        With mcBeams.Item(3)
                            .Description = cboSections.Text
                            .Notes = ("3 = " & cboSections.Text)
                            .Ax = mBeamSection.Area * dConvert ^ 2
                            .Ibend = mBeamSection.Imajor * dConvert ^ 4
                        End With
                    End If
                    If chkSection4.Checked = True Then
                        With mcBeams.Item(4)
                            .Description = cboSections.Text
                            .Notes = ("4 = " & cboSections.Text)
                            .Ax = mBeamSection.Area * dConvert ^ 2
                            .Ibend = mBeamSection.Imajor * dConvert ^ 4
                        End With
                    End If
                    If chkSection5.Checked = True Then
                        With mcBeams.Item(5)
                            .Description = cboSections.Text
                            .Notes = ("5 = " & cboSections.Text)
                            .Ax = mBeamSection.Area * dConvert ^ 2
                            .Ibend = mBeamSection.Imajor * dConvert ^ 4
                        End With
                    End If
                End If
            Else
                'user defined sections
                Dim dArea As Double = Val(txtUserArea.Text)
                Dim dIbend As Double = Val(txtUserIbend.Text)
                ' The user-defined branch follows the same rule as the catalog one: "All" updates
                ' every beam, otherwise only the checked spans.
                If chkSectionAll.Checked = True Then ' all spans
                    For Each mBeam As cBeam In mcBeams
                        With mBeam
                            .Description = "User defined"
                            .Notes = "All = User defined"
                            .Ax = dArea
                            .Ibend = dIbend
                        End With
                    Next
                Else
                    If chkSection1.Checked = True Then
                        With mcBeams.Item(1)
                            .Description = "User def."
                            .Notes = "1 User defined"
                            .Ax = dArea
                            .Ibend = dIbend
                        End With
                    End If
                    If chkSection2.Checked = True Then
                        With mcBeams.Item(2)
                            .Description = "User def."
                            .Notes = "2 User defined"
                            .Ax = dArea
                            .Ibend = dIbend
                        End With
                    End If
                    If chkSection3.Checked = True Then
                        With mcBeams.Item(3)
                            .Description = "User def."
                            .Notes = "3 User defined"
                            .Ax = dArea
                            .Ibend = dIbend
                        End With
                    End If
                    If chkSection4.Checked = True Then
                        With mcBeams.Item(4)
                            .Description = "User def."
                            .Notes = "4 User defined"
                            .Ax = dArea
                            .Ibend = dIbend
                        End With
                    End If
                    If chkSection5.Checked = True Then
                        With mcBeams.Item(5)
                            .Description = "User def."
                            .Notes = "5 User defined"
                            .Ax = dArea
                            .Ibend = dIbend
                        End With
                    End If
                End If
            End If
            ' Success clears the message and returns the button to its default look.
            DisplayError(lblError, "Clear")
            cmdApplySections.BackColor = Color.FromKnownColor(KnownColor.Control)
            cmdApplySections.UseVisualStyleBackColor = True
        Catch ex As Exception
            ' Any failure is reported with this one message, for example when mcBeams.Item of a
            ' checked span throws. Spans handled before the failure keep their new values.
            DisplayError(lblError, "Check spans to assign sections")
        End Try


    End Sub
#End Region

#Region "Analysis"
    ''' <summary>
    ''' Validates spans and sections, copies each grid into its beam's load collection, moves load
    ''' distances from span-local to whole-beam positions and runs the stiffness analysis.
    ''' </summary>
    Private Sub cmdRunAnalysis_Click(sender As System.Object,
                                     e As System.EventArgs) Handles cmdRunAnalysis.Click
        Dim mBeam As cBeam
        Dim iBeam As Int16
        Dim bError As Boolean = False

        DisplayError(lblError, "Clear")

        ' The result of CheckSpanInput is not acted on yet. bError carries into the section loop
        ' and stops the run at the check below together with any section error.
        CheckSpanInput(bError)

        'check for sections
        For iBeam = 1 To mNumbSpans
            mBeam = mcBeams.Item(iBeam)
            If mBeam.Ax <= 0 Then
                bError = True
                DisplayError(lblError,
                    "Span " & iBeam & " has no section")
            End If
            If mBeam.Ibend <= 0 Then
                bError = True
                DisplayError(lblError,
                    "Span " & iBeam & " has no section")
            End If
        Next
        If bError Then Exit Sub

        'copy the dgv load to mcbeams
        For iBeam = 1 To mNumbSpans
            If iBeam = 1 Then mcBeams.Item(iBeam).cloads = BuildLoadCollectionFromDGV(dgvSpan1)
            If iBeam = 2 Then mcBeams.Item(iBeam).cloads = BuildLoadCollectionFromDGV(dgvSpan2)
            If iBeam = 3 Then mcBeams.Item(iBeam).cloads = BuildLoadCollectionFromDGV(dgvSpan3)
            If iBeam = 4 Then mcBeams.Item(iBeam).cloads = BuildLoadCollectionFromDGV(dgvSpan4)
            If iBeam = 5 Then mcBeams.Item(iBeam).cloads = BuildLoadCollectionFromDGV(dgvSpan5)
        Next

        ' build start offsets for all spans
        For iBeam = 1 To mNumbSpans
            mBeam = mcBeams.Item(iBeam)
            mBeam.StartOffset = 0
        Next

        ' Each offset is the sum of the spans before it. For example, spans 6, 8 and 5 give
        ' offsets 0, 6 and 14.
        For iBeam = 1 To mNumbSpans
            mBeam = mcBeams.Item(iBeam)
            If iBeam = 1 Then mBeam.StartOffset = 0
            If iBeam = 2 Then mBeam.StartOffset = mcBeams.Item(1).span
            If iBeam = 3 Then mBeam.StartOffset = mcBeams.Item(1).span + mcBeams.Item(2).span
            If iBeam = 4 Then mBeam.StartOffset = mcBeams.Item(1).span + mcBeams.Item(2).span +
                                                   mcBeams.Item(3).span
            If iBeam = 5 Then mBeam.StartOffset = mcBeams.Item(1).span + mcBeams.Item(2).span +
                                mcBeams.Item(3).span + mcBeams.Item(4).span
        Next

        'move loads
        Dim mLoad As cBeamLoad
        ' Add each span's offset to both load distances. A load at 2 on span 3 of the example
        ' above moves to 16. The shift applies to the collections built above on this run.
        For iBeam = 1 To mNumbSpans
            mBeam = mcBeams.Item(iBeam)
            For Each mLoad In mBeam.cLoads
                mLoad.Dist_a += mBeam.StartOffset
                mLoad.Dist_b += mBeam.StartOffset
            Next
        Next

        ' Beams now hold sections, loads in whole-beam positions and offsets, which is the state
        ' RunStiffnessAnalysis is left to use.
        RunStiffnessAnalysis()

    End Sub
#End Region

#Region "option handlers"
    ''' <summary>
    ''' Each radio button passes its fixed index to the shared start-condition handler.
    ''' </summary>
    Private Sub opt_ec_start_0_CheckedChanged() Handles opt_ec_start_0.CheckedChanged
        opt_ec_start_CheckedChanged(0)
    End Sub
    Private Sub opt_ec_start_1_CheckedChanged() Handles opt_ec_start_1.CheckedChanged
        opt_ec_start_CheckedChanged(1)
    End Sub
    Private Sub opt_ec_start_2_CheckedChanged() Handles opt_ec_start_2.CheckedChanged
        opt_ec_start_CheckedChanged(2)
    End Sub
    Private Sub opt_ec_start_3_CheckedChanged() Handles opt_ec_start_3.CheckedChanged
        opt_ec_start_CheckedChanged(3)
    End Sub

    ''' <summary>
    ''' Each radio button passes its fixed index to the shared end-condition handler.
    ''' </summary>
    Private Sub opt_ec_end_0_CheckedChanged() Handles opt_ec_end_0.CheckedChanged
        opt_ec_end_CheckedChanged(0)
    End Sub
    Private Sub opt_ec_end_1_CheckedChanged() Handles opt_ec_end_1.CheckedChanged
        opt_ec_end_CheckedChanged(1)
    End Sub
    Private Sub opt_ec_end_2_CheckedChanged() Handles opt_ec_end_2.CheckedChanged
        opt_ec_end_CheckedChanged(2)
    End Sub
    Private Sub opt_ec_end_3_CheckedChanged() Handles opt_ec_end_3.CheckedChanged
        opt_ec_end_CheckedChanged(3)
    End Sub

    ''' <summary>
    ''' Sets mEC_end to "pin", "fixed", "free" or "slide" and shows the matching support image.
    ''' Index 2, "free", hides all three images. The handler does not read the button's Checked
    ''' value.
    ''' </summary>
    Private Sub opt_ec_end_CheckedChanged(ByVal Index As Int16)
        Select Case Index
            Case 0
                mEC_end = "pin" : im_ec_end_p.Visible = True : im_ec_end_f.Visible = False : im_ec_end_s.Visible = False
            Case 1
                mEC_end = "fixed" : im_ec_end_p.Visible = False : im_ec_end_f.Visible = True : im_ec_end_s.Visible = False
            Case 2
                mEC_end = "free" : im_ec_end_p.Visible = False : im_ec_end_f.Visible = False : im_ec_end_s.Visible = False
            Case 3
                mEC_end = "slide" : im_ec_end_p.Visible = False : im_ec_end_f.Visible = False : im_ec_end_s.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Same mapping as opt_ec_end_CheckedChanged for the start support, setting mEC_start and the
    ''' im_ec_st images.
    ''' </summary>
    Private Sub opt_ec_start_CheckedChanged(ByVal Index As Int16)
        Select Case Index
            Case 0
                mEC_start = "pin" : im_ec_st_p.Visible = True : im_ec_st_f.Visible = False : im_ec_st_s.Visible = False
            Case 1
                mEC_start = "fixed" : im_ec_st_p.Visible = False : im_ec_st_f.Visible = True : im_ec_st_s.Visible = False
            Case 2
                mEC_start = "free" : im_ec_st_p.Visible = False : im_ec_st_f.Visible = False : im_ec_st_s.Visible = False
            Case 3
                mEC_start = "slide" : im_ec_st_p.Visible = False : im_ec_st_f.Visible = False : im_ec_st_s.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Keep the label showing which span the add and delete buttons will act on.
    ''' </summary>
    Private Sub tabSpanLoads_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles tabSpanLoads.SelectedIndexChanged
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DisplayWarning(lblError, "Loading span 1")
            Case 1
                DisplayWarning(lblError, "Loading span 2")
            Case 2
                DisplayWarning(lblError, "Loading span 3")
            Case 3
                DisplayWarning(lblError, "Loading span 4")
            Case 4
                DisplayWarning(lblError, "Loading span 5")
        End Select

    End Sub
#End Region

#Region "delete span loads"
    ''' <summary>
    ''' Removes the selected rows from the open tab's grid only.
    ''' </summary>
    Private Sub cmdDeleteSpanLoad_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteSpanLoad.Click
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                DeleteDGVrows(dgvSpan1)
            Case 1
                DeleteDGVrows(dgvSpan2)
            Case 2
                DeleteDGVrows(dgvSpan3)
            Case 3
                DeleteDGVrows(dgvSpan4)
            Case 4
                DeleteDGVrows(dgvSpan5)
        End Select

        ' DeleteDGVrows has already redrawn, so this second call redraws the same state again.
        DrawLoading()
    End Sub
    ''' <summary>
    ''' Clears every load row of the open tab's grid. The other spans' grids are left as they are.
    ''' </summary>
    Private Sub cmdDeleteAllSpanLoads_Click(sender As System.Object, e As System.EventArgs) Handles cmdDeleteAllSpanLoads.Click
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                dgvSpan1.Rows.Clear()
            Case 1
                dgvSpan2.Rows.Clear()
            Case 2
                dgvSpan3.Rows.Clear()
            Case 3
                dgvSpan4.Rows.Clear()
            Case 4
                dgvSpan5.Rows.Clear()
        End Select

        ' Redraw so the cleared span shows no loads.
        DrawLoading()
    End Sub
#End Region

End Class
