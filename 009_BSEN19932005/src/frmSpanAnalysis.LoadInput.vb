' Turns span and load input typed on the form into data for the analysis, and keeps the loading
' sketch up to date. Two helpers split one trapezoidal or uniform load into per-member rows of an
' MLD array. The load is given by its intensities and its start and end abscissae, and each member
' between consecutive nodes in ND that the load touches gets one row. Clicking a load-shape
' picture stores the load kind in mLoadKey and reshapes the entry fields; cmdAddLoad then checks
' the values against the selected span's length and writes them to that span's grid. Edits to span
' lengths or grids redraw the loading, and the section controls reload and filter the section
' list, sharing mSelectedShape and mReverseOrder between handlers.
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'sections

    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)

        ' Tu: jeden trapezoidalny uklad obciazen, ktory jest przekszalcany na obciazenia ci¹g³e
        '     rozdzielone na sk³adowe od wezla do wezla

        ' MLD - Member Load Definition

        Dim Dwyk As Double, Bwyk As Double
        ' Each row added holds start node k, end node k+1, start intensity in column 4, end
        ' intensity in column 5, start offset from the member's left node in column 6 and loaded
        ' length in column 7, while columns 3 and 14 are always written as 1.0 and 2.0. Rows are
        ' appended after the ArrayCount passed in, so the caller's count must point at the last
        ' used row and MLD must have room for one more row per member the load touches.
        Dim k As Short
        Dim i As Short

        Dim aa As Double, Pkt As Double, X As Double, Y As Double

        ' A load with both intensities zero adds no rows and leaves ArrayCount unchanged.
        If ((w1 = 0.0#) And (w2 = 0.0#)) Then
            Exit Sub

        End If

        ' aa is the intensity gradient along x, so the intensity at any x is w1 + aa*(x - A).
        ' Example: w1 = 2 at A = 1 and w2 = 8 at B = 7 give aa = (2 - 8)/(1 - 7) = 1.
        aa = (w1 - w2) / (A - B)

        ' Each member is tested against the span A to B; a member lying wholly before A or after B
        ' matches no branch and gets no row, and any part of the load past the last node is
        ' dropped.
        For k = 1 To mNumbNodesTotal - 1  ' Total Node Count
            ' Dwyk, the member length, is used only when the load covers the whole member.
            Dwyk = ND(k + 1, 1) - ND(k, 1)
            Pkt = ND(k, 1)                            ' Pkt - minimum abscissa X of the member

            ' In all cases, ND(k...) refers to the 'left' (lower) end of the member #(k)

            If ((A >= ND(k, 1)) And (A < ND(k + 1, 1))) Then

                ' The load starts on this member (A on the left node counts here, A on the right
                ' node belongs to the next member); if it also ends here, one row carries all of
                ' it, and w1 + aa*(B - A) comes out equal to w2.
                If (B <= ND(k + 1, 1)) Then

                    ArrayCount = ArrayCount + 1

                    MLD(ArrayCount, 1) = k
                    MLD(ArrayCount, 2) = k + 1
                    MLD(ArrayCount, 3) = 1.0#
                    MLD(ArrayCount, 4) = w1
                    MLD(ArrayCount, 5) = (w1 + aa * (B - A))

                    MLD(ArrayCount, 6) = (A - Pkt)
                    MLD(ArrayCount, 7) = (B - A)

                    MLD(ArrayCount, 14) = 2.0#

                End If

                ' The load runs past the right node, so only A up to that node goes on this
                ' member, and later members pick up the rest. Example with nodes at 0, 4, 10 and
                ' the load above: member 1 gets offset 1, length 3, intensities 2 to 2 + 1*(4 - 1)
                ' = 5.
                If (B > ND(k + 1, 1)) Then

                    ' Otwarcie ladunku wzgl. 2ej sciany belki - i punktu B

                    ArrayCount = ArrayCount + 1

                    MLD(ArrayCount, 1) = k
                    MLD(ArrayCount, 2) = k + 1
                    MLD(ArrayCount, 3) = 1.0#
                    MLD(ArrayCount, 4) = w1
                    MLD(ArrayCount, 5) = (w1 + aa * (ND(k + 1, 1) - A))

                    MLD(ArrayCount, 6) = (A - Pkt)
                    MLD(ArrayCount, 7) = (ND(k + 1, 1) - A)

                    MLD(ArrayCount, 14) = 2.0#

                End If

            ElseIf ((A <= ND(k, 1)) And (B >= ND(k + 1, 1))) Then 'A przed belka

                ArrayCount = ArrayCount + 1 ' Load #(k) zamyka sie za 2 sciana belki i ewentualnie na/za B

                MLD(ArrayCount, 1) = k
                MLD(ArrayCount, 2) = k + 1
                MLD(ArrayCount, 3) = 1.0#
                ' The member lies wholly under the load: the intensity is evaluated at its left
                ' node and carried across length Dwyk. Example: nodes at 4 and 6 under the load
                ' above give 5 to 7 over length 2.
                Y = w1 + aa * (Pkt - A)
                X = Y + aa * Dwyk
                MLD(ArrayCount, 4) = Y
                MLD(ArrayCount, 5) = X

                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = Dwyk

                MLD(ArrayCount, 14) = 2.0#

            ElseIf ((A <= ND(k, 1)) And ((B > ND(k, 1)) And (B < ND(k + 1, 1)))) Then 'A przed belka, 

                ' Load #(k) zamyka sie w belce
                ArrayCount = ArrayCount + 1

                ' The load began before this member and ends strictly inside it: the row starts at
                ' the left node with the intensity there and ends at B with w2. Example: nodes at
                ' 4 and 10 under the load above give 5 to 8 over length 7 - 4 = 3.
                MLD(ArrayCount, 1) = k
                MLD(ArrayCount, 2) = k + 1
                MLD(ArrayCount, 3) = 1.0#
                Y = w1 + aa * (Pkt - A)
                MLD(ArrayCount, 4) = Y
                MLD(ArrayCount, 5) = w2

                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = (B - Pkt)

                MLD(ArrayCount, 14) = 2.0#

            Else

            End If

        Next ' k

    End Sub

    ''' <summary>
    ''' Splits a uniform load w from A to B the same way as calc_trap, so every row has equal start
    ''' and end intensity and only the offset and loaded length change from case to case. Example:
    ''' nodes at 0, 4, 10 with w = 5, A = 2, B = 12 give member 1 offset 2 and length 2, and member
    ''' 2 offset 0 and length 6; the 2 past the last node is dropped.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        Dim Dwyk As Double

        Dim k As Short
        Dim i As Short

        Dim Pkt As Double

        ' A zero intensity adds no rows, whatever A and B are.
        If (w = 0.0#) Then
            Exit Sub

        End If

        For k = 1 To mNumbNodesTotal - 1  ' Total Node Count
            Dwyk = ND(k + 1, 1) - ND(k, 1)
            Pkt = ND(k, 1)                            ' Pkt - minimum abscissa X of the member

            ' In all cases, ND(k...) refers to the 'left' (lower) end of the member #(k)

            If ((A >= ND(k, 1)) And (A < ND(k + 1, 1))) Then

                If (B <= ND(k + 1, 1)) Then

                    ArrayCount = ArrayCount + 1

                    MLD(ArrayCount, 1) = k
                    MLD(ArrayCount, 2) = k + 1
                    MLD(ArrayCount, 3) = 1.0#
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w


                    MLD(ArrayCount, 6) = (A - Pkt)
                    MLD(ArrayCount, 7) = (B - A)

                    MLD(ArrayCount, 14) = 2.0#

                End If

                If (B > ND(k + 1, 1)) Then

                    ' Otwarcie ladunku wzgl. 2ej sciany belki - i punktu B

                    ArrayCount = ArrayCount + 1

                    MLD(ArrayCount, 1) = k
                    MLD(ArrayCount, 2) = k + 1
                    MLD(ArrayCount, 3) = 1.0#
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w

                    MLD(ArrayCount, 6) = (A - Pkt)
                    MLD(ArrayCount, 7) = (ND(k + 1, 1) - A)

                    MLD(ArrayCount, 14) = 2.0#

                End If

            ElseIf ((A <= ND(k, 1)) And (B >= ND(k + 1, 1))) Then 'A przed belka

                ArrayCount = ArrayCount + 1 ' Load #(k) zamyka sie za 2 sciana belki i ewentualnie na/za B

                MLD(ArrayCount, 1) = k
                MLD(ArrayCount, 2) = k + 1
                MLD(ArrayCount, 3) = 1.0#
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w


                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = Dwyk

                MLD(ArrayCount, 14) = 2.0#

            ElseIf ((A <= ND(k, 1)) And ((B > ND(k, 1)) And (B < ND(k + 1, 1)))) Then 'A przed belka, 

                ' Load #(k) zamyka sie w belce
                ArrayCount = ArrayCount + 1

                MLD(ArrayCount, 1) = k
                MLD(ArrayCount, 2) = k + 1
                MLD(ArrayCount, 3) = 1.0#
                ' The load ends inside this member, so the row starts at the left node and its
                ' length is B - Pkt.
                MLD(ArrayCount, 4) = w
                MLD(ArrayCount, 5) = w

                MLD(ArrayCount, 6) = 0.0#
                MLD(ArrayCount, 7) = (B - Pkt)

                MLD(ArrayCount, 14) = 2.0#

            Else

            End If

        Next ' k

    End Sub

    ' SLOTS - events
    Private Sub picPoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picPoint.Click
        ' Load Input
        mLoadType = "point"
        ' mLoadKey (1 point, 2 moment, 3 UDL, 4 trapezoid) is what cmdAddLoad_Click turns into a
        ' grid label and passes to check_load_data. A point load needs one value P and one
        ' distance a, so the second value and distance fields are hidden below.
        mLoadKey = 1
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True
        lbl_load_w_0.Text = "P"
        ' Unit labels follow mUnits: "SI" gives kN and m, and any other value gives kip and ft.
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kN"
        Else
            lbl_load_units_0.Text = "kip"
        End If
        lbl_load_l_0.Text = "dist. a"
        txt_load_w_0.Focus()

        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
        txt_dist_l_1.Visible = False
        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = False

        ' The status line names the span whose tab is selected, with tab index 0 to 4 meaning
        ' spans 1 to 5; any other index leaves the line as it was.
        Select Case tabSpanLoads.SelectedIndex
            Case 0
                Call DisplayWarning(lblError, "Loading span 1")
            Case 1
                Call DisplayWarning(lblError, "Loading span 2")
            Case 2
                Call DisplayWarning(lblError, "Loading span 3")
            Case 3
                Call DisplayWarning(lblError, "Loading span 4")
            Case 4
                Call DisplayWarning(lblError, "Loading span 5")
        End Select
        ' Choosing a load kind enables the add button.
        cmdAddLoad.Enabled = True
    End Sub

    Private Sub picMoment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMoment.Click
        mLoadType = "mom"
        ' A moment uses the same one-value, one-distance layout as a point load, with moment
        ' units.
        mLoadKey = 2
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True
        lbl_load_w_0.Text = "M"
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kNm"
        Else
            lbl_load_units_0.Text = "kip-ft"
        End If

        lbl_load_l_0.Text = "dist. a"
        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True
        txt_load_w_0.Focus()

        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
        txt_dist_l_1.Visible = False
        lbl_load_units_3.Visible = False

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                Call DisplayWarning(lblError, "Loading span 1")
            Case 1
                Call DisplayWarning(lblError, "Loading span 2")
            Case 2
                Call DisplayWarning(lblError, "Loading span 3")
            Case 3
                Call DisplayWarning(lblError, "Loading span 4")
            Case 4
                Call DisplayWarning(lblError, "Loading span 5")
        End Select
        cmdAddLoad.Enabled = True
    End Sub

    Private Sub picUDL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUDL.Click
        mLoadType = "udl"
        ' A UDL takes one intensity w1 and two distances a and b; the second intensity field stays
        ' hidden.
        mLoadKey = 3
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_w_0.Text = "w1"
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kN/m"
        Else
            lbl_load_units_0.Text = "kip/ft"
        End If

        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True
        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True
        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Visible = True
        txt_dist_l_1.Visible = True
        If mUnits = "SI" Then
            lbl_load_units_3.Text = "m"
        Else
            lbl_load_units_3.Text = "ft"
        End If
        lbl_load_units_3.Visible = True
        lbl_load_l_1.Text = "dist. b"

        txt_load_w_0.Focus()

        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_units_1.Visible = False

        Select Case tabSpanLoads.SelectedIndex
            Case 0
                Call DisplayWarning(lblError, "Loading span 1")
            Case 1
                Call DisplayWarning(lblError, "Loading span 2")
            Case 2
                Call DisplayWarning(lblError, "Loading span 3")
            Case 3
                Call DisplayWarning(lblError, "Loading span 4")
            Case 4
                Call DisplayWarning(lblError, "Loading span 5")
        End Select
        cmdAddLoad.Enabled = True
    End Sub

    Private Sub picTrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTrap.Click
        mLoadType = "trap"
        ' Of the four load kinds, only the trapezoid shows all four entry fields: w1 and w2 with
        ' intensity units, and distances a and b with length units.
        mLoadKey = 4
        lbl_load_w_0.Visible = True
        lbl_load_w_1.Visible = True
        lbl_load_l_0.Visible = True
        lbl_load_l_1.Visible = True
        lbl_load_w_0.Text = "w1"
        lbl_load_w_1.Text = "w2"
        lbl_load_l_0.Text = "dist. a"
        lbl_load_l_1.Text = "dist. b"
        txt_load_w_0.Visible = True
        txt_load_w_0.Focus()
        txt_load_w_1.Visible = True
        txt_dist_l_0.Visible = True
        txt_dist_l_1.Visible = True
        If mUnits = "SI" Then
            lbl_load_units_0.Text = "kN/m"
        Else
            lbl_load_units_0.Text = "kip/ft"
        End If
        If mUnits = "SI" Then
            lbl_load_units_1.Text = "kN/m"
        Else
            lbl_load_units_1.Text = "kip/ft"
        End If
        If mUnits = "SI" Then
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        If mUnits = "SI" Then
            lbl_load_units_3.Text = "m"
        Else
            lbl_load_units_3.Text = "ft"
        End If
        lbl_load_units_0.Visible = True
        lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = True


        Select Case tabSpanLoads.SelectedIndex
            Case 0
                Call DisplayWarning(lblError, "Loading span 1")
            Case 1
                Call DisplayWarning(lblError, "Loading span 2")
            Case 2
                Call DisplayWarning(lblError, "Loading span 3")
            Case 3
                Call DisplayWarning(lblError, "Loading span 4")
            Case 4
                Call DisplayWarning(lblError, "Loading span 5")
        End Select
        cmdAddLoad.Enabled = True
    End Sub

    Private Sub cmdAddLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddLoad.Click
        Dim dgvSpan As DataGridView
        Dim nogood As Boolean = False
        Dim load_type As String = ""
        Dim w1, w2, dist1, dist2 As Double
        ' Val reads the leading number in each box and gives 0 for blank or non-numeric text, so a
        ' blank box counts as zero.
        w1 = Val(txt_load_w_0.Text) : w2 = Val(txt_load_w_1.Text) : dist1 = Val(txt_dist_l_0.Text) : dist2 = Val(txt_dist_l_1.Text)
        DisplayError(lblError, "clear")
        ' Input is refused here only when all four values are zero; any other combination goes on
        ' to check_load_data against the span length.
        If w1 = 0.0# And w2 = 0.0# And dist1 = 0.0# And dist2 = 0.0# Then
            DisplayError(lblError, "Enter load and distance values")
        Else
            Select Case tabSpanLoads.SelectedIndex
                Case 0
                    dgvSpan = dgvSpan1
                Case 1
                    dgvSpan = dgvSpan2
                Case 2
                    dgvSpan = dgvSpan3
                Case 3
                    dgvSpan = dgvSpan4
                Case 4
                    dgvSpan = dgvSpan5
            End Select
            ' The load label written to the grid row is chosen from mLoadKey.
            Select Case mLoadKey
                Case 1
                    load_type = "point"
                Case 2
                    load_type = "moment"
                Case 3
                    load_type = "UDL"
                Case 4
                    load_type = "trapz."
            End Select

            ' Each tab checks against the span of mcBeams item index + 1 and passes that span
            ' number. The handler stops without writing anything when nogood comes back True.
            Select Case tabSpanLoads.SelectedIndex
                Case 0
                    check_load_data(mcBeams.Item(1).span, mLoadKey, w1, w2, dist1, dist2, nogood, 1)
                Case 1
                    check_load_data(mcBeams.Item(2).span, mLoadKey, w1, w2, dist1, dist2, nogood, 2)
                Case 2
                    check_load_data(mcBeams.Item(3).span, mLoadKey, w1, w2, dist1, dist2, nogood, 3)
                Case 3
                    check_load_data(mcBeams.Item(4).span, mLoadKey, w1, w2, dist1, dist2, nogood, 4)
                Case 4
                    check_load_data(mcBeams.Item(5).span, mLoadKey, w1, w2, dist1, dist2, nogood, 5)
            End Select
            If nogood = True Then Exit Sub
            ' The row is written before DrawLoading so that the redraw includes the new load, and
            ' the status line is cleared and reset to the span message.
            WriteLoadToDGV(dgvSpan, mLoadKey, load_type, w1, w2, dist1, dist2)
            DisplayWarning(lblError, "CLEAR")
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
            DrawLoading()

        End If

    End Sub

    Private Sub txtSpanL1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL1.TextChanged
        Dim error_occured As Boolean = False
        ' Runs on every keystroke, so a partial entry such as "1." is stored as 1 in mcBeams
        ' before CheckSpanInput runs. The sketch is redrawn only when the check reports no error.
        mcBeams(1).span = Val(txtSpanL1.Text)
        Call CheckSpanInput(error_occured)
        If error_occured = False Then Call DrawLoading()
    End Sub

    Private Sub txtSpanL2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL2.TextChanged
        Dim error_occured As Boolean = False
        mcBeams(2).span = Val(txtSpanL2.Text)
        Call CheckSpanInput(error_occured)
        If error_occured = False Then Call DrawLoading()
    End Sub

    Private Sub txtSpanL3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL3.TextChanged
        Dim error_occured As Boolean = False
        mcBeams(3).span = Val(txtSpanL3.Text)
        Call CheckSpanInput(error_occured)
        If error_occured = False Then Call DrawLoading()
    End Sub

    Private Sub txtSpanL4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL4.TextChanged
        Dim error_occured As Boolean = False
        mcBeams(4).span = Val(txtSpanL4.Text)
        Call CheckSpanInput(error_occured)
        If error_occured = False Then Call DrawLoading()
    End Sub

    Private Sub txtSpanL5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSpanL5.TextChanged
        Dim error_occured As Boolean = False
        ' Span 5 follows the same store, check and redraw order as span 1.
        mcBeams(5).span = Val(txtSpanL5.Text)
        Call CheckSpanInput(error_occured)
        If error_occured = False Then Call DrawLoading()
    End Sub

    ' edit in grid
    Private Sub dgvSpan1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan1.CellEndEdit
        ' Redraws after any cell edit, so values typed straight into a load row show in the
        ' sketch.
        Call DrawLoading()
    End Sub

    Private Sub dgvSpan2_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan2.CellEndEdit
        Call DrawLoading()
    End Sub

    Private Sub dgvSpan3_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan3.CellEndEdit
        Call DrawLoading()
    End Sub

    Private Sub dgvSpan4_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan4.CellEndEdit
        Call DrawLoading()
    End Sub

    Private Sub dgvSpan5_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSpan5.CellEndEdit
        Call DrawLoading()
    End Sub

    Private Sub cboSectionFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSectionFile.SelectedIndexChanged
        Dim numb_sections As Integer
        ' The file is resolved from the combo text through dlgOpen and read. The shape filter is
        ' then reset to all and the order to normal before cboSections is refilled.
        mSectionDataFile = mSectData.SectionsListBoxSelected(cboSectionFile.Text, dlgOpen)
        mSectData.Read_Input_File(mSectionDataFile, dlgOpen, False)
        mSelectedShape = "ALL"
        mReverseOrder = False
        numb_sections = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)
        ' Selecting the first entry raises cboSections' SelectedIndexChanged, which applies that
        ' section through SetSections; an empty list is left with no selection.
        If numb_sections > 0 Then cboSections.SelectedIndex = 0
        ' The chosen file name is stored with SaveSetting under application "SpanAnalysis",
        ' section "Sectionfile", key "datafile", so it persists between runs.
        SaveSetting("SpanAnalysis", "Sectionfile", "datafile", cboSectionFile.Text)

    End Sub
    ' section lookup functions
    Private Sub cmdShape_I_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_I.Click
        Dim numb_sections As Integer
        ' Shape codes passed to LoadSectionsComboBoxByShape are "I", "[", "[]", "O" and "ALL".
        ' mSelectedShape changes only when the filter finds sections, so the reverse button reuses
        ' the last filter that returned any.
        numb_sections = mSectData.LoadSectionsComboBoxByShape("I", cboSections, mReverseOrder)
        If numb_sections = 0 Then
            MsgBox("No I shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "I"
        End If
    End Sub

    Private Sub cmdShape_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_C.Click
        Dim numb_sections As Integer
        numb_sections = mSectData.LoadSectionsComboBoxByShape("[", cboSections, mReverseOrder)
        If numb_sections = 0 Then
            MsgBox("No Channel shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "["
        End If
    End Sub

    Private Sub cmdShape_RHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_RHS.Click
        Dim numb_sections As Integer
        numb_sections = mSectData.LoadSectionsComboBoxByShape("[]", cboSections, mReverseOrder)
        If numb_sections = 0 Then
            MsgBox("No RHS/HSS shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "[]"
        End If
    End Sub


    Private Sub cmdShape_CHS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_CHS.Click
        Dim numb_sections As Integer
        numb_sections = mSectData.LoadSectionsComboBoxByShape("O", cboSections, mReverseOrder)
        If numb_sections = 0 Then
            MsgBox("No CHS/Pipe shape sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "O"
        End If
    End Sub

    Private Sub cmdShape_All_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_All.Click
        Dim numb_sections As Integer
        numb_sections = mSectData.LoadSectionsComboBoxByShape("ALL", cboSections, mReverseOrder)
        ' "ALL" lists every section in the loaded file, in the current order.
        If numb_sections = 0 Then
            MsgBox("No sections found.", MsgBoxStyle.Information, "Shape not found")
        Else
            mSelectedShape = "ALL"
        End If
    End Sub

    Private Sub cmdShape_reverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShape_reverse.Click
        Dim numb_sections As Integer
        ' Toggles the sort direction and refills the list with the current filter; the returned
        ' count is not used.
        mReverseOrder = Not mReverseOrder
        numb_sections = mSectData.LoadSectionsComboBoxByShape(mSelectedShape, cboSections, mReverseOrder)
    End Sub

    Private Sub cboSections_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSections.SelectedIndexChanged
        ' An empty selected item leaves the current section settings as they are; any other item
        ' is applied through SetSections.
        If cboSections.SelectedItem = "" Then
            Exit Sub
        Else
            Call SetSections()
        End If
    End Sub

End Class
