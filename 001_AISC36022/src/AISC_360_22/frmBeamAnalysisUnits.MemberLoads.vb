Option Strict Off
Option Explicit On
Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double)
        'procedure inputs moment loads into NLD assuming units are compatible
        'array includes:
        '       node where moment is applied
        '       direction of moment
        '       magnitude of moment
        Dim x As Double
        Dim j As Double
        Dim i As Short
        Dim nodenumber As Short

        If Mom = 0 Then Exit Sub
        For i = 1 To i_points - 1
            ' A moment at the left end goes to node 1 and ends the search. Otherwise only one
            ' element can pass the open-left test, so each call adds at most one row.
            If A = 0 Then
                mNode_loadcount = mNode_loadcount + 1
                'check for start or end of member
                NLD(mNode_loadcount, 1) = 1
                NLD(mNode_loadcount, 2) = 3
                NLD(mNode_loadcount, 3) = Mom
                Exit For
            Else
                If A > ND(i, 1) And A <= ND(i + 1, 1) Then
                    mNode_loadcount = mNode_loadcount + 1
                    ' The moment goes to the nearer node, and a tie at mid-element goes to the
                    ' left node. Example: nodes at 0 and 0.1 with A = 0.05 pick node i.
                    If A - ND(i, 1) <= ND(i + 1, 1) - A Then
                        nodenumber = i
                    Else
                        nodenumber = i + 1
                    End If
                    NLD(mNode_loadcount, 1) = nodenumber
                    NLD(mNode_loadcount, 2) = 3
                    NLD(mNode_loadcount, 3) = Mom
                End If
            End If
        Next i
    End Sub

    Private Sub calc_point(ByVal p As Double, ByVal A As Double)
        'point load calculation
        'function inputs point load into MLD assumin consistent UNITS
        'array includes
        'element between the end points of which load is applied
        'numbers of nodes
        'type of load (udl,trap, point load)
        'load for trapezoidal load is specified as w1 and w2
        'this procedure requires:
        'the point of application of load (A)
        'coordinates of end nodes of the selected element (X1 and X2)
        'the magnitude of the load (p)
        'returns: element number(mem no), number of node to which load is closest,
        'and the value of load assigned to each node
        Dim x1 As Double
        Dim i As Short
        Dim x2 As Double
        Dim a0 As Double
        Dim b0 As Double
        Dim c0 As Double

        If p = 0 Then Exit Sub
        ' A load at the left end goes wholly to node 1 and is stored against the element from node
        ' 1 to node 2 at offset 0.
        If A = 0 Then
            mLoadcount = mLoadcount + 1
            MLD(mLoadcount, 1) = 1
            MLD(mLoadcount, 2) = 2
            MLD(mLoadcount, 3) = 2
            MLD(mLoadcount, 4) = p
            MLD(mLoadcount, 6) = A
            a0 = A - x1
            c0 = x2 - a0
            nodal_load(1) = nodal_load(1) + p
        Else
            For i = 1 To i_points - 1
                x2 = ND(i + 1, 1) - ND(i, 1)
                x1 = ND(i, 1)
                ' A load lying exactly on a node matches the element that ends there, so a0 = x2
                ' and the whole load goes to node i + 1.
                If A > ND(i, 1) And A <= ND(i + 1, 1) Then
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 2
                    MLD(mLoadcount, 4) = p
                    MLD(mLoadcount, 6) = A - x1
                    a0 = A - x1
                    c0 = x2 - a0
                    ' Lever rule over the element length x2, which here is a length, not a
                    ' coordinate. Example: x2 = 2, p = 10 and the load 0.5 past node i give node i
                    ' 10 * 1.5 / 2 = 7.5 and node i + 1 2.5.
                    nodal_load(i) = nodal_load(i) + p * c0 / x2
                    nodal_load(i + 1) = nodal_load(i + 1) + p * a0 / x2
                End If
            Next i
        End If
    End Sub

    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double)
        'trapezoidal load calculation
        'function replaces trapezoidal load with varying equivalent
        'udl calculated through simple interpolation
        'inputs calculated udl value into MLD assuming consistent units
        'array includes:
        'number of element between the end points of which load is applied
        'numbers of nodes
        'type of load (udl,trap, point load)
        'load values for trapezoidal load (w1 and w2)
        'distances from left end of beam to end of loading(for trapezoidal
        'distributed load, from w=w1 at end indicated as distance a, to
        'w = w2; distance to end indicated as distance b
        'Following information is required for the function to execute:
        'coordinates of end nodes of each element (X1 and X2)
        'coordinates of points of application of load (A and B)
        'magnitude of the load (w1 and w2)
        'Returns: element number(mem no), numbers of nodes to which load is closest,
        'equivalement load at end (W1 and W2), and
        'the value of load assigned to each node
        Dim x1 As Double
        Dim x2 As Double
        Dim temp As Double
        Dim wt1 As Double
        Dim wt2 As Double
        Dim i As Short
        Dim R1 As Double
        Dim load_x As Double
        Dim d As Double
        Dim e As Double

        If w1 = 0 And w2 = 0 Then Exit Sub
        ' Slope of the load per unit length, equal to (w2 - w1) / (B - A), so the intensity at any
        ' x is w1 + temp * (x - A). A equal to B would divide by zero, and check_load_data rejects
        ' that as "distance a >= distance b".
        temp = (w1 - w2) / (A - B)
        ' ND(i, 1) holds node coordinates from the left end. The tests assume they ascend, and
        ' element i runs from node i to node i + 1.
        For i = 1 To i_points - 1
            x2 = ND(i + 1, 1) - ND(i, 1)
            x1 = ND(i, 1)
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then 'condition when distance a measured from left end of member
                If B <= ND(i + 1, 1) Then 'condition when distance b measured from left end of member
                    ' Columns: 1 and 2 are the element end nodes, 3 the type, 4 and 5 the
                    ' intensity at the start and end of the loaded length, 6 the offset of the
                    ' load start from node i, 7 the loaded length.
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    ' Type 1 is used for both trapezoidal and uniform rows; a UDL is stored with
                    ' equal values in columns 4 and 5. Point loads use type 2.
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w1
                    wt2 = w1 + temp * (B - A)
                    MLD(mLoadcount, 5) = wt2
                    MLD(mLoadcount, 6) = A - x1
                    MLD(mLoadcount, 7) = B - A
                    R1 = (w1 + wt2) / 2 * (B - A)
                    ' Centroid of the trapezoid measured from A. Example: w1 = 0, wt2 = 6 and
                    ' length 3 give R1 = 9 and load_x = (0 + 6 * 9 / 3) / 9 = 2, two thirds of the
                    ' way toward the heavier end.
                    load_x = (w1 * (B - A) ^ 2 / 2 + 1 / 3 * (wt2 - w1) * (B - A) ^ 2) / R1
                    load_x = (A - x1) + load_x
                    d = x2 - load_x
                    ' The resultant R1 is shared by the lever rule: each node takes a share
                    ' proportional to its distance from the other node, so the two shares always
                    ' add up to R1.
                    nodal_load(i) = nodal_load(i) + R1 * d / x2
                    nodal_load(i + 1) = nodal_load(i + 1) + R1 * load_x / x2
                End If
                ' The load runs past this element, so only the part up to node i + 1 is entered
                ' here. wt2 is the interpolated intensity at that node, and the later elements are
                ' picked up by the two ElseIf branches.
                If B > ND(i + 1, 1) Then
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w1
                    wt2 = w1 + temp * (ND(i + 1, 1) - A)
                    MLD(mLoadcount, 5) = wt2
                    MLD(mLoadcount, 6) = A - x1
                    MLD(mLoadcount, 7) = ND(i + 1, 1) - A
                    R1 = (w1 + wt2) / 2 * (ND(i + 1, 1) - A)
                    load_x = (w1 * (ND(i + 1, 1) - A) ^ 2 / 2 + 1 / 3 * (wt2 - w1) * (ND(i + 1, 1) - A) ^ 2) / R1
                    load_x = (A - x1) + load_x
                    d = x2 - load_x
                    nodal_load(i) = nodal_load(i) + R1 * d / x2
                    nodal_load(i + 1) = nodal_load(i + 1) + R1 * load_x / x2
                End If
            ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                'case when loading starts before start of the member
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                wt1 = w1 + temp * (x1 - A)
                wt2 = wt1 + temp * x2
                MLD(mLoadcount, 4) = wt1
                MLD(mLoadcount, 5) = wt2
                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = x2
                'calculate nodal loads
                R1 = (wt1 + wt2) / 2 * x2
                ' No offset is added because the loading starts at node i.
                load_x = (wt1 * x2 ^ 2 / 2 + 1 / 3 * (wt2 - wt1) * x2 ^ 2) / R1
                d = x2 - load_x
                nodal_load(i) = nodal_load(i) + R1 * d / x2
                nodal_load(i + 1) = nodal_load(i + 1) + R1 * load_x / x2
            ElseIf A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                wt1 = w1 + temp * (x1 - A)
                MLD(mLoadcount, 4) = wt1
                MLD(mLoadcount, 5) = w2
                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = B - x1
                'calculate nodal loads
                R1 = (wt1 + w2) / 2 * (B - x1)
                load_x = (wt1 * (B - x1) ^ 2 / 2 + 1 / 3 * (w2 - wt1) * (B - x1) ^ 2) / R1
                d = x2 - load_x
                nodal_load(i) = nodal_load(i) + R1 * d / x2
                nodal_load(i + 1) = nodal_load(i + 1) + R1 * load_x / x2
            End If
        Next i
    End Sub

    Private Sub calc_UDL(ByVal w As Double, ByVal A As Double, ByVal B As Double)
        'udl load procedure.
        'function inputs udl into the MLD array
        'array includes element between the end points of which load is applied
        'numbers of nodes
        'type of load (udl,trap, point load)
        'load value for udl
        'distances from left end of beam to end of loading in actual units entered by user
        'Following information is required for the function to execute:
        'coordinates of end nodes of each element (in same units specified by user)
        '(X1 and X2)with x1 the start node, x2 the end node
        '(x-coordinates of start and end nodes)
        'coordinates of left and right end points of application of load (A, B, respectively)
        'magnitude of the load (w1 and w2)
        'This function returns:
        'element number(mem no), numbers of nodes to which load is closest,
        'the equivalement load at end (W1 and W2), and
        'the value of load assigned to each node.
        'Variables used:
        'X1        x-coordinate of start node of the load
        'x2        x-coordinate of the end of the load
        'R1        toal value of the load
        'Load_x    distance of the load from nearest external node
        'A0        Distance between start of the load and nearest external node
        'C0        Distance between end of load and nearest external node
        Dim x1 As Double
        Dim x2 As Double
        Dim i As Short
        Dim R1 As Double
        Dim load_x As Double
        Dim a0 As Double
        Dim c0 As Double

        If w = 0 Then Exit Sub
        For i = 1 To i_points - 1
            x2 = ND(i + 1, 1) - ND(i, 1)
            x1 = ND(i, 1)
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then 'condition when distance a measured from left end of member
                ' B lying on the node counts as ending in this element, so the following elements
                ' get nothing from this load.
                If B <= ND(i + 1, 1) Then 'condition when distance b measured from left end of member
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = A - x1
                    MLD(mLoadcount, 7) = B - A
                    'calculate node nodal_loads
                    R1 = w * (B - A)
                    load_x = (A - x1) + (B - A) / 2
                    a0 = load_x
                    c0 = x2 - load_x
                    nodal_load(i) = nodal_load(i) + R1 * c0 / x2
                    nodal_load(i + 1) = nodal_load(i + 1) + R1 * a0 / x2
                End If
                If B > ND(i + 1, 1) Then
                    mLoadcount = mLoadcount + 1
                    MLD(mLoadcount, 1) = i
                    MLD(mLoadcount, 2) = i + 1
                    MLD(mLoadcount, 3) = 1
                    MLD(mLoadcount, 4) = w
                    MLD(mLoadcount, 5) = w
                    MLD(mLoadcount, 6) = A - x1
                    MLD(mLoadcount, 7) = ND(i + 1, 1) - A
                    'calculate nodal loads
                    R1 = w * (ND(i + 1, 1) - A)
                    load_x = (A - x1) + (ND(i + 1, 1) - A) / 2
                    a0 = load_x
                    c0 = x2 - load_x
                    nodal_load(i) = nodal_load(i) + R1 * c0 / x2
                    nodal_load(i + 1) = nodal_load(i + 1) + R1 * a0 / x2
                End If
            ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                'case when loading starts before start of the member
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                MLD(mLoadcount, 4) = w
                MLD(mLoadcount, 5) = w
                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = x2
                R1 = w * x2
                ' With the element fully loaded the resultant sits at mid-element, so each node
                ' takes half.
                nodal_load(i) = nodal_load(i) + R1 / 2
                nodal_load(i + 1) = nodal_load(i + 1) + R1 / 2
            ElseIf A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then
                mLoadcount = mLoadcount + 1
                MLD(mLoadcount, 1) = i
                MLD(mLoadcount, 2) = i + 1
                MLD(mLoadcount, 3) = 1
                MLD(mLoadcount, 4) = w
                MLD(mLoadcount, 5) = w
                MLD(mLoadcount, 6) = 0
                MLD(mLoadcount, 7) = B - x1
                'calculate nodal loads
                R1 = w * (B - x1)
                load_x = (B - x1) / 2
                a0 = load_x
                c0 = x2 - load_x
                nodal_load(i) = nodal_load(i) + R1 * c0 / x2
                nodal_load(i + 1) = nodal_load(i + 1) + R1 * a0 / x2
            End If
        Next i
    End Sub

    ''' <summary>
    ''' The checks stop at the first failure, so lbl_error shows a single message. mHaveLoadError is
    ''' only ever set to True here, so the caller must reset it first.
    ''' </summary>
    Private Sub check_load_data()
        'procedure checks load values before adding the load to MLD
        'if errors found then sets mHaveload error to true

        DisplayError(lbl_error, "clear")
        ' The drawing scale divides by mSpan, so a zero span is rejected before any other check.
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
                ' Point and moment magnitudes are read from mLoad_w2, not mLoad_w1.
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
            ' Any mLoadType other than the four names lands here, including an empty string.
            Case Else 'throw this if no value entered in the load case
                DisplayError(lbl_error, "load case (icon) not selected")
                mHaveLoadError = True
        End Select
    End Sub

    Private Sub chkSelfWeight_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSelfWeight.CheckStateChanged

        If chkSelfWeight.Checked = True Then
            mAddSelfWeight = True
        Else
            mAddSelfWeight = False
        End If
        ' Toggling self weight reruns the whole analysis at once.
        Recalculate_All()
    End Sub

    Private Sub cmd_add_load_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_add_load.Click
        'procedure checks for validity of the load, adds the load to comcall, and updates MLD before
        'calling procedures to calculate plots and totals
        mHaveLoadError = False
        check_load_data()
        If mHaveLoadError Then
            Exit Sub
        End If

        'Add the load to the loadcomb array which holds a record of the loads to be plotted.
        add_loadcomb()

        'Then input information into the output file in mload
        'that holds all the loads on the beam.

        input_loads()

        ' Set only after the load has passed the checks and been stored.
        mLoadsExist = True
    End Sub

    Private Sub cmd_clear_loads_Click() Handles cmd_clear_loads.Click
        mLoadsExist = False
        pic_comb.Image = Nothing
        pic_SFD.Image = Nothing
        pic_BMD.Image = Nothing
        Me.lbl_shear.Text = ""
        Me.lbl_moment.Text = ""
        chkSelfWeight.Enabled = True
        grdloading.Rows.Clear()
        ' With array_count back at 0, later loads overwrite loadcomb from row 1.
        array_count = 0
        ' Reallocation leaves the totals zeroed, with indices 0 to i_points.
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)
        ReDim delta_tot(i_points)
        ReDim rotation_tot(i_points)
        mcLoads = New Collection
    End Sub

    Private Sub cmd_moment_x_Click() Handles cmd_moment_x.Click
        Try
            ' Val reads the leading number of the label text and gives 0 if there is none. Only
            ' the magnitude is passed, so the sign of the moment is dropped, and any exception
            ' from the assignment is ignored.
            frmMain.MomentMajor = Math.Abs(Val(lbl_moment.Text))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmd_moment_y_Click() Handles cmd_moment_y.Click
        Try
            frmMain.MomentMinor = Math.Abs(Val(lbl_moment.Text))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmd_shear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_shear.Click
        ' Same conversion as the moment buttons, but with no exception handling here.
        frmMain.txtInput_10.Text = CStr(Math.Abs(Val(lbl_shear.Text)))
    End Sub

    ''' <summary>
    ''' Counts the rows the calc_ routines add, using their element tests: moments add to
    ''' mNode_loads, all other loads to mMember_loads. The counters are added to here and never
    ''' reset.
    ''' </summary>
    Private Sub count_memb_loads()
        Dim i As Short
        Dim dist_a As Double
        Dim dist_b As Double
        Dim j As Short

        For i = 1 To array_count
            dist_a = loadcomb(i, 5)
            dist_b = loadcomb(i, 6)
            ' loadcomb column 2 holds the load kind (1 point, 2 moment, 3 UDL, 4 trapezoidal),
            ' columns 3 and 4 the load values, and columns 5 and 6 the distances a and b.
            Select Case loadcomb(i, 2)
                Case 1 'point load
                    If loadcomb(i, 4) = 0 Then Exit Select
                    For j = 1 To i_points - 1
                        ' As in calc_point and calc_mom, a load at the left end counts once and
                        ' ends the search.
                        If dist_a = 0 Then
                            mMember_loads = mMember_loads + 1
                            Exit For
                        Else
                            If dist_a > ND(j, 1) And dist_a <= ND(j + 1, 1) Then
                                mMember_loads = mMember_loads + 1
                            End If
                        End If
                    Next j
                Case 2 'moment
                    If loadcomb(i, 4) = 0 Then Exit Select
                    For j = 1 To i_points - 1
                        If dist_a = 0 Then
                            mNode_loads = mNode_loads + 1
                            Exit For
                        Else
                            If dist_a > ND(j, 1) And dist_a <= ND(j + 1, 1) Then
                                mNode_loads = mNode_loads + 1
                            End If
                        End If
                    Next j
                Case 3, 4 'udl or trap
                    If loadcomb(i, 3) = 0 And loadcomb(i, 4) = 0 Then Exit Select
                    For j = 1 To i_points - 1
                        If dist_a >= ND(j, 1) And dist_a < ND(j + 1, 1) Then 'condition when distance a measured from left end of member
                            If dist_b <= ND(j + 1, 1) Then 'condition when distance b measured from left end of member
                                mMember_loads = mMember_loads + 1
                            End If
                            If dist_b > ND(j + 1, 1) Then
                                mMember_loads = mMember_loads + 1
                            End If
                        ElseIf dist_a <= ND(j, 1) And dist_b >= ND(j + 1, 1) Then
                            mMember_loads = mMember_loads + 1
                        ElseIf dist_a <= ND(j, 1) And (dist_b > ND(j, 1) And dist_b < ND(j + 1, 1)) Then
                            mMember_loads = mMember_loads + 1
                        End If
                    Next j
            End Select
        Next i
    End Sub
    ''' <summary>
    ''' Draws the axis, the loads in mcLoads and, when asked, the supports and the deflected shape
    ''' on a new bitmap that the caller receives.
    ''' </summary>
    Private Function CombinationsBMP(ByVal wid As Single, ByVal hgt As Single, _
        Optional ByVal ToPrinter As Boolean = False, _
        Optional ByVal DrawSupports As Boolean = False, _
        Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap

        Dim fnt As Font = New Font("Arial", 10, FontStyle.Regular)
        Dim fontbrush As New SolidBrush(Color.Red)
        Dim memberpen As New Pen(Color.DarkGray, 2)
        Dim load_brush As New SolidBrush(Color.DarkGray)
        Dim solid_brush As New SolidBrush(Color.Black)
        Dim arrow_pen As New Pen(Color.Black, 3)
        arrow_pen.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim arrow_pen2 As New Pen(Color.Black, 2)
        arrow_pen2.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim arrow_pen3 As New Pen(Color.Black, 1)
        arrow_pen2.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim axispen As New Pen(Color.Black, 1)
        Dim load_rect As RectangleF
        Dim load As BeamLoad
        Dim subtotal As String
        Dim scalex As Double
        Dim scaley As Double
        Dim arrow_x, y1, y2 As Integer
        Dim bw, bh As Single
        Dim points(3) As PointF
        Dim i As Integer
        Dim ScaleValue As Double
        Dim pntCount As Integer


        Dim cw As Bitmap = New Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)
        Dim cg As Graphics = Graphics.FromImage(cw)

        'Default color to background color of control
        If ToPrinter Then
            cg.Clear(Color.White)
        Else
            cg.Clear(SystemColors.Control)
        End If
        'Set drawing to highest quality
        cg.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        cg.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        cg.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        ' The origin moves to mid-height so y = 0 is the beam axis. Negative y is above the axis
        ' because screen y grows downward.
        cg.TranslateTransform(0, hgt / 2)
        'Draw the horizontal axis
        cg.DrawLine(axispen, 0, 0, wid, 0)

        ' Pixels per analysis point, used only for the deflected shape.
        scalex = wid / Me.i_points
        ' Pixels per unit of span, with 1% to spare so a load at the right end stays inside.
        ' Example: wid = 500 and mSpan = 10 give 49.5 pixels per unit.
        scaley = 0.99 * wid / mSpan
        bw = 0.1 * wid
        bh = 0.25 * hgt
        For pntCount = 1 To mcLoads.Count
            load = mcLoads.Item(pntCount)
            ' Self-weight entries are not drawn.
            If load.IsSelfWeight Then
                Continue For
            End If
            Select Case load.Key
                Case 1 ' point load
                    If load.PointValue = 0 Then Exit Select
                    arrow_x = CInt(scaley * load.Dist_a)
                    y1 = CInt(-bh)
                    ' The arrow runs from bh to 2 * bh above the axis with its head at the beam
                    ' end; a negative load is mirrored below.
                    y2 = CInt(y1 - bh)
                    If load.PointValue >= 0 Then
                        cg.DrawLine(arrow_pen, arrow_x, y1, arrow_x, y2)
                    Else
                        cg.DrawLine(arrow_pen, arrow_x, -y1, arrow_x, -y2)
                    End If
                    'Draw arrow to indicate direction of moment
                Case 2 ' moment
                    ' Moment sign and size are read from loadcomb at the same index as mcLoads, so
                    ' the two must hold the loads in the same order.
                    If Me.loadcomb(pntCount, 4) = 0 Then Exit Select
                    arrow_x = CInt(load.Dist_a * scaley)
                    load_rect.X = arrow_x - 0.5 * bh
                    load_rect.Y = -bh / 2
                    load_rect.Width = 1 * bh
                    load_rect.Height = 1 * bh
                    If loadcomb(pntCount, 4) < 0 Then
                        ' An arc of 275 degrees starting at the bottom of the circle; the sign of
                        ' the moment sets the sweep direction.
                        cg.DrawArc(arrow_pen2, load_rect, 90, -275)
                    Else
                        cg.DrawArc(arrow_pen2, load_rect, 90, 275)
                    End If
                Case 3 'udl
                    If load.UDL1 = 0 Then Exit Select
                    load_rect.X = load.Dist_a * scaley
                    load_rect.Y = -bh / 2
                    load_rect.Width = scaley * (load.Dist_b - load.Dist_a)
                    load_rect.Height = bh / 2 'Key depends on sign or orientation for load
                    ' A negative UDL, by loadcomb column 4, is drawn below the axis.
                    If Me.loadcomb(pntCount, 4) >= 0 Then
                        cg.FillRectangle(load_brush, load_rect)
                    Else
                        load_rect.Y = 0
                        cg.FillRectangle(load_brush, load_rect)
                    End If
                Case 4 'trap
                    If load.UDL1 = 0 And load.UDL2 = 0 Then Exit Select
                    ' Heights are scaled to the larger end, so that end is bh tall. Example: UDL1
                    ' = 2 and UDL2 = 4 give 0.5 * bh and bh. The earlier exit keeps this divisor
                    ' non-zero, and negative intensities plot below the axis.
                    Dim largestload As Double = Math.Max(Math.Abs(load.UDL1), Math.Abs(load.UDL2))
                    points(0).X = load.Dist_a * scaley
                    points(0).Y = 0
                    points(1).X = load.Dist_a * scaley
                    points(1).Y = -load.UDL1 / largestload * bh
                    points(2).X = load.Dist_b * scaley
                    points(2).Y = -load.UDL2 / largestload * bh
                    points(3).X = load.Dist_b * scaley
                    points(3).Y = 0
                    cg.FillPolygon(solid_brush, points)
            End Select
        Next pntCount
        ' The start support is drawn at x = 0 and the end support is mirrored against wid; "free"
        ' draws nothing.
        If DrawSupports Then
            'Draw supports
            load_rect.Height = bh / 2
            load_rect.Width = bh / 2
            'Start
            load_rect.X = 0
            load_rect.Y = -load_rect.Height / 2
            Select Case ec_start
                Case "pin"
                    load_rect.Height = bh / 2
                    load_rect.Width = bh / 2
                    load_rect.X = 0
                    load_rect.Y = -load_rect.Height / 2
                    cg.DrawEllipse(Pens.Black, load_rect)
                Case "fixed"
                    load_rect.Height = bh
                    load_rect.Width = bh / 4
                    load_rect.X = 0
                    load_rect.Y = -load_rect.Height / 2
                    cg.FillRectangle(Brushes.Black, load_rect)
                Case "free"
                Case "slide"
                    load_rect.Height = bh / 2
                    load_rect.Width = load_rect.Height
                    load_rect.X = 0
                    load_rect.Y = -load_rect.Height
                    cg.DrawEllipse(Pens.Black, load_rect)
                    load_rect.Y = 0
                    cg.DrawEllipse(Pens.Black, load_rect)
                    load_rect.Height = bh
                    load_rect.Width = load_rect.Height / 4
                    load_rect.X = bh / 2
                    load_rect.Y = -load_rect.Height / 2
                    cg.FillRectangle(Brushes.Black, load_rect)
            End Select
            'End 
            load_rect.Height = bh / 2
            load_rect.Width = load_rect.Height
            load_rect.X = wid - load_rect.Width
            load_rect.Y = -load_rect.Height / 2
            Select Case ec_end
                Case "pin"
                    cg.DrawEllipse(Pens.Black, load_rect)
                Case "fixed"
                    load_rect.Height = bh
                    load_rect.Width = bh / 4
                    load_rect.X = wid - load_rect.Width
                    load_rect.Y = -load_rect.Height / 2
                    cg.FillRectangle(Brushes.Black, load_rect)
                Case "free"
                Case "slide"
                    load_rect.Height = bh / 2
                    load_rect.Width = load_rect.Height
                    load_rect.X = wid - load_rect.Width
                    load_rect.Y = -load_rect.Height
                    cg.DrawEllipse(Pens.Black, load_rect)
                    load_rect.Y = 0
                    cg.DrawEllipse(Pens.Black, load_rect)
                    load_rect.Height = bh
                    load_rect.Width = load_rect.Height / 4
                    load_rect.X = wid - bh / 2 - load_rect.Width
                    load_rect.Y = -load_rect.Height / 2
                    cg.FillRectangle(Brushes.Black, load_rect)
            End Select
        End If
        If blnDrawDeflectedShape Then
            ' Drawn last so it lies over the loads and supports.
            DrawDeflectedShape(wid, hgt, CSng(scalex), cg) 'draw the deflected shape last
        End If
        cg.Dispose()
        fnt.Dispose()
        fontbrush.Dispose()
        memberpen.Dispose()
        load_brush.Dispose()
        solid_brush.Dispose()
        arrow_pen.Dispose()
        arrow_pen2.Dispose()
        arrow_pen3.Dispose()
        axispen.Dispose()
        Return cw
    End Function

    Private Sub frmBeamAnalysisUnits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        m_MruList = New cMruList("BeamAnalysis_MRU", "frmBeamanalysis", Me.mnuFileM, 5)
        mLoadsExist = False
        mBMplot = 1
        ' Takes the mIxx value set before the form loads.
        mIbend = mIxx
        ' Number of analysis points; the result arrays are sized 0 to i_points.
        i_points = 501
        ' Sized before the scroll bar is set: Mono raises ValueChanged when Minimum moves the
        ' value, and the cursor handler reads these arrays.
        ReDim SF_tot(i_points)
        ReDim BM_tot(i_points)
        ReDim delta_tot(i_points)
        ReDim rotation_tot(i_points)
        ' With LargeChange 1 the scroll bar can reach Maximum, so the cursor covers points 1 to
        ' i_points.
        hsc_cursor.Maximum = i_points
        hsc_cursor.Minimum = 1
        hsc_cursor.LargeChange = 1
        ec_start = "pin"
        im_ec_st_p.Visible = True
        im_ec_st_f.Visible = False
        im_ec_st_s.Visible = False
        ec_end = "pin"
        im_ec_end_p.Visible = True
        im_ec_end_f.Visible = False
        im_ec_end_s.Visible = False
        'set the default values for comd buttons
        txt_load_w_0.Text = 0
        txt_load_w_1.Text = 0
        txt_dist_l_0.Text = 0
        txt_dist_l_1.Text = 0
        txt_load_w_0.Visible = False
        txt_load_w_1.Visible = False
        txt_dist_l_0.Visible = False
        txt_dist_l_1.Visible = False
        lbl_load_w_0.Visible = False
        lbl_load_w_1.Visible = False
        lbl_load_l_0.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_0.Visible = False
        lbl_load_units_1.Visible = False
        lbl_load_units_2.Visible = False
        lbl_load_units_3.Visible = False
        ' The span stays zero until entered, so check_load_data rejects every load until then.
        mSpan = 0
        Dim str As String
        str = "Click on appropriate icon(s)" & vbCrLf
        str = str & "and enter data." & vbCrLf
        str = str & "All dimensions are from left end." & vbCrLf & vbCrLf
        lbl_load_icons.Text = str 'display only once at the beginning
        SetupgrdLoading()
        ' With no loads yet, the first picture shows only the axis.
        pic_comb.Image = CombinationsBMP(pic_comb.Width, pic_comb.Height)
    End Sub

End Class
End Namespace
