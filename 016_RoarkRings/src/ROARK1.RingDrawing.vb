' Draws the ring model and its results and fills the result grids, all from module-level analysis
' state such as comb_, delta_x, gNode_Array and the stress arrays. DrawCombinationBMP builds a new
' bitmap with the ring drawn at radius wid/4, then passes each active row of comb_ to a picture_
' routine chosen by its case code. DrawDeflectedShape draws on an existing PictureBox image at the
' same wid/4 radius, then calls DrawSupport for each release. DrawSupport maps node coordinates
' onto that radius before drawing its symbols. DrawLoadingDefinitions lays out frm_Main's
' definition images on a print page. LoadStressesGrid and LoadDeflectionsGrid switch on A_2D and
' must run after the analysis has filled the arrays they read.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports System.Reflection

Partial Module ROARK1

    ''' <summary>
    ''' Returns a new bitmap that the caller owns and must dispose. wid sets both the bitmap width
    ''' and the ring radius (wid/4), so the ring's diameter is half the image width.
    ''' </summary>
    Public Function DrawCombinationBMP(ByVal wid As Single, _
                                       ByVal hgt As Single) As System.Drawing.Bitmap
        ' sz passes the full drawing size on to each picture_ routine.
        Dim sz As SizeF
        Dim font As New Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim brushRed As New SolidBrush(Drawing.Color.Red)
        Dim startCap As CustomLineCap
        Dim brushGray As New SolidBrush(Drawing.Color.DarkGray)
        Dim penGray As New Pen(Drawing.Color.DarkGray, 2)
        Dim bluePen As New Pen(Drawing.Color.Blue, 2)
        ' With its custom start cap set to this cap, every line drawn with blackPen gets an
        ' arrowhead at its first point.
        Dim arrowCap As New AdjustableArrowCap(4, 6)
        startCap = arrowCap
        Dim blackPen As New Pen(Drawing.Color.Black, 1)
        blackPen.CustomStartCap = arrowCap

        Dim i As Int32

        sz.Width = wid
        sz.Height = hgt

        'Create the bitmap and draw onto it.
        Dim bm As New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics = Graphics.FromImage(bm)
        gr.Clear(Drawing.Color.White)

        gr.InterpolationMode = _
            Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = _
            Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = _
            Drawing.Text.TextRenderingHint.AntiAlias

        ' Translate to align the center of the area.
        gr.TranslateTransform(wid / 2, hgt / 2)

        ' The mean ring radius in pixels matches the circle drawn below; with wid 400 it is 100.
        Dim r_mean_min As Double = wid / 4

        ' The circle's bounding box is centred on the translated origin; with wid 400 it is (-100,
        ' -100, 200, 200).
        gr.DrawEllipse(Pens.Black, CInt(-wid / 4), CInt(-wid / 4), CInt(wid / 2), CInt(wid / 2))

        ' Rows run from 1 to array_count, so index 0 is never read. Column 3 both gates the row (a
        ' zero value skips it) and is passed on as the first case parameter.
        For i = 1 To array_count

            If comb_(i, 3) Then
                ' Column 2 holds the case code, and a code not listed draws nothing. Codes 18 and
                ' 1820 also pass column 5, and codes 19, 20, 92 and 95 leave out column 4. Code
                ' 420 is drawn by picture_4.
                Select Case comb_(i, 2)
                    Case 2
                        picture_2(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 5
                        picture_5(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 8
                        picture_8(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 9
                        picture_9(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 12
                        picture_12(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 18
                        picture_18(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 5), comb_(i, 6))
                    Case 19
                        picture_19(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 6))
                    Case 20
                        picture_20(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 6))

                    Case 420
                        picture_4(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 1220
                        picture_1220(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 1820
                        picture_1820(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 5), comb_(i, 6))
                    Case 820
                        picture_820(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 920
                        picture_920(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 90
                        picture_90(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 91
                        picture_91(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 92
                        picture_92(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 6))
                    Case 93
                        picture_93(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 94
                        picture_94(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 4), comb_(i, 6))
                    Case 95
                        picture_95(gr, blackPen, font, r_mean_min, sz, comb_(i, 3), comb_(i, 6))

                End Select
            End If
        Next i

        ' The drawing objects are released here, but bm is not because it is returned.
        gr.Dispose()
        font.Dispose()
        brushRed.Dispose()
        brushGray.Dispose()
        penGray.Dispose()
        bluePen.Dispose()
        blackPen.Dispose()
        arrowCap.Dispose()

        Return bm

    End Function

    ''' <summary>
    ''' Draws into pic.Image, so the PictureBox must already hold an image, and the lines stay in
    ''' that image. Nothing is drawn unless A_2D is set.
    ''' </summary>
    Public Sub DrawDeflectedShape(ByRef pic As PictureBox)

        Dim font As New Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim brushRed As New SolidBrush(Drawing.Color.Red)

        Dim centerPen As New Pen(Drawing.Color.Blue, 0)
        Dim penGray As New Pen(Drawing.Color.DarkGray, 2)
        Dim centerBrush As New SolidBrush(Drawing.Color.DarkGray)

        Dim gr As System.Drawing.Graphics
        gr = Graphics.FromImage(pic.Image)
        gr.InterpolationMode = _
            Drawing2D.InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = _
            Drawing2D.SmoothingMode.AntiAlias
        gr.TextRenderingHint = _
            Drawing.Text.TextRenderingHint.AntiAlias
        ' Centring and scaling use the control's size, not the image's size.
        Dim wid As Int32 = pic.Width
        Dim hgt As Int32 = pic.Height

        gr.TranslateTransform(wid / 2, hgt / 2)

        ' Uses the same wid/4 radius as DrawCombinationBMP and DrawSupport, so the deflected shape
        ' overlays that ring.
        Dim r_ring As Double = 0.25 * wid

        Dim skale As Double
        Dim i As Int32
        Dim x1 As Int32, y1 As Int32, x2 As Int32, y2 As Int32
        Dim angle_1 As Double, angle_2 As Double

        If A_2D Then
            ' Prevents a division by zero in the scale. This writes 0.001 back into the shared
            ' max_delta.
            If max_delta = 0 Then max_delta = 0.001
            ' Scales the largest displacement to 10% of the width: with wid 400 and max_delta 2,
            ' skale is 20, so a displacement of 2 is drawn as 40 pixels.
            skale = 0.1 * wid / Abs(max_delta)
            Debug.Print("max_delta= " & max_delta & "  skale= " & skale)

            ' Copies node 1 into slot no_points + 1 so that the last segment closes the loop. The
            ' delta arrays need room for this extra slot.
            delta_x(no_points + 1) = delta_x(1)
            delta_y(no_points + 1) = delta_y(1)

            For i = 1 To no_points
                ' Node 1 sits at the top (pi/2) and later nodes step clockwise. For i = 1 the
                ' undeflected point is (0, -r_ring) after the y flip.
                angle_1 = mPi / 2 - (i - 1) * step_phase
                angle_2 = mPi / 2 - i * step_phase
                x1 = CInt(r_ring * Cos(angle_1) + skale * delta_x(i))
                ' y is negated because screen y grows downwards.
                y1 = CInt(-(r_ring * Sin(angle_1) + skale * delta_y(i)))
                x2 = CInt(r_ring * Cos(angle_2) + skale * delta_x(i + 1))
                y2 = CInt(-(r_ring * Sin(angle_2) + skale * delta_y(i + 1)))

                ' A pen of width 0 always draws one pixel wide, whatever the transform.
                gr.DrawLine(centerPen, x1, y1, x2, y2)
            Next

            'diaplay ring supports in deflected ring
            For i = 1 To gNumbReleases
                ' DrawRing is False so the undeflected circle is not redrawn. Supports are placed
                ' at the undeflected node positions from gNode_Array, not at the deflected points.
                DrawSupport(gr, wid, hgt, gRS_supp_node(i), gRS_supp_cond(i), False)
            Next i

        End If

        gr.Dispose()
        font.Dispose()
        brushRed.Dispose()
        centerPen.Dispose()
        penGray.Dispose()
        centerBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Draws one support symbol at node Index on a graphics object that has already been translated
    ''' to the ring centre. Symbol sizes scale with wid, and support_cond selects the symbol's
    ''' shape.
    ''' </summary>
    Private Sub DrawSupport(ByRef g As Drawing.Graphics, _
                            ByRef wid As Single, _
                            ByVal hgt As Single, _
                            ByVal Index As Short, _
                            ByVal support_cond As Short, _
                            ByVal DrawRing As Boolean)

        Dim font As New Drawing.Font("Arial", 8, FontStyle.Regular)

        Dim brushGray As New SolidBrush(Drawing.Color.DarkGray)
        Dim dark_gray_pen As New Pen(Drawing.Color.DarkGray, 2)
        Dim D_arrow_pen As New Pen(Drawing.Color.Black, 2)
        D_arrow_pen.StartCap = LineCap.ArrowAnchor

        Dim font_2 As New Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim brushRed As New SolidBrush(Drawing.Color.Red)

        ' With wid 400 these are xxx 10, yyy 20, yyy1 12, r 6 and d 12 pixels.
        Dim xxx As Single = CSng(0.025 * wid)
        Dim yyy As Single = CSng(0.05 * wid)
        Dim yyy1 As Single = CSng(0.03 * wid)
        Dim r As Single = CSng(0.015 * wid)
        Dim d As Single = 2 * r

        g.InterpolationMode = _
            Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = _
            Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = _
            Drawing.Text.TextRenderingHint.AntiAlias

        ' Converts model lengths to pixels so that a node at RadiusToCentroid lands on the wid/4
        ' circle. With wid 400 and a radius of 500 the factor is 0.2, so a node at (500, 0) maps
        ' to x1 = 100.
        Dim rhoToRads As Double = 0.25 * wid / gcRing.RadiusToCentroid

        Dim r_ring As Double = wid / 4
        Dim x1 As Single
        Dim y1 As Single
        Dim x2 As Single
        Dim y2 As Single
        Dim x3 As Single
        Dim y3 As Single

        If DrawRing Then g.DrawEllipse(Pens.Black, -wid / 4, -wid / 4, wid / 2, wid / 2)

        x1 = CSng(rhoToRads * gNode_Array(Index, 1))
        ' y is negated to match the screen's downward y axis.
        y1 = CSng(-(rhoToRads * gNode_Array(Index, 2)))

        Select Case support_cond

            ' A triangle with its apex at the node and its base yyy below it.
            Case 12
                x2 = x1 - xxx
                y2 = y1 + yyy
                x3 = x1 + xxx
                y3 = y1 + yyy
                g.DrawLine(Pens.Black, x1, y1, x2, y2)
                g.DrawLine(Pens.Black, x1, y1, x3, y3)
                g.DrawLine(Pens.Black, x2, y2, x3, y3)
            Case 2
                x2 = x1 - xxx
                y2 = y1 + yyy
                x3 = x1 + xxx
                y3 = y1 + yyy
                g.DrawLine(Pens.Black, x1, y1, x2, y2)
                g.DrawLine(Pens.Black, x1, y1, x3, y3)
                g.DrawLine(Pens.Black, x2, y2, x3, y3)
                ' The two circles hang from the base corners, centred horizontally on each corner
                ' with their tops on the base line.
                g.DrawEllipse(Pens.Black, x2 - r, y2, d, d)
                g.DrawEllipse(Pens.Black, x3 - r, y2, d, d)
            Case 1
                ' The same triangle turned so its base lies yyy to the left of the node.
                x2 = x1 - yyy
                y2 = y1 - xxx
                x3 = x1 - yyy
                y3 = y1 + xxx
                g.DrawLine(Pens.Black, x1, y1, x2, y2)
                g.DrawLine(Pens.Black, x1, y1, x3, y3)
                g.DrawLine(Pens.Black, x2, y2, x3, y3)
                ' These circles sit just left of the base, centred vertically on its corners.
                g.DrawEllipse(Pens.Black, x2 - d, y2 - r, d, d)
                g.DrawEllipse(Pens.Black, x3 - d, y3 - r, d, d)

            Case 123
                ' A filled bar 2*yyy wide and xxx tall, whose top edge is centred on the node.
                g.FillRectangle(Brushes.Black, x1 - yyy, y1, 2 * yyy, xxx)
            Case 23
                g.FillRectangle(Brushes.Black, x1 - yyy, y1, 2 * yyy, xxx)
                ' The circles sit under the bar's two ends.
                g.DrawEllipse(Pens.Black, x1 - yyy, y1 + xxx, d, d)
                g.DrawEllipse(Pens.Black, x1 + yyy - d, y1 + xxx, d, d)
            Case 13
                ' A vertical bar just left of the node, 2*yyy tall and centred on it, with circles
                ' to its left at the top and bottom.
                g.FillRectangle(Brushes.Black, x1 - xxx, y1 - yyy, xxx, 2 * yyy)
                g.DrawEllipse(Pens.Black, x1 - xxx - d, y1 - yyy, d, d)
                g.DrawEllipse(Pens.Black, x1 - xxx - d, y1 + yyy - d, d, d)
            Case Else
                ' Any other code shows a modal message on each call and draws nothing.
                MsgBox("No supports, sub draw_support")
        End Select

    End Sub

    ''' <summary>
    ''' Lays out frm_Main's definition images in rows of up to three, 220 units apart across and 120
    ''' down, with each image scaled into a 90 by 90 box. Every listed image control must hold an
    ''' image.
    ''' </summary>
    Public Sub DrawLoadingDefinitions(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim rWid As Int32 = 220
        Dim rHgt As Int32 = 120
        Dim iWid As Int32 = 90
        Dim iHgt As Int32 = 90
        Dim rPos As Rectangle
        Dim font As New Font("Arial", 12, FontStyle.Bold)
        ' The line height of the heading font, in page units, drives the vertical gaps between
        ' sections.
        Dim sz As Single = font.GetHeight(e.Graphics)
        ' The vertical start is measured from the page top, while x follows the left margin.
        Dim ypos As Int32 = 20
        'the name of the ring stiffener
        e.Graphics.DrawString("Definition diagrams", font, Brushes.Black, e.MarginBounds.Left, ypos)
        ' A gap of three line heights; the Single result is rounded back into the integer ypos.
        ypos += 3 * sz
        e.Graphics.DrawString("Roark cases", font, Brushes.Black, e.MarginBounds.Left, ypos)
        rPos.X = e.MarginBounds.Left
        ' Images start two line heights below the section heading.
        rPos.Y = ypos + 2 * sz
        rPos.Width = iWid
        rPos.Height = iHgt
        e.Graphics.DrawImage(frm_Main.img_roark0.Image, rPos)
        rPos.X = e.MarginBounds.Left + rWid
        e.Graphics.DrawImage(frm_Main.img_roark1.Image, rPos)
        rPos.X = e.MarginBounds.Left + 2 * rWid
        e.Graphics.DrawImage(frm_Main.img_roark2.Image, rPos)
        ' This section has rows of three, three and two images.
        rPos.Y += rHgt
        rPos.X = e.MarginBounds.Left
        e.Graphics.DrawImage(frm_Main.img_roark11.Image, rPos)
        rPos.X = e.MarginBounds.Left + rWid
        e.Graphics.DrawImage(frm_Main.img_roark3.Image, rPos)
        rPos.X = e.MarginBounds.Left + 2 * rWid
        e.Graphics.DrawImage(frm_Main.img_roark4.Image, rPos)
        rPos.Y += rHgt
        rPos.X = e.MarginBounds.Left
        e.Graphics.DrawImage(frm_Main.img_roark5.Image, rPos)
        rPos.X = e.MarginBounds.Left + rWid
        e.Graphics.DrawImage(frm_Main.img_roark6.Image, rPos)
        ' A step of 1.25 rows (150 units) leaves room below the last row before the next heading.
        rPos.Y += 1.25 * rHgt
        e.Graphics.DrawString("Roark combinations", font, Brushes.Black, e.MarginBounds.Left, rPos.Y)
        ' Same spacing below the heading as in the first section.
        rPos.Y += 2 * sz
        rPos.X = e.MarginBounds.Left
        e.Graphics.DrawImage(frm_Main.img_roark8.Image, rPos)
        rPos.X = e.MarginBounds.Left + rWid
        e.Graphics.DrawImage(frm_Main.img_roark10.Image, rPos)
        rPos.X = e.MarginBounds.Left + 2 * rWid
        e.Graphics.DrawImage(frm_Main.img_roark7.Image, rPos)
        rPos.Y += rHgt
        rPos.X = e.MarginBounds.Left
        e.Graphics.DrawImage(frm_Main.img_roark9.Image, rPos)
        rPos.X = e.MarginBounds.Left + 1 * rWid
        e.Graphics.DrawImage(frm_Main.img_roark12.Image, rPos)
        ' Same extra gap as before the combinations heading.
        rPos.Y += 1.25 * rHgt
        e.Graphics.DrawString("2-D analysis cases", font, Brushes.Black, e.MarginBounds.Left, rPos.Y)
        rPos.Y += 2 * sz
        rPos.X = e.MarginBounds.Left
        e.Graphics.DrawImage(frm_Main.img_2D0.Image, rPos)
        rPos.X = e.MarginBounds.Left + rWid
        e.Graphics.DrawImage(frm_Main.img_2D1.Image, rPos)
        rPos.X = e.MarginBounds.Left + 2 * rWid
        e.Graphics.DrawImage(frm_Main.img_2D2.Image, rPos)
        rPos.Y += rHgt
        rPos.X = e.MarginBounds.Left
        e.Graphics.DrawImage(frm_Main.img_2D3.Image, rPos)
        rPos.X = e.MarginBounds.Left + 1 * rWid
        e.Graphics.DrawImage(frm_Main.img_2D4.Image, rPos)
        rPos.X = e.MarginBounds.Left + 2 * rWid
        e.Graphics.DrawImage(frm_Main.img_2D5.Image, rPos)
    End Sub

    ''' <summary>
    ''' Fills grdStresses with one row per point, using 11 columns when A_2D is set and 6 otherwise.
    ''' Rows are inserted from index 0 upward, so the grid is expected to start with no data rows.
    ''' </summary>
    Public Sub LoadStressesGrid()
        Dim i As Short
        Dim start_node As Int32
        Dim end_node As Int32
        Dim j As Int16
        Dim angle As String
        Dim fa, fbi, fbo, fcomb, fv As String
        Dim fa_e, fbi_e, fbo_e, fcomb_e, fv_e As String

        If A_2D Then
            start_node = 0
            end_node = no_points
        Else
            start_node = 0
            end_node = no_points - 1
        End If
        ' j - 1 equals no_points, so the 2-D loop covers nodes 1 to no_points.
        j = no_points + 1

        With frm_RingStresses.grdStresses
            .RowHeadersVisible = False
            If A_2D Then
                ' One angle column, then five stresses with suffix _s and five with suffix _e.
                .ColumnCount = 11
                .Columns(0).Name = "Angle"
                .Columns(1).Name = "fa_s"
                .Columns(2).Name = "fb(in)_s"
                .Columns(3).Name = "fb(out)_s"
                .Columns(4).Name = "(fa+fb)_s"
                .Columns(5).Name = "fv_s"
                .Columns(6).Name = "fa_e"
                .Columns(7).Name = "fb(in)_e"
                .Columns(8).Name = "fb(out)_e"
                .Columns(9).Name = "(fa+f)b_e"
                .Columns(10).Name = "fv_e"
                .Columns(0).Width = 40
                .Columns(1).Width = 60
                .Columns(2).Width = 60
                .Columns(3).Width = 60
                .Columns(4).Width = 60
                .Columns(5).Width = 60
                .Columns(6).Width = 60
                .Columns(7).Width = 60
                .Columns(8).Width = 60
                .Columns(9).Width = 60
                .Columns(10).Width = 60
            Else
                .ColumnCount = 6
                .Columns(0).Name = "Angle"
                .Columns(1).Name = "fa"
                .Columns(2).Name = "fb(in)"
                .Columns(3).Name = "fb(out)"
                .Columns(4).Name = "fa+fb"
                .Columns(5).Name = "fv"
                .Columns(0).Width = 40
                .Columns(1).Width = 60
                .Columns(2).Width = 60
                .Columns(3).Width = 60
                .Columns(4).Width = 60
                .Columns(5).Width = 60
            End If
            Dim col As DataGridViewColumn
            ' Turning sorting off keeps the rows in node order.
            For Each col In .Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            General1.DGV_ColumnHeaders(frm_RingStresses.grdStresses)

            If A_2D Then
                For i = 1 To j - 1
                    angle = Format(gNode_Numbers(i, 2), "0")

                    ' Each _e value is taken from element i - 1, one behind the node, except that
                    ' the node at angle 0 takes element no_points, wrapping around the ring. With
                    ' no_points 36, node 1 at angle 0 reads element 36 and node 2 reads element 1.
                    ' The other five values always use index i.
                    If gNode_Numbers(i, 2) = 0 Then
                        fa_e = Format(f_ax_e(no_points), "###0.0")
                        fbi_e = Format(f_bi_e(no_points), "###0.0")
                        fbo_e = Format(f_bo_e(no_points), "###0.0")
                        fcomb_e = Format(f_comb_e(no_points), "###0.0")
                        fv_e = Format(f_v_e(no_points), "###0.0")

                        fa = Format(f_ax_(i), "###0.0")
                        fbi = Format(f_bi_(i), "###0.0")
                        fbo = Format(f_bo_(i), "###0.0")
                        fcomb = Format(f_comb_(i), "###0.0")
                        fv = Format(f_v_(i), "###0.0")
                    Else
                        fa_e = Format(f_ax_e(i - 1), "###0.0")
                        fbi_e = Format(f_bi_e(i - 1), "###0.0")
                        fbo_e = Format(f_bo_e(i - 1), "###0.0")
                        fcomb_e = Format(f_comb_e(i - 1), "###0.0")
                        fv_e = Format(f_v_e(i - 1), "###0.0")

                        fa = Format(f_ax_(i), "###0.0")
                        fbi = Format(f_bi_(i), "###0.0")
                        fbo = Format(f_bo_(i), "###0.0")
                        fcomb = Format(f_comb_(i), "###0.0")
                        fv = Format(f_v_(i), "###0.0")

                    End If

                    ' Cells fill in column order from the values given.
                    .Rows.Insert(i - 1, angle, fa, fbi, fbo, fcomb, _
                                   fv, fa_e, fbi_e, fbo_e, fcomb_e, fv_e)

                Next i
            Else
                'In this case strasses are computed in points, not for midpoints
                For i = 0 To no_points - 1
                    ' Angles are computed rather than read from gNode_Numbers: with step_phase
                    ' pi/18 they read 0, 10, 20 and so on. The arrays are read from index 0 here,
                    ' not 1 as in the 2-D branch.
                    angle = Format(i * step_phase * 180.0 / mPi, "##0")
                    fa = Format(f_ax_(i), "###0.0")
                    fbi = Format(f_bi_(i), "###0.0")
                    fbo = Format(f_bo_(i), "###0.0")
                    fcomb = Format(f_comb_(i), "###0.0")
                    fv = Format(f_v_(i), "###0.0")
                    .Rows.Insert(i, angle, fa, fbi, fbo, fcomb, fv)
                Next i
            End If

        End With

    End Sub

    ''' <summary>
    ''' Adds columns and rows only when A_2D is set, but resizes the form in either case.
    ''' </summary>
    Public Sub LoadDeflectionsGrid()
        Dim i As Short

        With frm_deflections.grdDeflections
            .RowHeadersVisible = False
            If A_2D Then
                .ColumnCount = 5
                .Columns(0).Name = "Node"
                .Columns(1).Name = "Angle"
                .Columns(2).Name = "X mm"
                .Columns(3).Name = "Y mm"
                .Columns(4).Name = "Z rad"
                .Columns(0).Width = 40
                .Columns(1).Width = 60
                .Columns(2).Width = 60
                .Columns(3).Width = 60
                .Columns(4).Width = 60
                For i = 1 To no_points
                    ' The node column is the loop index. X and Y get two decimals, and the
                    ' rotation is shown in exponent form, so 0.00123 appears as 1e-003.
                    .Rows.Insert(i - 1, Format(i, "0"), Format(gNode_Numbers(i, 2), "0"), _
                                        Format(delta_x(i), "0.00"), _
                                        Format(delta_y(i), "0.00"), _
                                        Format(delta_z(i), "0e+000"))
                Next

            End If

        End With
        ' Makes the form 10% wider than the grid; a 300-wide grid gives a form width of 330.
        frm_deflections.Width = 1.1 * frm_deflections.grdDeflections.Width

    End Sub
End Module
