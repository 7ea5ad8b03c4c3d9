''' <summary>
''' Shows a scaled drawing of a steel cross-section held in a cSectionProperties object, rendered
''' into a new bitmap that is placed in picSection. Assigning SectionObject stores the section and
''' draws it at once. After Load, every resize redraws at the picture box size and disposes the
''' previous image, and the form is kept at least 300 by 300 pixels. Because Load itself changes the
''' size and so triggers a redraw that reads ms, SectionObject must be assigned before the form
''' loads. DrawSectionBMP picks a scale from the shape code ("I", "[", "[]" or "O"), fills the
''' section parts, then adds centroid axes, dimension labels and the section ID. The copy menu puts
''' the current image on the clipboard.
''' </summary>
Friend Class frmPlotSection
    ''' <summary>
    ''' Stays False until Load runs, so Resize events raised while the form is still being built do
    ''' not try to draw.
    ''' </summary>
    Private mIsLoaded As Boolean
    ''' <summary>
    ''' Section whose shape code and dimensions drive every drawing; set only through SectionObject.
    ''' </summary>
    Private ms As cSectionProperties
    ''' <summary>
    ''' Write-only; setting it renders immediately at the picture box's current size.
    ''' </summary>
    Public WriteOnly Property SectionObject() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            ms = value
            picSection.Image = DrawSectionBMP(True, picSection.Width, picSection.Height)
        End Set
    End Property
    ''' <summary>
    ''' The flag is set before the size change, so the Resize raised by the new Width and Height
    ''' redraws the section at 560 by 450.
    ''' </summary>
    Private Sub frmPlotSection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mIsLoaded = True
        Me.Width = 560
        Me.Height = 450
    End Sub
    ''' <summary>
    ''' Redraws only after Load; below the minimum size it only clamps.
    ''' </summary>
    Private Sub frmPlotSection_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If mIsLoaded Then
            ' Setting Width or Height in the Else branch raises Resize again. For example, a width
            ' dragged to 250 is set to 300, and the nested Resize then redraws once both sides are
            ' at least 300.
            If Me.Width >= 300 And Me.Height >= 300 Then
                ' The old image is kept until the picture box holds the new one, so the box never
                ' points at a disposed bitmap.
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
    Private Sub mnuCopyImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopyImage.Click
        ' Shows a wait cursor while the picture box image is copied to the clipboard.
        Me.Cursor = Cursors.WaitCursor
        Clipboard.SetImage(picSection.Image)
        Me.Cursor = Cursors.Default
    End Sub
#Region " Functions to plot the beam shape "
    ''' <summary>
    ''' Returns a new bitmap that the caller owns. The origin is moved to the bitmap centre, so
    ''' every shape is laid out around (xOff, yOff) = (0, 0), with y growing downward. Sizes are
    ''' converted to pixels through one scale factor.
    ''' </summary>
    Private Function DrawSectionBMP(ByVal printaxes As Boolean, ByVal wid As Integer, ByVal hgt As Integer) As Bitmap
        'Purpose                    : Function that returns a Bitmap of the section drawing
        'Inputs    (By Value/Ref)   : Flag to draw the axes, Integer values for Width and Height
        Dim sc As Double        'scale
        Dim depth_in As Double
        Dim bf1_in As Double, bf2_in As Double
        Dim tf1_in As Double, tf2_in As Double
        Dim tw_in As Double
        Dim r_in As Double
        Dim xbar_in As Double, ybar_in As Double

        ' Temp Values
        Dim tmpS As Integer

        ' Size comes from the arguments; callers pass the picture box size.
        Dim bm As New Bitmap(wid, hgt)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.White)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        Dim s As SizeF = New SizeF()
        Dim r As Rectangle = New Rectangle()
        Dim r2 As Rectangle = New Rectangle()
        Dim w As Long = wid
        Dim h As Long = hgt
        Dim xOff As Single = 0
        Dim yOff As Single = 0
        Dim x As Single, y As Single, bwid As Single, bhgt As Single
        Dim p As New Pen(Color.Black, 1) : Dim p2 As New Pen(Color.Red, 1)
        Dim xP As New Pen(Color.Black, 2) : xP.DashStyle = Drawing2D.DashStyle.Dash
        xP.EndCap = Drawing2D.LineCap.ArrowAnchor
        Dim xPY As New Pen(Color.Yellow, 2) : xPY.DashStyle = Drawing2D.DashStyle.Dash
        xPY.EndCap = Drawing2D.LineCap.ArrowAnchor
        Dim xCSG As New Pen(Color.DarkSlateGray)
        Dim xPG As Pen = p2
        Dim arrowPen As New Pen(Color.Blue, 1)
        Dim arrowPen2 As New Pen(Color.Blue, 1) : arrowPen2.EndCap = Drawing2D.LineCap.ArrowAnchor
        Dim xPG2 As New Pen(Color.Gray)
        Dim drawFont As New Font("Arial", 9.5, FontStyle.Regular)
        Dim drawBrush As New SolidBrush(Color.Red)
        Dim brushFill1 As New SolidBrush(Color.Gray) : Dim brushFill2 As New SolidBrush(Color.Red)
        Dim brushFill3 As New SolidBrush(Color.Green) : Dim brushFillWhite As New SolidBrush(Color.White)

        ' After this, (0, 0) is the bitmap centre, so the section is centred and negative
        ' coordinates reach the top and left halves.
        g.TranslateTransform(w / 2, h / 2)

        Dim sc0 As Double
        ' The section may take up 65 percent of the limiting bitmap dimension.
        sc0 = 0.65
        Dim sc2 As Double
        Dim sc3 As Double, bf_max As Single


        ' A shape code not listed here leaves sc at zero, so every scaled size below becomes zero.
        Select Case ms.Shape
            Case "I", "[", "[]"
                ' sc2 fits the depth into 65 percent of the height, and sc3 fits the widest of the
                ' two flanges and the web into 65 percent of the width. The smaller wins, so both
                ' fit. Example: 500 by 400 pixels, depth 12, flange 8 gives sc2 = 21.67 and sc3 =
                ' 40.6, so sc = 21.67 and the depth is drawn 260 pixels tall.
                sc2 = sc0 * h / ms.Depth
                bf_max = Math.Max(Math.Max(ms.Bflange1, ms.Bflange2), ms.tweb)
                ' Guards against dividing by zero when all widths are zero; the scale then follows
                ' the depth alone.
                If bf_max > 0 Then
                    sc3 = sc0 * w / bf_max
                    If sc2 < sc3 Then
                        sc = sc2
                    Else
                        sc = sc3
                    End If
                Else
                    sc = sc2
                End If
            Case "O"
                ' Round sections fit the outside diameter to the width only.
                sc = sc0 * w / ms.Depth
        End Select

        ' Every value ending in _in is a size in pixels from here on.
        depth_in = ms.Depth * sc
        bf1_in = ms.Bflange1 * sc
        tf1_in = ms.Tflange1 * sc
        bf2_in = ms.Bflange2 * sc
        tf2_in = ms.Tflange2 * sc
        tw_in = ms.tweb * sc
        r_in = ms.radius * sc
        xbar_in = (ms.xbar) * sc
        ' For a single channel the horizontal centroid offset comes from rsc_y and is measured
        ' from the web back. For other shapes it comes from ybar, measured from the left edge of
        ' the bottom flange (see the axes code).
        If ms.Shape = "[" Then
            ybar_in = ms.rsc_y * sc
        Else
            ybar_in = ms.ybar * sc
        End If

        ' construct shapes
        Select Case ms.Shape
            ' For "I", the web and both flanges are centred on the origin. For "[", the web is
            ' centred and the flanges start at the web's left face, so the toes point right.
            Case "I", "["
                ' web Rectangle
                If ms.Shape = "I" Then
                    x = (xOff - tw_in / 2)
                    y = (yOff - depth_in / 2)
                    bwid = (tw_in)
                    bhgt = (depth_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt) 'Web
                Else
                    x = (xOff - tw_in / 2)
                    y = (yOff - depth_in / 2)
                    bwid = (tw_in)
                    bhgt = (depth_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt) 'Web
                End If

                If ms.Shape = "I" Then
                    ' Top flange
                    x = (xOff - bf1_in / 2)
                    ' The top flange starts at the top edge of the section.
                    y = (yOff - depth_in / 2) 'Top
                    bwid = (bf1_in)
                    bhgt = (tf1_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)

                    ' Bot flange
                    x = (xOff - bf2_in / 2)
                    ' The bottom flange's top edge is the bottom of the section minus its
                    ' thickness.
                    y = (yOff + depth_in / 2) - tf2_in 'Bot
                    bwid = (bf2_in)
                    bhgt = (tf2_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)
                Else
                    ' Top flange
                    x = (xOff - tw_in / 2)
                    y = (yOff - depth_in / 2) 'Top
                    bwid = (bf1_in)
                    bhgt = (tf1_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)

                    ' Bot flange
                    x = (xOff - tw_in / 2)
                    y = (yOff + depth_in / 2) - tf2_in 'Bot
                    bwid = (bf2_in)
                    bhgt = (tf2_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)
                End If

                ' Corners
                If Not ms.Fabricated And r_in > 0 Then
                    If ms.Shape = "I" Then
                        r.Height = r_in : r.Width = r.Height
                        ' Each fillet box sits in the angle between a web face and a flange face;
                        ' this one is right of the web and directly below the top flange.
                        r.X = xOff + tw_in / 2                          'Corner radii Top Right (TR)
                        r.Y = yOff - depth_in / 2 + tf1_in
                        DrawRadius(g, r, "TR", brushFill1)

                        r.X = xOff - tw_in / 2 - r.Width                   'Corner radii Top Left (TL)
                        DrawRadius(g, r, "TL", brushFill1)

                        r.X = xOff + tw_in / 2                          'Corner radii (BR)
                        ' The bottom boxes end exactly at the inner face of the bottom flange.
                        r.Y = (yOff + depth_in / 2) - tf2_in - r.Height
                        DrawRadius(g, r, "BR", brushFill1)

                        r.X = xOff - tw_in / 2 - r.Width                   'Corner radii (BL)
                        DrawRadius(g, r, "BL", brushFill1)
                    Else                                                ' Channels have corners only in the U-Direction
                        r.Height = r_in : r.Width = r.Height
                        r.X = xOff + tw_in / 2                          'Corner radii Top Right (TR)
                        r.Y = yOff - depth_in / 2 + tf1_in
                        DrawRadius(g, r, "TR", brushFill1)

                        r.X = xOff + tw_in / 2                          'Corner radii (BR)
                        r.Y = (yOff + depth_in / 2) - tf2_in - r.Height
                        DrawRadius(g, r, "BR", brushFill1)
                    End If
                End If

            ' Double channels are drawn either as four filled plates (fabricated) or as one thick
            ' rounded outline (rolled).
            Case "[]"
                ' Assume Double Channels have a gap between them
                If ms.Fabricated Then
                    ' web Rectangle
                    x = (xOff - bf1_in / 2)
                    y = (yOff - depth_in / 2)
                    bwid = (tw_in)
                    bhgt = (depth_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt) 'Lef Web
                    x = (xOff + bf1_in / 2) - tw_in
                    g.DrawRectangle(xCSG, x, y, bwid, bhgt)       'Out Line
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt) 'Rt Web

                    ' Top flange
                    x = (xOff - bf1_in / 2)
                    y = (yOff - depth_in / 2) 'Top
                    bwid = (bf1_in)
                    bhgt = (tf1_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)

                    ' Bot flange
                    x = (xOff - bf1_in / 2)
                    y = (yOff + depth_in / 2) - tf1_in 'Bot
                    bwid = (bf1_in)
                    bhgt = (tf1_in)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)
                Else
                    ' Rolled boxes get a corner radius that grows with Tflange. Example: tw_in 10
                    ' and Tflange 8 give r_in = 2.5·10 − 5 = 20, so tmpS = 40.
                    If ms.Tflange <= 6 Then
                        r_in = 2 * tw_in - tw_in / 2
                    ElseIf ms.Tflange <= 10 Then
                        r_in = 2.5 * tw_in - tw_in / 2
                    Else
                        r_in = 3 * tw_in - tw_in / 2
                    End If

                    ' web cut-out Rectangle
                    tmpS = 2 * r_in
                    Using gp As New Drawing2D.GraphicsPath
                        ' The pen is as wide as the scaled wall, and the stroke is centred on the
                        ' path. That is why every arc is set in by tw_in/2 from the outer edge, so
                        ' the stroke's outer side lands on the section outline.
                        xPG2.Width = CInt(tw_in)
                        gp.StartFigure()
                        ' The arcs run top-right (starting at 270°), bottom-right (0°),
                        ' bottom-left (90°) and top-left (180°), each sweeping 90°. GraphicsPath
                        ' joins consecutive arcs with straight lines, and CloseFigure joins the
                        ' last back to the first, giving a rounded rectangle.
                        gp.AddArc(CInt((bf1_in / 2) - (tw_in / 2)) - tmpS, 0 - CInt(depth_in / 2 - tw_in / 2), tmpS, tmpS, 270, 90)
                        gp.AddArc(CInt((bf1_in / 2) - (tw_in / 2)) - tmpS, CInt(depth_in / 2 - tw_in / 2 - tmpS), tmpS, tmpS, 0, 90)
                        gp.AddArc(0 - CInt((bf1_in / 2) - (tw_in / 2)), CInt((depth_in / 2) - (tw_in / 2)) - tmpS, tmpS, tmpS, 90, 90)
                        gp.AddArc(0 - CInt((bf1_in / 2) - (tw_in / 2)), 0 - CInt((depth_in / 2) - (tw_in / 2)), tmpS, tmpS, 180, 90)
                        gp.CloseFigure()
                        g.DrawPath(xPG2, gp)
                    End Using
                End If

            ' The ring is a filled outer circle with a white circle of diameter depth − 2·tweb
            ' painted over it, leaving a band as wide as the wall.
            Case "O"
                Dim pblack As New Pen(Color.Black, 1)
                ' Draws the ring only when the inside diameter is positive; otherwise a short
                ' message is written at the centre instead.
                If ms.Depth > 2 * ms.tweb Then
                    ' outer Rectangle
                    x = (xOff - depth_in / 2)
                    y = (yOff - depth_in / 2)

                    bwid = (depth_in)
                    bhgt = (depth_in)
                    g.FillEllipse(brushFill1, x, y, bwid, bhgt)

                    ' Inner Rectangle
                    x = (xOff - depth_in / 2 + tw_in)
                    y = (yOff - depth_in / 2 + tw_in)

                    bwid = (depth_in - 2 * tw_in)
                    bhgt = bwid
                    g.FillEllipse(brushFillWhite, x, y, bwid, bhgt)
                Else
                    g.DrawString("ID>OD", drawFont, drawBrush, 0, 0)
                    drawBrush.Dispose()
                End If
                pblack.Dispose()

        End Select

        ' Add Axes arrows
        If printaxes = True Then
            Select Case ms.Shape
                Case "O"
                    ' The centroid of a circle is its centre, so the axes start at the origin; the
                    ' negative length makes the y arrow point up.
                    bwid = 30
                    g.DrawLine(xP, xOff, yOff, bwid, yOff)
                    g.DrawString("xx", drawFont, Brushes.Black, bwid, yOff)
                    bhgt = -30
                    g.DrawLine(xP, xOff, yOff, xOff, bhgt)
                    g.DrawString("  yy", drawFont, Brushes.Black, xOff, bhgt)

                Case Else

                    If ms.Shape = "[" Then
                        ' The centroid's x is the left reference edge plus ybar_in, and its y is
                        ' the bottom plus xbar_in measured upward. Example: depth_in 260 and
                        ' xbar_in 130 give y = 130 − 130 = 0, the centre height.
                        x = (xOff - tw_in / 2) + ybar_in
                    Else
                        x = (xOff - bf2_in / 2) + ybar_in
                    End If
                    y = (yOff + depth_in / 2 - xbar_in)
                    bwid = (x + 30)
                    bhgt = (y)

                    ' x
                    g.DrawLine(xP, x, y, bwid, bhgt)
                    g.DrawString("xx", drawFont, Brushes.Black, bwid, y)

                    ' y
                    bhgt = (y - 30)
                    ' Channel shapes get a black y arrow; other shapes get a yellow one.
                    If ms.Shape = "[" Or ms.Shape = "[]" Then
                        g.DrawLine(xP, x, y, x, bhgt)
                    Else
                        g.DrawLine(xPY, x, y, x, bhgt)
                    End If
                    g.DrawString("  yy", drawFont, Brushes.Black, x, bhgt)

            End Select
        End If

        ' With the origin at the centre, −wid/2 + 5 is 5 pixels from the left edge, so the ID
        ' appears in the top-left corner.
        g.DrawString(ms.ID, drawFont, Brushes.Black, -wid / 2 + 5, -hgt / 2 + 5)

        Dim str_symbol As String
        ' Add dimensions
        Select Case ms.Shape
            Case "O"
                ' The three text lines start left of centre in the lower half of the ring and are
                ' spaced 1.25 and 2.5 text heights apart. The text height is measured from the
                ' depth value. The ID is computed as OD minus twice the wall.
                x = xOff - 0.25 * depth_in
                y = (yOff + 0.1 * depth_in)
                bhgt = (yOff + 0.17 * depth_in)
                s = g.MeasureString(ms.Depth.ToString("0.00"), drawFont, s)
                g.DrawString("OD    = " & ms.Depth.ToString("0.00"), drawFont, Brushes.Black, x, y)
                g.DrawString("ID      = " & (ms.Depth - 2 * ms.tweb).ToString("0.00"), drawFont, Brushes.Black, x, y + 1.25 * s.Height)
                g.DrawString("Twall = " & ms.tweb.ToString("0.00"), drawFont, Brushes.Black, x, y + 2.5 * s.Height)
            Case "I", "[]", "["

                ' Top Flange 1 Width Dimension
                If ms.Shape = "[" Then
                    x = (xOff - tw_in / 2)
                Else
                    x = (xOff - bf1_in / 2)
                End If
                bwid = (x + bf1_in)
                bhgt = (yOff - depth_in / 2 - 10)
                g.DrawLine(arrowPen, x - 2, bhgt, bwid + 2, bhgt)
                g.DrawLine(arrowPen, x, bhgt + 2, x, bhgt - 2)
                g.DrawLine(arrowPen, bwid, bhgt + 2, bwid, bhgt - 2)
                s = g.MeasureString(ms.Bflange1.ToString("0.00"), drawFont, s)
                If ms.Shape = "[" Then
                    ' The label is centred horizontally: across the flange span from the origin
                    ' for a channel, or on the origin for centred flanges.
                    x = (xOff + (bf1_in - s.Width) / 2)
                Else
                    x = xOff - s.Width / 2
                End If
                ' Lifts the label so its bottom sits 2 pixels above the dimension line.
                bhgt = bhgt - 2 - s.Height
                g.DrawString(ms.Bflange1.ToString("0.00"), drawFont, Brushes.Black, x, bhgt)

                ' Top Flange 1 Depth Dimension
                If ms.Shape = "[" Then
                    ' The thickness dimension stands 10 pixels right of the flange tip, which lies
                    ' at bf1_in for a channel and bf1_in/2 for centred flanges.
                    x = (xOff + bf1_in + 10)
                Else
                    x = (xOff + bf1_in / 2 + 10)
                End If
                bwid = x
                bhgt = (yOff - depth_in / 2)
                Dim y2 As Single = bhgt + tf1_in
                ' A vertical line spans the flange thickness with 2 pixels of overshoot, with
                ' horizontal ticks at the top face and the inner face. The label below is centred
                ' on their midpoint and shifted 5 pixels right.
                g.DrawLine(arrowPen, x, bhgt - 2, bwid, y2 + 2)
                g.DrawLine(arrowPen, x - 2, bhgt, x + 2, bhgt)
                g.DrawLine(arrowPen, bwid - 2, y2, bwid + 2, y2)
                s = g.MeasureString(ms.Tflange1.ToString("0.00"), drawFont, s)
                x = x + 5
                bhgt = (bhgt + y2) / 2 - s.Height / 2
                g.DrawString(ms.Tflange1.ToString("0.00"), drawFont, Brushes.Black, x, bhgt)

                ' Bottom Flange 2 Width Dimension
                If ms.Shape = "[" Then
                    x = (xOff - tw_in / 2)
                Else
                    x = (xOff - bf2_in / 2)
                End If
                bwid = (x + bf2_in)
                ' Mirrors the top width dimension 10 pixels below the section, with the label
                ' hanging 2 pixels under the line.
                bhgt = (yOff + depth_in / 2 + 10)
                g.DrawLine(arrowPen, x - 2, bhgt, bwid + 2, bhgt)
                g.DrawLine(arrowPen, x, bhgt + 2, x, bhgt - 2)
                g.DrawLine(arrowPen, bwid, bhgt + 2, bwid, bhgt - 2)
                s = g.MeasureString(ms.Bflange2.ToString("0.00"), drawFont, s)
                If ms.Shape = "[" Then
                    x = (xOff + (bf2_in - s.Width) / 2)
                Else
                    x = xOff - s.Width / 2
                End If
                bhgt = bhgt + 2
                g.DrawString(ms.Bflange2.ToString("0.00"), drawFont, Brushes.Black, x, bhgt)

                ' Bottom Flange 2 Depth Dimension
                If ms.Shape = "[" Then
                    x = (xOff + bf2_in + 10)
                Else
                    x = (xOff + bf2_in / 2 + 10)
                End If
                bwid = x
                bhgt = (yOff + depth_in / 2)
                y2 = bhgt - tf2_in
                ' The line runs upward from the bottom face to the inner face of the bottom
                ' flange.
                g.DrawLine(arrowPen, x, bhgt + 2, bwid, y2 - 2)
                g.DrawLine(arrowPen, x - 2, bhgt, x + 2, bhgt)
                g.DrawLine(arrowPen, bwid - 2, y2, bwid + 2, y2)
                s = g.MeasureString(ms.Tflange2.ToString("0.00"), drawFont, s)
                x = x + 5
                bhgt = (bhgt + y2) / 2 - s.Height / 2
                g.DrawString(ms.Tflange2.ToString("0.00"), drawFont, Brushes.Black, x, bhgt)

                ' Web Thickness
                If ms.Shape = "[]" Then
                    x = ((xOff + bf1_in / 2) - tw_in - 20)
                    bwid = ((xOff + bf1_in / 2) - tw_in)
                Else
                    x = ((xOff - tw_in / 2) - 20)
                    bwid = ((xOff - tw_in / 2))
                End If
                bhgt = (yOff + depth_in / 4)
                y = (bhgt)
                ' y equals bhgt, so both arrows are horizontal.
                g.DrawLine(arrowPen2, x, bhgt, bwid, y)
                If ms.Shape = "[]" Then
                    x = ((xOff + bf1_in / 2) + 20)
                    bwid = ((xOff + bf1_in / 2))
                Else
                    x = ((xOff + tw_in / 2) + 20)
                    bwid = ((xOff + tw_in / 2))
                End If
                g.DrawLine(arrowPen2, x, bhgt, bwid, y)
                s = g.MeasureString(ms.tweb.ToString("0.00"), drawFont, s)
                ' The value is written 5 pixels right of the outer start of the right-hand arrow
                ' and centred vertically on it.
                g.DrawString(Format(ms.tweb, "0.00"), drawFont, Brushes.Black, x + 5, bhgt - s.Height / 2)

                ' rsc_y Dimension
                If ms.Shape = "[" Then
                    x = (xOff - tw_in / 2) - 20
                    bwid = (xOff - tw_in / 2)
                    bhgt = (yOff - depth_in / 4)
                    y = (bhgt)
                    g.DrawLine(arrowPen2, x, bhgt, bwid, y)
                    x = (xOff - tw_in / 2) + ybar_in
                    bwid = (x + 20)
                    bhgt = (yOff - depth_in / 4)
                    y = (bhgt)
                    g.DrawLine(arrowPen2, bwid, bhgt, x, y)
                    g.DrawLine(arrowPen, x, bhgt - 2, x, y + 12)
                    x = (xOff - tw_in / 2) - 20
                    bhgt = (yOff - depth_in / 4)
                    s = g.MeasureString(ms.rsc_y.ToString("0.00"), drawFont, s)
                    g.DrawString(Format(ms.rsc_y, "0.00"), drawFont, Brushes.Black, x - s.Width - 10, bhgt)
                End If

                ' _xbar Dimension
                x = (xOff - bf2_in / 2 - 10)
                bwid = x
                bhgt = (yOff + depth_in / 2 - xbar_in)
                y = (yOff + depth_in / 2)
                g.DrawLine(arrowPen, x, bhgt - 2, bwid, y + 2)
                g.DrawLine(arrowPen, x - 2, bhgt, x + 2, bhgt)
                g.DrawLine(arrowPen, x - 2, y, x + 2, y)
                s = g.MeasureString(ms.xbar.ToString("0.00"), drawFont, s)
                g.DrawString(Format(ms.xbar, "0.00"), drawFont, Brushes.Black, x - s.Width - 10, (bhgt + y) / 2 - s.Height / 2)

                ' Depth Dimension
                x = (xOff - Math.Max(bf1_in, bf2_in) / 2 - 10 - s.Width - 20)
                bwid = x
                bhgt = (yOff - depth_in / 2)
                y = (yOff + depth_in / 2)
                g.DrawLine(arrowPen, x, bhgt - 2, bwid, y + 2)
                g.DrawLine(arrowPen, x - 2, bhgt, x + 2, bhgt)
                g.DrawLine(arrowPen, x - 2, y, x + 2, y)
                s = g.MeasureString(ms.Depth.ToString("0.00"), drawFont, s)
                ' The depth label is centred vertically between the top and bottom ticks, 20
                ' pixels left of the line.
                g.DrawString(Format(ms.Depth, "0.00"), drawFont, Brushes.Black, x - s.Width - 20, (bhgt + y) / 2 - s.Height / 2)

        End Select

        ' Releases the Graphics and the pens, brushes and font created above; only the bitmap
        ' survives and goes to the caller.
        g.Dispose()
        p.Dispose() : p2.Dispose() : xP.Dispose() : xPY.Dispose() : xCSG.Dispose()
        arrowPen.Dispose() : arrowPen2.Dispose() : xPG2.Dispose()
        drawFont.Dispose() : drawBrush.Dispose()
        brushFill1.Dispose() : brushFill2.Dispose() : brushFill3.Dispose() : brushFillWhite.Dispose()
        Return bm
    End Function
    ''' <summary>
    ''' Draws one concave fillet in a square box that touches the web and flange faces. It fills the
    ''' quarter of the box at the re-entrant corner, then paints a white circle over the whole box,
    ''' so only the part of that quarter outside the circle stays filled. Example: r_in 12 gives a
    ''' 12-pixel box and a 6-by-6 filled quarter.
    ''' </summary>
    Private Sub DrawRadius(ByVal g As Graphics, ByVal rect_circle As Rectangle, ByVal loc As String, ByVal brush_plot As Brush)
        Dim r_circle As Rectangle, theta As Double
        Dim mCircleDia As Double = 90
        ' The quarter box is half the size of the corner box, rounded to whole pixels because
        ' Rectangle fields are Integer.
        r_circle.Height = rect_circle.Height / 2 : r_circle.Width = rect_circle.Width / 2

        Select Case loc
            Case "TR"
                ' For TR the web and flange meet at the box's top-left, so the top-left quarter is
                ' filled; each case picks the quarter touching its own corner.
                r_circle.X = rect_circle.X
                r_circle.Y = rect_circle.Y
                theta = 180

            Case "BR"
                r_circle.X = rect_circle.X
                r_circle.Y = rect_circle.Y + rect_circle.Height / 2
                theta = 90

            Case "TL"
                r_circle.X = rect_circle.X + rect_circle.Width / 2
                r_circle.Y = rect_circle.Y
                theta = 270

            Case "BL"
                r_circle.X = rect_circle.X + rect_circle.Width / 2
                r_circle.Y = rect_circle.Y + rect_circle.Height / 2
                theta = 0

        End Select

        g.FillRectangle(brush_plot, r_circle)
        g.FillEllipse(System.Drawing.Brushes.White, rect_circle)
    End Sub
    ''' <summary>
    ''' An alternative renderer with a 0.6 scale factor, black fills with outlines and an 8-point
    ''' font. Its axes reach almost to the bitmap edge, and its xbar and ybar annotations are
    ''' simpler than those in DrawSectionBMP. The scale and layout follow the same centred-origin
    ''' scheme.
    ''' </summary>
    Private Function DrawSectionBMP_old(ByVal printaxes As Boolean, ByVal wid As Integer, ByVal hgt As Integer) As Bitmap
        Dim sc As Single        'scale
        Dim depth As Single = ms.Depth
        Dim bf1 As Single = ms.Bflange1
        Dim tf1 As Single = ms.Tflange1
        Dim bf2 As Single = ms.Bflange2
        Dim tf2 As Single = ms.Tflange2
        Dim tw As Single = ms.tweb
        Dim depth_in As Single
        Dim bf1_in As Single, bf2_in As Single
        Dim tf1_in As Single, tf2_in As Single
        Dim tw_in As Single
        Dim xbar_in As Single, ybar_in As Single
        Dim scBase As Double
        Dim sc2 As Single, sc3 As Single, bf_max As Single
        Dim x As Single, y As Single, bwid As Single, bhgt As Single
        Dim x2 As Single, y2 As Single

        Dim bm As New Bitmap(wid, hgt)
        Dim g As Graphics = Graphics.FromImage(bm)
        g.Clear(Color.White)
        g.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        Dim s As SizeF = New SizeF(wid, hgt)
        Dim w As Long = wid
        Dim h As Long = hgt
        Dim yOff As Single = 0
        Dim xOff As Single = 0
        g.TranslateTransform(w / 2, h / 2)
        Dim xP As New Pen(Color.Black, 2) : xP.DashStyle = Drawing2D.DashStyle.Dash
        xP.EndCap = Drawing2D.LineCap.ArrowAnchor
        Dim drawFont As New Font("Arial", 8, FontStyle.Regular)
        Dim drawBrush As New SolidBrush(Color.Red)
        Dim brushFill1 As New SolidBrush(Color.Black) : Dim brushFill2 As New SolidBrush(Color.Red)
        Dim brushFill3 As New SolidBrush(Color.Green) : Dim brushFillWhite As New SolidBrush(Color.White)

        ' Lets the section use 60 percent of the limiting dimension.
        scBase = 0.6

        Select Case ms.Shape
            Case "I", "[", "[]"
                ' Same rule as DrawSectionBMP: the smaller of the depth-fit scale and the
                ' width-fit scale wins, so both directions fit.
                sc2 = scBase * h / depth
                bf_max = Math.Max(Math.Max(bf1, bf2), tw)
                If bf_max > 0 Then
                    sc3 = scBase * w / bf_max
                    If sc2 < sc3 Then
                        sc = sc2
                    Else
                        sc = sc3
                    End If
                Else
                    sc = sc2
                End If
            Case "O"
                sc = scBase * w / depth
        End Select

        depth_in = sc * depth
        bf1_in = sc * bf1
        tf1_in = sc * tf1
        bf2_in = sc * bf2
        tf2_in = sc * tf2
        tw_in = sc * tw
        xbar_in = sc * ms.xbar
        ' Here ybar is used for every shape, including single channels.
        ybar_in = sc * ms.ybar

        ' construct shapes
        Select Case ms.Shape
            Case "I", "["
                ' web Rectangle
                If ms.Shape = "I" Then
                    x = xOff - tw_in / 2
                    y = yOff - depth_in / 2
                    bwid = tw_in
                    bhgt = depth_in
                    g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)
                Else
                    ' This channel's web sits at the left end of the flange span, and the flanges
                    ' stay centred, so the toes point right.
                    x = xOff - bf1_in / 2
                    y = yOff - depth_in / 2
                    bwid = tw_in
                    bhgt = depth_in
                    g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                    g.FillRectangle(brushFill1, x, y, bwid, bhgt)
                End If

                ' Top flange
                x = xOff - bf1_in / 2
                y = yOff - depth_in / 2
                bwid = bf1_in
                bhgt = tf1_in
                g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                g.FillRectangle(brushFill1, x, y, bwid, bhgt)

                ' Bot flange
                x = xOff - bf2_in / 2
                y = yOff + depth_in / 2 - tf2_in
                bwid = bf2_in
                bhgt = tf2_in
                g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                g.FillRectangle(brushFill1, x, y, bwid, bhgt)

            Case "[]"
                ' Left web
                x = xOff - bf1_in / 2
                y = yOff - depth_in / 2
                bwid = tw_in
                bhgt = depth_in
                g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                g.FillRectangle(brushFill1, x, y, bwid, bhgt)
                ' Right web
                x = xOff + bf1_in / 2 - tw_in
                g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                g.FillRectangle(brushFill1, x, y, bwid, bhgt)

                ' Top flange
                x = xOff - bf1_in / 2
                y = yOff - depth_in / 2
                bwid = bf1_in
                bhgt = tf1_in
                g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                g.FillRectangle(brushFill1, x, y, bwid, bhgt)

                ' Bot flange
                x = xOff - bf1_in / 2
                y = yOff + depth_in / 2 - tf1_in
                bwid = bf1_in
                bhgt = tf1_in
                g.DrawRectangle(Pens.Black, x, y, bwid, bhgt)
                g.FillRectangle(brushFill1, x, y, bwid, bhgt)

            Case "O"
                Dim pblack As New Pen(Color.Black, 1)
                ' Draws the ring only when the inside diameter is positive; otherwise the message
                ' is shown.
                If depth > 2 * tw Then
                    ' outer circle
                    x = xOff - depth_in / 2
                    y = yOff - depth_in / 2
                    bwid = depth_in
                    bhgt = depth_in
                    g.DrawEllipse(pblack, x, y, bwid, bhgt)
                    g.FillEllipse(brushFill1, x, y, bwid, bhgt)

                    ' inner circle
                    x = xOff - depth_in / 2 + tw_in
                    y = yOff - depth_in / 2 + tw_in
                    bwid = depth_in - 2 * tw_in
                    bhgt = bwid
                    g.DrawEllipse(pblack, x, y, bwid, bhgt)
                    g.FillEllipse(brushFillWhite, x, y, bwid, bhgt)
                Else
                    g.DrawString("ID>OD", drawFont, drawBrush, 0, 0)
                    drawFont.Dispose()
                    drawBrush.Dispose()
                End If

        End Select

        ' Add Axes arrows
        If printaxes Then
            Select Case ms.Shape
                Case "O"
                    ' The x axis runs from the centre to 10 pixels short of the right edge. The y
                    ' axis length is also taken from the bitmap width.
                    x2 = 0.5 * w - 10
                    g.DrawLine(xP, xOff, yOff, x2, yOff)
                    g.DrawString("xx", drawFont, Brushes.Black, x2 - 25, yOff)
                    y2 = -0.5 * w
                    g.DrawLine(xP, xOff, yOff, xOff, y2)
                    g.DrawString("  yy", drawFont, Brushes.Black, xOff, y2)

                Case Else
                    ' The centroid is located as in DrawSectionBMP: ybar from the bottom flange's
                    ' left edge and xbar up from the bottom.
                    x = xOff - bf2_in / 2 + ybar_in
                    y = yOff + depth_in / 2 - xbar_in
                    x2 = w / 2 - 10
                    y2 = y
                    g.DrawLine(xP, x, y, x2, y2)
                    g.DrawString("xx", drawFont, Brushes.Black, x2 - 20, y)
                    y2 = yOff - 0.5 * w
                    g.DrawLine(xP, x, y, x, y2)
                    g.DrawString("  yy", drawFont, Brushes.Black, x, y2)

                    ' xbar dimension
                    x = xOff - bf2_in / 2 - 0.1 * w
                    x2 = x - 0.15 * w
                    g.DrawLine(Pens.Blue, x, yOff, x2, yOff)
                    y = yOff + depth_in / 2
                    y2 = yOff + xbar_in / 2
                    g.DrawLine(Pens.Blue, x, y, x2, y)
                    g.DrawString(Format(ms.xbar, "0.00"), drawFont, Brushes.Black, xOff - w / 2, y2 - 10)

                    ' ybar dimension
                    x = xOff - bf2_in / 2
                    y = yOff - depth_in / 2 - 10
                    g.DrawLine(Pens.Blue, x, y - 5, x, y + 5)
                    g.DrawLine(Pens.Blue, x - 5, y, xOff + 5, y)
                    g.DrawString(Format(ms.ybar, "0.00"), drawFont, Brushes.Black, xOff - w / 2, y - 20)
            End Select
        End If

        Return bm
    End Function
#End Region
End Class
