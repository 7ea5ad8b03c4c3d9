' Checks span lengths for one to five spans, lays out the load grids, and runs a continuous-beam
' stiffness analysis. RunStiffnessAnalysis gathers every span's loads, writes structure and load
' arrays into a cStiffnessAnalysis object and solves it. It then copies element end forces and
' node deflections into the form arrays mBM_plot, mSF_plot and mDy. GetMaxBeamForcesMoments reads
' those arrays to fill each cBeam's extreme values and the form-wide maxima, so it must run after
' they are filled and with mNumBeamNodes already set. The diagrams and deflection display are
' drawn last from the same arrays.
Option Strict Off
Option Explicit On

Imports System.Math

Imports CSA_S16_09.modMain
Imports CSA_S16_09.General1
Imports CSA_S16_09.modGraphics

Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets HaveError to True for each span with a non-positive length but never resets it to
    ''' False, so the caller must pass in False. Span counts outside one to five pass with nothing
    ''' checked.
    ''' </summary>
    Private Sub CheckSpanInput(ByRef HaveError As Boolean)
        DisplayError(lblError, "clear")

        Select Case mNumbSpans
            Case Is = 1
                If mcBeams(1).span <= 0 Then DisplayError(lblError, "Span 1 length <= 0") : HaveError = True

            Case Is = 2
                If mcBeams(1).span <= 0 Then DisplayError(lblError, "Span 1 length <= 0") : HaveError = True
                If mcBeams(2).span <= 0 Then DisplayError(lblError, "Span 2 length <= 0") : HaveError = True

            Case Is = 3
                If mcBeams(1).span <= 0 Then DisplayError(lblError, "Span 1 length <= 0") : HaveError = True
                If mcBeams(2).span <= 0 Then DisplayError(lblError, "Span 2 length <= 0") : HaveError = True
                If mcBeams(3).span <= 0 Then DisplayError(lblError, "Span 3 length <= 0") : HaveError = True

            Case Is = 4
                If mcBeams(1).span <= 0 Then DisplayError(lblError, "Span 1 length <= 0") : HaveError = True
                If mcBeams(2).span <= 0 Then DisplayError(lblError, "Span 2 length <= 0") : HaveError = True
                If mcBeams(3).span <= 0 Then DisplayError(lblError, "Span 3 length <= 0") : HaveError = True
                If mcBeams(4).span <= 0 Then DisplayError(lblError, "Span 4 length <= 0") : HaveError = True

            Case Is = 5
                If mcBeams(1).span <= 0 Then DisplayError(lblError, "Span 1 length <= 0") : HaveError = True
                If mcBeams(2).span <= 0 Then DisplayError(lblError, "Span 2 length <= 0") : HaveError = True
                If mcBeams(3).span <= 0 Then DisplayError(lblError, "Span 3 length <= 0") : HaveError = True
                If mcBeams(4).span <= 0 Then DisplayError(lblError, "Span 4 length <= 0") : HaveError = True
                If mcBeams(5).span <= 0 Then DisplayError(lblError, "Span 5 length <= 0") : HaveError = True
        End Select
    End Sub

    ''' <summary>
    ''' No column can be sorted, so clicking a header never reorders the load rows. The header
    ''' styling runs only after all six columns exist.
    ''' </summary>
    Private Sub SetUpLoadingGrids(ByRef grd As DataGridView)
        With grd
            .RowHeadersWidth = 20
            .ColumnCount = 6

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

        General1.DGV_ColumnHeaders(grd)
    End Sub

    Private Sub RunStiffnessAnalysis()
        Dim mBeamForces(,) As Double
        Dim mDeflections(,) As Double
        Dim mLoads(,) As Double

        Dim bHasLoad As Boolean
        Dim mbeam As cBeam
        Dim mbeamload As cBeamLoad
        Dim i As Integer

        ' All loads of all spans go into one collection, so a count of zero means no span carries
        ' a load and the run stops before any arrays are written.
        Dim tloads As Collection
        tloads = New Collection
        For i = 1 To mNumbSpans
            mbeam = mcBeams(i)
            For Each mbeamload In mbeam.cLoads
                tloads.Add(mbeamload)
            Next
        Next

        ' The old diagrams are cleared first, so a run that exits early leaves no stale plots.
        picPlot_BMD.Image = Nothing : picPlot_SFD.Image = Nothing

        If tloads.Count = 0 Then DisplayError(lblError, "No loads to analyse") : Exit Sub

        Dim cSA As New cStiffnessAnalysis
        Write2DStructureArrays(cSA, mLoads, False)
        '================================================
        If mSupportIsStable = False Then DisplayError(lblError, "Structure unstable. Both end supports are free vertically") : Exit Sub
        '================================================

        ReDim mDy(mNumbNodesTotal)
        ' The node arrays are sized by the total node count; every loop below starts at index 1.
        ReDim mBM_plot(mNumbNodesTotal)
        ReDim mSF_plot(mNumbNodesTotal)

        ' Load arrays are written only after the structure arrays are built and the stability
        ' check has passed.
        Write2DLoadArrays(cSA, mLoads, tloads)

        Me.Cursor = Cursors.WaitCursor

        ' If Solve2D fails, the exception text is shown and the cursor restored before leaving,
        ' and no forces or plots are touched.
        Try
            cSA.Solve2D()
        Catch ex As Exception
            Dim strError As String
            strError = "An error has occurred in the 2D analysis; " & vbCrLf & vbCrLf
            MsgBox(strError & ex.ToString, MsgBoxStyle.Exclamation, "ERROR")
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End Try


        cSA.PassElementForces(mBeamForces)
        cSA.PassDeflections(mDeflections)


        ' Row i of mBeamForces holds element i's end forces, with shear in column 2 and moment in
        ' column 3 at its start. Each node takes the start values of the element that begins
        ' there.
        For i = 1 To UBound(mBeamForces)
            mBM_plot(i) = mBeamForces(i, 3)
            mSF_plot(i) = mBeamForces(i, 2)
        Next i
        ' After the loop, i is one past the last element, so the last node takes the negated end
        ' values of the last element. With 20 elements, node 21 gets -mBeamForces(20, 6) and
        ' -mBeamForces(20, 5).
        mBM_plot(i) = -mBeamForces(i - 1, 6)
        mSF_plot(i) = -mBeamForces(i - 1, 5)

        Dim k As Double
        If mUnits = "SI" Then
            k = 1
        Else
            k = 12
        End If

        ' Only the second column of each deflection row is kept, one value per node.
        For i = 1 To mDeflections.GetUpperBound(0)
            mDy(i) = mDeflections(i, 2)
        Next

        ' Must run after mBM_plot and mDy are filled, since it reads both. It also sets each
        ' beam's StartNode and EndNode.
        GetMaxBeamForcesMoments()

        Dim ib, ie As Integer

        For i = 1 To mNumbSpans
            mbeam = mcBeams(i)
            ' Each span is taken to have mNumBeamNodes - 1 elements. With 11 nodes per beam, span
            ' 2 covers elements 11 to 20: its start shear comes from element 11, column 2, and its
            ' end shear from element 20, column 5, negated.
            ib = ((i - 1) * (mNumBeamNodes - 1)) + 1
            ie = ib + (mNumBeamNodes - 2)
            mbeam.StartShear = mBeamForces(ib, 2)
            mbeam.EndShear = -mBeamForces(ie, 5)
        Next

        Dim crs As Double = 0.001

        picPlot_SFD.Image = DrawShearforceBMP(picPlot_SFD.Width, picPlot_SFD.Height, crs)
        picPlot_BMD.Image = DrawBendingMomentBMP(picPlot_BMD.Width, picPlot_BMD.Height, crs, True)

        ' The cursor scrollbar is reset to its first position and enabled only once a solution
        ' exists.
        hscCursor.Maximum = 10000
        hscCursor.Minimum = 1
        hscCursor.LargeChange = 10
        hscCursor.Enabled = True
        hscCursor.Value = 1

        DisplayDeflections()

        Me.Cursor = Cursors.Arrow

    End Sub


    Private Sub GetMaxBeamForcesMoments()
        Dim ib, ie As Integer
        Dim i As Integer
        ' nodes is an Object array, and Option Strict Off lets the arithmetic below run through
        ' late binding. Index 0 is unused.
        Dim nodes(mNumbSpans + 1) As Object
        Dim mBeam As cBeam
        '===============================================
        'WARNING::
        'before calling GetMaxBeamForcesMoments(), SELECT 'mNumBeamNodes'
        '===============================================
        nodes(1) = 1
        ' Builds the support node numbers; with 2 spans and 11 nodes per beam, nodes holds 1, 11
        ' and 21.
        For i = 2 To nodes.GetUpperBound(0)
            nodes(i) = nodes(i - 1) + (mNumBeamNodes - 1)
        Next
        Dim M_max, M_min, M, D As Double
        Dim iMax, iMin As Integer
        For i = 1 To mNumbSpans
            mBeam = mcBeams(i)
            mBeam.StartNode = nodes(i)
            mBeam.EndNode = nodes(i + 1)

            ' Only interior nodes are searched, so the moments at the supports are not counted as
            ' span moments.
            ib = mBeam.StartNode + 1
            ie = mBeam.EndNode - 1

            M_max = mBM_plot(ib)
            M_min = M_max : iMax = ib : iMin = ib
            For j As Integer = ib To ie
                If mBM_plot(j) > M_max Then M_max = mBM_plot(j) : iMax = j
                If mBM_plot(j) < M_min Then M_min = mBM_plot(j) : iMin = j
            Next

            ' A negative interior moment is reported when it is larger than the positive maximum.
            If M_min < 0 And Abs(M_min) > Abs(M_max) Then
                mBeam.BM_span_i = iMin
                mBeam.BM_span = mBM_plot(iMin)
            Else
                mBeam.BM_span_i = iMax
                mBeam.BM_span = mBM_plot(iMax)
            End If

            ' M starts at zero and keeps the largest magnitude of any span's maximum or minimum,
            ' so mBM_span_max is never negative.
            M = Max(M, Max(Abs(M_max), Abs(M_min)))
        Next
        mBM_span_max = M

        Dim Dmax As Double
        For i = 1 To mNumbSpans
            mBeam = mcBeams(i)
            ' This search includes both end nodes. D holds the largest magnitude and Dmax the
            ' signed value at that node; on a tie, the first node found is kept.
            ib = mBeam.StartNode
            ie = mBeam.EndNode
            D = Abs(mDy(ib))
            Dmax = mDy(ib)
            For j As Integer = ib To ie
                If Abs(mDy(j)) > D Then D = Abs(mDy(j)) : Dmax = mDy(j)
            Next
            mBeam.MaxAbsDeflection = D
            mBeam.MaxDeflection = Dmax
        Next

        ' Each support moment is the negated plot moment at that support's node; index 0 is
        ' unused.
        ReDim mSupportMoments(mSupportsNode.GetUpperBound(0))
        For i = 1 To mSupportMoments.GetUpperBound(0)
            mSupportMoments(i) = -mBM_plot(mSupportsNode(i))
        Next

        ' Starting from the signed first moment still yields the largest magnitude, because a
        ' negative start is replaced by its own absolute value at i = 1.
        M = mSupportMoments(1)
        For i = 1 To mSupportMoments.GetUpperBound(0)
            If Abs(mSupportMoments(i)) > M Then M = Abs(mSupportMoments(i))
        Next
        mBM_support_max = M

    End Sub

End Class
