''' <summary>
''' The SDOF blast response enumerations, with the values the forms store and compare: loading
''' pattern = optLoad index (Biggs' support and load cases), response type 1 elastic, 2 elasto-plastic,
''' 3 plastic, 4 primary and rebound plastic; and the response plots and grid shared by both main forms.
''' </summary>
Friend Module modBlastResponse
    Public Const RESP_ELASTIC As Short = 1
    Public Const RESP_ELASTOPLASTIC As Short = 2
    Public Const RESP_PLASTIC As Short = 3
    Public Const RESP_RB_PLASTIC As Short = 4

    ''' <summary>Support and load case (optLoad index): pin-pin, pin-fixed, fixed-fixed, cantilever.</summary>
    Public Enum LoadingPattern As Short
        PinPinUDL = 0       'pin-pin UDL
        PinPinCentral = 1   'pin-pin central load
        PinPinThirds = 2    'pin-pin third-point loads
        PinFixUDL = 3       'pin-fixed UDL
        PinFixCentral = 4   'pin-fixed central load
        PinFixThirds = 5    'pin-fixed third-point loads
        FixFixUDL = 6       'fixed-fixed UDL
        FixFixCentral = 7   'fixed-fixed central load
        FixFixThirds = 8    'fixed-fixed third-point loads
        CantileverEnd = 9   'cantilever end load
        CantileverUDL = 10  'cantilever UDL
    End Enum

    ''' <summary>optMass index.</summary>
    Public Enum MassDistribution As Short
        SimpleSupportMass = 0       'mass is UDL
    End Enum

    Public Enum ShortResponseType As Short
        Elastic = 1
        Plastic = 2                 'elasto-plastic: the first yield of the primary response
    End Enum

    ''' <summary>Primary-rebound combinations, as mResponseType holds them.</summary>
    Public Enum ResponseType As Short
        Elastic = 1
        ElasticPlastic = 2
        PlasticPlastic = 3
        PlasticElastic = 4
    End Enum

    Public Enum enumBeamResponse As Short
        Elastic = 1
    End Enum

    ''' <summary>Rows of the beam check results: the two supports.</summary>
    Public Enum enumBeamLoadPoint As Short
        AtLoc1 = 1
        AtLoc2 = 2
    End Enum

    ''' <summary>Blast loading of frmMain_117 = optLoad index (11 = user SDOF).</summary>
    Public Enum eBeamLoading As Short
        IMPULSIVE_C = 0
        IMPULSIVE_T = 1
        IMPULSIVE = 2
        IMPULSIVE_UDL_2SIDE = 3
        IMPULSIVE_UDL = 4
        UDL_STATIC = 5
        CONC_SHOCK_C5 = 6
        SHOCK_TRI_C5 = 7
        CONC_BLAST = 8
        SHOCK_TRI_BLAST = 9
        IMPULSIVE_UDL_INTERNAL = 10
        IMPULSIVE_UDL_DETO = 11
    End Enum

    ''' <summary>Columns of the SDOF response table: t, F(t), accel, vel, disp, plastic disp, spring, reactions.</summary>
    Public Sub SetupSDOFGrid(ByVal grd As DataGridView)
        Dim heads() As String = {"t (s)", "F(t) (kN)", "Accel (m/s/s)", "Vel. (m/s)", "Disp. (m)", "Plast. (m)", "Spring F (kN)", "React 1 (kN)", "React 2 (kN)"}
        grd.Columns.Clear()
        For Each h As String In heads
            grd.Columns.Add(h.Replace(" ", ""), h)
        Next
    End Sub

    ''' <summary>One grid row per time step of the response array (forces in kN).</summary>
    Public Sub FillSDOFGrid(ByVal grd As DataGridView, ByVal response(,) As Double)
        Dim cols() As Integer = {1, 2, 3, 4, 5, 6, 7, 9, 10}
        Dim kN() As Boolean = {False, True, False, False, False, False, True, True, True}
        grd.Rows.Clear()
        If response Is Nothing Then Exit Sub
        For i As Integer = LBound(response, 1) To UBound(response, 1)
            Dim row(cols.Length - 1) As Object
            For c As Integer = 0 To cols.Length - 1
                Dim v As Double = If(cols(c) <= UBound(response, 2), response(i, cols(c)), 0)
                row(c) = If(kN(c), Format(v / 1000, "0.000"), Format(v, "0.00000"))
            Next
            grd.Rows.Add(row)
        Next
    End Sub

    ''' <summary>A column of the response array, scaled.</summary>
    Public Function ResponseColumn(ByVal response(,) As Double, ByVal col As Integer, Optional ByVal factor As Double = 1) As Double()
        Dim a(UBound(response, 1)) As Double
        For i As Integer = LBound(response, 1) To UBound(response, 1)
            a(i) = response(i, col) * factor
        Next
        Return a
    End Function

    ''' <summary>
    ''' Draws the Y series against X into the picture box and hands back the plotter, whose scale
    ''' and offset turn a mouse position back into graph units.
    ''' </summary>
    Public Function PlotCurves(ByVal pic As PictureBox, ByVal x() As Double, ByVal ys As List(Of Double()), ByVal title As String, ByVal labelX As String, ByVal labelY As String) As cPlot1X_nY
        Dim bm As New Bitmap(Math.Max(pic.Width, 10), Math.Max(pic.Height, 10), Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics = Graphics.FromImage(bm)
        gr.Clear(Color.White)
        Dim p As New cPlot1X_nY
        With p
            .PlotObject = gr
            .WidthX = bm.Width
            .HeightY = bm.Height
            .BorderX = 0.15
            .BorderY = 0.15
            .PlotTitle = title
            .LabelX = labelX
            .LabelY = labelY
            .XaxisPlotTicksPrimary = True
            .YaxisPlotTicksPrimary = True
            .Xarray = x
        End With
        For Each y As Double() In ys
            p.Yarray(y)
        Next
        p.DrawTheGraph()
        pic.Image = bm
        Return p
    End Function

    ''' <summary>The input load history, F (kN) against t (s).</summary>
    Public Function PlotLoadHistory(ByVal pic As PictureBox, ByVal history(,) As Double) As cPlot1X_nY
        Dim n As Integer = UBound(history, 1)
        Dim t(n), f(n) As Double
        For i As Integer = 0 To n
            t(i) = history(i, 1)
            f(i) = history(i, 2) / 1000
        Next
        Return PlotCurves(pic, t, New List(Of Double()) From {f}, "Load history", "t (s)", "F (kN)")
    End Function

    ''' <summary>The applied load and the spring force (kN) against time.</summary>
    Public Function PlotLoadAndSpringForce(ByVal pic As PictureBox, ByVal response(,) As Double) As cPlot1X_nY
        Return PlotCurves(pic, ResponseColumn(response, 1),
                          New List(Of Double()) From {ResponseColumn(response, 2, 0.001), ResponseColumn(response, 7, 0.001)},
                          "Load and spring force", "t (s)", "F (kN)")
    End Function

    ''' <summary>
    ''' The response chosen in the plot list (the forms' CBO_ST_ texts): displacement, velocity,
    ''' acceleration or reactions against time, or spring force against displacement.
    ''' </summary>
    Public Function PlotResponseChoice(ByVal pic As PictureBox, ByVal response(,) As Double, ByVal choice As String) As cPlot1X_nY
        If response Is Nothing Then Return Nothing
        Dim x() As Double = ResponseColumn(response, 1)
        Dim ys As New List(Of Double())
        Dim labelX As String = "t (s)", labelY As String
        Select Case choice
            Case "Displace."
                ys.Add(ResponseColumn(response, 5, 1000)) : labelY = "Disp (mm)"
            Case "Velocity"
                ys.Add(ResponseColumn(response, 4)) : labelY = "Vel. (m/s)"
            Case "Accel."
                ys.Add(ResponseColumn(response, 3)) : labelY = "Accel (m/s/s)"
            Case "Spring Force"
                x = ResponseColumn(response, 5, 1000) : labelX = "D (mm)"
                ys.Add(ResponseColumn(response, 7, 0.001)) : labelY = "Spring F (kN)"
            Case "Reactions"
                ys.Add(ResponseColumn(response, 9, 0.001))
                ys.Add(ResponseColumn(response, 10, 0.001)) : labelY = "R (kN)"
            Case Else
                Return Nothing
        End Select
        Return PlotCurves(pic, x, ys, choice, labelX, labelY)
    End Function

    ''' <summary>
    ''' Bending moments (kNm) at each element end for the largest and the rebound SDOF displacements
    ''' (m, positive down): BM(static) + D(SDOF) / D(unit blast) x unit blast BM, BM(static) being the
    ''' beam mass moments when the mass acts as a gravity load. The analyses give a downward load's
    ''' sagging as negative at element end 1 and D(unit blast) is negative: both terms give sagging positive.
    ''' </summary>
    Public Sub BendingMomentEnvelope(ByVal unitForces(,) As Double, ByVal dyUnit As Double, ByVal massForces(,) As Double, ByVal useMass As Boolean,
                                     ByVal dMax As Double, ByVal dMin As Double, ByRef bmPos(,) As Double, ByRef bmNeg(,) As Double)
        Dim n As Integer = UBound(unitForces, 1)
        ReDim bmPos(n, 2)
        ReDim bmNeg(n, 2)
        For i As Integer = 1 To n
            For k As Integer = 1 To 2
                Dim col As Integer = If(k = 1, 3, 6)
                Dim mass As Double = 0
                If useMass AndAlso massForces IsNot Nothing AndAlso UBound(massForces, 1) >= i Then mass = -massForces(i, col)
                bmPos(i, k) = unitForces(i, col) * dMax / dyUnit + mass
                bmNeg(i, k) = unitForces(i, col) * dMin / dyUnit + mass
            Next
        Next
    End Sub
End Module
