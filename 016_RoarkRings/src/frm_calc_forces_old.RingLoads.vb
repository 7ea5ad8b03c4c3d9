' Converts ring loads given by angle into node-load and member-load rows for a frame model of a
' ring, and collects text of calculation details. Point loads and moments are placed on the node
' nearest the load angle, found by scanning node angles in column 2 of gNode_Numbers, and appended
' to NLD through the shared counter mNodeLoadCount. Distributed loads are either lumped onto nodes
' by projected tributary length (calc_94_nodes) or written member by member into MLD through
' mLoadCount (calc_trap, and calc_UDL_94 with UDL1). Each writer increments its counter before
' writing, so a counter must already equal the number of filled rows, and NLD and MLD must have
' room for the added rows. Angles arrive in radians except in calc_94_nodes, which works in
' degrees.
Partial Public Class frm_calc_forces
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem

#Region "mCalcDetails = text string which contains rich outputs"
    ''' <summary>
    ''' Appends the text and a line break to mCalcdetails; nothing here clears it, so text from
    ''' successive calls accumulates.
    ''' </summary>
    Private Sub AddCalcDetails(ByVal txt As String)
        mCalcdetails = mCalcdetails & txt & vbNewLine
    End Sub
    ''' <summary>
    ''' Returns all the details text accumulated so far.
    ''' </summary>
    Public ReadOnly Property CalculationDetails As String
        Get
            Return mCalcdetails
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Adds one moment M as a node-load row of type 3 at the node nearest angle Phase, which is
    ''' given in radians.
    ''' </summary>
    Private Sub calc_mom(ByVal M As Double, ByVal Phase As Double)
        '--------------------------------------------------------------------------------------------------
        'CODE must be changed if you decide to apply a circumferential load other than a single point load
        '--------------------------------------------------------------------------------------------------
        Dim i As Short, near_node As Short
        ' Converted to degrees so it can be compared with the node angles, which the scan treats
        ' as ascending.
        Phase = Phase * 180 / mPi

        ' The first interval from node i to node i+1 that holds Phase wins, and Exit For ends the
        ' scan; a Phase outside every interval adds no row.
        For i = 1 To no_points
            If Phase >= gNode_Numbers(i, 2) And Phase <= gNode_Numbers(i + 1, 2) Then
                mNodeLoadCount = mNodeLoadCount + 1
                ' Ties go to the lower node; e.g. with nodes at 0 and 30 degrees, Phase 15 gives
                ' node i and Phase 16 gives node i+1.
                If Phase - gNode_Numbers(i, 2) <= gNode_Numbers(i + 1, 2) - Phase Then near_node = i Else near_node = i + 1
                ' Node no_points+1 is never written; a load nearest to it goes to node no_points.
                If near_node > no_points Then near_node = no_points

                NLD(mNodeLoadCount, 1) = near_node
                NLD(mNodeLoadCount, 2) = 3  'Moment type=3
                NLD(mNodeLoadCount, 3) = M
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Splits a point load P at angle Phase (radians) into two node-load rows at the nearest node,
    ''' with direction 1 taking P·sin and direction 2 taking P·cos.
    ''' </summary>
    Private Sub calc_point_92(ByVal P As Double, ByVal Phase As Double)
        '-------------------------------------------------------------------------------------------
        'CODE must be changed if you decide to apply a circumferential load other than a single point load
        '-------------------------------------------------------------------------------------------
        Dim i As Short
        Dim Pnear As Double, Pcos As Double, near_node As Short
        Dim Phase_deg As Double
        Phase_deg = Phase * 180 / mPi
        Dim p_coor As Double
        p_coor = Phase_deg
        ' Every quadrant branch uses the same formulas; e.g. Phase 30° and P 100 give Pnear 50 and
        ' Pcos about 86.6. A Phase outside 0 to 360 degrees matches no branch, so both components
        ' stay zero.
        If p_coor >= 0 And p_coor <= 90 Then
            Pnear = P * Math.Sin(Phase)
            Pcos = P * Math.Cos(Phase)
        ElseIf p_coor >= 90 And p_coor <= 180 Then
            Pnear = P * Math.Sin(Phase)
            Pcos = P * Math.Cos(Phase)
        ElseIf p_coor >= 180 And p_coor <= 270 Then
            Pnear = P * Math.Sin(Phase)
            Pcos = P * Math.Cos(Phase)
        ElseIf p_coor >= 270 And p_coor <= 360 Then
            Pnear = P * Math.Sin(Phase)
            Pcos = P * Math.Cos(Phase)
        End If

        Debug.Print("phase_deg " & Phase_deg & "   P_x =" & Pnear & "  P_y=" & Pcos)

        For i = 1 To no_points
            If Phase_deg >= gNode_Numbers(i, 2) And Phase_deg <= gNode_Numbers(i + 1, 2) Then

                ' Same nearest-node rule and clamp as in calc_mom.
                If Phase_deg - gNode_Numbers(i, 2) <= gNode_Numbers(i + 1, 2) - Phase_deg Then near_node = i Else near_node = i + 1
                If near_node > no_points Then near_node = no_points

                ' One load produces two rows here, so mNodeLoadCount grows by two.
                mNodeLoadCount = mNodeLoadCount + 1
                NLD(mNodeLoadCount, 1) = near_node
                NLD(mNodeLoadCount, 2) = 1
                NLD(mNodeLoadCount, 3) = Pnear
                mNodeLoadCount = mNodeLoadCount + 1
                NLD(mNodeLoadCount, 1) = near_node
                NLD(mNodeLoadCount, 2) = 2
                NLD(mNodeLoadCount, 3) = Pcos

                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds a single direction-1 (X) row of magnitude P at the node nearest Theta (radians); P is
    ''' not resolved into components.
    ''' </summary>
    Private Sub calc_point_x(ByVal P As Double, ByVal Theta As Double)
        Theta = Theta * 180 / mPi
        Dim i As Short, near_node As Short
        ' Intervals up to no_points are scanned, as in calc_point_y, so X and Y loads match.
        For i = 1 To no_points
            If Theta >= gNode_Numbers(i, 2) And Theta <= gNode_Numbers(i + 1, 2) Then

                mNodeLoadCount = mNodeLoadCount + 1
                If Theta - gNode_Numbers(i, 2) <= gNode_Numbers(i + 1, 2) - Theta Then near_node = i Else near_node = i + 1
                If near_node > no_points Then near_node = no_points

                NLD(mNodeLoadCount, 1) = near_node
                NLD(mNodeLoadCount, 2) = 1      'X=1
                NLD(mNodeLoadCount, 3) = P
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Y counterpart of calc_point_x, writing direction 2 with the same interval scan and
    ''' nearest-node rule.
    ''' </summary>
    Private Sub calc_point_y(ByVal P As Double, ByVal Theta As Double)
        Theta = Theta * 180 / mPi
        Dim i As Short, near_node As Short
        For i = 1 To no_points
            If Theta >= gNode_Numbers(i, 2) And Theta <= gNode_Numbers(i + 1, 2) Then

                mNodeLoadCount = mNodeLoadCount + 1
                If Theta - gNode_Numbers(i, 2) <= gNode_Numbers(i + 1, 2) - Theta Then near_node = i Else near_node = i + 1
                If near_node > no_points Then near_node = no_points

                NLD(mNodeLoadCount, 1) = near_node
                NLD(mNodeLoadCount, 2) = 2 'Y=2
                NLD(mNodeLoadCount, 3) = P
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes a linearly varying load from position A (intensity w1) to position b (intensity w2)
    ''' as member-load rows, one for each member the load touches, where members run between
    ''' successive node positions in ND column 1.
    ''' </summary>
    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal b As Double, ByRef ND(,) As Double)

        Dim m As Double, i As Short
        Dim member_L As Double, member_x1 As Double, wD As Double, wB As Double

        ' Slope of intensity along the position, so A must differ from b; e.g. w1 10, w2 20, A 1
        ' and b 3 give m 5.
        m = (w1 - w2) / (A - b)

        For i = 1 To no_points - 1
            member_L = ND(i + 1, 1) - ND(i, 1)
            member_x1 = ND(i, 1)

            'the resultant distance a of the trapezoid is less than the width of the plate element but not zero
            If A >= ND(i, 1) And A < ND(i + 1, 1) Then

                ' The load starts inside this member, so the row runs from A to b or to the member
                ' end, whichever comes first; column 6 is the offset from the member start and
                ' column 7 the loaded length.
                If b < ND(i + 1, 1) Then
                    mLoadCount = mLoadCount + 1
                    MLD(mLoadCount, 1) = i
                    MLD(mLoadCount, 2) = i + 1
                    MLD(mLoadCount, 3) = 1   'load type
                    MLD(mLoadCount, 4) = w1
                    MLD(mLoadCount, 5) = w1 + m * (b - A)
                    MLD(mLoadCount, 6) = A - member_x1
                    MLD(mLoadCount, 7) = b - A
                End If

                If b >= ND(i + 1, 1) Then
                    mLoadCount = mLoadCount + 1
                    MLD(mLoadCount, 1) = i
                    MLD(mLoadCount, 2) = i + 1
                    MLD(mLoadCount, 3) = 1   'load type
                    MLD(mLoadCount, 4) = w1
                    ' Intensity at the member end; with the example and a member from 0 to 2, wD
                    ' is 10+5·(2−1)=15, with offset 1 and length 1.
                    wD = w1 + m * (ND(i + 1, 1) - A)
                    MLD(mLoadCount, 5) = wD
                    MLD(mLoadCount, 6) = A - member_x1
                    MLD(mLoadCount, 7) = ND(i + 1, 1) - A
                End If
                'the resultant distance a of the trapezoid is zero or less
            ElseIf A <= ND(i, 1) And b >= ND(i + 1, 1) Then
                ' The member lies wholly inside the load, so the row covers its full length, with
                ' the intensity evaluated at both member ends.
                mLoadCount = mLoadCount + 1
                MLD(mLoadCount, 1) = i
                MLD(mLoadCount, 2) = i + 1
                MLD(mLoadCount, 3) = 1   'load type
                wB = w1 + m * (member_x1 - A)
                MLD(mLoadCount, 4) = wB
                MLD(mLoadCount, 5) = wB + m * member_L
                MLD(mLoadCount, 6) = 0
                MLD(mLoadCount, 7) = member_L

            ElseIf A <= ND(i, 1) And b > ND(i, 1) And b < ND(i + 1, 1) Then
                ' The load ends inside this member; in the example, a member from 2 to 4 gets wB
                ' 15, end intensity w2 20, offset 0 and length 1. A member that ends at A or
                ' starts at or after b matches no case and gets no row.
                mLoadCount = mLoadCount + 1
                MLD(mLoadCount, 1) = i
                MLD(mLoadCount, 2) = i + 1
                MLD(mLoadCount, 3) = 1   'load type
                wB = w1 + m * (member_x1 - A)
                MLD(mLoadCount, 4) = wB
                MLD(mLoadCount, 5) = w2
                MLD(mLoadCount, 6) = 0
                MLD(mLoadCount, 7) = b - member_x1
            End If
        Next

    End Sub
    ''' <summary>
    ''' Fills row lcount of MLD; callers increment mLoadCount first and pass it in. Columns 1 to 7
    ''' hold the end nodes, load type 1, the start and end intensities, the offset and the length.
    ''' </summary>
    Private Sub AddMemberLoadUDL( _
                     ByVal lcount As Short, _
                     ByVal end1 As Short, _
                     ByVal end2 As Short, _
                     ByVal w1 As Double, _
                     ByVal w2 As Double, _
                     ByVal distA As Double, _
                     ByVal loadL As Double, _
                     ByVal LXorLY As String)

        MLD(lcount, 1) = end1
        MLD(lcount, 2) = end2
        MLD(lcount, 3) = 1         'load type uniform
        MLD(lcount, 4) = w1
        MLD(lcount, 5) = w2
        MLD(lcount, 6) = distA
        MLD(lcount, 7) = loadL

        ' The direction code for column 14 is matched case-insensitively; an unknown code shows a
        ' critical message and leaves column 14 as it was, after columns 1 to 7 are already
        ' written.
        Select Case LXorLY.ToUpper
            Case "GX"
                MLD(lcount, 14) = 1 'global X direction
            Case "GY"
                MLD(lcount, 14) = 2 'global Y direction
            Case "LX"
                MLD(lcount, 14) = 3 'local beam X direction
            Case "LY"
                MLD(lcount, 14) = 4 'Local beam Y direction
            Case Else
                MsgBox("fall through in AddMemberLoadUDL", MsgBoxStyle.Critical)
        End Select

    End Sub

    ''' <summary>
    ''' Lumps a total load w over the arc from Theta+Phase spanning 360−2·Theta degrees onto the
    ''' nodes in that arc, in proportion to each node's projected tributary length; all angles here
    ''' are in degrees.
    ''' </summary>
    Private Sub calc_94_nodes(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double, ByRef ND(,) As Double)
        Dim member_length As Double, member_angle As Double, Lsend As Double
        Dim ar(360, 2) As Double, i As Short, j As Short
        Dim TotalArea As Double, area As Double, P As Double, ang_Rad As Double
        Dim Px_local As Double, Py_local As Double
        Dim ds As Double, dls As Double
        Dim area1 As Double, area2 As Double, alpha As Double
        Dim Alling As Double

        ' Lsend is the start angle of the loaded arc and ds its end; e.g. Theta 30 and Phase 0
        ' give 30 to 330.
        Lsend = Theta + Phase
        dls = 360 - 2 * Theta
        ds = Lsend + dls

        ' Member chord length taken from the coordinates of the first two nodes and used for every
        ' member.
        member_length = Math.Sqrt((ND(1, 1) - ND(2, 1)) ^ 2 + (ND(1, 2) - ND(2, 2)) ^ 2)
        member_angle = 360 / no_points
        alpha = Phase

        ' Scanning 2·no_points entries lets an arc that runs past the first lap still find nodes,
        ' with j mapping i back to a node number from 1 to no_points. Array ar has rows 0 to 360,
        ' so 2·no_points must not exceed 360.
        For i = 1 To 2 * no_points

            Dim Angle As Double, ang_close As Double
            If i <= no_points Then
                j = i
            ElseIf no_points < i And i <= 2 * no_points Then
                j = i - no_points
            Else
                j = 1
            End If

            Angle = gNode_Numbers(i, 2)

            ' area1 and area2 project the members on either side of the node across the load
            ' direction, and their mean is the node's share; e.g. no_points 4 gives member_angle
            ' 90 and ang_close 45 for j 1, and with Phase 0 the area is about 0.707·member_length.
            ang_close = j * member_angle - member_angle / 2 'angle 1/2 way between two nodes
            Alling = ang_close - alpha
            area1 = member_length * Math.Abs(Math.Cos((Alling - member_angle) * mPi / 180))
            area2 = member_length * Math.Abs(Math.Cos(Alling * mPi / 180))
            area = (area1 + area2) / 2

            'if node i within circumf. local load
            If gNode_Numbers(i, 2) >= Lsend And gNode_Numbers(i, 2) <= ds Then
                TotalArea = TotalArea + area
                ar(i, 1) = j  'near node
                ar(i, 2) = area

            End If
        Next
        ' Load per unit of projected length, which needs at least one node inside the arc or
        ' TotalArea stays zero; each node then gets P times its share, so the node loads add up to
        ' w.
        P = w / TotalArea
        alpha = Phase
        ang_Rad = alpha * mPi / 180
        ' The unit load is resolved by Phase into X (sin) and Y (cos); a zero component adds no
        ' row.
        Px_local = P * Math.Sin(ang_Rad)
        Py_local = P * Math.Cos(ang_Rad)
        ' Rows never set keep a node of 0 and are skipped.
        For i = 1 To UBound(ar, 1)
            If ar(i, 1) > 0 Then  'load this node
                If Not Px_local = 0 Then AddNodeLoad(CShort(ar(i, 1)), 1, Px_local * ar(i, 2))
                If Not Py_local = 0 Then AddNodeLoad(CShort(ar(i, 1)), 2, Py_local * ar(i, 2))
            End If
        Next
    End Sub
    ''' <summary>
    ''' Appends one row to NLD holding the node, the direction code and the magnitude.
    ''' </summary>
    Private Sub AddNodeLoad(ByVal NodeNumber As Short, ByVal LoadDirection As Short, ByVal LoadMagnitude As Double)
        mNodeLoadCount = mNodeLoadCount + 1
        NLD(mNodeLoadCount, 1) = NodeNumber
        NLD(mNodeLoadCount, 2) = LoadDirection
        NLD(mNodeLoadCount, 3) = LoadMagnitude
    End Sub
    ''' <summary>
    ''' Writes a uniform load w over the arc starting at Theta+Phase and spanning 360−2·Theta
    ''' (inputs in radians) as member loads in local member axes, calling one of UDL1 to UDL4 for
    ''' each member according to how the arc meets it.
    ''' </summary>
    Private Sub calc_UDL_94(ByVal w As Double, ByVal Theta As Double, ByVal Phase As Double, ByRef ND(,) As Double)

        Dim Ls As Double, Le As Double
        Dim member_length As Double, member_angle As Double
        Dim Lsend As Double, i As Short, j As Short
        Dim dls As Double, Alpha As Double, ang_close As Double
        Ls = Phase * 180 / mPi
        ' Le is the angle opposite the load phase, and member intensities are resolved relative to
        ' it.
        Le = Ls + 180

        Lsend = (Theta + Phase) * 180 / mPi
        dls = 360 - 2 * Theta * 180 / mPi

        member_length = Math.Sqrt((ND(1, 1) - ND(2, 1)) ^ 2 + (ND(1, 2) - ND(2, 2)) ^ 2)
        member_angle = 360 / no_points
        Dim qs As Double
        ' w divided by the chord of the loaded arc, 2·R·sin(dls/2), with RadiusToCentroid divided
        ' by 1000; e.g. dls 180 gives qs = w/(2·RadiusToCentroid/1000).
        qs = w / (2 * gcRing.RadiusToCentroid / 1000 * Math.Sin(dls / 2 * mPi / 180))

        For i = 1 To 2 * no_points

            If i <= no_points Then
                j = i
            ElseIf no_points < i And i <= 2 * no_points Then
                j = i - no_points
            Else
                j = 1
            End If

            Dim Angle As Double
            Angle = gNode_Numbers(i, 2)

            ang_close = j * member_angle - member_angle / 2 'angle 1/2 way between two nodes
            ' Angle from Le to the member midpoint; w_mx takes the signed sine part of qs and w_my
            ' the absolute cosine part.
            Alpha = ang_close - Le
            Dim w_mx, w_my As Double
            w_mx = -qs * Math.Sin(Alpha * mPi / 180)
            w_my = qs * Math.Abs(Math.Cos(Alpha * mPi / 180))


            ' The arc from Lsend to Lsend+dls either starts and ends inside interval i (UDL1),
            ' starts inside and runs past it (UDL2), covers it wholly (UDL3), or ends inside it
            ' (UDL4); intervals the arc misses get no load.
            If Lsend >= gNode_Numbers(i, 2) And Lsend < gNode_Numbers(i + 1, 2) Then
                If Lsend + dls <= gNode_Numbers(i + 1, 2) Then UDL1(i, j, Lsend, dls, member_length, member_angle, Angle, w_mx, w_my)
                If Lsend + dls > gNode_Numbers(i + 1, 2) Then UDL2(i, j, Lsend, dls, member_length, member_angle, Angle, w_mx, w_my)
            ElseIf Lsend <= gNode_Numbers(i, 2) And Lsend + dls >= gNode_Numbers(i + 1, 2) Then 'CASE 3:
                UDL3(i, j, Lsend, dls, member_length, member_angle, Angle, w_mx, w_my)
            ElseIf Lsend + dls > gNode_Numbers(i, 2) And Lsend + dls <= gNode_Numbers(i + 1, 2) Then
                UDL4(i, j, Lsend, dls, member_length, member_angle, Angle, w_mx, w_my)
            End If

        Next
        ' Records the total number of member-load rows, including any written before this call.
        mMemberLoads = mLoadCount    'find default member count
    End Sub
    ''' <summary>
    ''' Writes an arc that starts at angle A and spans b degrees inside one member as LY and LX
    ''' member-load rows, turning angles into lengths by their fraction of member_angle times
    ''' member_L. The parameters are ByRef but are not changed.
    ''' </summary>
    Private Sub UDL1(ByRef i As Short, ByRef k As Short, ByRef A As Double, ByRef b As Double, ByRef member_L As Double, ByRef member_angle As Double, ByRef Sangle As Double, ByRef w_mx As Double, ByRef w_my As Double)
        Dim a_dist As Double, bm As Double
        ' For the member that closes the ring the row runs from node 1 to node k. The offset
        ' passed, member_L − bm − a_dist, reduces to (A−Sangle)/member_angle·member_L, the same as
        ' in the other branch, and the intensities are not negated.
        If i = no_points Or i = 2 * no_points Then
            a_dist = member_L - (A - Sangle + b) / member_angle * member_L
            bm = b / member_angle * member_L
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_my, w_my, member_L - bm - a_dist, bm, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, 1, k, w_mx, w_mx, member_L - bm - a_dist, bm, "LX")
            End If

            ' The trace reads row mLoadCount, which is the LX row when both rows are added.
            Debug.Print("._UDL s/f, i=" & CStr(i) & "w/m=" & CStr(MLD(mLoadCount, 4)) & " a=" & CStr(MLD(mLoadCount, 6)) & " b=" & CStr(MLD(mLoadCount, 7)))

        Else
            ' E.g. member_angle 30, member_L 0.5, A−Sangle 6 and b 12 give a_dist 0.1 and bm 0.2,
            ' applied to member k to k+1 with negated intensities.
            a_dist = (A - Sangle) / member_angle * member_L
            bm = b / member_angle * member_L
            If w_my <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_my, -w_my, a_dist, bm, "LY")
            End If
            If w_mx <> 0 Then
                mLoadCount = mLoadCount + 1
                AddMemberLoadUDL(mLoadCount, k, k + 1, -w_mx, -w_mx, a_dist, bm, "LX")
            End If
            Debug.Print("._UDL s/f else, i=" & CStr(i) & "w/m=" & CStr(MLD(mLoadCount, 4)) & " a=" & CStr(MLD(mLoadCount, 6)) & " b=" & CStr(MLD(mLoadCount, 7)))

        End If
    End Sub

End Class
