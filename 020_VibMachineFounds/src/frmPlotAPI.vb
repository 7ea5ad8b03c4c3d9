Option Strict Off
Option Explicit On

''' <summary>
''' The model plot: the faces of the masses, the inertia crosses and the nodes (data points,
''' slab corners, pile heads), drawn in an isometric projection that fits the window.
''' </summary>
Friend Class frmPlotAPI
    Inherits System.Windows.Forms.Form

    Friend WithEvents picPlot As System.Windows.Forms.PictureBox

    Public NodeCollection As Collection
    Public MemberCollection As Collection
    Public ShapesCollection As Collection
    Public PlottingFacesCollection As Collection
    Public InertiasCollection As Collection

    Private Const mCos30 As Double = 0.8660254
    Private Const mSin30 As Double = 0.5

    Public Sub New()
        MyBase.New()
        picPlot = New System.Windows.Forms.PictureBox
        picPlot.Dock = DockStyle.Fill
        picPlot.BackColor = Color.White
        Me.ClientSize = New Size(640, 520)
        Me.Controls.Add(picPlot)
        Me.Text = "Model"
    End Sub

    Private Sub Project(ByVal x As Double, ByVal y As Double, ByVal z As Double, ByRef u As Double, ByRef v As Double)
        u = (x - y) * mCos30
        v = z + (x + y) * mSin30
    End Sub

    ''' <summary>
    ''' Draws the collections into a new bitmap for the picture box.
    ''' </summary>
    Public Sub PlotStructure()

        Dim minU, maxU, minV, maxV, u, v As Double
        Dim first As Boolean = True
        Dim nodes As New Collection

        If NodeCollection IsNot Nothing Then
            For Each n As cNode In NodeCollection
                nodes.Add(n)
            Next n
        End If
        If PlottingFacesCollection IsNot Nothing Then
            For Each f As cFace In PlottingFacesCollection
                For Each n As cNode In f.NodeCollection
                    nodes.Add(n)
                Next n
            Next f
        End If

        For Each n As cNode In nodes
            Project(n.px, n.py, n.pz, u, v)
            If first Then
                minU = u : maxU = u : minV = v : maxV = v
                first = False
            Else
                minU = Math.Min(minU, u) : maxU = Math.Max(maxU, u)
                minV = Math.Min(minV, v) : maxV = Math.Max(maxV, v)
            End If
        Next n

        Dim w As Integer = Math.Max(picPlot.ClientSize.Width, 100)
        Dim h As Integer = Math.Max(picPlot.ClientSize.Height, 100)
        Dim BMP As New Bitmap(w, h)
        Dim g As Graphics = Graphics.FromImage(BMP)
        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Dim span As Double = Math.Max(maxU - minU, maxV - minV)
        If span <= 0 Then span = 1
        Dim scale As Double = 0.8 * Math.Min(w, h) / span
        Dim cu As Double = (minU + maxU) / 2
        Dim cv As Double = (minV + maxV) / 2

        Dim ToScreen = Function(n As cNode) As PointF
                           Dim pu, pv As Double
                           Project(n.px, n.py, n.pz, pu, pv)
                           Return New PointF(CSng(w / 2 + (pu - cu) * scale), CSng(h / 2 - (pv - cv) * scale))
                       End Function

        'faces, furthest first
        If PlottingFacesCollection IsNot Nothing Then
            Dim faces As New List(Of cFace)
            For Each f As cFace In PlottingFacesCollection
                faces.Add(f)
            Next f
            faces.Sort(Function(a As cFace, b As cFace) (a.MidXplot + a.MidYplot - a.MidZplot).CompareTo(b.MidXplot + b.MidYplot - b.MidZplot) * -1)
            For Each f As cFace In faces
                Dim pts As New List(Of PointF)
                For Each n As cNode In f.NodeCollection
                    pts.Add(ToScreen(n))
                Next n
                Using br As New SolidBrush(Color.FromArgb(200, f.Colour))
                    g.FillPolygon(br, pts.ToArray)
                End Using
                g.DrawPolygon(Pens.Black, pts.ToArray)
            Next f
        End If

        'members (inertia crosses)
        If MemberCollection IsNot Nothing And NodeCollection IsNot Nothing Then
            Dim byID As New Dictionary(Of Integer, cNode)
            For Each n As cNode In NodeCollection
                byID(n.ID) = n
            Next n
            For Each el As cElement In MemberCollection
                If byID.ContainsKey(el.startN) And byID.ContainsKey(el.endN) Then
                    g.DrawLine(Pens.DarkRed, ToScreen(byID(el.startN)), ToScreen(byID(el.endN)))
                End If
            Next el
        End If

        'nodes: data points green, slab corners and pile heads red
        If NodeCollection IsNot Nothing Then
            For Each n As cNode In NodeCollection
                Dim p As PointF = ToScreen(n)
                If n.ID > 1000 And n.ID < 2000 Then
                    g.FillEllipse(Brushes.Green, p.X - 4, p.Y - 4, 8, 8)
                ElseIf n.ID > 2000 Then
                    g.FillEllipse(Brushes.Red, p.X - 4, p.Y - 4, 8, 8)
                End If
            Next n
        End If

        g.Dispose()
        picPlot.Image = BMP

    End Sub

    Private Sub frmPlotAPI_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.Visible And NodeCollection IsNot Nothing Then PlotStructure()
    End Sub

End Class
