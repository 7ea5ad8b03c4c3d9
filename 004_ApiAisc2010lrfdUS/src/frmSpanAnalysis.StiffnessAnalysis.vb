' Sets up the load-entry grid and runs a 2D stiffness analysis of a continuous beam in which each
' span is split into mNumBeamNodes nodes and adjacent spans share their joint node.
' RunStiffnessAnalysis first gathers every span's loads. It then has Write2DStructureArrays build
' the node, member and support arrays, which also sets the node count and the stability flag, and
' has Write2DLoadArrays add the loads before solving. Element end forces and nodal deflections
' from the solver are copied into the form-level arrays mBM_plot, mSF_plot and mDy, indexed by
' global node. GetMaxBeamForcesMoments then reads those arrays to set per-span maxima and support
' moments, and the shear and moment diagrams are drawn.
Imports SharedDralatoNs.General1

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lays out the six-column load grid; grdTyp refers to the same grid object as grd, so all
    ''' settings land on the caller's grid.
    ''' </summary>
    Private Sub SetUpLoadingGrids(ByRef grd As DataGridView)
        Dim grdTyp As DataGridView = grd
        With grdTyp
            .RowHeadersWidth = 20
            .ColumnCount = 6                'with the type column
            .Columns(0).Name = "Type"
            .Columns(1).Name = "P or M"
            .Columns(2).Name = "w1"
            .Columns(3).Name = "w2"
            .Columns(4).Name = "a"
            .Columns(5).Name = "b"

            .Columns(0).Width = 55
            .Columns(1).Width = 45
            .Columns(2).Width = 40
            .Columns(3).Width = 40
            .Columns(4).Width = 40
            .Columns(5).Width = 40

            ' Only the type column is locked against editing; sorting is turned off on every
            ' column so rows stay in the order they were entered.
            .Columns(0).ReadOnly = True
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        ' Header styling is applied after the columns exist, since it works on the columns set up
        ' above.
        DGV_ColumnHeaders(grd)
    End Sub

    Private Sub RunStiffnessAnalysis()

        Dim oStiffnessAnalysis As cStiffnessAnalysis
        Dim SB(,) As Double         'beam support restraints
        Dim D(,) As Double          'displacement results node, x,y,z, rot x, ry, rz
        Dim EF(,) As Double         'member results array
        Dim oBeam As cBeam
        Dim intIendNdeFE As Integer
        Dim intIstartNdeFE As Integer
        Dim i As Integer

        Dim mcLoads As Collection
        Dim oLoad As cBeamLoad
        Dim dblScale As Double
        Dim strMsg As String

        ' Every span's loads are merged into one collection so the load writer sees the whole
        ' structure at once.
        mcLoads = New Collection
        For i = 1 To mNumbSpans
            oBeam = mcBeams.Item(i)

            'get loads
            For Each oLoad In oBeam.cLoads
                'pass to loads collection
                mcLoads.Add(oLoad)
            Next
        Next
        ' Old diagrams are cleared before any early exit, so results from a previous run are never
        ' left on screen after a failed one.
        picPlot_BMD.Image = Nothing
        picPlot_SFD.Image = Nothing
        If mcLoads.Count = 0 Then
            DisplayError(lblError, "No loads to analyse")
            Exit Sub
        End If
        oStiffnessAnalysis = New cStiffnessAnalysis()
        ' This must run before the stability check and the ReDims below, because it sets
        ' mSupportIsStable and mNumbNodesTotal. The array passed as SB comes back holding the node
        ' coordinates, not support restraints.
        Write2DStructureArrays(oStiffnessAnalysis, SB)

        If mSupportIsStable = False Then
            DisplayError(lblError, "Structure unstable. Both end supports are free vertically")
            Exit Sub
        End If


        'Write Load arrays meaning that oStiffnessAnalysis can figure out full external load vector
        'the midspan loads are given as dropped to the nearest nodes so as to 
        'simulate the loading in a realistic way and to catch (rightly) the maximum shear and bm's at the supports.
        ReDim mDy(mNumbNodesTotal)
        ' The plot arrays are sized only now that mNumbNodesTotal is known; index 0 is unused and
        ' nodes run from 1 to mNumbNodesTotal.
        ReDim mBM_plot(mNumbNodesTotal)
        ReDim mSF_plot(mNumbNodesTotal)

        Write2DLoadArrays(oStiffnessAnalysis, SB, mcLoads)

        'RUN ANALYSIS
        Me.Cursor = Cursors.WaitCursor
        ' On a solver exception the cursor is restored and the routine stops, so no results,
        ' maxima or diagrams are updated.
        Try
            oStiffnessAnalysis.Solve2D()
        Catch ex As Exception
            strMsg = "An error has occurred in the 2D analysis; " + vbNewLine + vbNewLine
            Me.Cursor = Cursors.Arrow
            MsgBox(strMsg & ex.ToString, 48, "ERROR")
            Exit Sub
        End Try

        'collect result data. 
        oStiffnessAnalysis.PassElementForces(EF)
        oStiffnessAnalysis.PassDeflections(D)

        ' Element i runs from node i to node i+1, so its start-end shear (column 2) and moment
        ' (column 3) give the values at node i. When the loop ends, i is one past the last
        ' element, e.g. 31 for 30 elements, which is the last node. That node has no element
        ' starting at it, so it takes the negated end-end forces (columns 5 and 6) of the last
        ' element.
        For i = 1 To UBound(EF)
            mBM_plot(i) = EF(i, 3)
            mSF_plot(i) = EF(i, 2)
        Next
        'last node force data is mirrored.
        mBM_plot(i) = -EF(i - 1, 6)
        mSF_plot(i) = -EF(i - 1, 5)

        If mUnits = "SI" Then
            dblScale = 1
        Else
            dblScale = 12
        End If

        ' Column 2 of the deflection array is taken as the vertical displacement of each node.
        For i = 1 To D.GetUpperBound(0)
            mDy(i) = D(i, 2)
        Next

        'pass forces, moments and deflections one beam at a time. Set the maximums and the maximum span nodal coordinates at the same time
        GetMaxBeamForcesMoments()

        'pass start and end shear
        For i = 1 To mNumbSpans
            oBeam = mcBeams.Item(i)
            ' Elements are numbered consecutively across spans; e.g. with 11 nodes per span, span
            ' 2 uses elements 11 to 20, so its start shear comes from element 11 and its end shear
            ' from the negated end shear of element 20.
            intIstartNdeFE = (i - 1) * (mNumBeamNodes - 1) + 1
            intIendNdeFE = intIstartNdeFE + (mNumBeamNodes - 2)
            oBeam.StartShear = EF(intIstartNdeFE, 2)
            oBeam.EndShear = -EF(intIendNdeFE, 5)
        Next

        Dim dblLogAdd As Double = 0.001
        ' The same small offset is passed to both diagram routines so the two plots are drawn on a
        ' consistent basis.
        picPlot_SFD.Image = DrawShearforceBMP(picPlot_SFD.Width, picPlot_SFD.Height, dblLogAdd)
        '' For BMD
        picPlot_BMD.Image = DrawBendingMomentBMP(picPlot_BMD.Width, picPlot_BMD.Height, dblLogAdd, True)

        ' The cursor scroll bar is enabled and reset to its first position only once results
        ' exist.
        hscCursor.Maximum = 10000
        hscCursor.Minimum = 1
        hscCursor.LargeChange = 10
        hscCursor.Enabled = True
        hscCursor.Value = 1
        DisplayDeflections()
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Fills each beam's start and end node numbers, its governing span moment, its peak deflection
    ''' and the support moment maxima, all from the node-indexed plot arrays filled by
    ''' RunStiffnessAnalysis.
    ''' </summary>
    Private Sub GetMaxBeamForcesMoments()
        Dim intStart As Integer
        Dim intStop As Integer
        Dim i As Integer
        Dim oBeam As cBeam
        Dim intI As Integer
        Dim intJ As Integer
        Dim dblMaxDef As Double
        Dim dblMaxDefElem As Double
        Dim dblLeft As Double
        Dim dblRight As Double
        Dim intNodeLeft As Integer
        Dim intNodeRight As Integer
        Dim dblMaxBM As Double
        Dim intNodeNumbs() As Object
        ' One extra entry holds the end node of the last span; e.g. 3 spans of 11 nodes give first
        ' nodes 1, 11, 21 and a final entry of 31.
        ReDim intNodeNumbs(mNumbSpans + 1)       'used to put in the first node of the span
        intNodeNumbs(1) = 1
        For i = 2 To intNodeNumbs.GetUpperBound(0)
            intNodeNumbs(i) = intNodeNumbs(i - 1) + (mNumBeamNodes - 1)
        Next

        For intI = 1 To mNumbSpans
            oBeam = mcBeams.Item(intI)
            'get the start and end node (global) for the beam.
            oBeam.StartNode = intNodeNumbs(intI)
            oBeam.EndNode = intNodeNumbs(intI + 1)
            ' The span moment search skips both end nodes, so support moments do not count as span
            ' moments.
            intStart = oBeam.StartNode + 1
            intStop = oBeam.EndNode - 1 'there is another results node at the start and end for each beam 
            dblLeft = mBM_plot(intStart)
            ' Both trackers start at the first interior value; dblLeft keeps the largest moment
            ' and dblRight the smallest.
            dblRight = dblLeft 'opposites to initiate
            intNodeLeft = intStart
            intNodeRight = intStart

            For intJ = intStart To intStop
                If mBM_plot(intJ) > dblLeft Then
                    dblLeft = mBM_plot(intJ)
                    intNodeLeft = intJ
                End If
                If mBM_plot(intJ) < dblRight Then
                    dblRight = mBM_plot(intJ)
                    intNodeRight = intJ
                End If
            Next

            ' Any negative interior moment makes the span report its most negative value, even
            ' when a positive peak is larger in size.
            If dblRight < 0 Then 'hoggin region; the BMD is mostly a hogging one
                oBeam.BM_span_i = intNodeRight
                oBeam.BM_span = mBM_plot(intNodeRight)
            Else
                oBeam.BM_span_i = intNodeLeft
                oBeam.BM_span = mBM_plot(intNodeLeft)
            End If
            ' The overall span maximum compares absolute values across all spans, regardless of
            ' which sign was reported per beam.
            dblMaxBM = Math.Max(dblMaxBM, Math.Max(Math.Abs(dblLeft), Math.Abs(dblRight)))
        Next
        mBM_span_max = dblMaxBM

        For intI = 1 To mNumbSpans
            oBeam = mcBeams.Item(intI)
            'get the start and end node (global) for the beam. Find the highest absolute deflection in the beam.
            intStart = oBeam.StartNode
            intStop = oBeam.EndNode
            ' Unlike the moment search, the deflection search includes both end nodes; the signed
            ' value at the largest magnitude is kept alongside the magnitude itself.
            dblMaxDef = System.Math.Abs(mDy(intStart))
            dblMaxDefElem = mDy(intStart)
            For intJ = intStart To intStop
                If System.Math.Abs((mDy(intJ))) > dblMaxDef Then
                    dblMaxDef = System.Math.Abs(mDy(intJ))
                    dblMaxDefElem = mDy(intJ)
                End If
            Next
            oBeam.MaxAbsDeflection = dblMaxDef
            oBeam.MaxDeflection = dblMaxDefElem
        Next

        ' Support moments are read at the support nodes recorded by Write2DStructureArrays and
        ' negated.
        ReDim mSupportMoments(mSupportsNode.GetUpperBound(0))
        For i = 1 To mSupportMoments.GetUpperBound(0)
            mSupportMoments(i) = -mBM_plot(mSupportsNode(i))
        Next
        ' The variable is reused here to hold the largest absolute support moment.
        dblMaxDefElem = mSupportMoments(1)
        For i = 1 To mSupportMoments.GetUpperBound(0)
            If Math.Abs(mSupportMoments(i)) > dblMaxDefElem Then dblMaxDefElem = Math.Abs(mSupportMoments(i))
        Next
        mBM_support_max = dblMaxDefElem

    End Sub

    ''' <summary>
    ''' Builds the node coordinates, member properties and support restraints and hands them to the
    ''' solver. It also sets mNumbNodesTotal, mNodesX, mSupportsNode, mSupportIsStable and
    ''' mSupportText for the rest of the form. The caller's ND receives the node array.
    ''' </summary>
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis,
                   ByRef ND(,) As Double,
                   Optional ByVal IsFixedEnded As Boolean = False)

        Dim intJ As Integer
        Dim intNumbNodes As Integer
        Dim MB(,) As Double         'member array
        Dim intNumbElements As Integer
        Dim SB(,) As Double         'beam support restraints
        Dim intNumbSBcs As Integer
        Dim SK(,) As Double         'support spring array
        Dim intNumbSK As Integer
        Dim SF As Single
        Dim oBeam As cBeam
        Dim NodeSpan As Double
        Dim intI As Integer
        Dim X1 As Double
        Dim intSBJ As Integer
        Dim strSBM As String
        Dim SW As Int16

        ' Adjacent spans share a node, so e.g. 3 spans of 11 nodes give 33 - 2 = 31 nodes and 3 ×
        ' 10 = 30 elements.
        mNumbNodesTotal = mNumbSpans * mNumBeamNodes - (mNumbSpans - 1)
        intNumbNodes = CInt(mNumbNodesTotal)
        intNumbElements = mNumbSpans * (mNumBeamNodes - 1) 'number of members
        ReDim ND(intNumbNodes, 2)
        ReDim mNodesX(intNumbNodes)
        ' Node 1 sits at x = 0, and each loop step places the next node one equal segment further
        ' along the current span.
        X1 = 0                         'all node coordinates calculated w.r.t to the original start of the beam at 0, wrt to ec_start
        ND(1, 1) = 0                   'first node is at zero
        ND(1, 2) = 0
        intJ = 2                       'intJ holds the varying node
        For intI = 1 To mNumbSpans
            oBeam = mcBeams.Item(intI)
            NodeSpan = oBeam.Span / (mNumBeamNodes - 1)
            For intSBJ = 1 To mNumBeamNodes - 1
                ND(intJ, 1) = X1 + intSBJ * NodeSpan
                ND(intJ, 2) = 0          'all nodes are set at zero height; only one elev need be considered
                mNodesX(intJ) = ND(intJ, 1)
                intJ = intJ + 1
            Next
            ' X1 carries the end of the span just placed, so the next span's nodes continue from
            ' it.
            X1 = ND(intJ - 1, 1)
        Next

        'the element array, element number, end node, area, moi, shear area
        ReDim MB(intNumbElements, 8)
        ' Section area is divided by SF squared and the moment of inertia by SF to the fourth,
        ' putting them in the same length unit as the node coordinates.
        If mUnits = "SI" Then
            SF = 1000.0#              'change moi from mm4 to m^4
        ElseIf mUnits = "US" Then
            SF = 12.0#
        End If
        For intJ = 1 To intNumbElements
            MB(intJ, 1) = intJ              'element number
            MB(intJ, 2) = intJ + 1          'node number
            ' Element j belongs to span ceiling(j / (mNumBeamNodes - 1)); e.g. with 11 nodes per
            ' span, elements 1 to 10 take span 1's properties. There are cases for five spans
            ' only.
            Select Case intJ
                Case Is <= 1 * (mNumBeamNodes - 1)
                    MB(intJ, 3) = mcBeams.Item(1).ax / (SF ^ 2)  'span one
                    MB(intJ, 4) = mcBeams.Item(1).ibend / (SF ^ 4)
                Case Is <= 2 * (mNumBeamNodes - 1)
                    MB(intJ, 3) = mcBeams.Item(2).ax / (SF ^ 2)
                    MB(intJ, 4) = mcBeams.Item(2).ibend / (SF ^ 4)
                Case Is <= 3 * (mNumBeamNodes - 1)
                    MB(intJ, 3) = mcBeams.Item(3).ax / (SF ^ 2)
                    MB(intJ, 4) = mcBeams.Item(3).ibend / (SF ^ 4)
                Case Is <= 4 * (mNumBeamNodes - 1)
                    MB(intJ, 3) = mcBeams.Item(4).ax / (SF ^ 2)
                    MB(intJ, 4) = mcBeams.Item(4).ibend / (SF ^ 4)
                Case Is <= 5 * (mNumBeamNodes - 1)
                    MB(intJ, 3) = mcBeams.Item(5).ax / (SF ^ 2)
                    MB(intJ, 4) = mcBeams.Item(5).ibend / (SF ^ 4)
            End Select
            ' Columns 6 to 8 of the member array are left at zero.
            MB(intJ, 5) = 1.0     'shear area set to unity
        Next
        'support restraint array set up
        intNumbSK = 0
        ' No spring supports are created, so the spring array is never passed.
        mSupportIsStable = True                 'assume stability;set this property when setting up the support conditions
        mSupportText = ""
        ' The support count depends on the free ends: with both ends free only the interior
        ' supports remain (spans - 1), with one end free there are spans supports, and with
        ' neither free there are spans + 1.
        If mEC_start = "free" And mEC_end = "free" Then
            intNumbSBcs = mNumbSpans - 1
            strSBM = "int"
            ' SW is the number of rows before the first interior support: 0 when the start is
            ' free, otherwise 1 for the start support row.
            SW = 0
            ' Only one- and two-span beams are flagged unstable here; with three or more spans the
            ' interior supports remain.
            If mNumbSpans = 1 Or mNumbSpans = 2 Then
                mSupportIsStable = False
                mSupportText = "Both supports are free vertically"
            End If
        Else
            If mEC_start = "free" Or mEC_end = "free" Then
                intNumbSBcs = mNumbSpans
                If mEC_start = "free" Then
                    strSBM = "start"
                    SW = 0
                    If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_end = "slide" Then
                        mSupportIsStable = False
                        mSupportText = "Both supports are free vertically"
                    End If
                ElseIf mEC_end = "free" Then
                    strSBM = "end"
                    SW = 1
                    If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" Then
                        mSupportIsStable = False
                        mSupportText = "Both supports are free vertically"
                    End If
                End If
            Else
                intNumbSBcs = mNumbSpans + 1
                strSBM = "all"
                SW = 1
            End If
        End If
        ' Sliding supports at both ends are also flagged unstable for one or two spans.
        If (mNumbSpans = 1 Or mNumbSpans = 2) And mEC_start = "slide" And mEC_end = "slide" Then
            mSupportIsStable = False
            mSupportText = "Both supports are free vertically"
        End If
        ' Row k of SB holds the node number in column 1 and a restraint code in column 2.
        ReDim SB(intNumbSBcs, 8)

        ' mSupportsNode mirrors column 1 of SB, so support moments can be looked up by node later.
        ReDim mSupportsNode(intNumbSBcs)  'nodes that represent the supports when globally ordered
        Select Case mEC_start
            Case "pin"
                SB(1, 1) = 1                  'node
                SB(1, 2) = 12
                mSupportsNode(1) = SB(1, 1)
            Case "fixed"
                SB(1, 1) = 1                  'node
                SB(1, 2) = 123
                mSupportsNode(1) = SB(1, 1)
            Case "slide"
                SB(1, 1) = 1                  'node
                SB(1, 2) = 13
                mSupportsNode(1) = SB(1, 1)
            Case "free"
            Case Else
                ' Any end-condition text other than the four handled values shows a message, and
                ' End then stops the whole application.
                MsgBox("fallthrough in write2Dstructurearrays start, one node", MsgBoxStyle.Critical)
                End
        End Select

        Select Case mNumbSpans
            Case Is = 1
            Case Is = 2
                ' Interior supports sit at the joint between spans, at node k × mNumBeamNodes - (k
                ' - 1); e.g. 11 nodes per span gives nodes 11, 21, 31. Every interior support uses
                ' the same code as a pin.
                SB(SW + 1, 1) = mNumBeamNodes  'node
                SB(SW + 1, 2) = 12
                mSupportsNode(SW + 1) = SB(SW + 1, 1)
            Case Is = 3
                SB(SW + 1, 1) = mNumBeamNodes  'node
                SB(SW + 1, 2) = 12
                SB(SW + 2, 1) = 2 * (mNumBeamNodes) - 1  'node
                SB(SW + 2, 2) = 12
                mSupportsNode(SW + 1) = SB(SW + 1, 1)
                mSupportsNode(SW + 2) = SB(SW + 2, 1)
            Case Is = 4
                SB(SW + 1, 1) = mNumBeamNodes  'node
                SB(SW + 1, 2) = 12
                SB(SW + 2, 1) = 2 * (mNumBeamNodes) - 1  'node
                SB(SW + 2, 2) = 12
                SB(SW + 3, 1) = 3 * (mNumBeamNodes) - 2  'node
                SB(SW + 3, 2) = 12
                mSupportsNode(SW + 1) = SB(SW + 1, 1)
                mSupportsNode(SW + 2) = SB(SW + 2, 1)
                mSupportsNode(SW + 3) = SB(SW + 3, 1)
            Case Is = 5
                SB(SW + 1, 1) = mNumBeamNodes  'node
                SB(SW + 1, 2) = 12
                SB(SW + 2, 1) = 2 * (mNumBeamNodes) - 1  'node
                SB(SW + 2, 2) = 12
                SB(SW + 3, 1) = 3 * (mNumBeamNodes) - 2  'node
                SB(SW + 3, 2) = 12
                SB(SW + 4, 1) = 4 * (mNumBeamNodes) - 3  'node
                SB(SW + 4, 2) = 12
                mSupportsNode(SW + 1) = SB(SW + 1, 1)
                mSupportsNode(SW + 2) = SB(SW + 2, 1)
                mSupportsNode(SW + 3) = SB(SW + 3, 1)
                mSupportsNode(SW + 4) = SB(SW + 4, 1)
        End Select

        Select Case mEC_end
            Case "pin"
                ' The end support always goes in the last row and at the last node, after any
                ' start and interior rows.
                SB(intNumbSBcs, 1) = intNumbNodes  'last node
                SB(intNumbSBcs, 2) = 12
                mSupportsNode(intNumbSBcs) = SB(intNumbSBcs, 1)
            Case "fixed"
                SB(intNumbSBcs, 1) = intNumbNodes  'last node
                SB(intNumbSBcs, 2) = 123
                mSupportsNode(intNumbSBcs) = SB(intNumbSBcs, 1)
            Case "slide"
                SB(intNumbSBcs, 1) = intNumbNodes  'last node
                SB(intNumbSBcs, 2) = 13
                mSupportsNode(intNumbSBcs) = SB(intNumbSBcs, 1)
            Case "free"
            Case Else
                MsgBox("fallthrough in write2Dstructurearrays end, 1 node", MsgBoxStyle.Critical)
                End
        End Select

        'pass arrays into the analysis module
        With l2D
            ' The SI modulus is in kN/m2, matching the metre lengths produced by SF = 1000.
            If mUnits = "SI" Then
                .Eyoung = 205000000.0      'kN/m2
            Else
                .Eyoung = 4176000.0!
            End If
            ' Counts are narrowed to Short, so CShort raises an overflow error if a count exceeds
            ' 32767.
            .NumberofNodes = CShort(intNumbNodes)
            .NumberofMembers = CShort(intNumbElements)
            .NumberofSupportReleases = CShort(intNumbSBcs)
            .NumberofSupportSprings = CShort(intNumbSK)
            .PassNodeArray(ND)
            .PassMemberArray(MB)
            ' Arrays are only passed when they have rows; with no supports the release array is
            ' not sent.
            If intNumbSK > 0 Then .PassSupportSpringArray(SK)
            If intNumbSBcs > 0 Then .PassSupportReleaseArray(SB)
        End With
    End Sub
End Class
