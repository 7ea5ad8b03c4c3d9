Imports System.Drawing.Drawing2D

Friend Class frmPlotSection
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Stays False until Load runs, so Resize events raised while the form is still being built do
    ''' not try to draw.
    ''' </summary>
    Private mIsLoaded As Boolean
    ''' <summary>
    ''' The section being drawn. Each drawing routine reads its shape code, descriptor, dimensions,
    ''' centroid offsets and ID from here, so it must be set before any redraw.
    ''' </summary>
    Dim ms As cSectionProperties
    ''' <summary>
    ''' Assigning draws at once, with axes, at the picture box's current size. The form keeps the
    ''' object, so later Resize redraws use the same section.
    ''' </summary>
    Public WriteOnly Property SectionObject As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            ms = Value
            picSection.Image = DrawSectionBMP(True, picSection.Width, picSection.Height)
        End Set
    End Property

    ''' <summary>
    ''' Gives the form a starting size of 560 by 450. mIsLoaded is set first so that the Resize
    ''' these assignments can raise is allowed to redraw.
    ''' </summary>
    Private Sub frmPlotSection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mIsLoaded = True
        Me.Width = 560
        Me.Height = 450
    End Sub

    'UPGRADE_WARNING: Form event frmPlotSection.Resize has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    Private Sub frmPlotSection_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' Before Load nothing is drawn. The 300 px check is made on the form's size, while the
        ' bitmap is made at the picture box's size.
        If mIsLoaded Then
            ' The image is redrawn only when both sides are at least 300 px. A smaller side is pushed
            ' back to 300, which raises Resize again.
            If Me.Width >= 300 And Me.Height >= 300 Then
                ' The old bitmap is held so it is disposed only after the new one is in place;
                ' disposing it first would leave the picture box holding a disposed image. Without
                ' the Dispose, every resize step would keep its GDI+ bitmap alive until collected.
                Dim oldImage As Image = picSection.Image
                picSection.Image = DrawSectionBMP(True, picSection.Width, picSection.Height)
                If oldImage IsNot Nothing Then oldImage.Dispose()
            Else
                If Me.Width < 300 Then
                    Me.Width = 300
                End If
                If Me.Height < 300 Then
                    Me.Height = 300
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies whatever bitmap was last drawn, at its current pixel size, to the clipboard; the wait
    ''' cursor covers only the copy.
    ''' </summary>
    Private Sub mnuCopyImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyImage.Click
        Me.Cursor = Cursors.WaitCursor
        System.Windows.Forms.Clipboard.SetImage(picSection.Image)
        Me.Cursor = Cursors.Default
    End Sub


    ' plots a picture of the section to a bitmap.
    Private Function DrawSectionBMP(ByVal printaxes As Boolean, _
            ByVal wid As Integer, _
            ByVal hgt As Integer) _
            As Bitmap
        ' Works in three passes on one Graphics: pick a pixels-per-unit factor wid1 and convert
        ' each section dimension, fill the outline for the shape code, then add centroid axes and
        ' dimension labels. Screen y grows downward, so flange 1 (Bflange1, Tflange1) lands along
        ' the upper edge of the picture and flange 2 along the lower edge, with xbar measured up
        ' from that lower edge. An unknown shape code leaves wid1 at zero, so only the ID and,
        ' with printaxes, two arrows from the centre appear.
        Dim lbs2 As Double
        Dim bs1 As Double
        Dim lbs1 As Double
        Dim scale_y As Double
        Dim scale_x As Double
        Dim ls As Double
        Dim lss As Double
        Dim wid1 As Double
        Dim bfs As Double
        Dim bs2 As Double
        Dim lxbar As Double
        Dim lybar As Double
        ' Diameter in pixels of the corner arcs of a rolled box section, set in the "[]" branch.
        Dim s_factor As Integer

        ' Axis names printed beside the arrows when printaxes is True.
        Dim xax As String = ms.AxisMajor
        Dim yax As String = ms.AxisMinor

        ' Make the result bitmap.
        Dim bm As New Bitmap(wid, hgt)
        Dim gr As Graphics = Graphics.FromImage(bm)

        ' Start with a white background.
        gr.Clear(Color.White)

        ' Set coordinates so (0, 0) is
        ' at the center of the PictureBox.
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        ' Anti-aliasing on shapes and text smooths the sloped faces, fillets and tube edges.
        gr.SmoothingMode = SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim sz As New SizeF
        Dim rect As New Rectangle

        Dim szr As New System.Drawing.Rectangle

        Dim wid2 As Long = wid
        Dim hgt2 As Long = hgt
        ' Offsets of the section centre from the translated origin. Both stay 0, so every shape
        ' coordinate below is relative to the bitmap centre.
        Dim world_x As Single = 0
        Dim world_y As Single = 0

        Dim box_to_draw_x As Single
        Dim box_to_draw_y As Single
        Dim box_to_draw_wid As Single
        Dim box_to_draw_hgt As Single
        Dim p_x As Single
        Dim p_y As Single

        Dim pen_Black As New Pen(Color.Black, 1)
        Dim pen_red As New Pen(Color.Red, 1)

        Dim pen_arrow As New Pen(Color.Black, 2)
        pen_arrow.DashStyle = Drawing2D.DashStyle.Dash
        pen_arrow.EndCap = LineCap.ArrowAnchor

        Dim arrowy As New Pen(Color.Yellow, 2)
        arrowy.DashStyle = Drawing2D.DashStyle.Dash
        arrowy.EndCap = LineCap.ArrowAnchor

        Dim pen_symm As New Pen(Color.DarkSlateGray)


        Dim pen_i_s As Pen = pen_red
        Dim color_fill As Pen = New Pen(Color.Blue, 1)
        Dim color_s As New Pen(Color.Blue, 1)
        color_s.EndCap = LineCap.ArrowAnchor
        Dim pen As New Pen(Color.Gray)

        Dim font1 As New Font("Arial", 9.5, FontStyle.Regular)

        Dim brush_plot As New SolidBrush(Color.Red)
        Dim brush_fill As New SolidBrush(Color.Gray)
        Dim brush_topb As New SolidBrush(Color.Red)
        Dim brush_ybar As New SolidBrush(Color.Green)
        Dim brush_white As New SolidBrush(Color.White)

        ' Moves the origin to the bitmap centre; after this, a shape centred on (0, 0) is centred
        ' in the picture.
        gr.TranslateTransform(wid / 2, hgt / 2)

        Select Case ms.Shape
            Case "I", "[", "[]"
                ' Each scale is the pixels per section unit at which that extent fills 65% of its
                ' side. scale_y uses the depth and scale_x the widest of the two flanges and the
                ' web; the smaller is kept so both fit. Example: a 544 by 411 bitmap with depth
                ' 300 and widest flange 150 gives scale_y 0.8905 and scale_x 2.357, so wid1 is
                ' 0.8905 and the depth spans about 267 px.
                scale_y = 0.65 * hgt / ms.Depth
                Dim maxwid1 As Single = Math.Max(Math.Max(ms.Bflange1, ms.Bflange2), ms.tweb)
                If maxwid1 > 0 Then
                    scale_x = 0.65 * wid / maxwid1
                    If scale_y < scale_x Then
                        wid1 = scale_y
                    Else
                        wid1 = scale_x
                    End If
                Else
                    ' With no positive width to fit, only the height limits the scale.
                    wid1 = scale_y
                End If
            Case "O"
                ' A tube is fitted to the smaller of width and height. Its circle is 0.65 of that
                ' side in pixels across.
                wid1 = 0.65 * Math.Min(wid, hgt) / ms.Depth
        End Select

        ' All lengths share the one factor, so the picture keeps the section's proportions. ls is
        ' the depth, lbs1/bs1 and lbs2/bs2 the width and thickness of flanges 1 and 2, lss the
        ' web, bfs the radius, and lxbar/lybar the centroid offsets, all in pixels.
        ls = wid1 * ms.Depth
        lbs1 = wid1 * ms.Bflange1
        bs1 = wid1 * ms.Tflange1
        lbs2 = wid1 * ms.Bflange2
        bs2 = wid1 * ms.Tflange2
        lss = wid1 * ms.tweb
        bfs = wid1 * ms.radius
        lxbar = wid1 * ms.xbar
        lybar = wid1 * ms.ybar

        'plot sections 
        Select Case ms.Shape
            Case "I", "["
                ' Draw the web rectangle / core rectangle
                If ms.Shape = "I" Then
                    ' The web is centred on x = 0 and runs the full depth; the flanges are filled
                    ' over its ends.
                    box_to_draw_x = world_x - lss / 2
                    box_to_draw_y = world_y - ls / 2
                    box_to_draw_wid = lss
                    box_to_draw_hgt = ls
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                Else
                    'do nothing for UPN inner web - no need
                    If ms.Descriptor = "UPN" Or ms.Descriptor = "TFC" Then
                    Else
                        ' MC and C_ channels still get this web rectangle. UPN and TFC get their
                        ' whole outline from the polygon in the fillet step, which is drawn only
                        ' for a rolled section with a positive scaled radius.
                        box_to_draw_x = world_x - lss / 2
                        box_to_draw_y = world_y - ls / 2
                        box_to_draw_wid = lss
                        box_to_draw_hgt = ls
                        gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    End If

                End If

                If ms.Shape = "I" Then
                    ' Draw the bottom flange rectangle
                    box_to_draw_x = world_x - lbs1 / 2
                    box_to_draw_y = world_y - ls / 2
                    box_to_draw_wid = lbs1
                    box_to_draw_hgt = bs1
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                    ' Draw the top flange rectangle
                    box_to_draw_x = world_x - lbs2 / 2
                    box_to_draw_y = world_y + ls / 2 - bs2
                    box_to_draw_wid = lbs2
                    box_to_draw_hgt = bs2
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                Else
                    ' Channel flanges start at the web's left face and run rightward by their own
                    ' width, so they stick out on one side only.
                    Select Case ms.Descriptor
                        ' These descriptors get no flange rectangles here; their flanges come from
                        ' the polygon in the fillet step.
                        Case "UPN", "TFC", "MC", "C_"
                        Case Else
                            ' Draw the bottom flange rectangle
                            box_to_draw_x = world_x - lss / 2
                            box_to_draw_y = world_y - ls / 2
                            box_to_draw_wid = lbs1
                            box_to_draw_hgt = bs1
                            gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                            ' Draw the top flange rectangle
                            box_to_draw_x = world_x - lss / 2
                            box_to_draw_y = world_y + ls / 2 - bs2
                            box_to_draw_wid = lbs2
                            box_to_draw_hgt = bs2
                            gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    End Select
                End If


                ' Draw the fillets, making them match the core-flange corner


                'NOT FABRICATED SECTIONS
                If ms.Fabricated = False And bfs > 0 Then
                    If ms.Shape = "I" Then

                        ' The fillet square is 2 * bfs pixels wide, rounded into the integer
                        ' Rectangle. It starts where the right face of the web meets the inner
                        ' face of the first flange. The calls that follow mirror it about the web
                        ' and onto the second flange.
                        szr.Height = 2 * bfs
                        szr.Width = szr.Height
                        szr.X = world_x + lss / 2
                        szr.Y = world_y - ls / 2 + bs1
                        DrawRadius(gr, szr, "TR", brush_fill)
                        ' Mirrored square: its right edge touches the web's left face.
                        szr.X = world_x - lss / 2 - szr.Width
                        DrawRadius(gr, szr, "TL", brush_fill)
                        szr.X = world_x + lss / 2
                        ' The same squares on flange 2: the bottom of each square sits on that
                        ' flange's inner face.
                        szr.Y = world_y + ls / 2 - bs2 - szr.Height
                        DrawRadius(gr, szr, "BR", brush_fill)
                        szr.X = world_x - lss / 2 - szr.Width
                        DrawRadius(gr, szr, "BL", brush_fill)

                    Else
                        'draw at corners only when channel
                        Select Case ms.Descriptor
                            Case "UPN", "TFC", "MC", "C_"
                                ' ff is the extra rise of the flange's inner face across the
                                ' outstand from web face to toe, for a slope of about 8 degrees.
                                ' ee is the toe thickness, 60% of the flange thickness. Example:
                                ' lbs1 of 80 px and lss of 10 px give a 70 px outstand and an ff
                                ' of about 9.7 px.
                                Dim ff As Double = (lbs1 - lss) * System.Math.Sin(8 * Math.PI / 180)
                                Dim ee As Double = bs1 * 0.6
                                Dim p_draw As New List(Of System.Drawing.Point)

                                ' The points run round the outline. p1 to p4 trace the outer face
                                ' from the upper toe, along the back of the web, to the lower toe,
                                ' and p5 to p8 come back along the sloped inner faces. Point holds
                                ' integers, so each coordinate is rounded to a whole pixel.
                                p_draw.Add(New System.Drawing.Point(lbs1 - lss / 2, 0 - ls / 2))    'p1
                                p_draw.Add(New System.Drawing.Point(0 - lss / 2, 0 - ls / 2))    'p2
                                p_draw.Add(New System.Drawing.Point(0 - lss / 2, ls / 2))   'p3
                                p_draw.Add(New System.Drawing.Point(lbs1 - lss / 2, ls / 2))  'p4
                                p_draw.Add(New System.Drawing.Point(lbs1 - lss / 2, ls / 2 - ee))   'p5

                                ' At the web face the flange is half the nominal thickness plus ff
                                ' thick. Against ee at the toe, that gives the taper.
                                p_draw.Add(New System.Drawing.Point(lss / 2, ls / 2 - bs1 / 2 - ff))    'p6
                                p_draw.Add(New System.Drawing.Point(lss / 2, 0 - ls / 2 + bs1 / 2 + ff))    'p7
                                p_draw.Add(New System.Drawing.Point(lbs1 - lss / 2, 0 - ls / 2 + ee))   'p8

                                ' Filled with DarkGray rather than brush_fill, so these channels
                                ' come out a shade darker than other shapes.
                                gr.FillPolygon(Brushes.DarkGray, p_draw.ToArray)
                            Case Else

                                ' Other channels have inner corners only on the right of the web,
                                ' so just the TR and BR fillets are drawn.
                                szr.Height = 2 * bfs
                                szr.Width = szr.Height
                                szr.X = world_x + lss / 2
                                szr.Y = world_y - ls / 2 + bs1
                                DrawRadius(gr, szr, "TR", brush_fill)

                                szr.X = world_x + lss / 2
                                szr.Y = world_y + ls / 2 - bs2 - szr.Height
                                DrawRadius(gr, szr, "BR", brush_fill)

                        End Select

                    End If

                End If

            Case "[]"
                'fabricated box section
                If ms.Fabricated = True Then
                    ' The left wall starts at flange 1's left tip and is lss wide. The right wall
                    ' drawn next ends at flange 1's right tip.
                    box_to_draw_x = world_x - lbs1 / 2
                    box_to_draw_y = world_y - ls / 2
                    box_to_draw_wid = lss
                    box_to_draw_hgt = ls
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    box_to_draw_x = world_x + lbs1 / 2 - lss
                    gr.DrawRectangle(pen_symm, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                    ' Both box flanges use flange 1's width and thickness; Bflange2 and Tflange2
                    ' play no part in the box outline.
                    box_to_draw_x = world_x - lbs1 / 2
                    box_to_draw_y = world_y - ls / 2
                    box_to_draw_wid = lbs1
                    box_to_draw_hgt = bs1
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                    box_to_draw_x = world_x - lbs1 / 2
                    box_to_draw_y = world_y + ls / 2 - bs1
                    box_to_draw_wid = lbs1
                    box_to_draw_hgt = bs1
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                Else
                    'rolled fillet corner
                    'Radius

                    If ms.Tflange <= 6 Then
                        ' For a rolled box the corner radius comes from the wall thickness lss,
                        ' not ms.radius. Tflange, in section units, picks 1.5, 2 or 2.5 times lss.
                        ' Example: lss of 6 px and Tflange 8 give bfs 12 and s_factor 24.
                        bfs = (2 * lss) - (lss / 2)
                    ElseIf ms.Tflange <= 10 Then
                        bfs = (2.5 * lss) - (lss / 2)
                    Else
                        bfs = (3 * lss) - (lss / 2)
                    End If

                    ' The arc's bounding square, twice the radius, rounded to a whole pixel by the
                    ' Integer assignment.
                    s_factor = 2 * bfs

                    Using Path As New GraphicsPath()
                        ' The wall is the stroke itself. The path runs along the wall's centre
                        ' line, inset lss/2 from the outer edge, and a pen lss wide covers half
                        ' the wall on each side of it.
                        pen.Width = CInt(lss)

                        Path.StartFigure()
                        ' Four quarter arcs go clockwise from the top-right corner. GraphicsPath
                        ' joins consecutive arcs with straight segments and CloseFigure adds the
                        ' last side, giving a rounded rectangle.
                        Path.AddArc(CInt(lbs1 / 2 - lss / 2) - s_factor, -CInt(ls / 2 - lss / 2), s_factor, s_factor, 270, 90)
                        Path.AddArc(CInt(lbs1 / 2 - lss / 2) - s_factor, CInt(ls / 2 - lss / 2 - s_factor), s_factor, s_factor, 0, 90)
                        Path.AddArc(-CInt(lbs1 / 2 - lss / 2), CInt(ls / 2 - lss / 2) - s_factor, s_factor, s_factor, 90, 90)
                        Path.AddArc(-CInt(lbs1 / 2 - lss / 2), -CInt(ls / 2 - lss / 2), s_factor, s_factor, 180, 90)

                        Path.CloseFigure()
                        gr.DrawPath(pen, Path)
                    End Using

                End If
            Case "O"

                Dim brush_plot1 As New Pen(Color.Black, 1)
                ' A ring is drawn only when the diameter exceeds twice the wall; otherwise no
                ' inner diameter is left, and a red message is drawn at the centre instead.
                If ms.Depth > 2 * ms.tweb Then
                    box_to_draw_x = world_x - ls / 2
                    box_to_draw_y = world_y - ls / 2
                    box_to_draw_wid = ls
                    box_to_draw_hgt = ls
                    gr.FillEllipse(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                    ' The inner disc is inset by the wall on every side and filled white over the
                    ' outer disc, leaving a ring lss thick.
                    box_to_draw_x = world_x - ls / 2 + lss
                    box_to_draw_y = world_y - ls / 2 + lss
                    box_to_draw_wid = ls - 2 * lss
                    box_to_draw_hgt = box_to_draw_wid
                    gr.FillEllipse(brush_white, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                Else
                    gr.DrawString("ID > OD", font1, brush_plot, 0, 0)
                    brush_plot.Dispose()
                End If

        End Select

        'draw axes with annotation
        If printaxes = True Then
            ' Tube axes start at the centre and the other shapes start at the centroid point
            ' worked out below; both arrows are 30 px long.
            Select Case ms.Shape
                Case "O"
                    Dim xedge As Single = 30
                    gr.DrawLine(pen_arrow, world_x, world_y, xedge, world_y)
                    gr.DrawString(xax, font1, Brushes.Black, xedge, world_y)

                    Dim yedge As Single = -30
                    gr.DrawLine(pen_arrow, world_x, world_y, world_x, yedge)
                    gr.DrawString("  " & yax, font1, Brushes.Black, world_x, yedge)

                Case Else
                    ' The centroid x is ybar from the web's left face for a channel, otherwise
                    ' from flange 2's left tip. The centroid y is xbar up from the lower edge.
                    If ms.Shape = "[" Then
                        p_x = world_x - lss / 2 + lybar
                    Else
                        p_x = world_x - lbs2 / 2 + lybar
                    End If
                    p_y = world_y + ls / 2 - lxbar
                    Dim xedge As Single = p_x + 30
                    Dim yedge As Single = p_y
                    gr.DrawLine(pen_arrow, p_x, p_y, xedge, yedge)
                    gr.DrawString(xax, font1, Brushes.Black, xedge, p_y)

                    yedge = p_y - 30
                    If ms.Shape = "[" Or ms.Shape = "[]" Then
                        gr.DrawLine(pen_arrow, p_x, p_y, p_x, yedge)
                    Else
                        gr.DrawLine(arrowy, p_x, p_y, p_x, yedge)
                    End If

                    ' The two leading spaces push the label clear of the arrow line.
                    gr.DrawString("  " & yax, font1, Brushes.Black, p_x, yedge)

            End Select

        End If

        ' Draw the labels
        gr.DrawString(ms.ID, font1, Brushes.Black, ((0 - wid) / 2) + 5, ((0 - hgt) / 2) + 5)
        ' The ID text above sits 5 px inside the bitmap's top-left corner; the half-size offsets
        ' undo the centre origin.
        Select Case ms.Shape
            Case "O"
                ' The tube's text block starts left of and just below the centre. Rows are spaced
                ' by multiples of the measured height of the depth text, so they follow the font
                ' size.
                p_x = world_x - 0.25 * ls
                p_y = world_y + 0.1 * ls
                Dim distx_fv As Single = world_y + 0.17 * ls
                Dim font_size As SizeF
                font_size = gr.MeasureString(ms.Depth.ToString("0.00"), font1, font_size)
                gr.DrawString("OD    = " & ms.Depth.ToString("0.00"), font1, Brushes.Black, p_x, p_y)
                ' ID is derived here as depth minus two walls, not read from the section.
                gr.DrawString("ID      = " & (ms.Depth - 2 * ms.tweb).ToString("0.00"), font1, Brushes.Black, p_x, p_y + 1.25 * font_size.Height)
                gr.DrawString("Twall = " & ms.tweb.ToString("0.00"), font1, Brushes.Black, p_x, p_y + 2.5 * font_size.Height)

            ' Each dimension is a line with short end ticks drawn 10 px outside the part it
            ' measures, with its value printed to two decimals beside it. For "[" sections,
            ' horizontal positions are taken from the web's left face rather than the centre.
            Case "I", "[]", "["
                Dim xstart As Single
                Dim ystart As Single
                Dim yend As Single
                Dim font_size As SizeF

                ' bottom flange width
                If ms.Shape = "[" Then
                    p_x = world_x - lss / 2
                Else
                    p_x = world_x - lbs1 / 2
                End If
                xstart = p_x + lbs1
                ' The flange 1 width line sits 10 px above the upper edge, overhanging 2 px at
                ' each end. Its text is raised by its own height plus 2 so it clears the line.
                ystart = world_y - ls / 2 - 10
                gr.DrawLine(color_fill, p_x - 2, ystart, xstart + 2, ystart)
                gr.DrawLine(color_fill, p_x, ystart + 2, p_x, ystart - 2)
                gr.DrawLine(color_fill, xstart, ystart + 2, xstart, ystart - 2)
                font_size = gr.MeasureString(ms.Bflange1.ToString("0.00"), font1, font_size)
                If ms.Shape = "[" Then
                    p_x = world_x + (lbs1 - font_size.Width) / 2
                Else
                    p_x = world_x - font_size.Width / 2
                End If
                ystart = ystart - 2 - font_size.Height
                gr.DrawString(ms.Bflange1.ToString("0.00"), font1, Brushes.Black, p_x, ystart)

                ' bottom flange thickness
                If ms.Shape = "[" Then
                    ' Thickness lines stand 10 px beyond the flange's right tip and span the
                    ' flange from outer to inner face. The text is centred on that span, 5 px
                    ' further right.
                    p_x = world_x + lbs1 + 10
                Else
                    p_x = world_x + lbs1 / 2 + 10
                End If

                xstart = p_x
                ystart = world_y - ls / 2
                yend = ystart + bs1

                gr.DrawLine(color_fill, p_x, ystart - 2, xstart, yend + 2)

                gr.DrawLine(color_fill, p_x - 2, ystart, p_x + 2, ystart)
                gr.DrawLine(color_fill, xstart - 2, yend, xstart + 2, yend)

                font_size = gr.MeasureString(ms.Tflange1.ToString("0.00"), font1, font_size)
                p_x = p_x + 5
                ystart = (ystart + yend) / 2 - font_size.Height / 2
                gr.DrawString(ms.Tflange1.ToString("0.00"), font1, Brushes.Black, p_x, ystart)

                ' top flange width
                If ms.Shape = "[" Then
                    p_x = world_x - lss / 2
                Else
                    p_x = world_x - lbs2 / 2
                End If
                xstart = p_x + lbs2
                ' The flange 2 width line sits 10 px below the lower edge, so its text goes 2 px
                ' under the line instead of above it.
                ystart = world_y + ls / 2 + 10


                gr.DrawLine(color_fill, p_x - 2, ystart, xstart + 2, ystart)
                gr.DrawLine(color_fill, p_x, ystart + 2, p_x, ystart - 2)
                gr.DrawLine(color_fill, xstart, ystart + 2, xstart, ystart - 2)

                font_size = gr.MeasureString(ms.Bflange2.ToString("0.00"), font1, font_size)
                If ms.Shape = "[" Then
                    p_x = world_x + (lbs2 - font_size.Width) / 2
                Else
                    p_x = world_x - font_size.Width / 2
                End If
                ystart = ystart + 2
                gr.DrawString(ms.Bflange2.ToString("0.00"), font1, Brushes.Black, p_x, ystart)

                ' top flange thickness
                If ms.Shape = "[" Then
                    p_x = world_x + lbs2 + 10
                Else
                    p_x = world_x + lbs2 / 2 + 10
                End If
                xstart = p_x
                ystart = world_y + ls / 2
                ' Flange 2 rises from the lower edge, so yend is above ystart here.
                yend = ystart - bs2

                gr.DrawLine(color_fill, p_x, ystart + 2, xstart, yend - 2)

                gr.DrawLine(color_fill, p_x - 2, ystart, p_x + 2, ystart)
                gr.DrawLine(color_fill, xstart - 2, yend, xstart + 2, yend)

                font_size = gr.MeasureString(ms.Tflange2.ToString("0.00"), font1, font_size)
                p_x = p_x + 5
                ystart = (ystart + yend) / 2 - font_size.Height / 2
                gr.DrawString(ms.Tflange2.ToString("0.00"), font1, Brushes.Black, p_x, ystart)

                ' web thickness
                If ms.Shape = "[]" Then
                    ' Web thickness is shown by two 20 px arrows pointing at the web's two faces,
                    ' a quarter depth below the centre; for a box, the right-hand wall is used.
                    p_x = world_x + lbs1 / 2 - lss - 20
                    xstart = world_x + lbs1 / 2 - lss
                Else
                    p_x = world_x - lss / 2 - 20
                    xstart = world_x - lss / 2
                End If
                ystart = world_y + ls / 4
                yend = ystart
                gr.DrawLine(color_s, p_x, ystart, xstart, yend)

                If ms.Shape = "[]" Then
                    p_x = world_x + lbs1 / 2 + 20
                    xstart = world_x + lbs1 / 2
                Else
                    p_x = world_x + lss / 2 + 20
                    xstart = world_x + lss / 2
                End If
                gr.DrawLine(color_s, p_x, ystart, xstart, yend)

                ' The value goes 5 px right of the right-hand arrow's tail.
                font_size = gr.MeasureString(ms.tweb.ToString("0.00"), font1, font_size)
                gr.DrawString(Format(ms.tweb, "0.00"), font1, Brushes.Black, p_x + 5, ystart - font_size.Height / 2)

                ' Channels also get a second pair of arrows a quarter depth above the centre. One
                ' points at the web's left face and one points back at the centroid line, which
                ' gets a short tick. The ybar value is printed left of both.
                If ms.Shape = "[" Then
                    p_x = world_x - lss / 2 - 20
                    xstart = world_x - lss / 2
                    ystart = world_y - ls / 4
                    yend = ystart
                    gr.DrawLine(color_s, p_x, ystart, xstart, yend)

                    p_x = world_x - lss / 2 + lybar
                    xstart = p_x + 20
                    ystart = world_y - ls / 4
                    yend = ystart
                    gr.DrawLine(color_s, xstart, ystart, p_x, yend)

                    gr.DrawLine(color_fill, p_x, ystart - 2, p_x, yend + 12)
                    p_x = world_x - lss / 2 - 20
                    ystart = world_y - ls / 4
                    font_size = gr.MeasureString(ms.ybar.ToString("0.00"), font1, font_size)
                    gr.DrawString(Format(ms.ybar, "0.00"), font1, Brushes.Black, p_x - font_size.Width - 10, ystart)

                End If

                ' centroid distance
                p_x = world_x - lbs2 / 2 - 10
                xstart = p_x
                ystart = world_y + ls / 2 - lxbar
                yend = world_y + ls / 2
                gr.DrawLine(color_fill, p_x, ystart - 2, xstart, yend + 2)
                gr.DrawLine(color_fill, p_x - 2, ystart, p_x + 2, ystart)
                gr.DrawLine(color_fill, p_x - 2, yend, p_x + 2, yend)
                font_size = gr.MeasureString(ms.xbar.ToString("0.00"), font1, font_size)
                gr.DrawString(Format(ms.xbar, "0.00"), font1, Brushes.Black, p_x - font_size.Width - 10, (ystart + yend) / 2 - font_size.Height / 2)

                ' overall depth
                p_x = world_x - Math.Max(lbs1, lbs2) / 2 - 10 - font_size.Width - 20
                ' p_x was placed using font_size while it still held the xbar label's width, so
                ' the depth line lands left of that label. Measuring anything between the two
                ' blocks would shift it.
                xstart = p_x
                ystart = world_y - ls / 2
                yend = world_y + ls / 2
                gr.DrawLine(color_fill, p_x, ystart - 2, xstart, yend + 2)
                gr.DrawLine(color_fill, p_x - 2, ystart, p_x + 2, ystart)
                gr.DrawLine(color_fill, p_x - 2, yend, p_x + 2, yend)
                font_size = gr.MeasureString(ms.Depth.ToString("0.00"), font1, font_size)
                gr.DrawString(Format(ms.Depth, "0.00"), font1, Brushes.Black, p_x - font_size.Width - 20, (ystart + yend) / 2 - font_size.Height / 2)

            Case Else
        End Select
        ' The Graphics and the drawing objects made above are released here. The bitmap is
        ' returned undisposed and belongs to the caller; Resize disposes each one it replaces.
        gr.Dispose()
        pen_Black.Dispose()
        pen_red.Dispose()
        pen_arrow.Dispose()
        arrowy.Dispose()
        pen_symm.Dispose()
        color_fill.Dispose()
        color_s.Dispose()
        pen.Dispose()
        font1.Dispose()
        brush_plot.Dispose()
        brush_fill.Dispose()
        brush_topb.Dispose()
        brush_ybar.Dispose()
        brush_white.Dispose()
        Return bm
    End Function

    ''' <summary>
    ''' Makes a concave fillet in the inner corner named by loc. rect_circle is a square two radii
    ''' across: the quarter touching the corner is filled with the section brush, then the inscribed
    ''' circle is filled white, leaving only the corner outside the arc. Example: in a 16 px square,
    ''' the 8 by 8 quarter's corner lies about 11.3 px from the circle centre and stays filled,
    ''' while points within 8 px turn white.
    ''' </summary>
    Private Sub DrawRadius(ByVal g As Graphics, ByVal rect_circle As System.Drawing.Rectangle, _
        ByVal loc As String, _
        ByVal brush_plot As Brush)

        Dim rect_plot As System.Drawing.Rectangle

        Dim start_angle As Double
        Dim sweep_angle As Double = 90.0

        ' The quarter is half the square on each side, rounded to whole pixels because Rectangle
        ' holds integers.
        rect_plot.Height = rect_circle.Height / 2
        rect_plot.Width = rect_circle.Width / 2

        ' TR and BR take the square's left half, which touches a web face on its left, and TL and
        ' BL take the right half. T takes the upper half, against flange 1's inner face, and B the
        ' lower half, against flange 2's.
        Select Case loc
            Case "TR"
                rect_plot.X = rect_circle.X
                rect_plot.Y = rect_circle.Y
                start_angle = 180
            Case "BR"
                rect_plot.X = rect_circle.X
                rect_plot.Y = rect_circle.Y + rect_circle.Height / 2
                start_angle = 90
            Case "TL"
                rect_plot.X = rect_circle.X + rect_circle.Width / 2
                rect_plot.Y = rect_circle.Y
                start_angle = 270
            Case "BL"
                rect_plot.X = rect_circle.X + rect_circle.Width / 2
                rect_plot.Y = rect_circle.Y + rect_circle.Height / 2
                start_angle = 0
        End Select

        g.FillRectangle(brush_plot, rect_plot)
        ' The white circle paints over anything already inside the square, so these calls must
        ' come before anything else placed there.
        g.FillEllipse(Brushes.White, rect_circle)

    End Sub

    ''' <summary>
    ''' Draws the same shapes in a different style. It scales to 0.6 instead of 0.65, fills black
    ''' with black outlines, and scales a tube by the width alone. Axes run to near the bitmap edges
    ''' with fixed xx and yy labels, and blue guide lines mark the centroid offsets. It reads the
    ''' same ms and returns a new bitmap.
    ''' </summary>
    Private Function DrawSectionBMP_old(ByVal printaxes As Boolean, ByVal wid As Integer, ByVal hgt As Integer) As System.Drawing.Bitmap
        Dim lszb As Single = ms.Depth
        Dim lszbf As Single = ms.Bflange1
        Dim lszbs As Single = ms.Tflange1
        Dim lbs2 As Single = ms.Bflange2
        Dim bs2 As Single = ms.Tflange2
        Dim lzss As Single = ms.tweb
        'UPGRADE_NOTE: lzfil was upgraded to lzfil_Renamed. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
        Dim lzfil_Renamed As Single
        Dim scale_y As Single
        Dim scale_x As Single
        Dim lzs As Single
        Dim width1 As Single
        Dim lss As Single
        Dim lxbar As Single
        Dim lybar As Single
        ' Fraction of the bitmap the section is scaled to fill.
        Dim sizea_fac As Double = 0.6

        ' Make the result bitmap.
        Dim bm As New Bitmap(wid, hgt)
        Dim gr As Graphics = Graphics.FromImage(bm)

        ' Start with a white background.
        gr.Clear(Color.White)

        ' Set coordinates so (0, 0) is
        ' at the center of the PictureBox.

        ' INTERPOLATION MODES (HOW IMAGES ARE SCALED)
        ' NearestNeighbor - lowest quality, best performance
        ' Low - low quality with good performance
        ' Bilinear - high quality with good performance
        ' HighQualityBilinear - higher quality than bilinear, slightly worse performance
        ' Bicubic - high quality, high performance
        ' HighQualtyBicubic - ultimate quality, worst performance
        gr.InterpolationMode = InterpolationMode.HighQualityBicubic

        ' SMOOTHING MODES (ANTI-ALIASING)
        ' None - no anti-aliasing (like in gif's)
        ' HighSpeed - anti-aliasing with good performance, lower quality
        ' AntiAlias - high quality with good performance
        ' HighQuality - high quality, all text is anti-aliased, too
        gr.SmoothingMode = SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim sz As New SizeF(wid, hgt)
        Dim wid2 As Long = wid
        Dim hgt2 As Long = hgt
        Dim world_x As Single = 0
        Dim world_y As Single = 0

        gr.TranslateTransform(wid2 / 2, hgt2 / 2)

        Dim box_to_draw_x As Single
        Dim box_to_draw_y As Single
        Dim box_to_draw_wid As Single
        Dim box_to_draw_hgt As Single
        Dim demand_width As Single
        Dim demand_depth As Single

        Dim pen_arrow As New Pen(Color.Black, 2)
        pen_arrow.DashStyle = Drawing2D.DashStyle.Dash
        pen_arrow.EndCap = LineCap.ArrowAnchor

        Dim font1 As New Font("Arial", 8, FontStyle.Regular)
        Dim brush_plot As New SolidBrush(Color.Red)
        Dim brush_fill As New SolidBrush(Color.Black)
        Dim brush_topb As New SolidBrush(Color.Red)
        Dim brush_ybar As New SolidBrush(Color.Green)
        Dim brush_white As New SolidBrush(Color.White)

        ' Same fit rule as DrawSectionBMP: the smaller of the height-based and width-based scales.
        Select Case ms.Shape
            Case "I", "[", "[]"
                scale_y = sizea_fac * hgt2 / lszb
                Dim maxwid As Single = Math.Max(Math.Max(lszbf, lbs2), lzss)
                If maxwid > 0 Then
                    scale_x = sizea_fac * wid2 / maxwid
                    If scale_y < scale_x Then
                        width1 = scale_y
                    Else
                        width1 = scale_x
                    End If
                Else
                    width1 = scale_y
                End If
            Case "O"
                width1 = sizea_fac * wid2 / lszb
        End Select

        lzs = width1 * lszb
        ' lzfil_Renamed holds flange 1's width in pixels; lszbs, lbs2 and bs2 are overwritten in
        ' place with their pixel values.
        lzfil_Renamed = width1 * lszbf
        lszbs = width1 * lszbs
        lbs2 = width1 * lbs2
        bs2 = width1 * bs2
        lss = width1 * lzss
        lxbar = width1 * ms.xbar
        lybar = width1 * ms.ybar

        Select Case ms.Shape
            Case "I", "["
                ' Draw the web rectangle
                If ms.Shape = "I" Then
                    box_to_draw_x = world_x - lss / 2
                    box_to_draw_y = world_y - lzs / 2
                    box_to_draw_wid = lss
                    box_to_draw_hgt = lzs
                    gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                Else
                    ' Here the channel web starts at flange 1's left tip and both flanges are
                    ' centred, so the web is flush with the flanges' left ends.
                    box_to_draw_x = world_x - lzfil_Renamed / 2
                    box_to_draw_y = world_y - lzs / 2
                    box_to_draw_wid = lss
                    box_to_draw_hgt = lzs
                    gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                End If

                ' Draw the bottom flange rectangle
                box_to_draw_x = world_x - lzfil_Renamed / 2
                box_to_draw_y = world_y - lzs / 2
                box_to_draw_wid = lzfil_Renamed
                box_to_draw_hgt = lszbs
                gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                ' Draw the top flange rectangle
                box_to_draw_x = world_x - lbs2 / 2
                box_to_draw_y = world_y + lzs / 2 - bs2
                box_to_draw_wid = lbs2
                box_to_draw_hgt = bs2
                gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
            Case "[]"
                ' Draw the web rectangles
                box_to_draw_x = world_x - lzfil_Renamed / 2
                ' The walls sit at the two tips of flange 1, and both box flanges take flange 1's
                ' width and thickness.
                box_to_draw_y = world_y - lzs / 2
                box_to_draw_wid = lss
                box_to_draw_hgt = lzs
                gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                box_to_draw_x = world_x + lzfil_Renamed / 2 - lss
                gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)

                ' Draw the flange rectangles
                box_to_draw_x = world_x - lzfil_Renamed / 2
                box_to_draw_y = world_y - lzs / 2
                box_to_draw_wid = lzfil_Renamed
                box_to_draw_hgt = lszbs
                gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                box_to_draw_y = world_y + lzs / 2 - lszbs
                gr.DrawRectangle(System.Drawing.Pens.Black, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                gr.FillRectangle(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
            Case "O"
                Dim pen_plot As New Pen(Color.Black, 1)
                ' As in DrawSectionBMP, a ring is drawn only when the diameter exceeds twice the
                ' wall.
                If lszb > 2 * lzss Then
                    box_to_draw_x = world_x - lzs / 2
                    box_to_draw_y = world_y - lzs / 2
                    box_to_draw_wid = lzs
                    box_to_draw_hgt = lzs
                    gr.DrawEllipse(pen_plot, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    gr.FillEllipse(brush_fill, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    box_to_draw_x = world_x - lzs / 2 + lss
                    box_to_draw_y = world_y - lzs / 2 + lss
                    box_to_draw_wid = lzs - 2 * lss
                    box_to_draw_hgt = box_to_draw_wid
                    gr.DrawEllipse(pen_plot, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                    gr.FillEllipse(brush_white, box_to_draw_x, box_to_draw_y, box_to_draw_wid, box_to_draw_hgt)
                Else
                    gr.DrawString("ID>OD", font1, brush_plot, 0, 0)
                    font1.Dispose()
                    brush_plot.Dispose()
                End If
        End Select

        'draw axes with annotation
        If printaxes = True Then
            ' Tube axes run from the centre to 10 px short of the right edge and upward by half
            ' the bitmap width.
            If ms.Shape = "O" Then
                demand_width = 0.5 * wid2 - 10
                gr.DrawLine(pen_arrow, world_x, world_y, demand_width, world_y)
                gr.DrawString("xx", font1, Brushes.Black, demand_width - 25, world_y)
                demand_depth = -0.5 * wid2
                gr.DrawLine(pen_arrow, world_x, world_y, world_x, demand_depth)
                gr.DrawString("  yy", font1, Brushes.Black, world_x, demand_depth)
            Else
                ' For other shapes the axes start at the centroid: flange 2's left tip plus ybar
                ' across, and the lower edge minus xbar up.
                box_to_draw_x = world_x - lbs2 / 2 + lybar
                box_to_draw_y = world_y + lzs / 2 - lxbar
                demand_width = wid2 / 2 - 10
                demand_depth = box_to_draw_y
                gr.DrawLine(pen_arrow, box_to_draw_x, box_to_draw_y, demand_width, demand_depth)
                gr.DrawString("xx", font1, Brushes.Black, demand_width - 20, box_to_draw_y)
                demand_depth = world_y - 0.5 * wid2
                gr.DrawLine(pen_arrow, box_to_draw_x, box_to_draw_y, box_to_draw_x, demand_depth)
                gr.DrawString("  yy", font1, Brushes.Black, box_to_draw_x, demand_depth)
                ' Two blue horizontal guides left of flange 2 mark the centre line and the lower
                ' edge, with the xbar value printed at the bitmap's left edge.
                box_to_draw_x = world_x - lbs2 / 2 - 0.1 * wid2
                demand_width = box_to_draw_x - 0.15 * wid2
                gr.DrawLine(Pens.Blue, box_to_draw_x, world_y, demand_width, world_y)
                box_to_draw_y = world_y + lzs / 2
                demand_depth = world_y + lxbar / 2
                gr.DrawLine(Pens.Blue, box_to_draw_x, box_to_draw_y, demand_width, box_to_draw_y)
                gr.DrawString(Format(ms.xbar, "0.00"), font1, Brushes.Black, world_x - wid2 / 2, demand_depth - 10)
                ' A blue line above flange 1's upper edge runs from flange 2's left tip to just
                ' past the centre, ticked at its left end, with ybar printed at the left edge.
                box_to_draw_x = world_x - lbs2 / 2
                box_to_draw_y = world_y - lzs / 2 - 10
                gr.DrawLine(Pens.Blue, box_to_draw_x, box_to_draw_y - 5, box_to_draw_x, box_to_draw_y + 5)
                gr.DrawLine(Pens.Blue, box_to_draw_x - 5, box_to_draw_y, world_x + 5, box_to_draw_y)
                gr.DrawString(Format(ms.ybar, "0.00"), font1, Brushes.Black, world_x - wid2 / 2, box_to_draw_y - 20)
            End If
        End If
        ' The bitmap is returned to the caller, which owns it.
        Return bm
    End Function
End Class
