''' <summary>
''' Shows the wave grid computed by frmWgInput as a scalable picture and lets the user inspect
''' single nodes. ReLoad copies the wave object, grid spacing and node arrays out of frmWgInput,
''' then GetFramePlottingScale is handed the shared mScale, mOffsetX and mOffsetY that every drawing
''' and mouse routine uses to map grid coordinates to pixels. PlotGridData rebuilds the whole image
''' from those arrays whenever the view, the vector option or the selected node changes. Mouse
''' handlers invert the same mapping to read coordinates or pick a node. The zoom and pan buttons
''' change the scale and offsets, and timers repeat them while a button is held.
''' </summary>
Friend Class frmGridDisplay
    Inherits System.Windows.Forms.Form

    'Identify user actions
    Dim IsInitializing As Boolean
    ''' <summary>
    ''' Replaced by frmWgInput.Wave in ReLoad; only its wave length and crest height are read here,
    ''' for the two labels.
    ''' </summary>
    Private mWave As New cWaveData

    'Grid data
    Dim u_offset As Double, u_step As Double, v_step As Double, v_offset As Double
    Dim x_points As Integer, y_points As Integer '35 by 28
    ''' <summary>
    ''' Grid arrays are indexed (row, column) from 1, with rows up to y_points and columns up to
    ''' x_points, as every loop here walks them.
    ''' </summary>
    Dim wg_uloc(,) As Double, wg_vloc(,) As Double 'Eulerian variables
    Dim wg_u(,) As Double, wg_v(,) As Double, wg_udot(,) As Double, wg_vdot(,) As Double
    Dim wg_pressure(,) As Double

    ''' <summary>
    ''' Handed to GetFramePlottingScale whenever the view is fitted; nothing else here reads it.
    ''' </summary>
    Dim mXYarray(,) As Double
    'Surface grid data
    Dim wgs_uloc() As Double, wgs_vloc() As Double 'Eulerian variables
    ''' <summary>
    ''' Surface arrays are indexed by column from 1 to x_points, so DisplayGridData reads the
    ''' surface entry for the clicked node's column.
    ''' </summary>
    Dim wgs_u() As Double, wgs_v() As Double, wgs_udot() As Double, wgs_vdot() As Double
    Dim wgs_slope() As Double, wgs_normal() As Double

    'Drawing variables
    Dim mScale As Double, mOffsetX As Double, mOffsetY As Double
    ''' <summary>
    ''' Set only after the first ReLoad, so Resize does not refit or draw before the arrays and
    ''' scale have been filled.
    ''' </summary>
    Dim mloaded As Boolean = False

    Private Sub frmGridDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load, Resize and the vector option handler all return early while IsInitializing is
        ' True.
        If IsInitializing = True Then Exit Sub
        ReLoad()
        mloaded = True
    End Sub
    Public Sub ReLoad()
        ' Order matters: the arrays must be filled before mXYarray is fitted and before
        ' PlotGridData walks the grid, which assumes every array is sized for y_points by
        ' x_points.
        mWave = frmWgInput.Wave
        Call frmWgInput.Pass_GridData(u_offset, u_step, v_offset, v_step, x_points, y_points)
        Call frmWgInput.Pass_wg_arrays(wg_uloc, wg_vloc, wg_u, wg_v, wg_udot, wg_vdot, mXYarray)
        Call frmWgInput.Pass_wgs_arrays(wgs_uloc, wgs_vloc, wgs_u, wgs_v, wgs_udot, wgs_vdot, wgs_slope, wgs_normal)

        ' The fit uses the smaller side of the picture box, and one mScale serves both axes, so
        ' the grid keeps its aspect; any earlier zoom or pan is discarded.
        GetFramePlottingScale(System.Math.Min(picWaveGrid.Width, picWaveGrid.Height), 0.2, mXYarray, mScale, mOffsetX, mOffsetY)
        Call PlotGridData(picWaveGrid, False) 'False = Don't mark node position
    End Sub
    Private Sub frmGridDisplay_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Dim gap As Integer
        If IsInitializing = True Then Exit Sub

        'Exit if the form hasn't loaded yet
        If mloaded = False Then Exit Sub

        gap = 10 'Spacing 
        ' Layout is only rearranged when the form is at least 600 wide and more than 600 high;
        ' smaller sizes leave the controls and the current view as they are.
        If (Me.Width >= 600) And (Me.Height > 600) Then

            'redimension and relocate the panel
            picWaveGrid.Width = Me.Width - frame_data.Width - gap - 50
            picWaveGrid.Height = Me.Height - 80
            frame_data.Left = picWaveGrid.Left + picWaveGrid.Width + gap
            fraResultants.Left = frame_data.Left
            lbl_w_length.Left = frame_data.Left
            lbl_wg_crest.Left = frame_data.Left
            lbl_gen_7.Top = picWaveGrid.Height + 10
            lbl_gen_8.Top = picWaveGrid.Height + 10
            lblCoords.Top = picWaveGrid.Height + 10
            lbl_x.Top = picWaveGrid.Height + 10
            lbl_y.Top = picWaveGrid.Height + 10
            panZoom.Left = frame_data.Left
            ' Refitting after a resize resets any zoom and pan to the default view.
            GetFramePlottingScale(System.Math.Min(picWaveGrid.Width, picWaveGrid.Height), 0.2, mXYarray, mScale, mOffsetX, mOffsetY)
            Call PlotGridData(picWaveGrid, False) 'False = Don't mark node position

        End If

    End Sub
    ''' <summary>
    ''' Builds a fresh bitmap the size of pic on each call and swaps it in, so every redraw starts
    ''' from white; MarkNode adds a larger circle at (NodeX, NodeY), given in grid units.
    ''' </summary>
    Private Sub PlotGridData(ByRef pic As PictureBox, ByVal MarkNode As Boolean, Optional ByVal NodeX As Double = 0, Optional ByVal NodeY As Double = 0)

        Dim StrMax As String
        Dim Max As Double
        Dim i, j As Short
        Dim hgt, wth, cr, scallerx, scallery, endx, endy As Single
        Dim pict As Bitmap
        Dim g As Graphics
        Dim m_pen, m_penRed, m_penBlack, m_penThick As Pen
        Dim m_brush As SolidBrush
        Dim m_font As Font
        Dim StrSize As System.Drawing.SizeF
        Dim fhgt As Single
        Dim PicScale As Double
        wth = pic.Width
        hgt = pic.Height
        pict = New Bitmap(CInt(wth), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        g = Graphics.FromImage(pict)
        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        m_pen = New Pen(Color.Black, 1)
        m_penRed = New Pen(Color.Red, 1)
        m_penBlack = New Pen(Color.Black, 1)
        m_penThick = New Pen(Color.Black, 3)
        m_brush = New SolidBrush(Color.Black)
        m_font = New Font("Arial", 8, FontStyle.Regular)

        StrSize = New System.Drawing.SizeF()
        ' The height of one line of text is used to lift the seabed label above its line.
        StrSize = g.MeasureString("X", m_font)
        fhgt = StrSize.Height

        ' The wave labels are refreshed from mWave on every redraw.
        lbl_w_length.Text = "Wave length (m) =" & Format(mWave.WaveLength, "0.00")
        lbl_wg_crest.Text = "Crest elev  (m) =" & Format(mWave.CrestHeight, "0.00")

        'Translate the origin to the origin
        g.TranslateTransform(mOffsetX, mOffsetY)

        'Plot vector grid data 
        cr = 3 'Node circle diameter.
        For i = 1 To y_points
            For j = 1 To x_points
                If wg_u(i, j) > Max Then Max = wg_u(i, j)
                If wg_v(i, j) > Max Then Max = wg_v(i, j)
                If wg_udot(i, j) > Max Then Max = wg_udot(i, j)
                If wg_vdot(i, j) > Max Then Max = wg_vdot(i, j)
            Next
        Next
        For j = 1 To x_points
            If wgs_u(j) > Max Then Max = wgs_u(j)
            If wgs_v(j) > Max Then Max = wgs_v(j)
            If wgs_udot(j) > Max Then Max = wgs_udot(j)
            If wgs_vdot(j) > Max Then Max = wgs_vdot(j)
        Next

        Dim CurrScaler As Double
        CurrScaler = 10
        For i = 1 To y_points
            For j = 1 To x_points
                ' After the translate, a node lands at pixel (mOffsetX + uloc*mScale, mOffsetY -
                ' vloc*mScale); v is negated because screen y grows downward. Example: mScale 20
                ' and vloc 1.5 put the node 30 pixels above the offset point.
                scallerx = wg_uloc(i, j) * mScale
                scallery = -wg_vloc(i, j) * mScale
                'Plot  Eulerian grid node 
                g.DrawEllipse(m_pen, scallerx - cr / 2, scallery - cr / 2, cr, cr)
                If optVectorDisplayOn.Checked = True Then
                    'Plot the  image current vector
                    endx = (scallerx + wg_u(i, j) * CurrScaler)
                    endy = (scallery - wg_v(i, j) * CurrScaler)
                    g.DrawLine(m_penRed, scallerx, scallery, endx, endy)
                    'Plot the  image acceleration vector
                    endx = (scallerx + wg_udot(i, j) * CurrScaler)
                    endy = (scallery - wg_vdot(i, j) * CurrScaler)
                    g.DrawLine(m_penBlack, scallerx, scallery, endx, endy)
                End If
            Next
        Next
        'Plot the surface intersection data
        For i = 1 To x_points - 1
            ' Each pass joins surface point i to point i+1, so x_points points give x_points-1
            ' segments, and the last point gets no vectors.
            scallerx = wgs_uloc(i) * mScale
            scallery = -wgs_vloc(i) * mScale
            endx = wgs_uloc(i + 1) * mScale
            endy = -wgs_vloc(i + 1) * mScale
            g.DrawLine(m_pen, scallerx, scallery, endx, endy)
            If optVectorDisplayOn.Checked = True Then
                'Plot the  image current vector
                endx = (scallerx + wgs_u(i) * CurrScaler)
                endy = (scallery - wgs_v(i) * CurrScaler)
                g.DrawLine(m_penRed, scallerx, scallery, endx, endy)
                'Plot the  image acceleration vector
                endx = (scallerx + wgs_udot(i) * CurrScaler)
                endy = (scallery - wgs_vdot(i) * CurrScaler)
                g.DrawLine(m_penBlack, scallerx, scallery, endx, endy)
            End If
        Next
        ' endx and scallery still hold values from the last loop pass, so the label sits near the
        ' right end of the surface.
        g.DrawString(" surface", m_font, m_brush, endx, scallery)

        ' The seabed mark is a thick horizontal line at grid height 0, running left of the origin
        ' from 1% to 10% of the picture width, with its label one text height above the far end.
        ' Example: a 500 pixel picture draws from -5 to -50 pixels.
        scallerx = -0.01 * wth
        scallery = 0
        endx = -0.1 * wth
        endy = 0
        g.DrawLine(m_penThick, scallerx, scallery, endx, endy)
        g.DrawString("seabed", m_font, m_brush, endx, -fhgt)

        'Draw the node initial positions
        If MarkNode = True Then
            scallerx = NodeX * mScale
            scallery = -NodeY * mScale
            ' The selection circle is four times the node circle, 12 pixels across.
            cr = cr * 4
            g.DrawEllipse(m_pen, scallerx - cr / 2, scallery - cr / 2, cr, cr)
        End If
        g.Dispose()
        m_pen.Dispose()
        m_penRed.Dispose()
        m_penBlack.Dispose()
        m_penThick.Dispose()
        m_brush.Dispose()
        m_font.Dispose()
        ' The old image is released only after the new one is assigned, so the picture box never
        ' shows a disposed bitmap.
        Dim oldImage As Image = pic.Image
        pic.Image = pict
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub
    ''' <summary>
    ''' Fills the thirteen output labels for node (i, j); grid values use three decimals, the
    ''' surface slope five and the surface normal two.
    ''' </summary>
    Private Sub DisplayGridData(ByRef i As Integer, ByRef j As Integer)
        lbl_output_0.Text = Format(wg_uloc(i, j), "0.000")
        lbl_output_1.Text = Format(wg_vloc(i, j), "0.000")
        lbl_output_2.Text = Format(wg_u(i, j), "0.000")
        lbl_output_3.Text = Format(wg_v(i, j), "0.000")
        lbl_output_4.Text = Format(wg_udot(i, j), "0.000")
        lbl_output_5.Text = Format(wg_vdot(i, j), "0.000")
        lbl_output_6.Text = Format(wgs_vloc(j), "0.000")
        lbl_output_7.Text = Format(wgs_u(j), "0.000")
        lbl_output_8.Text = Format(wgs_v(j), "0.000")
        lbl_output_9.Text = Format(wgs_udot(j), "0.000")
        lbl_output_10.Text = Format(wgs_vdot(j), "0.000")
        lbl_output_11.Text = Format(wgs_slope(j), "0.00000")
        lbl_output_12.Text = Format(wgs_normal(j), "0.00")

    End Sub
    Private Sub picWaveGrid_MouseDown(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWaveGrid.MouseDown
        Dim MouseX, MouseY As Single
        Dim i, j As Short
        'Locate nearest node to mouse click
        MouseX = e.X - mOffsetX
        MouseY = mOffsetY - e.Y
        For i = 1 To y_points
            For j = 1 To x_points
                ' A node is hit when the click lies within 0.2 of a grid step of it on each axis,
                ' in pixels. Example: u_step 2 and mScale 10 give a window of 4 pixels either
                ' side, so a node at uloc 3 (30 pixels) accepts MouseX between 26 and 34.
                If (wg_uloc(i, j) * mScale - 0.2 * u_step * mScale < MouseX And MouseX < wg_uloc(i, j) * mScale + 0.2 * u_step * mScale) Then
                    If (wg_vloc(i, j) * mScale - 0.2 * v_step * mScale < MouseY And MouseY < wg_vloc(i, j) * mScale + 0.2 * v_step * mScale) Then

                        ' The first match in row order wins; the redraw marks it, and GoTo skips
                        ' the clearing below.
                        Call PlotGridData(picWaveGrid, True, wg_uloc(i, j), wg_vloc(i, j))
                        Call DisplayGridData(i, j)
                        GoTo FoundNode
                    End If
                End If
            Next
        Next
        ' With no node hit, the labels are cleared but the image is not redrawn, so any earlier
        ' mark stays visible.
        Beep()
        lbl_output_0.Text = ""
        lbl_output_1.Text = ""
        lbl_output_2.Text = ""
        lbl_output_3.Text = ""
        lbl_output_4.Text = ""
        lbl_output_5.Text = ""
        lbl_output_6.Text = ""
        lbl_output_7.Text = ""
        lbl_output_8.Text = ""
        lbl_output_9.Text = ""
        lbl_output_10.Text = ""
        lbl_output_11.Text = ""
        lbl_output_12.Text = ""
FoundNode:
    End Sub
    Private Sub picWaveGrid_MouseMove(ByVal eventSender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picWaveGrid.MouseMove
        Dim gridX, gridY As Single

        ' Converts the pointer to grid units by undoing the offset and scale. Example: mOffsetX
        ' 100, mScale 20 and e.X 150 show 2.500.
        gridX = (e.X - mOffsetX) / mScale
        gridY = (mOffsetY - e.Y) / mScale

        'Display position
        lbl_x.Text = Format(gridX, "0.000")
        lbl_y.Text = Format(gridY, "0.000")

    End Sub
    Private Sub optVectorDisplayOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optVectorDisplayOn.CheckedChanged
        If IsInitializing = True Then Exit Sub
        ' Redrawing here drops any node mark.
        Call PlotGridData(picWaveGrid, False)

    End Sub

    '---------------------------------------------------------------------------------------------------
    'Zoom and Pan code for the graphic display
    Private Sub cmd_zoom_0_Click() Handles cmd_zoom_0.Click
        ' Zoom in grows the scale by 5% and nudges both offsets by fractions of the picture width;
        ' the y shift also uses the width. Example: a width of 500 moves mOffsetX 5 pixels left
        ' and mOffsetY 15 pixels down. One step in and then out leaves the scale at 1.05 × 0.95 =
        ' 0.9975 of its start.
        mScale = mScale * 1.05
        mOffsetX = mOffsetX - picWaveGrid.Width * 0.01
        mOffsetY = mOffsetY + picWaveGrid.Width * 0.03
        Call PlotGridData(picWaveGrid, False)
    End Sub
    Private Sub cmd_zoom_0_MouseDown() Handles cmd_zoom_0.MouseDown
        ' Holding the button enables the timer, whose ticks repeat the click until MouseUp; the
        ' normal Click after release adds one more step.
        Timer0.Enabled = True
    End Sub
    Private Sub cmd_zoom_0_MouseUp() Handles cmd_zoom_0.MouseUp
        Timer0.Enabled = False
    End Sub
    Private Sub Timer0_Tick() Handles Timer0.Tick
        Call cmd_zoom_0_Click()
    End Sub
    Private Sub cmd_zoom_1_Click() Handles cmd_zoom_1.Click
        ' Zoom out reverses the offset nudges of zoom in and shrinks the scale by 5%.
        mScale = mScale * 0.95
        mOffsetX = mOffsetX + picWaveGrid.Width * 0.01
        mOffsetY = mOffsetY - picWaveGrid.Width * 0.03
        Call PlotGridData(picWaveGrid, False)
    End Sub
    Private Sub cmd_zoom_1_MouseDown() Handles cmd_zoom_1.MouseDown
        Timer1.Enabled = True
    End Sub
    Private Sub cmd_zoom_1_MouseUp() Handles cmd_zoom_1.MouseUp
        Timer1.Enabled = False
    End Sub
    Private Sub Timer1_Tick() Handles Timer1.Tick
        Call cmd_zoom_1_Click()
    End Sub
    Private Sub cmd_zoom_2_Click() Handles cmd_zoom_2.Click
        ' Pan steps are 3% of the picture width; lowering mOffsetX shifts the drawing left.
        mOffsetX = mOffsetX - picWaveGrid.Width * 0.03
        Call PlotGridData(picWaveGrid, False)
    End Sub
    Private Sub cmd_zoom_2_MouseDown() Handles cmd_zoom_2.MouseDown
        Timer2.Enabled = True
    End Sub
    Private Sub cmd_zoom_2_MouseUp() Handles cmd_zoom_2.MouseUp
        Timer2.Enabled = False
    End Sub
    Private Sub Timer2_Tick() Handles Timer2.Tick
        Call cmd_zoom_2_Click()
    End Sub
    Private Sub cmd_zoom_3_Click() Handles cmd_zoom_3.Click
        ' Raising mOffsetX shifts the drawing right.
        mOffsetX = mOffsetX + picWaveGrid.Width * 0.03
        Call PlotGridData(picWaveGrid, False)
    End Sub
    Private Sub cmd_zoom_3_MouseDown() Handles cmd_zoom_3.MouseDown
        Timer3.Enabled = True
    End Sub
    Private Sub cmd_zoom_3_MouseUp() Handles cmd_zoom_3.MouseUp
        Timer3.Enabled = False
    End Sub
    Private Sub Timer3_Tick() Handles Timer3.Tick
        Call cmd_zoom_3_Click()
    End Sub
    Private Sub cmd_zoom_4_Click() Handles cmd_zoom_4.Click
        ' Lowering mOffsetY shifts the drawing up, since points are drawn at mOffsetY minus their
        ' scaled height.
        mOffsetY = mOffsetY - picWaveGrid.Width * 0.03
        Call PlotGridData(picWaveGrid, False)
    End Sub
    Private Sub cmd_zoom_4_MouseDown() Handles cmd_zoom_4.MouseDown
        Timer4.Enabled = True
    End Sub
    Private Sub cmd_zoom_4_MouseUp() Handles cmd_zoom_4.MouseUp
        Timer4.Enabled = False
    End Sub
    Private Sub Timer4_Tick() Handles Timer4.Tick
        Call cmd_zoom_4_Click()
    End Sub
    Private Sub cmd_zoom_5_Click() Handles cmd_zoom_5.Click
        ' Raising mOffsetY shifts the drawing down.
        mOffsetY = mOffsetY + picWaveGrid.Width * 0.03
        Call PlotGridData(picWaveGrid, False)
    End Sub
    Private Sub cmd_zoom_5_MouseDown() Handles cmd_zoom_5.MouseDown
        Timer5.Enabled = True
    End Sub
    Private Sub cmd_zoom_5_MouseUp() Handles cmd_zoom_5.MouseUp
        Timer5.Enabled = False
    End Sub
    Private Sub Timer5_Tick() Handles Timer5.Tick
        Call cmd_zoom_5_Click()
    End Sub
    ''' <summary>
    ''' The reset view is rebuilt from the smaller side with 0.2, as in ReLoad and Resize.
    ''' </summary>
    Private Sub cmd_zoom_6_Click() Handles cmd_zoom_6.Click
        'Reset image coordingates to original view
        GetFramePlottingScale(System.Math.Min(picWaveGrid.Width, picWaveGrid.Height), 0.2, mXYarray, mScale, mOffsetX, mOffsetY)

        ' Redraws without a node mark, like every zoom and pan step.
        Call PlotGridData(picWaveGrid, False)
    End Sub
End Class
