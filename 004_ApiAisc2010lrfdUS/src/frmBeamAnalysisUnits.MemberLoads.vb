' Turns the beam loads entered on the form into records and spreads each one over the beam's node
' segments. The add button validates the input fields through check_load_data, stores a BeamLoad
' in mcLoads via add_loadcomb and then recalculates; the clear button empties that collection and
' resets the result arrays and drawings. calc_point, calc_mom, calc_UDL and calc_trap walk the
' node positions in ND, append rows to MLD or NLD while advancing mLoadcount or mNode_loadcount,
' and add lever-rule shares to nodal_load. count_memb_loads repeats the same segment tests on the
' loadcomb table to count how many rows those routines produce. Other buttons copy the absolute
' shear or moment shown on the form into frmMain.
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one BeamLoad from the text boxes according to mLoadKey (1 point, 2 moment, 3 UDL, 4
    ''' trapezoid) and numbers it one past the current collection count. It then redraws the grid
    ''' and recalculates. Val returns 0 for empty or non-numeric text, so blank boxes give zero
    ''' values rather than errors.
    ''' </summary>
    Private Sub add_loadcomb()
        Dim objLoad As New BeamLoad
        With objLoad
            .Index = mcLoads.Count + 1
            .Key = mLoadKey
            Select Case .Key
                Case 1
                    .Description = "point"
                Case 2
                    .Description = "moment"
                Case 3
                    .Description = "UDL"
                Case 4
                    .Description = "trapz."
            End Select
            ' Point and moment loads take their value from txt_load_w_1. A UDL reuses that same
            ' box and forces UDL2 to 0, while the trapezoid takes its start intensity from
            ' txt_load_w_0 and its end intensity from txt_load_w_1. A key outside 1 to 4 leaves
            ' the description and values unset.
            Select Case .Key
                Case 1, 2
                    .PointValue = Val(txt_load_w_1.Text)

                    .Dist_a = Val(txt_dist_l_0.Text)
                Case 3
                    .UDL1 = Val(txt_load_w_1.Text)

                    .UDL2 = 0
                    .Dist_a = Val(txt_dist_l_0.Text)
                    .Dist_b = Val(txt_dist_l_1.Text)
                Case 4
                    .UDL1 = Val(txt_load_w_0.Text)
                    .UDL2 = Val(txt_load_w_1.Text)
                    .Dist_a = Val(txt_dist_l_0.Text)
                    .Dist_b = Val(txt_dist_l_1.Text)
            End Select
        End With

        ' The index doubles as the collection key.
        mcLoads.Add(objLoad, objLoad.Index)
        LoadGridFromCollection()

        Recalculate_All()

    End Sub
    ''' <summary>
    ''' Records a concentrated moment Mom at position A as a nodal load. When A is 0 it goes to node
    ''' 1; otherwise it goes to whichever end of the segment containing A is closer, with ties going
    ''' to the left node. Each hit appends an NLD row of node, code 3 and Mom. Zero moments are
    ''' skipped, and an A beyond the last node adds nothing.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double)
        Dim i As Short
        Dim min_i As Short
        If Mom = 0 Then Exit Sub
        For i = 1 To i_points - 1
            If A = 0 Then
                mNode_loadcount = mNode_loadcount + 1
                NLD(mNode_loadcount, 1) = 1
                NLD(mNode_loadcount, 2) = 3
                NLD(mNode_loadcount, 3) = Mom
                Exit Sub
            End If
            ' Segments are open on the left, so an A lying exactly on node i+1 is caught here with
            ' zero distance to that node. Example: with nodes at 0 and 4 and A=1.5, the distances
            ' are 1.5 and 2.5, so node i is chosen.
            If A > ND(i, 1) And A <= ND(i + 1, 1) Then
                mNode_loadcount = mNode_loadcount + 1
                If A - ND(i, 1) <= ND(i + 1, 1) - A Then
                    min_i = i
                Else
                    min_i = i + 1
                End If
                NLD(mNode_loadcount, 1) = min_i
                NLD(mNode_loadcount, 2) = 3
                NLD(mNode_loadcount, 3) = Mom
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Records point load p at position A as an MLD row, with code 2 in column 3 and the offset
    ''' from the segment start in column 6. It then splits p between the segment's two nodes by the
    ''' lever rule. When A is 0 the whole load goes to node 1, and zero loads are skipped.
    ''' </summary>
    Private Sub calc_point(ByVal p As Double, ByVal A As Double)
        Dim i As Short
        Dim a_con As Double
        Dim L_i As Double
        Dim b_con As Double
        If p = 0 Then Exit Sub
        If A = 0 Then
            mLoadcount = mLoadcount + 1
            MLD(mLoadcount, 1) = 1
            MLD(mLoadcount, 2) = 2
            MLD(mLoadcount, 3) = 2
            MLD(mLoadcount, 4) = p
            MLD(mLoadcount, 6) = A
            b_con = A - a_con
            a_con = L_i - b_con
            nodal_load(1) = nodal_load(1) + p
            Exit Sub
        End If
        For i = 1 To i_points - 1
            L_i = ND(i + 1, 1) - ND(i, 1)
            a_con = ND(i, 1)
            ' An A lying exactly on a node falls in the segment that ends at that node, which
            ' gives b_con = L_i and puts the whole load on node i+1.
            If A > ND(i, 1) And A <= ND(i + 1, 1) Then
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 2
                MLD(mLoadcount, 4) = p
                MLD(mLoadcount, 6) = A - a_con
                ' b_con is the distance from node i to the load, and a_con is reused as the
                ' distance to node i+1, so each node takes the share set by the opposite arm.
                ' Example: with nodes at 2 and 6 and A=3, b_con=1 and a_con=3, so node i gets
                ' 0.75p and node i+1 gets 0.25p.
                b_con = A - a_con
                a_con = L_i - b_con
                nodal_load(i) = nodal_load(i) + p * a_con / L_i
                nodal_load(i + 1) = nodal_load(i + 1) + p * b_con / L_i
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Spreads a linearly varying load, w1 at A rising or falling to w2 at B, over every segment it
    ''' touches. Each touched segment gets one MLD row: code 1, start and end intensities, offset
    ''' from node i, and loaded length. The piece's resultant is shared between the two nodes by
    ''' lever arms measured to its centroid. The slope dw needs A different from B.
    ''' </summary>
    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double)
        Dim i As Short
        Dim a_con As Double
        Dim area As Double
        Dim dw As Double
        Dim w As Double
        Dim wn As Double
        Dim L_i As Double
        Dim b_con As Double

        If w1 = 0 And w2 = 0 Then Exit Sub
        dw = (w1 - w2) / (A - B) ' slope of load distribution from A to B
        For i = 1 To i_points - 1
            L_i = ND(i + 1, 1) - ND(i, 1)
            a_con = ND(i, 1)
            ' One of four cases applies to each segment. The load either starts and ends inside
            ' it, starts inside it and runs past node i+1, covers it entirely, or starts before it
            ' and ends inside it. Segments the load never reaches add nothing.
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then
                If B <= ND(i + 1, 1) Then ' A to B on this segment
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w1
                    wn = w1 + dw * (B - A)

                    MLD(mLoadcount, 5) = wn
                    MLD(mLoadcount, 6) = A - a_con
                    MLD(mLoadcount, 7) = B - A
                    area = ((w1 + wn) / 2) * (B - A)
                    ' This is the trapezoid's centroid measured from its own start: the first
                    ' moment of the rectangle part plus the triangle part, divided by the area.
                    ' Example: w1=2 rising to wn=4 over a length of 3 gives area 9, moment 9+6=15,
                    ' and a centroid 1.667 from the start. The next line shifts that distance so
                    ' it is measured from node i.
                    b_con = ((w1 * (B - A) ^ 2) / 2 + (1 / 3) * (wn - w1) * (B - A) ^ 2) / area
                    b_con = A - a_con + b_con
                    a_con = L_i - b_con
                    nodal_load(i) = nodal_load(i) + area * a_con / L_i
                    nodal_load(i + 1) = nodal_load(i + 1) + area * b_con / L_i
                End If
                If B > ND(i + 1, 1) Then ' A to node i+1
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w1
                    wn = w1 + dw * (ND(i + 1, 1) - A)
                    MLD(mLoadcount, 5) = wn
                    MLD(mLoadcount, 6) = A - a_con
                    MLD(mLoadcount, 7) = ND(i + 1, 1) - A
                    area = ((w1 + wn) / 2) * (ND(i + 1, 1) - A)
                    b_con = ((w1 * (ND(i + 1, 1) - A) ^ 2) / 2 + (1 / 3) * (wn - w1) * (ND(i + 1, 1) - A) ^ 2) / area
                    b_con = A - a_con + b_con
                    a_con = L_i - b_con
                    nodal_load(i) = nodal_load(i) + area * a_con / L_i
                    nodal_load(i + 1) = nodal_load(i + 1) + area * b_con / L_i
                End If
            Else
                If A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    ' wn and w are the intensities interpolated at node i and node i+1, so the row
                    ' records the full segment with offset 0 and length L_i.
                    wn = w1 + dw * (a_con - A)
                    w = wn + dw * L_i
                    MLD(mLoadcount, 4) = wn
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = 0
                    MLD(mLoadcount, 7) = L_i
                    area = ((wn + w) / 2) * L_i
                    b_con = ((wn) * L_i ^ 2 / 2 + (1 / 3) * (w - wn) * (L_i) ^ 2) / area
                    a_con = L_i - b_con
                    nodal_load(i) = nodal_load(i) + area * a_con / L_i
                    nodal_load(i + 1) = nodal_load(i + 1) + area * b_con / L_i

                Else
                    If A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then
                        mLoadcount = mLoadcount + 1
                        MLD(mLoadcount, 1) = i
                        MLD(mLoadcount, 2) = i + 1
                        MLD(mLoadcount, 3) = 1
                        ' This piece runs from node i to B, where the intensity is exactly w2, so
                        ' only the start value needs interpolating.
                        wn = w1 + dw * (a_con - A)
                        MLD(mLoadcount, 4) = wn
                        MLD(mLoadcount, 5) = w2
                        MLD(mLoadcount, 6) = 0
                        MLD(mLoadcount, 7) = B - a_con
                        area = ((wn + w2) / 2) * (B - a_con)
                        b_con = ((wn * (B - a_con) ^ 2 / 2 + (1 / 3) * (w2 - wn) * (B - a_con) ^ 2)) / area
                        a_con = L_i - b_con
                        nodal_load(i) = nodal_load(i) + area * a_con / L_i
                        nodal_load(i + 1) = nodal_load(i + 1) + area * b_con / L_i

                    End If
                End If
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Uses the same segment walk as calc_trap for a uniform load w from A to B. Each touched
    ''' segment gets an MLD row with both intensities equal to w, and the piece's resultant sits at
    ''' its midpoint. A zero w is skipped.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double)
        Dim i As Short
        Dim a_con As Double
        Dim area As Double
        Dim L_i As Double
        Dim b_con As Double

        If w = 0 Then Exit Sub
        For i = 1 To i_points - 1
            L_i = ND(i + 1, 1) - ND(i, 1)
            a_con = ND(i, 1)
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then
                If B <= ND(i + 1, 1) Then ' A to B on this segment
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1 ' udl
                    MLD(mLoadcount, 4) = w
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = A - a_con
                    MLD(mLoadcount, 7) = B - A
                    area = w * (B - A)
                    ' Example: for a segment from 0 to 4 with w=5, A=1 and B=3, the area is 10 and
                    ' the centroid is 2 from node i, so each node receives 5.
                    b_con = A - a_con + (B - A) / 2
                    a_con = L_i - b_con
                    nodal_load(i) = nodal_load(i) + area * a_con / L_i
                    nodal_load(i + 1) = nodal_load(i + 1) + area * b_con / L_i
                End If
                If B > ND(i + 1, 1) Then ' A to node i+1
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = A - a_con
                    MLD(mLoadcount, 7) = ND(i + 1, 1) - A
                    area = w * (ND(i + 1, 1) - A)
                    b_con = A - a_con + (ND(i + 1, 1) - A) / 2
                    a_con = L_i - b_con
                    nodal_load(i) = nodal_load(i) + area * a_con / L_i
                    nodal_load(i + 1) = nodal_load(i + 1) + area * b_con / L_i
                End If
            Else
                If A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = 0
                    MLD(mLoadcount, 7) = L_i
                    area = w * L_i
                    ' A fully covered segment has its centroid at mid-span, so each node simply
                    ' takes half.
                    nodal_load(i) = nodal_load(i) + area / 2
                    nodal_load(i + 1) = nodal_load(i + 1) + area / 2

                Else
                    If A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then
                        mLoadcount = mLoadcount + 1
                        MLD(mLoadcount, 1) = i
                        MLD(mLoadcount, 2) = i + 1
                        MLD(mLoadcount, 3) = 1
                        MLD(mLoadcount, 4) = w
                        MLD(mLoadcount, 5) = w
                        MLD(mLoadcount, 6) = 0
                        MLD(mLoadcount, 7) = B - a_con
                        area = w * (B - a_con)
                        ' This piece starts at node i, so its centroid lies half its loaded length
                        ' from that node.
                        b_con = (B - a_con) / 2
                        a_con = L_i - b_con
                        nodal_load(i) = nodal_load(i) + area * a_con / L_i
                        nodal_load(i + 1) = nodal_load(i + 1) + area * b_con / L_i

                    End If
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Validates the current input fields and stops at the first failure, showing a message in
    ''' lbl_error and setting mHaveLoadError. It never sets the flag back to False, so callers must
    ''' clear it beforehand, as cmd_add_load_Click does. mLoadType must be "point", "mom", "udl" or
    ''' "trap"; any other value is rejected.
    ''' </summary>
    Private Sub check_load_data()

        DisplayError(lbl_error, "clear")

        If mSpan <= 0 Then
            DisplayError(lbl_error, "span <= 0")
            mHaveLoadError = True
            Exit Sub
        End If

        Select Case mLoadType
            Case "point", "mom"
                If mDist_l1 > mSpan Then
                    DisplayError(lbl_error, "distance a > span")
                    mHaveLoadError = True
                    Exit Sub
                End If
                ' For point and moment loads, only mLoad_w2 is checked as the load value.
                If mLoad_w2 = 0 Then
                    DisplayError(lbl_error, "no load entered")
                    mHaveLoadError = True
                    Exit Sub
                End If
            Case "udl", "trap"
                If mDist_l1 > mSpan Then
                    DisplayError(lbl_error, "distance a > span")
                    mHaveLoadError = True
                    Exit Sub
                End If
                If mDist_l2 > mSpan Then
                    DisplayError(lbl_error, "distance b > span")
                    mHaveLoadError = True
                    Exit Sub
                End If
                ' Distributed loads need a strictly positive loaded length. Either end intensity
                ' may be zero, but not both.
                If mDist_l1 >= mDist_l2 Then
                    DisplayError(lbl_error, "distance a >= distance b")
                    mHaveLoadError = True
                    Exit Sub
                End If
                If mLoad_w1 = 0 And mLoad_w2 = 0 Then
                    DisplayError(lbl_error, "no loads entered")
                    mHaveLoadError = True
                    Exit Sub
                End If
            Case Else
                DisplayError(lbl_error, "load case (icon) not selected")
                mHaveLoadError = True
                Exit Sub
        End Select

    End Sub
    ''' <summary>
    ''' Copies the checkbox state into mAddSelfWeight and recalculates at once, so the results
    ''' follow the toggle.
    ''' </summary>
    Private Sub chkSelfWeight_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles chkSelfWeight.CheckStateChanged
        If chkSelfWeight.Checked Then
            mAddSelfWeight = True
        Else
            mAddSelfWeight = False
        End If
        Recalculate_All()

    End Sub
    ''' <summary>
    ''' The order matters here. The error flag is reset and the input validated, and only a valid
    ''' load is stored and passed to input_loads before mLoadsExist is set.
    ''' </summary>
    Private Sub cmd_add_load_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmd_add_load.Click
        mHaveLoadError = False

        check_load_data()
        If mHaveLoadError Then Exit Sub

        add_loadcomb()

        input_loads()
        mLoadsExist = True

    End Sub
    ''' <summary>
    ''' Returns the form to a no-load state. ReDim without Preserve reallocates the four result
    ''' arrays to i_points, filled with zeros. The new empty collection makes add_loadcomb restart
    ''' its numbering at 1.
    ''' </summary>
    Private Sub cmd_clear_loads_Click() Handles cmd_clear_loads.Click
        mLoadsExist = False
        pic_comb.Image = Nothing
        pic_SFD.Image = Nothing
        pic_BMD.Image = Nothing
        lbl_shear.Text = ""
        lbl_moment.Text = ""
        chkSelfWeight.Enabled = True
        grdloading.Rows.Clear()
        Me.array_count = 0

        ReDim SF_tot(i_points) ' shear due to loading
        ReDim BM_tot(i_points) ' moment due to loading
        ReDim delta_tot(i_points)
        ReDim rotation_tot(i_points)
        mcLoads = New Collection

    End Sub
    ''' <summary>
    ''' Sends the absolute value of the moment label to frmMain.MomentMajor. Val yields 0 for
    ''' non-numeric text, and any exception from the assignment is ignored.
    ''' </summary>
    Private Sub cmd_moment_x_Click() Handles cmd_moment_x.Click

        Try
            frmMain.MomentMajor = Math.Abs(Val(lbl_moment.Text))
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Works like the other moment button but writes to frmMain.MomentMinor.
    ''' </summary>
    Private Sub cmd_moment_y_Click() Handles cmd_moment_y.Click
        Try
            frmMain.MomentMinor = Math.Abs(Val(lbl_moment.Text))
        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Copies the absolute shear shown on the form into frmMain.txtInput_10. Unlike the moment
    ''' buttons, this assignment is not wrapped in a Try.
    ''' </summary>
    Private Sub cmd_shear_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmd_shear.Click
        frmMain.txtInput_10.Text = Math.Abs(Val(lbl_shear.Text))
    End Sub
    ''' <summary>
    ''' Counts, for each loadcomb row up to array_count, how many member-load rows (mMember_loads)
    ''' and node-load rows (mNode_loads) the segment tests produce. It uses the same conditions as
    ''' calc_point, calc_mom, calc_UDL and calc_trap. The counters are only incremented here, never
    ''' reset.
    ''' </summary>
    Private Sub count_memb_loads()
        Dim li As Double
        Dim a_con As Double
        Dim i, j_1 As Short
        For j_1 = 1 To array_count
            ' Column 5 is used as the start position and column 6 as the end position. Column 2
            ' selects the load type, and columns 3 and 4 hold the load values.
            a_con = loadcomb(j_1, 5)
            li = loadcomb(j_1, 6)
            Select Case loadcomb(j_1, 2)
                Case 1 ' point loads
                    ' A zero load skips the row, matching the early exit in calc_point, and GoTo
                    ' next_j_1 moves straight on to the next load.
                    If loadcomb(j_1, 4) = 0 Then GoTo next_j_1
                    For i = 1 To i_points - 1
                        If a_con = 0 Then
                            mMember_loads = mMember_loads + 1
                            GoTo next_j_1
                        End If
                        If a_con > ND(i, 1) And a_con <= ND(i + 1, 1) Then mMember_loads = mMember_loads + 1
                    Next i
                Case 2 ' moment
                    If loadcomb(j_1, 4) = 0 Then GoTo next_j_1
                    For i = 1 To i_points - 1
                        If a_con = 0 Then
                            mNode_loads = mNode_loads + 1
                            GoTo next_j_1
                        End If
                        If a_con > ND(i, 1) And a_con <= ND(i + 1, 1) Then mNode_loads = mNode_loads + 1
                    Next i
                Case 3, 4
                    ' As in the distribution routines, the two tests on li cannot both be true. So
                    ' the segment where the load starts counts once, and each covered or end
                    ' segment also counts once.
                    If loadcomb(j_1, 3) = 0 And loadcomb(j_1, 4) = 0 Then GoTo next_j_1
                    For i = 1 To i_points - 1
                        If a_con >= ND(i, 1) And a_con < ND(i + 1, 1) Then
                            If li <= ND(i + 1, 1) Then mMember_loads = mMember_loads + 1 ' A to B on this segment
                            If li > ND(i + 1, 1) Then mMember_loads = mMember_loads + 1 ' A to node i+1
                        Else
                            If a_con <= ND(i, 1) And li >= ND(i + 1, 1) Then
                                mMember_loads = mMember_loads + 1
                            Else
                                If a_con <= ND(i, 1) And (li > ND(i, 1) And li < ND(i + 1, 1)) Then
                                    mMember_loads = mMember_loads + 1
                                End If
                            End If
                        End If
                    Next i
            End Select
next_j_1:
        Next j_1
    End Sub
End Class
