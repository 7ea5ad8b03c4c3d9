Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'used for continuous and cantilever beam analysis

    Private Sub RunStiffnessAnalysis()
        'mNumbNodesTotal = number of all nodes in the continuous span
        'mNumBeamNodes = number of beam nodes per span
        'mNumbSpans = number of spans in the continuous beam

        '  treat case of point moments, boundary conditions, alternate end conditions

        Dim icase As Boolean = False

        Dim beam_load As cBeamLoad
        Dim beam As cBeam

        Dim sa As cStiffnessAnalysis
        Dim EF(,), DL(,), ND(,) As Double
        Dim i, j As Integer
        Dim ub As Integer
        Dim sf As Double
        Dim s As String


        'make colleciton of all applied loads
        Dim clx As New Collection
        For j = 1 To mNumbSpans
            beam = mcBeams(j)
            For Each beam_load In beam.cLoads
                clx.Add(beam_load)
            Next
        Next


        ' Clear both diagrams before any early exit, so a failed or empty run never leaves the
        ' previous diagrams on screen.
        Me.picPlot_BMD.Image = Nothing
        Me.picPlot_SFD.Image = Nothing

        'are there any loads
        If clx.Count = 0 Then
            DisplayError(Me.lblError, "No loads to analyse")
            Exit Sub
        End If

        sa = New cStiffnessAnalysis
        'write array of beam and span coordinates - also get reference ND array
        Write2DStructureArrays(sa, ND)


        'unstable configuration
        If Not mSupportIsStable Then
            DisplayError(Me.lblError, "Structure unstable. Both end supports are free vertically")
            Exit Sub
        End If


        ' Node arrays are 1-based. Index 0 is never written and stays 0.
        ReDim mDy(mNumbNodesTotal)
        ReDim mBM_plot(mNumbNodesTotal)
        ReDim mSF_plot(mNumbNodesTotal)

        'set other array data in the stiffness analysis object
        Write2DLoadArrays(sa, ND, clx)

        Me.Cursor = Cursors.WaitCursor

        Try
            sa.Solve2D()
        Catch ex As Exception
            s = "An error has occurred in the 2D analysis; " & vbCrLf & vbCrLf
            Me.Cursor = Cursors.Arrow
            MsgBox(s & ex.ToString, MsgBoxStyle.Exclamation, "ERROR") : Exit Sub
        End Try


        'pickup the shear and bending moments at the nodes on the beams (ie not the support nodes)
        sa.PassElementForces(EF)
        'pick up the deflections ny at each node
        sa.PassDeflections(DL)

        'pickup the shear and bending moments at the smapping nodes on the beams (not just the start and end nodes in INTEGER nodedata array)
        ub = UBound(EF, 1)
        ' EF has one row per member and member i runs from node i to node i+1. Each node therefore
        ' takes the start-end shear and moment of the member to its right. At an interior support
        ' this is the value from the following span.
        For i = 1 To ub
            mBM_plot(i) = EF(i, 3)
            mSF_plot(i) = EF(i, 2)
        Next
        ' After the loop i = ub + 1, the last node. It has no member to its right, so it takes the
        ' negated end forces (columns 5, 6) of the last member, so its sign matches the start-end
        ' values.
        mBM_plot(i) = -EF(i - 1, 6)    'the last node has the moment at the "i" node added in FORTRAN  - the -ve is for SAP convention
        mSF_plot(i) = -EF(i - 1, 5)

        If mUnits = "SI" Then
            sf = 1.0
        Else
            sf = 12.0
        End If
        'pickup the deflection values at the nodes using DL array results of all deflections, not just the start and end node deflections
        ub = DL.GetUpperBound(0)
        For i = 1 To ub
            mDy(i) = DL(i, 2)
        Next

        'find abs max moment in each span and max support moment
        GetMaxBeamForcesMoments()


        'populate <span>'s beam data
        For j = 1 To mNumbSpans
            beam = mcBeams(j)

            Dim mnp, mnq As Integer
            ' Rows in EF are member numbers. With mNumBeamNodes = 11, span 2 runs from member 11
            ' (mnp) to member 20 (mnq).
            mnp = (j - 1) * (mNumBeamNodes - 1) + 1 'p = member start node
            mnq = mnp + (mNumBeamNodes - 2) 'q = member end node - the member start will be the continuous node n+1

            beam.StartShear = EF(mnp, 2)

            ' The end shear is negated for the same reason as the last plotting node.
            beam.EndShear = -EF(mnq, 5)

        Next

        Dim inc As Double
        inc = 0.001

        Me.picPlot_SFD.Image = DrawShearforceBMP(picPlot_SFD.Width, Me.picPlot_SFD.Height, inc)
        Me.picPlot_BMD.Image = DrawBendingMomentBMP(picPlot_BMD.Width, Me.picPlot_BMD.Height, inc, True)

        Me.hscCursor.Maximum = 10000
        Me.hscCursor.Minimum = 1
        Me.hscCursor.LargeChange = 10
        Me.hscCursor.Enabled = True
        Me.hscCursor.Value = 1

        DisplayDeflections()

        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub GetMaxBeamForcesMoments()
        'get max moment at any beam cross section - i.e. at any point in each span xact max span moment
        Dim spancount As Integer
        Dim beam As cBeam
        Dim i As Integer
        Dim _start As Integer
        Dim _end As Integer
        Dim BmPosMax As Double, BmNegMax As Double
        Dim indexMax As Integer, indexMin As Integer
        Dim BM_max As Double
        Dim DY_abs As Double, DY As Double
        Dim ii As Integer

        Dim index(mNumbSpans + 1) As Object

        'the index contains the lower (ii=1) and upper (ii=2) beam nodes of eacg beam in any config
        '               the end conditions of start (config assumption) and "end" (other end condition) are treated separately
        'get the two index node numbers of the start and end of each beam
        index(1) = 1
        For ii = 2 To index.GetUpperBound(0)
            ' Boundary node of each span. With 11 nodes per span and 3 spans this gives 1, 11, 21,
            ' 31, because adjacent spans share their end node.
            index(ii) = index(ii - 1) + (mNumBeamNodes - 1)
        Next

        For spancount = 1 To mNumbSpans
            beam = mcBeams(spancount)
            beam.StartNode = index(spancount)
            beam.EndNode = index(spancount + 1)
            _start = beam.StartNode + 1
            _end = beam.EndNode - 1

            BmPosMax = mBM_plot(_start)
            BmNegMax = BmPosMax
            indexMax = _start
            indexMin = _start
            'start at start+1 cos the section with the BM at the section is smaller and therefore meaningless
            'conversely, at the end section, the member end moments are greater that the moment at the start of the next span, and the end of the previous span
            For i = _start To _end
                If mBM_plot(i) > BmPosMax Then
                    BmPosMax = mBM_plot(i)
                    indexMax = i
                End If
                If mBM_plot(i) < BmNegMax Then
                    BmNegMax = mBM_plot(i)
                    indexMin = i
                End If
            Next
            'check for negative end moment greater than mid span positive moment
            If BmNegMax < 0 And Math.Abs(BmNegMax) > Math.Abs(BmPosMax) Then
                beam.BM_span_i = indexMin
                beam.BM_span = mBM_plot(indexMin)
            Else
                beam.BM_span_i = indexMax
                beam.BM_span = mBM_plot(indexMax)
            End If
            ' BM_max starts at 0, so mBM_span_max is the largest absolute interior moment over all
            ' spans.
            BM_max = Math.Max(BM_max, Math.Max(Math.Abs(BmPosMax), Math.Abs(BmNegMax)))
        Next
        mBM_span_max = BM_max
        'end of get moment values -----------------


        'get max deflection and its sign
        'get max deflection and its sign at any c/s along length of the beam
        'The issue is that the deflection at the nodes in the model are avg. deflections and not the deflection at any c/s in the span
        'and for cantilevers this is really getting mDy at any node within and not the end node deflection
        For spancount = 1 To mNumbSpans
            beam = mcBeams(spancount)
            _start = beam.StartNode
            _end = beam.EndNode
            ' Unlike the moment search, the deflection search includes both end nodes of the span.
            DY_abs = Math.Abs(mDy(_start))
            DY = mDy(_start)
            For i = _start To _end
                If Math.Abs(mDy(i)) > DY_abs Then
                    DY_abs = Math.Abs(mDy(i))
                    DY = mDy(i)
                End If
            Next
            beam.MaxAbsDeflection = DY_abs
            beam.MaxDeflection = DY
        Next
        'end of get mDY values



        'get the support moments from the bending moment plot BM_plot(node)]
        'note these calculated support moments are not the same as the stiff analysis support moment at the node, but this is not used in member design
        ReDim mSupportMoments(mSupportsNode.GetUpperBound(0))

        For i = 1 To mSupportMoments.GetUpperBound(0)
            'support moments
            'change sign on the support moments
            'when the earlier supports (to the left )are maxing, the left end of the downstream span will be subject to -ve BM
            'hence converse to normal sign sin FORTRAN reaction file. So the SS sagging is -ve here
            mSupportMoments(i) = -mBM_plot(mSupportsNode(i))
        Next

        'get the max support moment  - positive value
        BM_max = mSupportMoments(1)
        For i = 1 To mSupportMoments.GetUpperBound(0)
            If Math.Abs(mSupportMoments(i)) > BM_max Then BM_max = Math.Abs(mSupportMoments(i))
        Next
        mBM_support_max = BM_max
    End Sub


    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis, ByRef ND(,) As Double, Optional ByVal IsFixedEnded As Boolean = False)

        'analyses a contiouns beam over a single vertical plane with with multiple spans
        'ND        array of node coordinate data

        Dim SSND(,) As Double
        Dim SSEP(,), SSER(,) As Double

        Dim b_d As String
        Dim n_off As Short


        Dim i, j, k As Integer
        'double arrays to be passed to the stiffness analysis object
        Dim totnds, totmbrs As Integer
        Dim beam As cBeam
        Dim SS_x As Double 'used to add the beams together from the start at ss_x = 0.0

        ' Spans share their end nodes, so one node is subtracted per internal joint. With 3 spans
        ' and 11 nodes per span this gives 3*11 - 2 = 31 nodes and 3*10 = 30 members.
        mNumbNodesTotal = mNumbSpans * mNumBeamNodes - (mNumbSpans - 1)
        totmbrs = mNumbSpans * (mNumBeamNodes - 1)
        totnds = mNumbNodesTotal

        'redim according to  the number of nodes = totnds
        ReDim ND(totnds, 2)
        ReDim mNodesX(totnds)

        SS_x = 0.0
        'always add node 1 coords
        ND(1, 1) = 0.0 : ND(1, 2) = 0.0

        'adjust for the second beam and subsequent beam nodes spliced at (x = last_node.x)
        k = 2

        For j = 1 To mNumbSpans
            beam = mcBeams(j)

            ' This is the even node spacing within this span. A 6.0 span with 11 nodes gives 0.6.
            ' Spans may have different lengths, so x is accumulated in SS_x rather than computed
            ' from a single spacing.
            Dim sp As Double = beam.Span / (mNumBeamNodes - 1)

            For i = 1 To mNumBeamNodes - 1
                ND(k, 1) = SS_x + i * sp
                ND(k, 2) = 0.0
                'add coord to the linear array used as the plotting coordinate
                mNodesX(k) = ND(k, 1)
                k = k + 1
            Next
            'the next beam x val = the last node xval
            SS_x = ND(k - 1, 1)
        Next

        'totmbrs the total number of members in the 2D strucure
        ReDim SSEP(totmbrs, 8)

        Dim sf As Double
        ' Only "SI" and "US" set sf. Area is divided by sf^2 and second moment by sf^4 so that
        ' they share the length unit of Eyoung (m or ft).
        If mUnits = "SI" Then
            sf = 1000.0 'm
        ElseIf mUnits = "US" Then
            sf = 12.0  'ft
        End If

        'should be  (mNumBeamNodes - 1) members per span
        For i = 1 To totmbrs

            SSEP(i, 1) = i 'start node no
            SSEP(i, 2) = i + 1 'end node no

            Select Case i
                ' Members are numbered span by span, mNumBeamNodes - 1 per span. This picks the
                ' span whose section applies. Cases exist for spans 1 to 5 only.
                Case Is <= (1 * (mNumBeamNodes - 1))
                    '(first span)
                    SSEP(i, 3) = mcBeams(1).ax / sf ^ 2
                    SSEP(i, 4) = mcBeams(1).ibend / sf ^ 4
                Case Is <= (2 * (mNumBeamNodes - 1))
                    'member will belong to second span
                    SSEP(i, 3) = mcBeams(2).ax / sf ^ 2
                    SSEP(i, 4) = mcBeams(2).ibend / sf ^ 4
                Case Is <= (3 * (mNumBeamNodes - 1))
                    'member will belong to third span
                    SSEP(i, 3) = mcBeams(3).ax / sf ^ 2
                    SSEP(i, 4) = mcBeams(3).ibend / sf ^ 4
                Case Is <= (4 * (mNumBeamNodes - 1))
                    'member will belong to fourth span
                    SSEP(i, 3) = mcBeams(4).ax / sf ^ 2
                    SSEP(i, 4) = mcBeams(4).ibend / sf ^ 4
                Case Is <= (5 * (mNumBeamNodes - 1))
                    'member will belong to fifth span
                    SSEP(i, 3) = mcBeams(5).ax / sf ^ 2
                    SSEP(i, 4) = mcBeams(5).ibend / sf ^ 4
            End Select
            SSEP(i, 5) = 1.0 'beam hinges coeff
        Next i


        Dim ss_numb_of_Node_springs As Integer = 0
        'boolean if supports have any stability
        mSupportIsStable = True
        mSupportText = ""
        'May95 This notation applies to support releases
        If mEC_start = "free" And mEC_end = "free" Then
            ' j is the number of restrained nodes, i.e. rows in SSER: interior supports plus each
            ' end that is not free. n_off is 1 when the start row is occupied, so interior
            ' supports begin at row n_off + 1.
            j = mNumbSpans - 1 'total number of support releases
            b_d = "int" : n_off = 0
            If mNumbSpans = 1 Or mNumbSpans = 2 Then
                mSupportIsStable = False
                mSupportText = "Both supports are free vertically"
            End If

        ElseIf mEC_start = "free" Or mEC_end = "free" Then
            j = mNumbSpans
            If mEC_start = "free" Then
                b_d = "start" : n_off = 0
                'check for slide and a single span
                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_end = "slide" Then
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            ElseIf mEC_end = "free" Then
                b_d = "end" : n_off = 1
                'check for slide and a single span
                If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" Then
                    mSupportIsStable = False
                    mSupportText = "Both supports are free vertically"
                End If
            End If
        Else
            j = mNumbSpans + 1
            b_d = "all" : n_off = 1
        End If
        'check for slide and a single span
        If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" And mEC_end = "slide" Then
            mSupportIsStable = False
            mSupportText = "Both supports are free vertically"
        End If

        ReDim SSER(j, 8)
        ReDim mSupportsNode(j)

        'choose the start condition
        Select Case mEC_start
            Case "pin"
                SSER(1, 1) = 1.0 : SSER(1, 2) = 12.0
                mSupportsNode(1) = SSER(1, 1)
            Case "fixed"
                SSER(1, 1) = 1.0 : SSER(1, 2) = 123.0
                mSupportsNode(1) = SSER(1, 1)
            Case "slide"
                SSER(1, 1) = 1.0 : SSER(1, 2) = 13.0
                mSupportsNode(1) = SSER(1, 1)
            Case "free"
            Case Else
                MsgBox("fallthrough in write2Dstructurearrays start, one node", MsgBoxStyle.Critical)
                End
        End Select

        'this code checks that there are two supports. No node releases were defined
        If mNumbSpans = 1 Then

        ElseIf mNumbSpans = 2 Then
            ' Interior support k sits on node k*(mNumBeamNodes - 1) + 1. With 11 nodes per span
            ' these are nodes 11, 21, 31, 41. Every interior support uses the same code as a
            ' pinned end.
            SSER(n_off + 1, 1) = mNumBeamNodes
            SSER(n_off + 1, 2) = 12.0
            mSupportsNode(n_off + 1) = SSER(n_off + 1, 1)
        ElseIf mNumbSpans = 3 Then
            SSER(n_off + 1, 1) = mNumBeamNodes
            SSER(n_off + 1, 2) = 12.0
            SSER(n_off + 2, 1) = 2 * mNumBeamNodes - 1
            SSER(n_off + 2, 2) = 12.0
            mSupportsNode(n_off + 1) = SSER(n_off + 1, 1)
            mSupportsNode(n_off + 2) = SSER(n_off + 2, 1)
        ElseIf mNumbSpans = 4 Then
            SSER(n_off + 1, 1) = mNumBeamNodes
            SSER(n_off + 1, 2) = 12.0
            SSER(n_off + 2, 1) = 2 * mNumBeamNodes - 1
            SSER(n_off + 2, 2) = 12.0
            SSER(n_off + 3, 1) = 3 * mNumBeamNodes - 2
            SSER(n_off + 3, 2) = 12.0
            mSupportsNode(n_off + 1) = SSER(n_off + 1, 1)
            mSupportsNode(n_off + 2) = SSER(n_off + 2, 1)
            mSupportsNode(n_off + 3) = SSER(n_off + 3, 1)
        ElseIf mNumbSpans = 5 Then
            SSER(n_off + 1, 1) = mNumBeamNodes
            SSER(n_off + 1, 2) = 12.0
            SSER(n_off + 2, 1) = 2 * mNumBeamNodes - 1
            SSER(n_off + 2, 2) = 12.0
            SSER(n_off + 3, 1) = 3 * mNumBeamNodes - 2
            SSER(n_off + 3, 2) = 12.0
            SSER(n_off + 4, 1) = 4 * mNumBeamNodes - 3
            SSER(n_off + 4, 2) = 12.0
            mSupportsNode(n_off + 1) = SSER(n_off + 1, 1)
            mSupportsNode(n_off + 2) = SSER(n_off + 2, 1)
            mSupportsNode(n_off + 3) = SSER(n_off + 3, 1)
            mSupportsNode(n_off + 4) = SSER(n_off + 4, 1)
        End If

        'choose the end condition
        Select Case mEC_end
            Case "pin"
                ' When the end is not free, its row is always the last one, j, at node totnds.
                SSER(j, 1) = totnds : SSER(j, 2) = 12.0
                mSupportsNode(j) = SSER(j, 1)
            Case "fixed"
                SSER(j, 1) = totnds : SSER(j, 2) = 123.0
                mSupportsNode(j) = SSER(j, 1)
            Case "slide"
                SSER(j, 1) = totnds : SSER(j, 2) = 13.0
                mSupportsNode(j) = SSER(j, 1)
            Case "free"
            Case Else
                MsgBox("fallthrough in write2Dstructurearrays end, 1 node", MsgBoxStyle.Critical)
                End
        End Select


        For i = 1 To j
        Next i

        'now populate the stiffness analysis object for analysis
        With l2D
            'populat3 the analysis object
            If mUnits = "SI" Then
                .Eyoung = 2.05E+08 'kN/m2
            Else
                .Eyoung = 4.176E+06 'kips/ft2 - 29000 ksi x 144
            End If
            .NumberofNodes = totnds
            .NumberofMembers = totmbrs
            .NumberofSupportReleases = j
            .NumberofSupportSprings = ss_numb_of_Node_springs

            .PassNodeArray(ND)
            .PassMemberArray(SSEP)
            If ss_numb_of_Node_springs > 0 Then .PassSupportSpringArray(SSND)
            ' A free-free single span gives j = 0, so no release array is passed.
            If j > 0 Then .PassSupportReleaseArray(SSER) 'stiffness analysis object, support releases
        End With

    End Sub


    Private Sub Write2DLoadArrays(ByRef l2d As cStiffnessAnalysis, ByVal ND(,) As Double, ByVal AnalysisLoads As Collection)

        Dim SSNL(,) As Double 'nodes array
        Dim SSNLD(,) As Double
        Dim SSMLD(,) As Double
        Dim i, j As Integer
        Dim mbr_count, nd_count As Short

        Dim numbnl, numbml As Long

        numbnl = 0 : numbml = 0

        ' The counts must be known before the arrays are sized. Each calc_ routine writes at its
        ' running counter, so it must add exactly as many rows as CountMemberLoads counted for
        ' that load.
        CountMemberLoads(ND, AnalysisLoads, numbnl, numbml)  'this sub counts the node and member loads

        'redim the arrays to the number of loads
        If numbnl > 0 Then
            ReDim SSNLD(numbnl, 3)
            ReDim SSNL(numbnl, 3)
        End If

        If numbml > 0 Then ReDim SSMLD(numbml, 14)

        Dim beam_load As cBeamLoad
        For Each beam_load In AnalysisLoads
            Select Case beam_load.Key
                Case 1 'point load
                    ' Loads of zero magnitude are skipped here and also left out of the counts.
                    If beam_load.PointValue = 0 Then GoTo exit_point
                    ' Point, uniform and trapezoidal intensities are negated before being passed,
                    ' while concentrated moments keep their input sign.
                    calc_point(-beam_load.PointValue, beam_load.Dist_a, ND, SSMLD, mbr_count)
                Case 2 'concentrated moment
                    If beam_load.PointValue = 0 Then GoTo exit_point
                    calc_mom(beam_load.PointValue, beam_load.Dist_a, ND, SSNLD, nd_count)
                Case 3 'udl
                    If beam_load.UDL1 = 0 Then GoTo exit_point
                    calc_UDL(-beam_load.UDL1, beam_load.Dist_a, beam_load.Dist_b, ND, SSMLD, mbr_count)
                Case 4 'trap loads
                    If beam_load.UDL1 = 0 And beam_load.UDL2 = 0 Then GoTo exit_point
                    calc_trap(-beam_load.UDL1, -beam_load.UDL2, beam_load.Dist_a, beam_load.Dist_b, ND, SSMLD, mbr_count)
                Case Else
                    MsgBox("Fall through in stiff_an.. calling member load calcs")
            End Select
exit_point:
        Next


        'add case
        Dim node1, node2 As Long
        ' Node loads with the same node and column 2 are summed into the first such row.
        ' Duplicates are zeroed, so two moments of 5 and 3 at node 11 become one row of 8.
        For node1 = 1 To numbnl
            For node2 = 1 To numbnl
                If node1 <> node2 Then
                    If SSNLD(node1, 1) = SSNLD(node2, 1) And SSNLD(node1, 2) = SSNLD(node2, 2) Then
                        SSNLD(node1, 3) += SSNLD(node2, 3)
                        SSNLD(node2, 1) = 0.0 : SSNLD(node2, 2) = 0.0 : SSNLD(node2, 3) = 0.0
                    End If
                End If
            Next
        Next
        j = 0
        For node1 = 1 To numbnl
            SSNL(node1, 1) = SSNLD(node1, 1)
            SSNL(node1, 2) = SSNLD(node1, 2)
            SSNL(node1, 3) = SSNLD(node1, 3)
            If SSNL(node1, 1) <> 0.0 Then j = j + 1
        Next


        ' ReDim without Preserve clears SSNLD. The merged values survive only in SSNL, which is
        ' copied back here, skipping zeroed rows. numbnl then holds the compacted count.
        ReDim SSNLD(j, 3)
        j = 0
        For i = 1 To numbnl
            If SSNL(i, 1) <> 0.0 Then
                j = j + 1
                SSNLD(j, 1) = SSNL(i, 1)
                SSNLD(j, 2) = SSNL(i, 2)
                SSNLD(j, 3) = SSNL(i, 3)
            End If
        Next i
        numbnl = j

        For i = 1 To numbml
        Next
        'add the data arrays to the analysis object for 2D frame analysis
        With l2d
            .NumberofNodeLoads = numbnl
            .NumberofMemberLoads = numbml
            If numbml > 0 Then .PassMemberLoadArray(SSMLD)
            If numbnl > 0 Then .PassNodeLoadArray(SSNLD)
        End With
    End Sub

    ''' <summary>
    ''' Counting follows the same element search as calc_point and calc_mom. A position exactly on a
    ''' node belongs to the element ending there. A position beyond the last node is not counted.
    ''' </summary>
    Private Sub CountMemberLoads(ByVal ND(,) As Double, ByVal LoadCollection As Collection, ByRef NodeLoadCount As Short, ByRef MemberLoadCount As Short)

        'to get array sizes for the stiffness member and node force arrays based on loading
        'max array dimensions for the stiffness analysis program - (software restriction, not theoretical)

        'used in getting the NLD and MLD array sizes

        Dim k As Short
        Dim load As cBeamLoad
        Dim p, q As Double
        For Each load In LoadCollection
            p = load.Dist_a : q = load.Dist_b
            Select Case load.Key
                Case 1  'point loads
                    If load.PointValue = 0.0 Then Exit Select
                    For k = 1 To mNumbNodesTotal - 1
                        ' A load at x = 0 is counted once and the search stops, since it matches
                        ' no element under the strict lower bound.
                        If p = 0.0 Then
                            MemberLoadCount += 1
                            Exit For
                        End If

                        If p > ND(k, 1) And p <= ND(k + 1, 1) Then
                            MemberLoadCount += 1
                        End If
                    Next
                Case 2  'moment loads
                    If load.PointValue = 0.0 Then Exit Select
                    For k = 1 To mNumbNodesTotal - 1
                        If p = 0.0 Then
                            NodeLoadCount += 1
                            Exit For
                        End If

                        If p > ND(k, 1) And p <= ND(k + 1, 1) Then
                            NodeLoadCount += 1
                        End If
                    Next
                Case 3, 4 'udl
                    If load.UDL1 = 0.0 And load.UDL2 = 0.0 Then Exit Select
                    For k = 1 To mNumbNodesTotal - 1
                        ' Uniform and trapezoidal loads count one row for each element they touch:
                        ' the element holding the start, each element fully covered, and the
                        ' element holding the end.
                        If p >= ND(k, 1) And p < ND(k + 1, 1) Then
                            If q <= ND(k + 1, 1) Then
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                            If q > ND(k + 1, 1) Then
                                MemberLoadCount = MemberLoadCount + 1
                            End If
                        ElseIf p <= ND(k, 1) And q >= ND(k + 1, 1) Then
                            'add a load for a complete member
                            MemberLoadCount = MemberLoadCount + 1
                        ElseIf p <= ND(k, 1) And (q > ND(k, 1) And q < ND(k + 1, 1)) Then
                            'treat load as a member load
                            MemberLoadCount = MemberLoadCount + 1
                        Else
                            'not-load on this structural element, ignore
                        End If
                    Next
            End Select
        Next
    End Sub

    ''' <summary>
    ''' A concentrated moment is applied at a node rather than along a member.
    ''' </summary>
    Private Sub calc_mom(ByVal Mom As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef NLD(,) As Double, ByRef ArrayCount As Short)

        If Mom = 0.0 Then Exit Sub

        Dim i, node As Integer
        For i = 1 To mNumbNodesTotal - 1
            If A = 0.0 Then
                ArrayCount += 1
                NLD(ArrayCount, 1) = 1.0
                NLD(ArrayCount, 2) = 3.0
                NLD(ArrayCount, 3) = Mom
                Exit For
            End If
            If A > ND(i, 1) And A <= ND(i + 1, 1) Then
                ArrayCount += 1
                ' It moves to the nearer end node of the element that holds it, with ties going to
                ' the left node. With nodes at 0.6 and 1.2, A = 0.9 goes to the node at 0.6.
                If A - ND(i, 1) <= ND(i + 1, 1) - A Then
                    node = i
                Else
                    node = i + 1
                End If
                NLD(ArrayCount, 1) = node
                NLD(ArrayCount, 2) = 3.0
                NLD(ArrayCount, 3) = Mom
            End If
        Next

    End Sub

    Private Sub calc_point(ByVal p As Double, ByVal A As Double, ByRef ND(,) As Double, ByRef MLD(,) As Double, ByRef ArrayCount As Short)

        If p = 0.0 Then Exit Sub

        Dim i As Short
        Dim xa As Double

        ' A load at x = 0 is placed on member 1-2 at distance 0.
        If A = 0.0 Then
            ArrayCount += 1
            MLD(ArrayCount, 1) = 1.0
            MLD(ArrayCount, 2) = 2.0
            MLD(ArrayCount, 3) = 2.0
            MLD(ArrayCount, 4) = p
            MLD(ArrayCount, 6) = A
            MLD(ArrayCount, 14) = 2.0
            Exit Sub
        End If

        For i = 1 To mNumbNodesTotal - 1
            xa = ND(i, 1)
            ' Otherwise the load goes on the element whose right node is at or beyond A, with the
            ' distance measured from that element's start. With nodes at 0, 0.6 and 1.2, A = 1.0
            ' lands on member 2-3 at 0.4. A load exactly on a node sits at the far end of the
            ' element to its left.
            If A > ND(i, 1) And A <= ND(i + 1, 1) Then
                ArrayCount += 1
                MLD(ArrayCount, 1) = i
                MLD(ArrayCount, 2) = i + 1
                MLD(ArrayCount, 3) = 2.0
                MLD(ArrayCount, 4) = p
                MLD(ArrayCount, 6) = A - xa
                MLD(ArrayCount, 14) = 2.0
            End If
        Next
    End Sub

End Class
End Namespace
