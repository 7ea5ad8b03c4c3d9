Friend Class frmPicFrame

    Friend m_StartPoint As Point    'Start of rubber band drag
    Friend m_LastPoint As Point     'End of rubber band drag
    Private IsInitializing As Boolean
    Private mScale As Double
    Private mOffsetX As Double
    Private mOffsetY As Double
    Private mOffsetXoriginal As Double
    Private mOffsetYoriginal As Double
    Private mScaleoriginal As Double

    Public Sub New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    Private Sub chkLoadValues_Click()
        cmdPlotLoads_Click(cmdPlotLoads, New System.EventArgs())

    End Sub
    Private Sub chkMemberLoads_Click()
        cmdPlotLoads_Click(cmdPlotLoads, New System.EventArgs())

    End Sub
    Private Sub DrawFrame()
        ' InitializeComponent can raise Resize, which redraws, before any scale is set, so drawing
        ' is skipped until the form is built.
        If IsInitializing Then
            Exit Sub
        End If

        Dim PN As Boolean
        Dim PM As Boolean
        Dim PS As Boolean
        PN = chkFrame_0.Checked
        PM = chkFrame_1.Checked
        PS = chkFrame_2.Checked

        ' Resize keeps the picture box square, so its width is passed for both the width and the
        ' height of the plot.
        picFrame.Image = PlotFrame(picFrame.Width, picFrame.Width, mOffsetX, mOffsetY, mScale)
        If PN Then PlotNodes(picFrame.Image, mOffsetX, mOffsetY, mScale, True, Color.Black)
        If PM Then PlotMemberNumbers(picFrame.Image, mOffsetX, mOffsetY, mScale, True)
        If PS Then PlotSupports(picFrame.Image, mOffsetX, mOffsetY, mScale, True, Color.Black)
        ' Load turns this group off, so loads are drawn only after something enables it.
        If fraLoads.Enabled Then
            ' Any state other than Unchecked, Indeterminate included, turns on the values.
            Dim PVals As Boolean = CBool(chkLoad_0.CheckState)
            If chkLoad_1.Checked Then PlotNodeLoads(picFrame.Image, mOffsetX, mOffsetY, mScale, PVals, Color.Red)
            If chkLoad_2.Checked Then PlotMemberLoads(picFrame.Image, mOffsetX, mOffsetY, mScale, PVals, Color.Blue)
        End If
    End Sub

    Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
        Close()
    End Sub

    Private Sub cmdPlotLoads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlotLoads.Click
        DrawFrame()
    End Sub

    Private Sub frmPicFrame_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The origin is placed 20% across and 80% down. With a width of 500 that is (100, 400).
        mOffsetX = 0.2 * picFrame.Width
        mOffsetXoriginal = 0.2 * picFrame.Width
        mOffsetY = 0.8 * picFrame.Width
        mOffsetYoriginal = 0.8 * picFrame.Width

        fraLoads.Enabled = False
        ' This scale and these offsets are replaced by the fit made just below.
        mScale = GetFramePlottingScale(0.6 * picFrame.Width)
        mScaleoriginal = mScale

        chkFrame_0.Checked = True
        chkFrame_1.Checked = True
        chkFrame_2.Checked = True

        'Plot the stucture fitting all nodes/beams in the picture box zooming 15%
        GetFramePlottingScale(picFrame.Width, 0.15, mScale, mOffsetX, mOffsetY)

        DrawFrame()
    End Sub

    Private Sub frmPicFrame_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Setting Width or Height here raises Resize again. The second pass works out the same
        ' sizes, so it stops. Each resize refits the view, so zoom and pan are lost.
        If Me.Width < 350 Then Me.Width = 350
        picFrame.Width = Me.ClientRectangle.Width - picFrame.Left - 5
        picFrame.Height = picFrame.Width
        Me.Height = picFrame.Height + 40
        cmd_zoom_6_Click()

    End Sub

    'Key button down events - These buttons allow interaction with the frame once it is plotted
    '==========================================================================================

    'Zoom in on the frame
    Private Sub cmd_zoom_0_Click() Handles cmd_zoom_0.Click
        ' Each step zooms by 5% and moves the origin by 1% of the width. With a width of 500, that
        ' is 5 pixels left and 5 down. In then out leaves the scale at 0.9975 of where it was.
        mScale = mScale * 1.05
        mOffsetX = mOffsetX - picFrame.Width * 0.01
        mOffsetY = mOffsetY + picFrame.Width * 0.01
        DrawFrame()
    End Sub

    Private Sub cmd_zoom_0_MouseDown() Handles cmd_zoom_0.MouseDown
        ' Holding the button repeats the step on each tick until MouseUp. The Click on release
        ' adds one more step.
        Timer0.Enabled = True
    End Sub

    Private Sub cmd_zoom_0_MouseUp() Handles cmd_zoom_0.MouseUp
        Timer0.Enabled = False
    End Sub

    Private Sub Timer0_Tick() Handles Timer0.Tick
        cmd_zoom_0_Click()
    End Sub

    'Zoom out on the frame
    Private Sub cmd_zoom_1_Click() Handles cmd_zoom_1.Click
        mScale = mScale * 0.95
        mOffsetX = mOffsetX + picFrame.Width * 0.01
        mOffsetY = mOffsetY - picFrame.Width * 0.01
        DrawFrame()

    End Sub

    Private Sub cmd_zoom_1_MouseDown() Handles cmd_zoom_1.MouseDown
        Timer1.Enabled = True
    End Sub

    Private Sub cmd_zoom_1_MouseUp() Handles cmd_zoom_1.MouseUp
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick() Handles Timer1.Tick
        cmd_zoom_1_Click()
    End Sub

    'Move the frame left (west)
    Private Sub cmd_zoom_2_Click() Handles cmd_zoom_2.Click
        ' Each pan step moves the plot by 3% of the width.
        mOffsetX = mOffsetX - picFrame.Width * 0.03
        DrawFrame()

    End Sub

    Private Sub cmd_zoom_2_MouseDown() Handles cmd_zoom_2.MouseDown
        Timer2.Enabled = True
    End Sub

    Private Sub cmd_zoom_2_MouseUp() Handles cmd_zoom_2.MouseUp
        Timer2.Enabled = False
    End Sub

    Private Sub Timer2_Tick() Handles Timer2.Tick
        cmd_zoom_2_Click()
    End Sub

    'Move the frame right (east)
    Private Sub cmd_zoom_3_Click() Handles cmd_zoom_3.Click
        mOffsetX = mOffsetX + picFrame.Width * 0.03
        DrawFrame()

    End Sub

    Private Sub cmd_zoom_3_MouseDown() Handles cmd_zoom_3.MouseDown
        Timer3.Enabled = True
    End Sub

    Private Sub cmd_zoom_3_MouseUp() Handles cmd_zoom_3.MouseUp
        Timer3.Enabled = False
    End Sub

    Private Sub Timer3_Tick() Handles Timer3.Tick
        cmd_zoom_3_Click()
    End Sub

    'Move the frame up (north)
    Private Sub cmd_zoom_4_Click() Handles cmd_zoom_4.Click
        ' A smaller mOffsetY moves the plot up, because model Y is drawn upward.
        mOffsetY = mOffsetY - picFrame.Width * 0.03
        DrawFrame()

    End Sub

    Private Sub cmd_zoom_4_MouseDown() Handles cmd_zoom_4.MouseDown
        Timer4.Enabled = True
    End Sub

    Private Sub cmd_zoom_4_MouseUp() Handles cmd_zoom_4.MouseUp
        Timer4.Enabled = False
    End Sub

    Private Sub Timer4_Tick() Handles Timer4.Tick
        cmd_zoom_4_Click()
    End Sub

    'Move the frame down (south)
    Private Sub cmd_zoom_5_Click() Handles cmd_zoom_5.Click
        mOffsetY = mOffsetY + picFrame.Width * 0.03
        DrawFrame()

    End Sub

    Private Sub cmd_zoom_5_MouseDown() Handles cmd_zoom_5.MouseDown
        Timer5.Enabled = True
    End Sub

    Private Sub cmd_zoom_5_MouseUp() Handles cmd_zoom_5.MouseUp
        Timer5.Enabled = False
    End Sub

    Private Sub Timer5_Tick() Handles Timer5.Tick
        cmd_zoom_5_Click()
    End Sub

    'Reset the zoom and pan settings
    'in fact reset plotting
    Private Sub cmd_zoom_6_Click() Handles cmd_zoom_6.Click
        'Fit structure to screen and 15% zoom
        GetFramePlottingScale(picFrame.Width, 0.15, mScale, mOffsetX, mOffsetY)
        DrawFrame()

    End Sub

    Private Sub chkLoad_0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoad_0.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkLoad_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoad_1.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkLoad_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLoad_2.CheckedChanged
        DrawFrame()
    End Sub

    Private Sub chkFrame_0_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFrame_0.CheckedChanged
        DrawFrame()
    End Sub


    Private Sub chkFrame_1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFrame_1.CheckedChanged
        DrawFrame()
    End Sub


    Private Sub chkFrame_2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFrame_2.CheckedChanged
        DrawFrame()
    End Sub

    'Activate rubber band drag (picFrame_MouseMove) and set the start point for zoom area.
    Private Sub picFrame_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFrame.MouseDown
        ' Only the left button starts a band. The right button opens the menu on MouseUp.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            m_StartPoint = e.Location
            m_LastPoint = e.Location
        End If
    End Sub

    'If button pressed down, call rubber band draw.
    Private Sub picFrame_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFrame.MouseMove
        'Calculate mouse x, y coordinates (in array)
        Dim xm As Single = CType(((e.X - mOffsetX) / mScale), Single)
        ' Screen Y grows downward and model Y grows upward, so Y is measured back from mOffsetY.
        ' With mOffsetY = 400, mScale = 2 and e.Y = 300, ym = 50.
        Dim ym As Single = CType(((mOffsetY - e.Y) / mScale), Single)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' DrawRectangle paints the right and bottom edges one pixel outside Rect, so the old
            ' band area is grown by 1 before it is repainted. Update repaints at once, before the
            ' new band is drawn.
            Dim r As Rectangle = NormalizeSelectRectangle()
            r.Width += 1
            r.Height += 1
            picFrame.Invalidate(r)
            picFrame.Update()
            m_LastPoint = e.Location
            DrawRubberBand()    'Draw a rectangle area on the screen
        End If
        Return
    End Sub

    'The zooming rectangle is between screen pixels so we normalize
    'the rectangle to the screen pixels.  Also may need to switch
    'the x1 with x2, y1 with y2 so that the upper left is x1,y1
    Private Function NormalizeSelectRectangle() As Rectangle
        Dim X As Integer = m_StartPoint.X
        Dim Y As Integer = m_StartPoint.Y
        ' A drag past the left or top edge gives negative coordinates. These are held at -1, so
        ' the band stops just outside the box.
        If m_LastPoint.X < 0 Then m_LastPoint.X = -1
        If m_LastPoint.Y < 0 Then m_LastPoint.Y = -1
        If X > m_LastPoint.X Then X = m_LastPoint.X
        If Y > m_LastPoint.Y Then Y = m_LastPoint.Y
        ' Absolute differences let the drag go in any direction while X, Y stay the top-left
        ' corner.
        Dim Rect As New Rectangle(X, Y, System.Math.Abs(m_LastPoint.X - m_StartPoint.X), System.Math.Abs(m_LastPoint.Y - m_StartPoint.Y))
        Return Rect
    End Function

    'Draw the zooming rectangle on the form
    Private Sub DrawRubberBand()
        Dim Rect As Rectangle = NormalizeSelectRectangle()
        ' This draws straight onto the screen, not into picFrame.Image, so the band goes away on
        ' the next repaint and is never copied.
        Call DrawBand(Me.picFrame.CreateGraphics(), Rect)
    End Sub
    Private Sub DrawBand(ByVal eg As Graphics, ByVal Rect As Rectangle)
        Dim ShapeColor As Color = Color.FromArgb(255, 51, 153, 255)
        eg.DrawRectangle(New Pen(ShapeColor), Rect)

        ' An alpha of 64 out of 255 gives a fill of about one quarter opacity.
        Dim brush As New SolidBrush(Color.FromArgb(64, ShapeColor)) 'Alpha
        eg.FillRectangle(brush, Rect)
    End Sub

    Private Sub picFrame_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFrame.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ContextMenuStrip1.Show(picFrame, New Point(e.X, e.Y))
        Else
            Dim rZoom As RectangleF
            Dim Rect As Rectangle = NormalizeSelectRectangle()
            'Set the rectangle to a new one captured from the selected area.
            rZoom.X = CType((Rect.X - mOffsetX) / mScale, Single)
            rZoom.Y = CType((mOffsetY - Rect.Y) / mScale, Single)
            rZoom.Width = CType(Rect.Width / mScale, Single)
            rZoom.Height = CType(Rect.Height / mScale, Single)

            'Plot the structure fitting all nodes/beams in the picture box zooming act/selected region
            GetFramePlottingScale(picFrame.Width, rZoom, mScale, mOffsetX, mOffsetY)

            Try
                'Check out of bounds
                Dim maxscale As Double = 1.0E+50
                ' Drawing is skipped once the scale reaches 1e50. Errors while drawing are
                ' dropped, and the new scale and offsets are kept.
                If mScale < maxscale Then
                    DrawFrame()
                End If
            Catch ex As Exception
                Return
            End Try

        End If
    End Sub

    Private Sub CopyPlotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyPlotToolStripMenuItem.Click
        ' This copies the image with the frame and any load overlays, but not the band.
        Clipboard.SetImage(picFrame.Image)
    End Sub
End Class
