' Turns the spans and loads of a continuous beam into numbered node, member, support and load
' arrays, and hands them to a cStiffnessAnalysis object through its count properties and Pass
' methods. Write2DStructureArrays must run first: it fills the node chainage array ND, returned by
' reference, and sets the shared fields mNumbNodesTotal, mNodesX and mSupportsNode.
' Write2DLoadArrays then reuses that ND array. It sizes its arrays with CountMemberLoads, then
' fills them through calc_point, calc_mom, calc_UDL and calc_trap. calc_point, calc_mom and
' calc_trap place each load by finding the node segment that holds its distance along the beam,
' and CountMemberLoads repeats those segment tests so the arrays can be sized before they are
' filled.
Partial Public Class frmSpanAnalysis
    Inherits Form


    ''' <summary>
    ''' Nodes are shared at interior supports, so each span after the first adds mNumBeamNodes - 1
    ''' new nodes. ND is resized here and returned through ByRef for the load routines. Member
    ''' properties and interior supports are assigned only for spans 1 to 5.
    ''' </summary>
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis, ByRef ND(,) As Double, Optional ByVal IsFixedEnded As Boolean = False)
        'write to the structure a one dimensional member between the supports
        Dim k As Int32
        Dim NumbSpringSupports As Int32

        ' Example: 3 spans of 11 beam nodes give 3*11 - 2 = 31 nodes, because the last node of
        ' each span is also the first node of the next.
        mNumbNodesTotal = (mNumbSpans * mNumBeamNodes) - (mNumbSpans - 1)
        Dim thisspan As cBeam
        Dim MemberLength As Double
        Dim startChainage As Double
        Dim Nds As Int32
        Dim MemberCount As Int32
        Dim nsp As Int32
        Dim member As Int32
        Dim Zeta(,) As Double
        Dim Support(,) As Double


        Nds = mNumbNodesTotal
        ' Each span has mNumBeamNodes - 1 members, so 3 spans of 11 nodes give 30 members, one
        ' fewer than the node count.
        MemberCount = mNumbSpans * (mNumBeamNodes - 1)
        ' Rows start at 1, so row 0 is left unused. Column 1 holds the x chainage and column 2 the
        ' y coordinate, which stays 0 for this straight beam.
        ReDim ND(Nds, 2)
        'mNodesX is a module level variable - could be optimised
        ReDim mNodesX(Nds)

        startChainage = 0

        ND(1, 1) = 0
        ND(1, 2) = 0
        Dim Node2 As Integer = 2


        'build the node array using the member information
        For nsp = 1 To mNumbSpans
            thisspan = mcBeams.Item(nsp)
            ' Each span is split into equal members; for example, a span of 10 with 11 beam nodes
            ' gives members of length 1.
            MemberLength = thisspan.Span / (mNumBeamNodes - 1)

            'loop over the number of beam nodes in the span ignoring the last node
            '(it will be included as the first node of the next span)
            For k = 1 To mNumBeamNodes - 1
                ' k starts at 1, so the span's first node is not written again; for the first span
                ' that node is row 1 at chainage 0, set above.
                ND(Node2, 1) = startChainage + (k * MemberLength)
                ND(Node2, 2) = 0
                mNodesX(Node2) = ND(Node2, 1)
                Node2 = Node2 + 1
            Next

            ' The next span starts at the chainage of the last node just written, so the spans
            ' chain end to end.
            startChainage = ND(Node2 - 1, 1)

        Next nsp

        'build the member array,leave zeros in last column for cross referencing to source file
        ReDim Zeta(MemberCount, 8)
        Dim unitconvert As Double

        ' The section values below are divided by this factor squared for the area and to the
        ' fourth power for the bending value, so SI inputs are scaled by 1000 and US inputs by 12.
        If mUnits = "SI" Then
            unitconvert = 1000
        ElseIf mUnits = "US" Then
            unitconvert = 12
        End If

        ' Member n runs from node n to node n+1, giving a single chain of members with no gaps.
        For member = 1 To MemberCount
            Zeta(member, 1) = member
            Zeta(member, 2) = member + 1

            ' Members are assigned to spans in blocks of mNumBeamNodes - 1: with 11 beam nodes,
            ' members 1 to 10 take the span 1 properties, 11 to 20 take span 2, and so on up to
            ' span 5.
            If member <= (1 * (mNumBeamNodes - 1)) Then
                Zeta(member, 3) = mcBeams(1).ax / unitconvert ^ 2
                Zeta(member, 4) = mcBeams(1).ibend / unitconvert ^ 4
            ElseIf member <= (2 * (mNumBeamNodes - 1)) Then
                Zeta(member, 3) = mcBeams(2).ax / unitconvert ^ 2
                Zeta(member, 4) = mcBeams(2).ibend / unitconvert ^ 4
            ElseIf member <= (3 * (mNumBeamNodes - 1)) Then
                Zeta(member, 3) = mcBeams(3).ax / unitconvert ^ 2
                Zeta(member, 4) = mcBeams(3).ibend / unitconvert ^ 4
            ElseIf member <= (4 * (mNumBeamNodes - 1)) Then
                Zeta(member, 3) = mcBeams(4).ax / unitconvert ^ 2
                Zeta(member, 4) = mcBeams(4).ibend / unitconvert ^ 4
            ElseIf member <= (5 * (mNumBeamNodes - 1)) Then
                Zeta(member, 3) = mcBeams(5).ax / unitconvert ^ 2
                Zeta(member, 4) = mcBeams(5).ibend / unitconvert ^ 4
            End If

            Zeta(member, 5) = 1

        Next member

        ' NumbSpringSupports stays zero in this routine, so the spring array is never passed
        ' below.
        NumbSpringSupports = 0
        ' The support set is assumed stable until a check below finds a one or two span beam whose
        ' end supports both lack vertical restraint.
        mSupportIsStable = True
        mSupportText = ""

        Dim EDGE As String
        Dim EstNodeCount As Int32
        Dim nr As Int32
        ' VerticalRestraint is used as the row offset for the interior supports: 1 when a start
        ' support takes row 1, and 0 when the start is free so that the interior supports begin in
        ' row 1.
        Dim VerticalRestraint As Int16

        'Set up the start and end supports from nodes to 1 and NumSpans-1
        'This depends on the support condition. If there are only 2 supports
        'and either are free in the vertical direction then the structures stability is questionable

        If mEC_start = "free" And mEC_end = "free" Then
            ' EstNodeCount is the number of support rows; here it covers only the interior
            ' supports, one at each span boundary.
            EstNodeCount = mNumbSpans - 1
            EDGE = "int"
            VerticalRestraint = 0

            If mNumbSpans = 1 Or mNumbSpans = 2 Then
                mSupportIsStable = False
                mSupportText = "Both supports are free vertically"
            End If
        ElseIf mEC_start = "free" Or mEC_end = "free" Then
            ' With one end free, the rows are the spans - 1 interior supports plus the one
            ' restrained end.
            EstNodeCount = mNumbSpans
            If mEC_start = "free" Then
                EDGE = "start"
                VerticalRestraint = 0

                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_end = "slide" Then
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            ElseIf mEC_end = "free" Then
                EDGE = "end"
                VerticalRestraint = 1
                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" Then
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            End If
        Else
            ' With neither end free, the interior supports plus both ends give spans + 1 rows, for
            ' example 4 rows for 3 spans.
            EstNodeCount = mNumbSpans + 1
            EDGE = "all"
            VerticalRestraint = 1
        End If
        ' This check sits outside the branches above because two slide ends fall into the last
        ' Else branch.
        If (mNumbSpans = 1 Or mNumbSpans = 2) And (mEC_start = "slide") And (mEC_end = "slide") Then
            mSupportIsStable = False
            mSupportText = "Both supports are free vertically"
        End If

        ' Column 1 holds the support node and column 2 a restraint code whose digits list the
        ' restrained directions: pin is 12, fixed is 123 and slide is 13. The messages above treat
        ' a code without the digit 2 as free vertically. mSupportsNode keeps the same node
        ' numbers, row for row.
        Dim tempSupport(EstNodeCount, 8) As Double
        ReDim mSupportsNode(EstNodeCount)
        Select Case mEC_start
            Case "pin"
                tempSupport(1, 1) = 1
                tempSupport(1, 2) = 12
                mSupportsNode(1) = tempSupport(1, 1)
            Case "fixed"
                tempSupport(1, 1) = 1
                tempSupport(1, 2) = 123
                mSupportsNode(1) = tempSupport(1, 1)
            Case "slide"
                tempSupport(1, 1) = 1
                tempSupport(1, 2) = 13
                mSupportsNode(1) = tempSupport(1, 1)
            Case "free"
            Case Else
                ' Any unrecognised start condition shows a message, and End then stops the whole
                ' application.
                MsgBox("fallthrough in write2Dstructurearrays start, one node", MsgBoxStyle.Critical) : End
        End Select

        ' A single span has no interior supports. Interior support k sits at node k*mNumBeamNodes
        ' - (k - 1), the first node of span k+1; with 11 beam nodes these are nodes 11, 21, 31 and
        ' 41.
        If mNumbSpans = 1 Then
        ElseIf mNumbSpans = 2 Then
            tempSupport(VerticalRestraint + 1, 1) = mNumbeamnodes
            tempSupport(VerticalRestraint + 1, 2) = 12
            mSupportsNode(VerticalRestraint + 1) = tempSupport(VerticalRestraint + 1, 1)
        ElseIf mNumbSpans = 3 Then
            tempSupport(VerticalRestraint + 1, 1) = mNumBeamNodes
            tempSupport(VerticalRestraint + 1, 2) = 12
            tempSupport(VerticalRestraint + 2, 1) = 2 * mNumBeamNodes - 1
            tempSupport(VerticalRestraint + 2, 2) = 12
            mSupportsNode(VerticalRestraint + 1) = tempSupport(VerticalRestraint + 1, 1)
            mSupportsNode(VerticalRestraint + 2) = tempSupport(VerticalRestraint + 2, 1)
        ElseIf mNumbSpans = 4 Then
            tempSupport(VerticalRestraint + 1, 1) = mNumbeamnodes
            tempSupport(VerticalRestraint + 1, 2) = 12
            tempSupport(VerticalRestraint + 2, 1) = 2 * mNumbeamnodes - 1
            tempSupport(VerticalRestraint + 2, 2) = 12
            tempSupport(VerticalRestraint + 3, 1) = 3 * mNumbeamnodes - 2
            tempSupport(VerticalRestraint + 3, 2) = 12
            mSupportsNode(VerticalRestraint + 1) = tempSupport(VerticalRestraint + 1, 1)
            mSupportsNode(VerticalRestraint + 2) = tempSupport(VerticalRestraint + 2, 1)
            mSupportsNode(VerticalRestraint + 3) = tempSupport(VerticalRestraint + 3, 1)
        ElseIf mNumbSpans = 5 Then
            tempSupport(VerticalRestraint + 1, 1) = mNumbeamnodes
            tempSupport(VerticalRestraint + 1, 2) = 12
            tempSupport(VerticalRestraint + 2, 1) = 2 * mNumbeamnodes - 1
            tempSupport(VerticalRestraint + 2, 2) = 12
            tempSupport(VerticalRestraint + 3, 1) = 3 * mNumbeamnodes - 2
            tempSupport(VerticalRestraint + 3, 2) = 12
            tempSupport(VerticalRestraint + 4, 1) = 4 * mNumbeamnodes - 3
            tempSupport(VerticalRestraint + 4, 2) = 12
            mSupportsNode(VerticalRestraint + 1) = tempSupport(VerticalRestraint + 1, 1)
            mSupportsNode(VerticalRestraint + 2) = tempSupport(VerticalRestraint + 2, 1)
            mSupportsNode(VerticalRestraint + 3) = tempSupport(VerticalRestraint + 3, 1)
            mSupportsNode(VerticalRestraint + 4) = tempSupport(VerticalRestraint + 4, 1)
        End If

        Select Case mEC_end
            Case "pin"
                ' A restrained end support uses the last node, Nds, and the last row,
                ' EstNodeCount.
                tempSupport(EstNodeCount, 1) = Nds
                tempSupport(EstNodeCount, 2) = 12
                mSupportsNode(EstNodeCount) = tempSupport(EstNodeCount, 1)
            Case "fixed"
                tempSupport(EstNodeCount, 1) = Nds
                tempSupport(EstNodeCount, 2) = 123
                mSupportsNode(EstNodeCount) = tempSupport(EstNodeCount, 1)
            Case "slide"
                tempSupport(EstNodeCount, 1) = Nds
                tempSupport(EstNodeCount, 2) = 13
                mSupportsNode(EstNodeCount) = tempSupport(EstNodeCount, 1)
            Case "free"
            Case Else
                MsgBox("fallthrough in write2Dstructurearrays end, 1 node", MsgBoxStyle.Critical) : End
        End Select


        For nr = 1 To EstNodeCount
        Next

        ' Eyoung depends only on mUnits; any value other than "SI" takes the US value.
        If mUnits = "SI" Then l2D.Eyoung = 2.05 * (10 ^ 8) Else l2D.Eyoung = 29 * (10 ^ 3) * 144
        ' These counts equal the upper bounds of the ND, Zeta and tempSupport arrays passed below.
        l2D.NumberofNodes = Nds
        l2D.NumberofMembers = MemberCount
        l2D.NumberofSupportReleases = EstNodeCount
        l2D.NumberofSupportSprings = NumbSpringSupports

        l2D.PassNodeArray(ND)
        l2D.PassMemberArray(Zeta)
        If NumbSpringSupports > 0 Then l2D.PassSupportSpringArray(Support)
        ' A single span with both ends free gives EstNodeCount 0, so no support array is passed.
        If EstNodeCount > 0 Then l2D.PassSupportReleaseArray(tempSupport)


    End Sub

    ''' <summary>
    ''' The counters MemLoadIndex and NodeLoadIndex start at 0 and are advanced ByRef by the calc
    ''' routines, so the first row written is row 1. Moments that land on the same node and
    ''' direction are summed afterwards.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2d As cStiffnessAnalysis, ByVal ND(,) As Double, ByVal AnalysisLoads As Collection)
        'this writes the nodal loads (moments at nodes) and the member loads (point loads, UDLs
        'and trapezoidal loads) to the analysis

        Dim EndLoad(,) As Double
        Dim NumbLoads As Long
        Dim NumbMemLoads As Long
        Dim Load As cBeamLoad
        Dim NLD(,) As Double    'node load array
        Dim MLD(,) As Double    'member load array

        NumbLoads = 0
        NumbMemLoads = 0
        ' The counters are zeroed first because CountMemberLoads only adds to them.
        CountMemberLoads(ND, AnalysisLoads, NumbLoads, NumbMemLoads)
        'the member load array is dimensioned for dist A and dist B along the length.

        If NumbLoads > 0 Then
            ' EndLoad is scratch space of the same size, used below to compact NLD.
            ReDim NLD(CInt(NumbLoads), 3)
            ReDim EndLoad(CInt(NumbLoads), 3)
        End If

        ' Each MLD row has 14 columns: the end nodes, a load type code, one or two intensities, a
        ' start offset and a loaded length, and 2 in column 14.
        If NumbMemLoads > 0 Then ReDim MLD(CInt(NumbMemLoads), 14)

        Dim MemLoadIndex As Int16   'tracks the number of loads added to the member load array
        Dim NodeLoadIndex As Int16  'tracks the number of loads added to the node load array

        For Each Load In AnalysisLoads

            ' Zero-valued loads jump to Line1000, the end of the loop body, so they add no rows.
            Select Case CType(Load.Key, cBeamLoad.enumBeamLoadType)
                Case cBeamLoad.enumBeamLoadType.PointA
                    'No load components
                    If Load.PointValue = 0 Then GoTo Line1000
                    ' Point loads and distributed intensities are negated before they are stored,
                    ' while moments keep the sign they were given.
                    calc_point(-Load.PointValue, Load.Dist_a, ND, MLD, MemLoadIndex)
                Case cBeamLoad.enumBeamLoadType.MomentA
                    'No load components
                    If Load.PointValue = 0 Then GoTo Line1000
                    calc_mom(Load.PointValue, Load.Dist_a, ND, NLD, NodeLoadIndex)
                Case cBeamLoad.enumBeamLoadType.UDL
                    'No load components
                    If Load.UDL1 = 0 Then GoTo Line1000
                    calc_UDL(-Load.UDL1, Load.Dist_a, Load.Dist_b, ND, MLD, MemLoadIndex)
                Case cBeamLoad.enumBeamLoadType.TrapezoidalLoad
                    'No load components
                    If Load.UDL1 = 0 And Load.UDL2 = 0 Then GoTo Line1000
                    calc_trap(-Load.UDL1, -Load.UDL2, Load.Dist_a, Load.Dist_b, ND, MLD, MemLoadIndex)
                Case Else
                    MsgBox("Fall through in stiff_an.. calling member load calcs")
            End Select
Line1000:
        Next 'Load

        Dim i As Long
        Dim k As Long
        Dim TempNumbLoads As Int16


        'modify nodal load array if two loads are applied at that node
        For i = 1 To NumbLoads
            ' Every ordered pair of rows is compared, so a later duplicate is folded into the
            ' first matching row and then zeroed. For example, moments of 5 and 3 on node 4,
            ' direction 3, become 8 in the first row and a zero row in the second; zero rows that
            ' match each other only add zero.
            For k = 1 To NumbLoads
                If i <> k Then
                    If NLD(i, 1) = NLD(k, 1) And NLD(i, 2) = NLD(k, 2) Then
                        NLD(i, 3) += NLD(k, 3)

                        NLD(k, 1) = 0
                        NLD(k, 2) = 0
                        NLD(k, 3) = 0
                    End If
                End If
            Next k
        Next i

        'strip off zero rows from the node load array
        'count the number of loads 
        TempNumbLoads = 0
        ' A node number of 0 marks a removed row, because real node numbers start at 1.
        For i = 1 To NumbLoads
            EndLoad(i, 1) = NLD(i, 1)
            EndLoad(i, 2) = NLD(i, 2)
            EndLoad(i, 3) = NLD(i, 3)

            If EndLoad(i, 1) <> 0 Then TempNumbLoads = TempNumbLoads + 1
        Next i

        ' ReDim discards the old contents, which is why the rows were first copied into EndLoad.
        ReDim NLD(TempNumbLoads, 3)

        TempNumbLoads = 0
        For i = 1 To NumbLoads
            If EndLoad(i, 1) <> 0 Then
                TempNumbLoads = TempNumbLoads + 1
                NLD(TempNumbLoads, 1) = EndLoad(i, 1)
                NLD(TempNumbLoads, 2) = EndLoad(i, 2)
                NLD(TempNumbLoads, 3) = EndLoad(i, 3)
            End If
        Next i
        ' NumbLoads now counts only distinct pairs of node and direction.
        NumbLoads = TempNumbLoads

        For k = 1 To NumbMemLoads
            'NOTE: because the total count was setup, some arrays are just zeros: lop off before sending to analysis
        Next k

        l2d.NumberofNodeLoads = NumbLoads
        l2d.NumberofMemberLoads = NumbMemLoads
        ' The arrays are passed only when they have rows, but both counts are set even when they
        ' are zero.
        If NumbMemLoads > 0 Then l2d.PassMemberLoadArray(MLD)
        If NumbLoads > 0 Then l2d.PassNodeLoadArray(NLD)

    End Sub

    ''' <summary>
    ''' Adds to the counters the number of rows each load will need. A segment is the interval from
    ''' node n to node n+1; a point at A belongs to the segment where ND(n) &lt; A &lt;= ND(n+1),
    ''' and A = 0 counts once, for the first segment. Loads lying past the last node add nothing.
    ''' </summary>
    Private Sub CountMemberLoads(ByVal ND(,) As Double, ByVal LoadCollection As Collection, ByRef NodeLoadCount As Int16, ByRef MemberLoadCount As Int16)
        'running until the last node allows the loads to be counted if they occur in the last span
        'counts size of node and member load arrays
        Dim n As Int16
        Dim LoadA As Double
        Dim LoadB As Double
        Dim Load As cBeamLoad

        For Each Load In LoadCollection
            LoadA = Load.Dist_a
            LoadB = Load.Dist_b
            Select Case Load.Key
                Case cBeamLoad.enumBeamLoadType.PointA
                    'No load components
                    If Load.PointValue = 0 Then Exit Select
                    ' The loop stops one node short of the end because each test reads ND(n + 1).
                    For n = 1 To mNumbNodesTotal - 1
                        If LoadA = 0 Then
                            MemberLoadCount = MemberLoadCount + 1
                            Exit For
                        ElseIf LoadA > ND(n, 1) And LoadA <= ND(n + 1, 1) Then
                            MemberLoadCount = MemberLoadCount + 1
                        End If
                    Next
                Case cBeamLoad.enumBeamLoadType.MomentA
                    'No load components
                    If Load.PointValue = 0 Then Exit Select
                    For n = 1 To mNumbNodesTotal - 1
                        If LoadA = 0 Then
                            NodeLoadCount = NodeLoadCount + 1
                            Exit For
                        ElseIf LoadA > ND(n, 1) And LoadA <= ND(n + 1, 1) Then
                            NodeLoadCount = NodeLoadCount + 1
                        End If
                    Next
                ' Example: with nodes at 0, 1, 2 and 3, a load from 0.5 to 2.5 counts 3 rows: the
                ' start segment, the fully covered segment from 1 to 2, and the partly covered
                ' segment from 2 to 3.
                Case cBeamLoad.enumBeamLoadType.UDL, cBeamLoad.enumBeamLoadType.TrapezoidalLoad
                    'No load components
                    If Load.UDL1 = 0 And Load.UDL2 = 0 Then Exit Select
                    For n = 1 To mNumbNodesTotal - 1
                        ' The start segment is counted once, because the two inner tests exclude
                        ' each other.
                        If LoadA >= ND(n, 1) And LoadA < ND(n + 1, 1) Then
                            'this is where the load start
                            If LoadB <= ND(n + 1, 1) Then
                                'this is where the load lies under one segment
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                            If LoadB > ND(n + 1, 1) Then
                                'this is where the load extends over more than 1 segement
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                        ElseIf LoadA <= ND(n, 1) And LoadB >= ND(n + 1, 1) Then
                            'udl covers the segment
                            MemberLoadCount = MemberLoadCount + 1
                        ElseIf LoadA <= ND(n, 1) And LoadB > ND(n, 1) And LoadB < ND(n + 1, 1) Then
                            'udl does not fully cover the segment
                            MemberLoadCount = MemberLoadCount + 1
                        End If
                    Next
            End Select
        Next Load


    End Sub
    ''' <summary>
    ''' Adds one NLD row per moment, holding the node number, direction 3 and the moment value. A
    ''' moment at A = 0 goes to node 1; otherwise it moves to the nearer end of the segment holding
    ''' A, and the lower node wins a tie. Example: with nodes at 0, 0.5 and 1.0, A = 0.7 gives 0.2
    ''' against 0.3, so the moment goes to node 2.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef NLD(,) As Double, ByRef ArrayCount As Int16)
        'this only applied to node loads
        Dim n As Int16
        Dim node As Int16
        Dim NumbNodes As Int16

        If Mom = 0 Then
            Exit Sub
        Else
            NumbNodes = mNumbNodesTotal - 1
            For n = 1 To NumbNodes
                If A = 0 Then
                    ArrayCount += 1
                    NLD(ArrayCount, 1) = 1
                    NLD(ArrayCount, 2) = 3
                    NLD(ArrayCount, 3) = Mom
                    Exit Sub
                ElseIf A > ND(n, 1) And A <= ND(n + 1, 1) Then
                    ArrayCount += 1
                    If (A - ND(n, 1)) <= (ND(n + 1, 1) - A) Then
                        node = n
                    Else
                        node = n + 1
                    End If
                    NLD(ArrayCount, 1) = node
                    NLD(ArrayCount, 2) = 3
                    NLD(ArrayCount, 3) = Mom
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Adds one MLD row for a point load: the segment's end nodes, type code 2, the value in column
    ''' 4, and in column 6 its distance from the segment's first node. A load at A = 0 goes on the
    ''' member from node 1 to node 2, at distance 0. Example: with nodes every 0.5, A = 1.2 falls in
    ''' segment 3, from 1.0 to 1.5, with offset 0.2.
    ''' </summary>
    Private Sub calc_point(ByVal p As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Int16)
        Dim n As Int16
        Dim c As Double

        If p = 0 Then
            Exit Sub
        Else
            If A = 0 Then
                ArrayCount += 1
                MLD(ArrayCount, 1) = 1
                MLD(ArrayCount, 2) = 2
                MLD(ArrayCount, 3) = 2
                MLD(ArrayCount, 4) = p
                MLD(ArrayCount, 6) = A
                MLD(ArrayCount, 14) = 2
            Else
                For n = 1 To mNumbNodesTotal - 1
                    ' c holds the segment's start chainage, which is used for the offset.
                    c = ND(n, 1)
                    If A > ND(n, 1) And A <= ND(n + 1, 1) Then
                        ArrayCount += 1
                        MLD(ArrayCount, 1) = n
                        MLD(ArrayCount, 2) = n + 1
                        MLD(ArrayCount, 3) = 2
                        MLD(ArrayCount, 4) = p
                        MLD(ArrayCount, 6) = A - c
                        MLD(ArrayCount, 14) = 2
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits a load that varies linearly from w1 at A to w2 at B into one MLD row for each segment
    ''' it touches. Each row holds type code 1, the intensities at its start and end in columns 4
    ''' and 5, the offset from the segment's first node in column 6 and the loaded length in column
    ''' 7.
    ''' </summary>
    Private Sub calc_trap(ByVal w1 As Double, ByVal w2 As Double, ByVal A As Double, ByVal B As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Int16)
        'builds up the membe load arrays with loads in global axes per unit length of beam
        Dim n As Int16
        Dim gradient As Double
        Dim W As Double
        Dim wStart As Double
        Dim Llength As Double
        Dim Node1 As Double

        If w1 = 0 And w2 = 0 Then
            Exit Sub
        Else
            'cycle thru the member nodes to find where the load starts and finishes
            'can cover more than one span

            gradient = (w1 - w2) / (A - B)
            ' gradient is the change in intensity per unit length. Example: with nodes at 0, 1, 2
            ' and 3, w1 = -10 at A = 0.5 and w2 = -20 at B = 2.5 give a gradient of -5 and three
            ' rows: -10 to -12.5 over 0.5, -12.5 to -17.5 over 1, and -17.5 to -20 over 0.5.
            For n = 1 To mNumbNodesTotal - 1
                Llength = ND(n + 1, 1) - ND(n, 1)
                Node1 = ND(n, 1)
                ' Because the test is A >= ND(n), a load starting exactly on a node counts as
                ' starting in the segment after that node.
                If A >= ND(n, 1) And A < ND(n + 1, 1) Then
                    'Load starts here
                    If B <= ND(n + 1, 1) Then
                        'Load ends here, within one mespan
                        ArrayCount += 1
                        MLD(ArrayCount, 1) = n
                        MLD(ArrayCount, 2) = n + 1
                        MLD(ArrayCount, 3) = 1
                        MLD(ArrayCount, 4) = w1
                        ' This equals w2, because gradient times B - A is the full change over the
                        ' load.
                        wStart = w1 + (gradient * (B - A))
                        MLD(ArrayCount, 5) = wStart
                        MLD(ArrayCount, 6) = A - Node1
                        MLD(ArrayCount, 7) = B - A
                        MLD(ArrayCount, 14) = 2
                    End If
                    If B > ND(n + 1, 1) Then
                        'the load ends after this node - more than one span
                        ArrayCount += 1
                        MLD(ArrayCount, 1) = n
                        MLD(ArrayCount, 2) = n + 1
                        MLD(ArrayCount, 3) = 1
                        MLD(ArrayCount, 4) = w1
                        ' This is the intensity at the segment's far node, where this row stops.
                        wStart = w1 + (gradient * (ND(n + 1, 1) - A))
                        MLD(ArrayCount, 5) = wStart
                        MLD(ArrayCount, 6) = A - Node1
                        MLD(ArrayCount, 7) = ND(n + 1, 1) - A
                        MLD(ArrayCount, 14) = 2
                    End If
                ElseIf A <= ND(n, 1) And B >= ND(n + 1, 1) Then
                    'load starts before this node  and ends after this node
                    'calculate loads at the nodes
                    'add into load array
                    ArrayCount += 1
                    MLD(ArrayCount, 1) = n
                    MLD(ArrayCount, 2) = n + 1
                    MLD(ArrayCount, 3) = 1
                    ' W is the intensity at node n, worked out from the start value; wStart here
                    ' holds the value at node n+1.
                    W = w1 + (gradient * (Node1 - A))
                    wStart = W + (gradient * Llength)
                    MLD(ArrayCount, 4) = W
                    MLD(ArrayCount, 5) = wStart
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = Llength
                    MLD(ArrayCount, 14) = 2
                ElseIf A <= ND(n, 1) And (B > ND(n, 1) And B < ND(n + 1, 1)) Then
                    'add it to the load array
                    ArrayCount += 1
                    ' Requiring B < ND(n+1) keeps this end case apart from the fully covered case;
                    ' the row runs from node n to B and ends at w2.
                    MLD(ArrayCount, 1) = n
                    MLD(ArrayCount, 2) = n + 1
                    MLD(ArrayCount, 3) = 1
                    W = w1 + (gradient * (Node1 - A))
                    MLD(ArrayCount, 4) = W
                    MLD(ArrayCount, 5) = w2
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = B - Node1
                    MLD(ArrayCount, 14) = 2
                End If
            Next
        End If
    End Sub


End Class
