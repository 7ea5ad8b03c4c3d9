' Runs a static stiffness analysis of a continuous beam and turns the results into per-node
' bending moment, shear and deflection arrays on the form, which feed the charts and the span and
' support maxima. Each span is split into mNumBeamNodes equally spaced nodes, and neighbouring
' spans share their support node. RunStiffnessAnalysis drives the work: Write2DStructureArrays
' builds the node, member and support arrays and must run first, because it sets mNumbNodesTotal,
' mSupportsNode and mSupportIsStable. Write2DLoadArrays then sizes its arrays with
' CountMemberLoads and fills them through calc_point, calc_mom and the UDL and trapezoid helpers.
' After cStiffnessAnalysis solves, GetMaxBeamForcesMoments reads the filled plot arrays.
Imports Microsoft.Win32
Imports System.IO.File
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole analysis in a fixed order: collect loads, build structure arrays, size the
    ''' result arrays, build load arrays, solve, copy the results onto nodes, find maxima and span
    ''' end shears, then draw. Each step reads form fields that the step before it set.
    ''' </summary>
    Private Sub RunStiffnessAnalysis()
        ' 4-Sept-04
        ' runs beam analysis for each span
        Dim Analysis_2D As cStiffnessAnalysis
        Dim ND(,) As Double, ND_new(,) As Double, ElementForces(,) As Double
        Dim PostMult As Double
        Dim chartWidth As Double
        ' Holds the loads of every span in one collection. Their Dist_a and Dist_b are later
        ' compared with global node x-coordinates, so they are treated as distances from the start
        ' of the first span.
        Dim AllBeamLoads As New Collection, loadNumber As Integer
        Dim BeamLoad As cBeamLoad, beam As cBeam, central_node_bm As Boolean = False

        ' main calcs
        ' get all analysis loads into a collection:- all beams combined
        Dim beamNo, spanNo As Integer
        For beamNo = 1 To mNumbSpans
            beam = mcBeams(beamNo)
            For Each BeamLoad In beam.cLoads
                AllBeamLoads.Add(BeamLoad)
            Next BeamLoad
        Next beamNo
        ' clear out any old graphs
        picPlot_BMD.Image = Nothing
        picPlot_SFD.Image = Nothing
        ' The charts were cleared just above, so with no loads the form is left showing empty
        ' plots and an error, and the solver is never built.
        If AllBeamLoads.Count = 0 Then
            DisplayError(lblError, "No loads to analyse")
            Return
        End If
        Analysis_2D = New cStiffnessAnalysis
        ' get the boundary/ force conditions
        Write2DStructureArrays(Analysis_2D, ND)
        ' This test must follow Write2DStructureArrays, because that call is where
        ' mSupportIsStable is set from the end conditions and span count.
        If Not mSupportIsStable Then
            DisplayError(lblError, "Structure unstable. Both end supports are free vertically")
            Exit Sub
        End If
        ' These arrays are sized only now because mNumbNodesTotal is set inside
        ' Write2DStructureArrays. They are indexed by node number from 1, and index 0 stays
        ' unused.
        ReDim mDy(mNumbNodesTotal)
        ReDim mBM_plot(mNumbNodesTotal)
        ReDim mSF_plot(mNumbNodesTotal)
        Write2DLoadArrays(Analysis_2D, ND, AllBeamLoads)
        Me.Cursor = Cursors.WaitCursor
        ' If the solver throws, the cursor is reset and the method leaves before any result arrays
        ' are filled, so the cleared charts stay empty.
        Try
            Analysis_2D.Solve2D()
        Catch ex As Exception
            Me.Cursor = Cursors.Arrow
            Dim strError As String = "An error has occurred in the 2D analysis; " & vbNewLine & vbNewLine
            MsgBox(strError & ex.ToString, MsgBoxStyle.Exclamation, "ERROR")
            Exit Sub
        End Try
        Analysis_2D.PassElementForces(ElementForces)
        Analysis_2D.PassDeflections(ND_new)
        ' Member i runs from node i to node i+1. Each element row therefore gives node i its
        ' moment (column 3) and shear (column 2) from the start end of that member.
        For loadNumber = 1 To UBound(ElementForces, 1)
            mBM_plot(loadNumber) = ElementForces(loadNumber, 3)
            mSF_plot(loadNumber) = ElementForces(loadNumber, 2)
        Next loadNumber
        ' After the loop, loadNumber is one past the last element row, which is the last node.
        ' That node has no member starting at it, so its values come from the far-end columns 6
        ' and 5 of the last member, negated so that they follow the start-end sign convention.
        mBM_plot(loadNumber) = -(ElementForces(loadNumber - 1, 6))
        mSF_plot(loadNumber) = -(ElementForces(loadNumber - 1, 5))
        If mUnits = "SI" Then PostMult = 1 Else PostMult = 12
        ' Column 2 of the returned node array is read as the vertical deflection of each node.
        For loadNumber = 1 To ND_new.GetUpperBound(0)
            mDy(loadNumber) = ND_new(loadNumber, 2)
        Next loadNumber
        ' get beam maxima
        GetMaxBeamForcesMoments()

        ' get beam end forces into beams
        Dim startNodeNo As Integer, endNodeNo As Integer
        ' The element rows of span k run from (k-1)*(mNumBeamNodes-1)+1 to that value plus
        ' mNumBeamNodes-2. With 11 nodes per span, span 2 covers rows 11 to 20. The start shear
        ' comes from the first row's start end, and the end shear is the last row's far-end shear,
        ' negated.
        For spanNo = 1 To mNumbSpans
            beam = mcBeams(spanNo)
            startNodeNo = (spanNo - 1) * (mNumBeamNodes - 1) + 1
            endNodeNo = startNodeNo + (mNumBeamNodes - 2)
            beam.StartShear = ElementForces(startNodeNo, 2)
            beam.EndShear = -ElementForces(endNodeNo, 5)
        Next spanNo
        chartWidth = 0.001  ' line spacing
        picPlot_SFD.Image = DrawShearforceBMP(picPlot_SFD.Width, _
           picPlot_SFD.Height, chartWidth)
        picPlot_BMD.Image = DrawBendingMomentBMP(picPlot_BMD.Width, _
             picPlot_BMD.Height, chartWidth, True)
        ' The cursor scrollbar is reset to its first position and enabled only once results exist
        ' to read.
        hscCursor.Maximum = 10000
        hscCursor.Minimum = 1
        hscCursor.LargeChange = 10
        hscCursor.Enabled = True
        hscCursor.Value = 1

        DisplayDeflections()

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Works out, per span, the governing span moment and the peak deflection, then the signed
    ''' support moments and the largest support moment by size. All of these are read from mBM_plot
    ''' and mDy, so it must run after those arrays are filled.
    ''' </summary>
    Private Sub GetMaxBeamForcesMoments()
        ' 9 now dim'd, 5-Sept-04, was 8
        ' gets maximum span and support BM and SF
        Dim tB As cBeam
        Dim spanNo As Integer, loadNo As Integer, loadCount As Integer
        Dim loadIStart As Integer, loadIEnd As Integer
        Dim BMAtendMax As Double, BMAtMaxLoadingNumber As Integer
        Dim BMAtMinLoadingNumber As Integer
        Dim BMATSupportMax As Double
        Dim spanMin As Double, BMBetweenPtsMax As Double
        ' arrange node numbers to find end forces from load array
        Dim BeamIStartNodeNo(mNumbSpans + 1) As Object
        ' span end node arrays
        BeamIStartNodeNo(1) = 1
        ' Span k starts at node 1+(k-1)*(mNumBeamNodes-1), and the extra last entry is the end
        ' node of the final span. With 11 nodes and 2 spans the entries are 1, 11 and 21.
        For spanNo = 2 To BeamIStartNodeNo.GetUpperBound(0)
            BeamIStartNodeNo(spanNo) = BeamIStartNodeNo(spanNo - 1) + (mNumBeamNodes - 1)
        Next spanNo
        BMBetweenPtsMax = 0
        ' get span BM parameters
        For spanNo = 1 To mNumbSpans
            tB = CType(mcBeams(spanNo), cBeam)
            tB.StartNode = CInt(BeamIStartNodeNo(spanNo))
            tB.EndNode = CInt(BeamIStartNodeNo(spanNo + 1))

            ' Only interior nodes are searched, so support moments do not count as span moments.
            loadIStart = tB.StartNode + 1
            loadIEnd = tB.EndNode - 1
            BMAtendMax = mBM_plot(loadIStart)
            spanMin = BMAtendMax
            BMAtMaxLoadingNumber = loadIStart
            BMAtMinLoadingNumber = loadIStart
            For loadCount = loadIStart To loadIEnd
                If mBM_plot(loadCount) > BMAtendMax Then
                    BMAtendMax = mBM_plot(loadCount)
                    BMAtMaxLoadingNumber = loadCount
                End If
                If mBM_plot(loadCount) < spanMin Then
                    spanMin = mBM_plot(loadCount)
                    BMAtMinLoadingNumber = loadCount
                End If
            Next loadCount
            ' If any interior moment is negative, the most negative value is kept as the span
            ' moment, even when a larger positive value exists. Only when the span has no negative
            ' moment is the largest positive value used.
            If spanMin < 0 Then
                tB.BM_span_i = BMAtMinLoadingNumber      ' at min span point
                tB.BM_span = mBM_plot(BMAtMinLoadingNumber)
            Else
                tB.BM_span_i = BMAtMaxLoadingNumber      ' at max span point
                tB.BM_span = mBM_plot(BMAtMaxLoadingNumber)
            End If
            ' Keeps the largest magnitude of the span's maximum and minimum interior moments
            ' across all spans.
            BMBetweenPtsMax = Max(BMBetweenPtsMax, Max(Abs(BMAtendMax), Abs(spanMin)))

        Next spanNo
        mBM_span_max = BMBetweenPtsMax

        Dim maxAbsdefl As Double, defMax As Double
        ' Unlike the moment search, the deflection search includes both end nodes of the span. It
        ' keeps both the largest magnitude and the signed value where that magnitude occurs.
        For spanNo = 1 To mNumbSpans
            tB = CType(mcBeams(spanNo), cBeam)
            loadIStart = tB.StartNode
            loadIEnd = tB.EndNode
            maxAbsdefl = Abs(mDy(loadIStart))
            defMax = mDy(loadIStart)
            For loadCount = loadIStart To loadIEnd
                If Abs(mDy(loadCount)) > maxAbsdefl Then
                    maxAbsdefl = Abs(mDy(loadCount))
                    defMax = mDy(loadCount)
                End If
            Next loadCount
            tB.MaxAbsDeflection = maxAbsdefl
            tB.MaxDeflection = defMax
        Next spanNo

        ' Support moments are the plotted moments at the support nodes with their sign flipped.
        ' They use the same 1-based ordering as mSupportsNode.
        ReDim mSupportMoments(mSupportsNode.GetUpperBound(0))
        For loadNo = 1 To mSupportMoments.GetUpperBound(0)
            mSupportMoments(loadNo) = -mBM_plot(CInt(mSupportsNode(loadNo)))
        Next loadNo

        ' The running maximum starts from the signed first value and is compared against
        ' magnitudes, so the result ends as the largest support moment by size.
        BMATSupportMax = mSupportMoments(1)
        For loadNo = 1 To mSupportMoments.GetUpperBound(0)
            If Abs(mSupportMoments(loadNo)) > BMATSupportMax Then
                BMATSupportMax = Abs(mSupportMoments(loadNo))
            End If
        Next loadNo
        mBM_support_max = BMATSupportMax
    End Sub

    ''' <summary>
    ''' Builds the node coordinates, the member table with section properties and the support
    ''' release table, then hands them to the solver. It also sets the shared fields
    ''' mNumbNodesTotal, mNodesX, mSupportsNode, mSupportText and mSupportIsStable.
    ''' </summary>
    Private Sub Write2DStructureArrays( _
          ByRef l2D As cStiffnessAnalysis, _
          ByRef ND(,) As Double, _
          Optional ByVal IsFixedEnded As Boolean = False)
        Dim beamMemberNo As Integer, beamNo As Integer
        Dim Spring_support(,) As Double
        Dim numb_nodes_in_span As Integer, BMStartX As Double
        Dim nodeNo As Integer, BMNodeSpacing As Double
        Dim ES_throughSpan(,) As Double
        Dim N2D_Sup(,) As Double, START_type As String
        Dim K_node_array As Integer
        Dim NodeArray_factor As Double

        ' Shared support nodes are counted once. For 3 spans of 11 nodes this gives 33-2=31 nodes
        ' and 3*10=30 members.
        mNumbNodesTotal = mNumbSpans * (mNumBeamNodes) - (mNumbSpans - 1)
        K_node_array = CInt(mNumbNodesTotal)
        ' increase member length for nodes
        Dim KMemberArray As Integer = mNumbSpans * (mNumBeamNodes - 1)
        ' Column 1 holds x and column 2 holds y, which is always zero because the beam lies on the
        ' x-axis.
        ReDim ND(K_node_array, 2)  ' no+1,2
        ReDim mNodesX(K_node_array)

        ' create node array
        BMStartX = 0
        ' span 1 start co-ordinates
        ND(1, 1) = 0
        ND(1, 2) = 0
        ' start after first point for each span
        nodeNo = 2
        For beamNo = 1 To mNumbSpans
            numb_nodes_in_span = mNumBeamNodes - 1
            ' Node spacing is the span length divided into mNumBeamNodes-1 equal members. The
            ' span's first node is the previous span's last node, which is why the inner loop
            ' starts one spacing in.
            BMNodeSpacing = (CType(mcBeams(beamNo), cBeam).Span) / (mNumBeamNodes - 1)
            For beamMemberNo = 1 To numb_nodes_in_span
                ND(nodeNo, 1) = BMStartX + beamMemberNo * BMNodeSpacing
                ND(nodeNo, 2) = 0
                mNodesX(nodeNo) = ND(nodeNo, 1)
                nodeNo = nodeNo + 1
            Next beamMemberNo
            ' Carries the last x of this span forward so that the next span's coordinates continue
            ' from it.
            BMStartX = ND(nodeNo - 1, 1)
        Next beamNo

        ReDim ES_throughSpan(KMemberArray, 8)
        If mUnits = "SI" Then
            NodeArray_factor = 1000  ' beam units to section property ones
        ElseIf mUnits = "US" Then
            NodeArray_factor = 12
        End If
        ' Each member joins node i to node i+1. Columns 3 and 4 take the span's area and second
        ' moment divided by the unit factor squared and to the fourth power, so they match the
        ' coordinate units.
        For beamMemberNo = 1 To KMemberArray
            ES_throughSpan(beamMemberNo, 1) = beamMemberNo
            ES_throughSpan(beamMemberNo, 2) = beamMemberNo + 1

            ' Maps a member number to its span by blocks of mNumBeamNodes-1 members. With 10
            ' members per span, member 25 falls into span 3.
            Select Case beamMemberNo
                Case Is <= 1 * (mNumBeamNodes - 1)
                    ES_throughSpan(beamMemberNo, 3) = _
                      mcBeams(1).ax / Pow(NodeArray_factor, 2)
                    ES_throughSpan(beamMemberNo, 4) = _
                      mcBeams(1).ibend / Pow(NodeArray_factor, 4)
                Case Is <= 2 * (mNumBeamNodes - 1)
                    ES_throughSpan(beamMemberNo, 3) = _
                      mcBeams(2).ax / Pow(NodeArray_factor, 2)
                    ES_throughSpan(beamMemberNo, 4) = _
                      mcBeams(2).ibend / Pow(NodeArray_factor, 4)
                Case Is <= 3 * (mNumBeamNodes - 1)
                    ES_throughSpan(beamMemberNo, 3) = _
                      mcBeams(3).ax / Pow(NodeArray_factor, 2)
                    ES_throughSpan(beamMemberNo, 4) = _
                      mcBeams(3).ibend / Pow(NodeArray_factor, 4)
                Case Is <= 4 * (mNumBeamNodes - 1)
                    ES_throughSpan(beamMemberNo, 3) = _
                      mcBeams(4).ax / Pow(NodeArray_factor, 2)
                    ES_throughSpan(beamMemberNo, 4) = _
                      mcBeams(4).ibend / Pow(NodeArray_factor, 4)
                Case Is <= 5 * (mNumBeamNodes - 1)
                    ES_throughSpan(beamMemberNo, 3) = _
                      mcBeams(5).ax / Pow(NodeArray_factor, 2)
                    ES_throughSpan(beamMemberNo, 4) = _
                      mcBeams(5).ibend / Pow(NodeArray_factor, 4)
            End Select
            ES_throughSpan(beamMemberNo, 5) = 1
        Next beamMemberNo

        ' The spring count stays zero, so the spring array is never passed to the solver below.
        Dim NumbSprings As Short = 0
        mSupportIsStable = True
        mSupportText = ""
        Dim MAXNODESENDARRAY As Integer, TempArrayStart As Short
        ' The number of support rows is the interior supports (spans-1), plus one for each end
        ' that is not free.
        If mEC_start = "free" And mEC_end = "free" Then
            MAXNODESENDARRAY = mNumbSpans - 1
            START_type = "int"
            TempArrayStart = 0
            ' With one or two spans and both ends free, there is at most one support, so the beam
            ' cannot stand.
            If mNumbSpans = 1 Or mNumbSpans = 2 Then
                ' can't have reactions at one end (column)
                mSupportIsStable = False
                mSupportText = "Both supports are free vertically"
            End If
        ElseIf mEC_start = "free" Or mEC_end = "free" Then
            MAXNODESENDARRAY = mNumbSpans
            If mEC_start = "free" Then
                START_type = "start"
                TempArrayStart = 0
                ' A free start with a sliding end on one or two spans is flagged as unstable in
                ' the same way.
                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_end = "slide" Then
                    ' S7.2 16-Oct-03
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            ElseIf mEC_end = "free" Then
                START_type = "end"
                TempArrayStart = 1
                ' 20-sept-05
                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" Then
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            End If
        Else
            MAXNODESENDARRAY = mNumbSpans + 1
            START_type = "all"
            TempArrayStart = 1
        End If
        ' if slides at each end
        If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" And _
            mEC_end = "slide" Then
            ' Two sliding ends on one or two spans are also flagged as unstable.
            mSupportIsStable = False
            mSupportText = "Both supports are free vertically"
        End If

        ' Each support row holds its node number in column 1 and a release code in column 2. The
        ' same node numbers are copied into mSupportsNode for the later support-moment lookup.
        ReDim N2D_Sup(MAXNODESENDARRAY, 8)
        ReDim mSupportsNode(MAXNODESENDARRAY)
        ' get start node in position
        Select Case mEC_start
            ' A start support, when present, always takes row 1 and node 1. TempArrayStart is 1 in
            ' that case so that interior supports follow it.
            Case "pin"
                N2D_Sup(1, 1) = 1
                N2D_Sup(1, 2) = 12    ' x|y release
                mSupportsNode(1) = N2D_Sup(1, 1)
            Case "fixed"
                N2D_Sup(1, 1) = 1
                N2D_Sup(1, 2) = 123 ' x|y|z rotation release
                mSupportsNode(1) = N2D_Sup(1, 1)
            Case "slide"
                N2D_Sup(1, 1) = 1
                N2D_Sup(1, 2) = 13
                mSupportsNode(1) = N2D_Sup(1, 1)
            Case "free"
                ' do nothing as std start
            Case Else
                ' An unknown end condition shows a message and then stops the whole application
                ' with End.
                MsgBox("fallthrough in write2Dstructurearrays start, one node", _
                   MsgBoxStyle.Critical)
                End
        End Select

        ' get all intermediate nodes in
        If mNumbSpans = 1 Then
            ' do nothing for 1 span
        ElseIf mNumbSpans = 2 Then
            ' Interior support k sits at node k*mNumBeamNodes-(k-1), the shared node between spans
            ' k and k+1.
            N2D_Sup(TempArrayStart + 1, 1) = mNumBeamNodes
            N2D_Sup(TempArrayStart + 1, 2) = 12    ' x|y release
            mSupportsNode(TempArrayStart + 1) = N2D_Sup(TempArrayStart + 1, 1)
        ElseIf mNumbSpans = 3 Then
            N2D_Sup(TempArrayStart + 1, 1) = mNumBeamNodes
            N2D_Sup(TempArrayStart + 1, 2) = 12  ' x|y release
            ' With 11 nodes per span this is node 21, the second interior support.
            N2D_Sup(TempArrayStart + 2, 1) = 2 * mNumBeamNodes - 1
            N2D_Sup(TempArrayStart + 2, 2) = 12
            mSupportsNode(TempArrayStart + 1) = N2D_Sup(TempArrayStart + 1, 1)
            mSupportsNode(TempArrayStart + 2) = N2D_Sup(TempArrayStart + 2, 1)
        ElseIf mNumbSpans = 4 Then
            N2D_Sup(TempArrayStart + 1, 1) = mNumBeamNodes
            N2D_Sup(TempArrayStart + 1, 2) = 12  ' y release
            N2D_Sup(TempArrayStart + 2, 1) = 2 * mNumBeamNodes - 1
            N2D_Sup(TempArrayStart + 2, 2) = 12
            N2D_Sup(TempArrayStart + 3, 1) = 3 * mNumBeamNodes - 2
            N2D_Sup(TempArrayStart + 3, 2) = 12 ' y release
            mSupportsNode(TempArrayStart + 1) = N2D_Sup(TempArrayStart + 1, 1)
            mSupportsNode(TempArrayStart + 2) = N2D_Sup(TempArrayStart + 2, 1)
            mSupportsNode(TempArrayStart + 3) = N2D_Sup(TempArrayStart + 3, 1)
        ElseIf mNumbSpans = 5 Then
            N2D_Sup(TempArrayStart + 1, 1) = mNumBeamNodes
            N2D_Sup(TempArrayStart + 1, 2) = 12  ' y release
            N2D_Sup(TempArrayStart + 2, 1) = 2 * mNumBeamNodes - 1
            N2D_Sup(TempArrayStart + 2, 2) = 12
            N2D_Sup(TempArrayStart + 3, 1) = 3 * mNumBeamNodes - 2
            N2D_Sup(TempArrayStart + 3, 2) = 12 ' y release
            N2D_Sup(TempArrayStart + 4, 1) = 4 * mNumBeamNodes - 3
            N2D_Sup(TempArrayStart + 4, 2) = 12
            mSupportsNode(TempArrayStart + 1) = N2D_Sup(TempArrayStart + 1, 1)
            mSupportsNode(TempArrayStart + 2) = N2D_Sup(TempArrayStart + 2, 1)
            mSupportsNode(TempArrayStart + 3) = N2D_Sup(TempArrayStart + 3, 1)
            mSupportsNode(TempArrayStart + 4) = N2D_Sup(TempArrayStart + 4, 1)
        End If

        Select Case mEC_end
            ' The end support always takes the last row and the last node, K_node_array.
            Case "pin"
                N2D_Sup(MAXNODESENDARRAY, 1) = K_node_array
                N2D_Sup(MAXNODESENDARRAY, 2) = 12  ' x|y release
                mSupportsNode(MAXNODESENDARRAY) = N2D_Sup(MAXNODESENDARRAY, 1)
            Case "fixed"
                N2D_Sup(MAXNODESENDARRAY, 1) = K_node_array
                N2D_Sup(MAXNODESENDARRAY, 2) = 123    ' x|y|z release
                mSupportsNode(MAXNODESENDARRAY) = N2D_Sup(MAXNODESENDARRAY, 1)
            Case "slide"
                N2D_Sup(MAXNODESENDARRAY, 1) = K_node_array
                N2D_Sup(MAXNODESENDARRAY, 2) = 13
                mSupportsNode(MAXNODESENDARRAY) = N2D_Sup(MAXNODESENDARRAY, 1)
            Case "free"
                ' do nothing as std start
            Case Else
                MsgBox("fallthrough in write2Dstructurearrays end, 1 node", _
                   MsgBoxStyle.Critical)
                End
        End Select

        For nodeNo = 1 To MAXNODESENDARRAY
        Next nodeNo

        ' return analysis arrays plus some section properties to cStiffnessAnalysis

        With l2D
            ' The modulus is set according to the unit system, matching the scaling of coordinates
            ' and section properties above.
            If mUnits = "SI" Then
                .Eyoung = 205000 * 10 ^ 3  ' as N/m2
            Else
                .Eyoung = 29000 * 12 ^ 2 * (5 / 5) ' inches
            End If
            .NumberofNodes = K_node_array
            .NumberofMembers = KMemberArray
            ' The release count equals the number of support rows. When it is zero, the release
            ' array is not passed.
            .NumberofSupportReleases = MAXNODESENDARRAY
            .NumberofSupportSprings = NumbSprings
            .PassNodeArray(ND)
            .PassMemberArray(ES_throughSpan)
            If NumbSprings > 0 Then
                .PassSupportSpringArray(Spring_support)
            End If
            If MAXNODESENDARRAY > 0 Then
                .PassSupportReleaseArray(N2D_Sup)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turns the load collection into the solver's member-load rows (MLD) and node-load rows (NLD).
    ''' It then merges node loads that act on the same node and direction, and strips out the
    ''' emptied rows.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2d As cStiffnessAnalysis, _
      ByVal ND(,) As Double, ByVal AnalysisLoads As Collection)
        Dim ArrayCount As Short, NodeArrayCount As Short
        Dim MLD(,) As Double, NLD(,) As Double, NLD_Temp(,) As Double
        Dim BeamLoad As cBeamLoad
        Dim NodeLoadCount As Long, MemberLoadCount As Long

        NodeLoadCount = 0
        MemberLoadCount = 0

        ' This counting pass sizes MLD and NLD, so its rules for which loads are skipped and how
        ' many rows each load produces must match the calc helpers below.
        CountMemberLoads(ND, AnalysisLoads, NodeLoadCount, MemberLoadCount)

        If NodeLoadCount > 0 Then
            ReDim NLD(NodeLoadCount, 3)  ' no+1, 2
            ReDim NLD_Temp(NodeLoadCount, 3)
        End If
        If MemberLoadCount > 0 Then
            ReDim MLD(MemberLoadCount, 14)
        End If

        ' Point loads, UDLs and trapezoidal loads are negated before they are stored, while
        ' moments keep their sign. Loads whose value is zero are skipped.
        For Each BeamLoad In AnalysisLoads
            Select Case BeamLoad.Key
                Case 1 ' point load
                    If BeamLoad.PointValue = 0 Then Exit Select
                    ' ArrayCount is the running row index in MLD. It is shared by the point, UDL
                    ' and trapezoid helpers, so each one appends after the rows the others have
                    ' written.
                    calc_point(-(BeamLoad.PointValue), _
                           BeamLoad.Dist_a, ND, MLD, ArrayCount)
                Case 2 ' moment load
                    If BeamLoad.PointValue = 0 Then Exit Select
                    ' Moments go into NLD through their own counter, NodeArrayCount, because they
                    ' are applied at nodes rather than on members.
                    calc_mom(BeamLoad.PointValue, BeamLoad.Dist_a, _
                        ND, NLD, NodeArrayCount)
                Case 3
                    ' udl
                    If BeamLoad.UDL1 = 0 Then Exit Select
                    calc_UDL(-(BeamLoad.UDL1), BeamLoad.Dist_a, BeamLoad.Dist_b, _
                       ND, MLD, ArrayCount)
                Case 4 ' trapezoidal load
                    If BeamLoad.UDL1 = 0 And BeamLoad.UDL2 = 0 Then Exit Select
                    calc_trap(-(BeamLoad.UDL1), -(BeamLoad.UDL2), _
                       BeamLoad.Dist_a, BeamLoad.Dist_b, ND, MLD, ArrayCount)
                Case Else
                    MsgBox("Fall through in stiff_an.. calling member load calcs")
            End Select
        Next BeamLoad

        ' combine node loads if they bear on the same node
        Dim nodeLoad_i As Long, nodeLoad_ii As Long
        ' For each pair of rows with the same node (column 1) and direction (column 2), the second
        ' row's value is added to the first, and the second row is zeroed so that it is not
        ' matched again.
        For nodeLoad_i = 1 To NodeLoadCount
            For nodeLoad_ii = 1 To NodeLoadCount
                If nodeLoad_i <> nodeLoad_ii Then
                    If NLD(nodeLoad_i, 1) = NLD(nodeLoad_ii, 1) And _
                       NLD(nodeLoad_i, 2) = NLD(nodeLoad_ii, 2) Then
                        ' add extra node load to first node
                        NLD(nodeLoad_i, 3) = NLD(nodeLoad_i, 3) + NLD(nodeLoad_ii, 3)
                        ' change second array load to zero
                        NLD(nodeLoad_ii, 1) = 0
                        NLD(nodeLoad_ii, 2) = 0
                        NLD(nodeLoad_ii, 3) = 0
                    End If
                End If
            Next nodeLoad_ii
        Next nodeLoad_i
        ' transfer to temp array to remove zeros
        Dim Count_temp As Short = 0
        ' Rows with node 0 are the ones zeroed above. Copying to NLD_Temp lets them be counted
        ' first and then left out.
        For nodeLoad_i = 1 To NodeLoadCount
            NLD_Temp(nodeLoad_i, 1) = NLD(nodeLoad_i, 1)
            NLD_Temp(nodeLoad_i, 2) = NLD(nodeLoad_i, 2)
            NLD_Temp(nodeLoad_i, 3) = NLD(nodeLoad_i, 3)
            If NLD_Temp(nodeLoad_i, 1) <> 0 Then
                Count_temp = Count_temp + 1
            End If
        Next nodeLoad_i
        ' NLD is resized to hold only the surviving rows. For example, three moments where two
        ' share a node compact to two rows.
        ReDim NLD(Count_temp, 3)  ' no+1, 2
        Count_temp = 0
        For nodeLoad_i = 1 To NodeLoadCount
            If NLD_Temp(nodeLoad_i, 1) <> 0 Then
                Count_temp = Count_temp + 1
                NLD(Count_temp, 1) = NLD_Temp(nodeLoad_i, 1)
                NLD(Count_temp, 2) = NLD_Temp(nodeLoad_i, 2)
                NLD(Count_temp, 3) = NLD_Temp(nodeLoad_i, 3)
            End If
        Next nodeLoad_i
        NodeLoadCount = Count_temp

        For nodeLoad_i = 1 To MemberLoadCount
        Next nodeLoad_i

        ' Each array is passed only when it has rows. The counts are always set, so the solver
        ' sees zero for an absent load type.
        With l2d
            .NumberofNodeLoads = NodeLoadCount
            .NumberofMemberLoads = MemberLoadCount
            If MemberLoadCount > 0 Then .PassMemberLoadArray(MLD)
            If NodeLoadCount > 0 Then .PassNodeLoadArray(NLD)
        End With
    End Sub

    ''' <summary>
    ''' Counts the member-load and node-load rows that Write2DLoadArrays will produce, by testing
    ''' each load against the member intervals between consecutive node x-coordinates.
    ''' </summary>
    Private Sub CountMemberLoads(ByVal ND(,) As Double, _
      ByVal LoadCollection As Collection, _
      ByRef NodeLoadCount As Short, ByRef MemberLoadCount As Short)
        Dim BeamLoad As cBeamLoad, A As Double, B As Double, i As Short

        For Each BeamLoad In LoadCollection
            A = BeamLoad.Dist_a : B = BeamLoad.Dist_b
            Select Case BeamLoad.Key
                Case 1
                    If BeamLoad.PointValue = 0 Then Exit Select
                    ' A point load at 0 counts once. Otherwise it counts once for each interval
                    ' (x_i, x_i+1] containing it, which is one interval when it lies on the beam
                    ' and none when it lies beyond it.
                    For i = 1 To mNumbNodesTotal - 1
                        If A = 0 Then
                            MemberLoadCount = MemberLoadCount + 1
                            Exit For
                        ElseIf (A > ND(i, 1) And A <= ND(i + 1, 1)) Then
                            ' member load gets closest node co-ordinate A
                            MemberLoadCount = MemberLoadCount + 1
                        End If
                    Next i
                Case 2
                    If BeamLoad.PointValue = 0 Then Exit Select
                    For i = 1 To mNumbNodesTotal - 1
                        If A = 0 Then
                            NodeLoadCount = NodeLoadCount + 1
                            Exit For
                        ElseIf (A > ND(i, 1) And A <= ND(i + 1, 1)) Then
                            NodeLoadCount = NodeLoadCount + 1
                        End If
                    Next i
                ' A distributed load counts one row for every member it overlaps. With nodes at 0,
                ' 1, 2 and 3 and a load from 0.5 to 2.5, it counts the start piece, the fully
                ' covered member 1 to 2, and the end piece, giving 3 rows.
                Case 3, 4 '<---and ok for 4
                    If BeamLoad.UDL1 = 0 And BeamLoad.UDL2 = 0 Then Exit Select
                    For i = 1 To mNumbNodesTotal - 1
                        ' The two tests under this branch cannot both be true, so the segment
                        ' where the load starts always adds exactly one row.
                        If A >= ND(i, 1) And A < ND(i + 1, 1) Then
                            ' cases:- partial udl
                            ' case 1
                            If B <= ND(i + 1, 1) Then
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                            ' case 1a
                            If B > ND(i + 1, 1) Then
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                        ElseIf A <= ND(i, 1) And B >= ND(i + 1, 1) Then
                            ' case 2
                            MemberLoadCount = MemberLoadCount + 1
                        ElseIf A <= ND(i, 1) And (B > ND(i, 1) And B < ND(i + 1, 1)) Then
                            '  case 3
                            MemberLoadCount = MemberLoadCount + 1
                        End If
                    Next i
            End Select
        Next BeamLoad
    End Sub

    ''' <summary>
    ''' Applies a concentrated moment as a node load at the node nearest to A, with direction code
    ''' 3. A moment at 0 goes on node 1.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double, _
    ByRef ND(,) As Double, _
    ByRef NLD(,) As Double, ByRef ArrayCount As Short)
        Dim NODENO As Short, Ni As Short
        If Mom = 0 Then Exit Sub
        ' The interval test (x_i, x_i+1] matches at most one member for any A greater than 0, so
        ' each moment writes at most one row.
        For Ni = 1 To mNumbNodesTotal - 1
            If A = 0 Then
                ' P5 distance of zero is 1st node
                ' Complete aug stiff matrix
                ArrayCount = ArrayCount + 1
                NLD(ArrayCount, 1) = 1
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
                Exit For

                ' checks that load falls between two nodes, if so
            ElseIf (A > ND(Ni, 1) And A <= ND(Ni + 1, 1)) Then
                ' added A3 is a BM
                ArrayCount = ArrayCount + 1
                ' note that ND(,2)=0 fixed y-direction
                If ((A - ND(Ni, 1)) <= (ND(Ni + 1, 1) - A)) Then
                    ' Ties go to the left node. With nodes at 1.0 and 1.5 and A=1.25, the moment
                    ' is placed on the left node.
                    NODENO = Ni
                Else
                    NODENO = Ni + 1
                End If
                NLD(ArrayCount, 1) = NODENO
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
            End If
        Next Ni
    End Sub
    ''' <summary>
    ''' Writes a point load as one member-load row. Columns 1 and 2 hold the member's end nodes,
    ''' column 4 the value, and column 6 the distance from the member's start node. Columns 3 and 14
    ''' hold 2 for the y-direction.
    ''' </summary>
    Private Sub calc_point(ByVal p As Double, ByVal A As Double, _
    ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)
        Dim NODENO As Short, Ni As Short, Node_coordX As Double
        If p = 0 Then Exit Sub

        ' for point load
        If A = 0 Then
            ' P4 if distance = 0 then is start
            ' Complete aug stiff matrix
            ArrayCount = ArrayCount + 1
            ' A load at 0 is placed on member 1-2 at distance 0.
            MLD(ArrayCount, 1) = 1 : MLD(ArrayCount, 2) = 2
            MLD(ArrayCount, 3) = 2
            MLD(ArrayCount, 4) = p : MLD(ArrayCount, 6) = A
            MLD(ArrayCount, 14) = 2
        Else
            For Ni = 1 To mNumbNodesTotal - 1
                Node_coordX = ND(Ni, 1)
                ' Because the test is (x_i, x_i+1], a load exactly at an interior node sits at the
                ' far end of the member before that node. With a spacing of 0.5 and A=1.0, it goes
                ' on member 2-3 at distance 0.5.
                If A > ND(Ni, 1) And A <= ND(Ni + 1, 1) Then
                    ArrayCount = ArrayCount + 1
                    MLD(ArrayCount, 1) = Ni : MLD(ArrayCount, 2) = Ni + 1
                    MLD(ArrayCount, 3) = 2   ' y
                    MLD(ArrayCount, 4) = p
                    ' The distance is measured from the member's start node, not from the beam
                    ' origin.
                    MLD(ArrayCount, 6) = A - Node_coordX
                    MLD(ArrayCount, 14) = 2    ' y
                End If
            Next Ni
        End If
    End Sub

End Class
