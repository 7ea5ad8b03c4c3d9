' Turns a beam's list of loads into the node-load and member-load arrays that a cStiffnessAnalysis
' object takes, and lets the user pick a load type on the form. Write2DLoadArrays first calls
' CountMemberLoads to size the arrays, then sends each load by its Key to calc_point, calc_mom,
' calc_UDL or calc_trap, each of which appends rows through a shared ByRef counter. Node positions
' come from column 1 of ND and the node count from the form field mNumbNodesTotal, so member i
' runs from node i to node i+1. Moments on the same node and direction are then summed and the
' node array compacted before both arrays go to the analysis object. The four picture-box handlers
' set mLoadType and mLoadKey and show only the input boxes the chosen load type needs.
#Region "Imports"
Imports UserData_NET
#End Region 'Imports

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "Member Variables"

#End Region 'Member Variables

    ''' <summary>
    ''' Builds and hands over the load arrays for l2d, splitting each span load into per-member rows
    ''' and lumping moments onto nodes. The counting pass and the filling pass must apply the same
    ''' position tests, because the arrays are sized from the count and the calc routines write rows
    ''' without bounds checks.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2d As cStiffnessAnalysis, _
                                  ByVal ND(,) As Double, _
                                  ByVal AnalysisLoads As Collection)

        Dim NodeLoadArray(,) As Double
        Dim MemberLoadArray(,) As Double
        Dim MergeNodeArray(,) As Double
        Dim mMergeNodeFlag As Int16
        Dim mMemberLoadArrayCount As Int16
        Dim mNodeLoadArrayCount As Int16
        Dim mMemberLoadCount As Int64
        Dim mNodeLoadCount As Int64

        ' Both counters start at zero because CountMemberLoads only ever adds to them.
        mNodeLoadCount = 0
        mMemberLoadCount = 0
        ' Rows are used from index 1 upward, so ReDim(n, ...) leaves row 0 and column 0 unused.
        CountMemberLoads(ND, AnalysisLoads, mNodeLoadCount, mMemberLoadCount)

        If (mNodeLoadCount > 0) Then
            ReDim NodeLoadArray(mNodeLoadCount, 3)
            ' MergeNodeArray is sized like NodeLoadArray because it later holds a full copy of it
            ' during compaction.
            ReDim MergeNodeArray(mNodeLoadCount, 3)
        End If

        If (mMemberLoadCount > 0) Then
            ' Member-load columns filled in this file: 1 and 2 are the member's start and end
            ' node, 3 is 2 for a point load and 1 for a distributed one, 4 and 5 are the start and
            ' end intensity (or P in 4), 6 is the offset from the member start, 7 is the loaded
            ' length, and 14 is always 2.
            ReDim MemberLoadArray(mMemberLoadCount, 14)
        End If

        '  start filling nodal and member load arrays with load data
        '  April, 2005.  In calc_point, calc_mom, etc, from above nd refers to the frame node array
        '  and mld refers to the appropriate local member load array, 
        '  passed BYREF below, which is being filled for us.
        '  mMemberloadArrayCount and mNodeLoadArrayCount are also passed BYREF, bringing back
        '  their value in this calling state
        For Each lod As cBeamLoad In AnalysisLoads
            ' Point, UDL and trapezoidal values are passed with their sign flipped, while moments
            ' keep their sign; the two counters advance inside the calc routines as rows are
            ' appended.
            Select Case lod.Key
                Case 1
                    '  add check to bypass dummy loads which exist when model becomes unstable
                    If lod.PointValue = 0 Then Continue For
                    calc_point(-lod.PointValue, lod.Dist_a, ND, MemberLoadArray, mMemberLoadArrayCount)
                Case 2
                    '  add check to bypass dummy loads which exist when model becomes unstable
                    If lod.PointValue = 0 Then Continue For
                    calc_mom(lod.PointValue, lod.Dist_a, ND, NodeLoadArray, mNodeLoadArrayCount)
                Case 3
                    '  add check to bypass dummy loads which exist when model becomes unstable
                    If lod.UDL1 = 0 Then Continue For
                    calc_UDL(-lod.UDL1, lod.Dist_a, lod.Dist_b, ND, MemberLoadArray, mMemberLoadArrayCount)
                Case 4
                    '  add check to bypass dummy loads which exist when model becomes unstable
                    If lod.UDL1 = 0 And lod.UDL2 = 0 Then Continue For
                    calc_trap(-lod.UDL1, -lod.UDL2, lod.Dist_a, lod.Dist_b, ND, MemberLoadArray, mMemberLoadArrayCount)
                Case Else
                    ' Only keys 1 to 4 are handled; any other key shows a message and adds no row.
                    MsgBox("Fall through in stiff_an.. calling member load calcs")
            End Select
        Next

        'Screen merge nodes - April, 2005
        For i = 1 To mNodeLoadCount
            ' Pairwise merge: whenever two rows share a node (column 1) and direction (column 2),
            ' the value of row j is added to row i and row j is zeroed. Example: rows (2,3,5) and
            ' (2,3,-1) become (2,3,4) and (0,0,0). Node numbers start at 1, so a zero in column 1
            ' marks a removed row; zeroed rows that match each other only add zeros.
            For j = 1 To mNodeLoadCount
                If i <> j Then
                    If (NodeLoadArray(i, 1) = NodeLoadArray(j, 1)) And (NodeLoadArray(i, 2) = NodeLoadArray(j, 2)) Then
                        NodeLoadArray(i, 3) = NodeLoadArray(i, 3) + NodeLoadArray(j, 3)
                        NodeLoadArray(j, 1) = 0
                        NodeLoadArray(j, 2) = 0
                        NodeLoadArray(j, 3) = 0
                    End If
                End If
            Next
        Next

        'April, 2005
        mMergeNodeFlag = 0
        ' The rows are copied out first because ReDim without Preserve clears NodeLoadArray; this
        ' first pass also counts the rows still alive.
        For z = 1 To mNodeLoadCount
            MergeNodeArray(z, 1) = NodeLoadArray(z, 1)
            MergeNodeArray(z, 2) = NodeLoadArray(z, 2)
            MergeNodeArray(z, 3) = NodeLoadArray(z, 3)
            If (MergeNodeArray(z, 1) <> 0) Then
                mMergeNodeFlag = mMergeNodeFlag + 1
            End If
        Next
        ' The node array is reallocated at its merged size and refilled in order with only the
        ' live rows, so no zeroed rows reach the analysis.
        ReDim NodeLoadArray(mMergeNodeFlag, 3)
        mMergeNodeFlag = 0
        For z = 1 To mNodeLoadCount
            If (MergeNodeArray(z, 1) <> 0) Then
                mMergeNodeFlag = mMergeNodeFlag + 1
                NodeLoadArray(mMergeNodeFlag, 1) = MergeNodeArray(z, 1)
                NodeLoadArray(mMergeNodeFlag, 2) = MergeNodeArray(z, 2)
                NodeLoadArray(mMergeNodeFlag, 3) = MergeNodeArray(z, 3)
            End If
        Next
        ' From here on the node count is the merged count, not the number of moment rows written.
        mNodeLoadCount = mMergeNodeFlag

        ' Counts are set before the arrays are passed, and an array is passed only when its count
        ' is non-zero, since an empty array was never allocated.
        With l2d
            .NumberofNodeLoads = mNodeLoadCount
            .NumberofMemberLoads = mMemberLoadCount
            If (mMemberLoadCount > 0) Then .PassMemberLoadArray(MemberLoadArray)
            If (mNodeLoadCount > 0) Then .PassNodeLoadArray(NodeLoadArray)
        End With
    End Sub

    ''' <summary>
    ''' Counts how many node rows and member rows the calc routines will write, using the same
    ''' position tests they use. Results are added to the ByRef counters, so callers must zero them
    ''' first. Loads whose values are all zero are skipped, matching the calc routines.
    ''' </summary>
    Private Sub CountMemberLoads(ByVal ND(,) As Double, _
                                 ByVal LoadCollection As Collection, _
                                 ByRef NodeLoadCount As Int16, _
                                 ByRef MemberLoadCount As Int16)

        Dim mStartNode As Int16
        Dim dist_a As Double
        Dim dist_b As Double

        For Each lod As cBeamLoad In LoadCollection

            dist_a = lod.Dist_a
            dist_b = lod.Dist_b
            Select Case lod.Key
                Case 1   'point
                    '  add check to bypass dummy loads which exist when model becomes unstable
                    If lod.PointValue = 0 Then Exit Select
                    ' A point at distance 0 counts once and stops; otherwise one row is counted
                    ' for each member whose range (start, end] holds the point.
                    For mStartNode = 1 To (mNumbNodesTotal - 1)
                        If (dist_a = 0) Then
                            MemberLoadCount = MemberLoadCount + 1
                            Exit For
                        End If
                        ' The interval is open at the start and closed at the end, so a point
                        ' exactly on an interior node belongs to the member on its left.
                        If (dist_a > ND(mStartNode, 1) And dist_a <= ND(mStartNode + 1, 1)) Then
                            MemberLoadCount = MemberLoadCount + 1
                        End If
                    Next
                Case 2   'moment couple
                    '  add check to bypass dummy loads which exist when model becomes unstable
                    If lod.PointValue = 0 Then Exit Select
                    ' Moments are counted like point loads; they become node rows, not member
                    ' rows.
                    For mStartNode = 1 To (mNumbNodesTotal - 1)
                        If (dist_a = 0) Then
                            NodeLoadCount = NodeLoadCount + 1
                            Exit For
                        End If
                        If (dist_a > ND(mStartNode, 1) And dist_a <= ND(mStartNode + 1, 1)) Then
                            NodeLoadCount = NodeLoadCount + 1
                        End If
                    Next
                Case 3, 4   ' UDL OR TRAP
                    '  add check to bypass dummy loads which exist when model becomes unstable
                    If lod.UDL1 = 0 And lod.UDL2 = 0 Then Exit Select
                    ' One row is counted for each member the load touches. Example: nodes at 0,
                    ' 10, 20, 30 and a load from 5 to 25 count member 1 (starts inside), member 2
                    ' (covered end to end) and member 3 (ends inside), giving 3.
                    For mStartNode = 1 To (mNumbNodesTotal - 1)
                        ' The start is tested on the half-open range [start, end), so a load
                        ' beginning on an interior node starts in the member to its right.
                        If (dist_a >= ND(mStartNode, 1) And dist_a < ND(mStartNode + 1, 1)) Then
                            If (dist_b <= ND(mStartNode + 1, 1)) Then
                                '  load starts and stops within current member
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                            If (dist_b > ND(mStartNode + 1, 1)) Then
                                '  loading starts but does not stop within current member
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                        Else
                            ' Reached only when the load does not start inside this member; a load
                            ' that starts inside a later member or ends at or before this member's
                            ' start falls through both tests and adds nothing.
                            If (dist_a <= ND(mStartNode, 1) And dist_b >= ND(mStartNode + 1, 1)) Then
                                '  load starts and stops outside current member
                                MemberLoadCount = MemberLoadCount + 1
                            Else
                                If (dist_a <= ND(mStartNode, 1) And (dist_b > ND(mStartNode, 1) And (dist_b < ND(mStartNode + 1, 1)))) Then
                                    '  loading starts before but stops with current member
                                    MemberLoadCount = MemberLoadCount + 1
                                End If
                            End If
                        End If
                    Next

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Lumps a moment onto the node nearest its position and writes a node row with direction 3
    ''' holding the moment.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, _
                         ByVal A As Double, _
                         ByRef ND(,) As Double, _
                         ByRef NLD(,) As Double, _
                         ByRef ArrayCount As Int16)

        Dim mCurNode As Int16
        Dim mStartNode As Int16

        ' A zero moment writes nothing, which keeps the row count in step with CountMemberLoads.
        If (Mom = 0) Then Exit Sub
        For mStartNode = 1 To (mNumbNodesTotal - 1)
            ' A moment at distance 0 always goes on node 1; the routine returns at once, so only
            ' one row is written.
            If (A = 0) Then
                'add corresponding gd
                ArrayCount = ArrayCount + 1
                NLD(ArrayCount, 1) = 1
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
                Exit Sub
            End If
            ' Found by the same (start, end] test CountMemberLoads uses, so one row is written per
            ' matching member.
            If (A > ND(mStartNode, 1) And A <= ND(mStartNode + 1, 1)) Then
                ' add corresponding gd
                ArrayCount = ArrayCount + 1
                ' A tie goes to the start node. Example: nodes at 0 and 10; A = 4 gives 4 <= 6, so
                ' node 1; A = 7 gives 7 > 3, so node 2.
                If (A - ND(mStartNode, 1)) <= (ND(mStartNode + 1, 1) - A) Then
                    mCurNode = mStartNode
                Else
                    mCurNode = mStartNode + 1
                End If
                NLD(ArrayCount, 1) = mCurNode
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes one member row (column 3 = 2) for a point load, with the position changed from
    ''' distance along the beam to distance from the start of the member that holds it.
    ''' </summary>
    Private Sub calc_point(ByVal p As Double, _
                           ByVal A As Double, _
                           ByRef ND(,) As Double, _
                           ByRef MLD(,) As Double, _
                           ByRef ArrayCount As Int16)

        Dim mDistToStartNode As Double
        Dim mStartNode As Int16

        If (p = 0) Then Exit Sub
        ' A point at distance 0 goes on member 1-2 with zero offset, and the routine returns so
        ' the search loop never runs.
        If (A = 0) Then
            ArrayCount = ArrayCount + 1
            MLD(ArrayCount, 1) = 1
            MLD(ArrayCount, 2) = 2
            MLD(ArrayCount, 3) = 2
            MLD(ArrayCount, 4) = p
            MLD(ArrayCount, 6) = A
            MLD(ArrayCount, 14) = 2
            Exit Sub
        End If

        For mStartNode = 1 To (mNumbNodesTotal - 1)
            mDistToStartNode = ND(mStartNode, 1)
            ' Example: nodes at 0, 10, 20 and A = 14 fall in (10, 20], so the row is member 2-3
            ' with offset 14 - 10 = 4.
            If (A > ND(mStartNode, 1) And A <= ND(mStartNode + 1, 1)) Then
                ArrayCount = ArrayCount + 1
                MLD(ArrayCount, 1) = mStartNode
                MLD(ArrayCount, 2) = mStartNode + 1
                MLD(ArrayCount, 3) = 2
                MLD(ArrayCount, 4) = p
                MLD(ArrayCount, 6) = A - mDistToStartNode
                MLD(ArrayCount, 14) = 2
            End If
        Next

    End Sub

    ''' <summary>
    ''' Splits a linearly varying load from A to B into one member row (column 3 = 1) for each
    ''' member it covers, working out the intensity at each piece's ends along the straight line
    ''' from w1 at A to w2 at B.
    ''' </summary>
    Private Sub calc_trap(ByVal w1 As Double, _
                          ByVal w2 As Double, _
                            ByVal A As Double, _
                            ByVal B As Double, _
                            ByRef ND(,) As Double, _
                            ByRef MLD(,) As Double, _
                            ByRef ArrayCount As Int16)

        Dim mad As Double
        Dim mLength As Double
        Dim mDistToStartNode As Double
        Dim w1new As Double
        Dim w2new As Double
        Dim mStartNode As Int16

        If (w1 = 0 And w2 = 0) Then Exit Sub
        ' Slope of intensity per unit length, so the intensity at x is w1 + mad * (x - A).
        ' Example: w1 = -2, w2 = -6, A = 0, B = 20 gives mad = 4 / -20 = -0.2, so at x = 10 the
        ' intensity is -4.
        mad = (w1 - w2) / (A - B)
        For mStartNode = 1 To (mNumbNodesTotal - 1)
            mLength = ND(mStartNode + 1, 1) - ND(mStartNode, 1)
            mDistToStartNode = ND(mStartNode, 1)
            ' Four cases per member, matching CountMemberLoads: starts and ends inside, starts
            ' inside and runs past the end, covers the member end to end, or starts before and
            ' ends inside.
            If (A >= ND(mStartNode, 1) And A < ND(mStartNode + 1, 1)) Then
                If (B <= ND(mStartNode + 1, 1)) Then
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = mStartNode
                    MLD(ArrayCount, 2) = mStartNode + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w1
                    ' The load ends inside this member, so the end intensity is taken at B.
                    w2new = w1 + mad * (B - A)
                    MLD(ArrayCount, 5) = w2new
                    MLD(ArrayCount, 6) = A - mDistToStartNode
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2
                End If
                '  starts in current member but extends into next member(s)
                If (B > ND(mStartNode + 1, 1)) Then
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = mStartNode
                    MLD(ArrayCount, 2) = mStartNode + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w1
                    ' The piece is cut at the member's end node, and the end intensity is taken
                    ' there. With the example above and nodes at 0, 10, 20, this piece is -2 to -4
                    ' over length 10.
                    w2new = w1 + mad * (ND(mStartNode + 1, 1) - A)
                    MLD(ArrayCount, 5) = w2new
                    MLD(ArrayCount, 6) = A - mDistToStartNode
                    MLD(ArrayCount, 7) = ND(mStartNode + 1, 1) - A
                    MLD(ArrayCount, 14) = 2
                End If
            Else
                '  if we get here, load starts before current member
                If (A <= ND(mStartNode, 1) And B >= ND(mStartNode + 1, 1)) Then
                    '  load begins before and extends past end of current member
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = mStartNode
                    MLD(ArrayCount, 2) = mStartNode + 1
                    MLD(ArrayCount, 3) = 1
                    ' The intensity at the member start is found along the line, and the end
                    ' intensity is that plus slope times member length. Example: a load from 5 to
                    ' 25 with w1 = -2 and mad = -0.2 gives -3 at x = 10 and -5 at x = 20 on member
                    ' 10-20.
                    w1new = w1 + mad * (mDistToStartNode - A)
                    w2new = w1new + mad * mLength
                    MLD(ArrayCount, 4) = w1new
                    MLD(ArrayCount, 5) = w2new
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = mLength
                    MLD(ArrayCount, 14) = 2
                Else
                    '  load begins before and ends within current member
                    If (A <= ND(mStartNode, 1) And (B > ND(mStartNode, 1) And B < ND(mStartNode + 1, 1))) Then
                        ArrayCount = ArrayCount + 1
                        MLD(ArrayCount, 1) = mStartNode
                        MLD(ArrayCount, 2) = mStartNode + 1
                        MLD(ArrayCount, 3) = 1
                        ' The load ends inside this member at B, so the end intensity is w2
                        ' itself, and the loaded length runs from the member start to B.
                        w1new = w1 + mad * (mDistToStartNode - A)
                        MLD(ArrayCount, 4) = w1new
                        MLD(ArrayCount, 5) = w2
                        MLD(ArrayCount, 6) = 0
                        MLD(ArrayCount, 7) = B - ND(mStartNode, 1)
                        MLD(ArrayCount, 14) = 2
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Splits a uniform load from A to B into one member row for each member it covers, using the
    ''' same four cases as calc_trap but writing w as both the start and the end intensity.
    ''' </summary>
    Private Sub calc_UDL(ByVal w As Double, _
                       ByVal A As Double, _
                       ByVal B As Double, _
                       ByRef ND(,) As Double, _
                       ByRef MLD(,) As Double, _
                       ByRef ArrayCount As Int16)

        Dim mLength As Double
        Dim mDistToStartNode As Double
        Dim mStartNode As Int16

        ' A zero intensity writes nothing, so no row is produced where the caller skipped the
        ' load.
        If (w = 0) Then Exit Sub
        For mStartNode = 1 To (mNumbNodesTotal - 1)
            mLength = ND(mStartNode + 1, 1) - ND(mStartNode, 1)
            mDistToStartNode = ND(mStartNode, 1)
            ' Offsets in column 6 are measured from the member's own start node, and column 7 is
            ' the loaded length within that member.
            If (A >= ND(mStartNode, 1) And A < ND(mStartNode + 1, 1)) Then
                ' if load starts in current member
                If (B <= ND(mStartNode + 1, 1)) Then
                    ' if load starts and ends within current member
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = mStartNode
                    MLD(ArrayCount, 2) = mStartNode + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - mDistToStartNode
                    MLD(ArrayCount, 7) = B - A
                    MLD(ArrayCount, 14) = 2
                End If
                '  starts in current member but extends into next member(s)
                If (B > ND(mStartNode + 1, 1)) Then
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = mStartNode
                    MLD(ArrayCount, 2) = mStartNode + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    MLD(ArrayCount, 6) = A - mDistToStartNode
                    MLD(ArrayCount, 7) = ND(mStartNode + 1, 1) - A
                    MLD(ArrayCount, 14) = 2
                End If
            Else
                '  if we get here, load starts before current member
                If (A <= ND(mStartNode, 1) And B >= ND(mStartNode + 1, 1)) Then
                    '  load begins before and extends past end of current member
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = mStartNode
                    MLD(ArrayCount, 2) = mStartNode + 1
                    MLD(ArrayCount, 3) = 1
                    MLD(ArrayCount, 4) = w
                    MLD(ArrayCount, 5) = w
                    ' A piece covering the whole member starts at offset 0 and runs the full
                    ' member length.
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = mLength
                    MLD(ArrayCount, 14) = 2
                Else
                    '  load begins before and ends within current member
                    If (A <= ND(mStartNode, 1) And (B > ND(mStartNode, 1) And B < ND(mStartNode + 1, 1))) Then
                        ArrayCount = ArrayCount + 1
                        MLD(ArrayCount, 1) = mStartNode
                        MLD(ArrayCount, 2) = mStartNode + 1
                        MLD(ArrayCount, 3) = 1
                        MLD(ArrayCount, 4) = w
                        MLD(ArrayCount, 5) = w
                        MLD(ArrayCount, 6) = 0
                        ' Example: nodes at 0, 10, 20 and a load from 5 to 15 give, on member 2-3,
                        ' offset 0 and length 15 - 10 = 5.
                        MLD(ArrayCount, 7) = B - mDistToStartNode
                        MLD(ArrayCount, 14) = 2
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sets up the input area for a point load (key 1): one magnitude box and one distance box,
    ''' with units chosen by mUnits.
    ''' </summary>
    Private Sub picPoint_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) Handles picPoint.Click

        ' Key 1 is the same number Write2DLoadArrays uses to send a load to calc_point.
        mLoadType = "point"
        mLoadKey = 1
        '  modify screen
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True
        lbl_load_w_0.Text = "P"
        ' Any mUnits value other than "SI" gets US units.
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_0.Text = "kN"
        Else
            lbl_load_units_0.Text = "kip"
        End If
        lbl_load_l_0.Text = "dist. a"
        txt_load_w_0.Focus()
        '  hide unused stuff
        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
        txt_dist_l_1.Visible = False
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = False
        ' The selected span tab, index 0 to 4, names span 1 to 5 in the status label; any other
        ' index leaves the label as it is.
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
        ' Adding a load is enabled only after a load type has been picked.
        cmdAddLoad.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets up the input area for a concentrated moment (key 2), which also needs only a magnitude
    ''' and a distance a.
    ''' </summary>
    Private Sub picMoment_Click(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles picMoment.Click

        mLoadType = "mom"
        ' Key 2 is the number Write2DLoadArrays sends to calc_mom.
        mLoadKey = 2
        '  modify screen fout moment
        lbl_load_w_0.Visible = True
        txt_load_w_0.Visible = True
        lbl_load_units_0.Visible = True
        lbl_load_l_0.Visible = True
        txt_dist_l_0.Visible = True
        lbl_load_w_0.Text = "M"
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_0.Text = "kNm"
        Else
            lbl_load_units_0.Text = "kip-ft"
        End If
        lbl_load_l_0.Text = "dist. a"
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        lbl_load_units_2.Visible = True
        txt_load_w_0.Focus()
        '  hide unused stuff for moment
        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_l_1.Visible = False
        lbl_load_units_1.Visible = False
        txt_dist_l_1.Visible = False
        lbl_load_units_3.Visible = False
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
        cmdAddLoad.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets up the input area for a uniform load (key 3): one intensity w1 and both distances a and
    ''' b.
    ''' </summary>
    Private Sub picUDL_Click(ByVal sender As Object, _
                             ByVal e As System.EventArgs) Handles picUDL.Click

        mLoadType = "udl"
        ' Key 3 is the number Write2DLoadArrays sends to calc_UDL, which reads only UDL1, so the
        ' second intensity box stays hidden.
        mLoadKey = 3
        '  modify screen for UDL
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
        If mUnits = "SI" Then      ' units are "metric"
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
        '  hide unused stuff
        lbl_load_w_1.Visible = False
        txt_load_w_1.Visible = False
        lbl_load_units_1.Visible = False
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
        cmdAddLoad.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets up the input area for a trapezoidal load (key 4), showing both intensities w1 and w2
    ''' and both distances a and b.
    ''' </summary>
    Private Sub picTrap_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles picTrap.Click

        mLoadType = "trap"
        ' Key 4 is the number Write2DLoadArrays sends to calc_trap.
        mLoadKey = 4
        '  modify screen for trap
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
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_0.Text = "kN/m"
        Else
            lbl_load_units_0.Text = "kip/ft"
        End If
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_1.Text = "kN/m"
        Else
            lbl_load_units_1.Text = "kip/ft"
        End If
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_2.Text = "m"
        Else
            lbl_load_units_2.Text = "ft"
        End If
        If mUnits = "SI" Then      ' units are "metric"
            lbl_load_units_3.Text = "m"
        Else
            lbl_load_units_3.Text = "ft"
        End If
        ' All four units labels are shown, because every input is used for this load type.
        lbl_load_units_0.Visible = True
        lbl_load_units_1.Visible = True
        lbl_load_units_2.Visible = True
        lbl_load_units_3.Visible = True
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
        cmdAddLoad.Enabled = True

    End Sub

End Class
