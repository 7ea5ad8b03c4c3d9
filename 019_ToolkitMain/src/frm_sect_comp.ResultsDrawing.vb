Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text

Partial Friend Class frm_sect_comp
    Inherits System.Windows.Forms.Form

    Private Sub DisplayResultsAsText()
        Dim outText As String = ""

        ' Shows results in a textbox that allows text copy into the Clipboard
        ' Tab characters are used to align the text

        outText &= "xo, yo = distance from user origin to element centroid " & Chr(13) & Chr(10)
        outText &= "xc, yc = distance from section centroid to element centroid " & Chr(13) & Chr(10)
        outText = outText & "u, v are the section principal axes" & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        ' Each line is label, tab, value, CR LF, so pasted text splits into two columns.
        outText &= " Area" & Chr(9) & DisplayFormat_Text(mA_tot) & Chr(13) & Chr(10)
        outText &= " I.xx" & Chr(9) & DisplayFormat_Text(mI_xx) & Chr(13) & Chr(10)
        outText &= " I.yy" & Chr(9) & DisplayFormat_Text(mI_yy) & Chr(13) & Chr(10)
        outText &= " I.xy" & Chr(9) & DisplayFormat_Text(mI_xy) & Chr(13) & Chr(10)
        outText &= " Z.xx and Z.yy are elastic moduli" & Chr(13) & Chr(10)
        outText &= " Z.xx(top)" & Chr(9) & DisplayFormat_Text(mZ_xxt) & Chr(13) & Chr(10)
        outText &= " Z.xx(bottom)" & Chr(9) & DisplayFormat_Text(mZ_xxb) & Chr(13) & Chr(10)
        outText &= " Z.yy(left)" & Chr(9) & DisplayFormat_Text(mZ_yyl) & Chr(13) & Chr(10)
        outText &= " Z.yy(right)" & Chr(9) & DisplayFormat_Text(mZ_yyr) & Chr(13) & Chr(10)
        outText &= " Plastic mod Px" & Chr(9) & DisplayFormat_Text(mPlasticMod_X) & Chr(13) & Chr(10)
        outText &= " Plastic mod Py" & Chr(9) & DisplayFormat_Text(mPlasticMod_Y) & Chr(13) & Chr(10)
        outText &= " r.xx" & Chr(9) & DisplayFormat_Text(mr_xx) & Chr(13) & Chr(10)
        outText &= " r.yy" & Chr(9) & DisplayFormat_Text(mr_yy) & Chr(13) & Chr(10)
        outText &= " I.uu" & Chr(9) & DisplayFormat_Text(mI_uu) & Chr(13) & Chr(10)
        outText &= " I.vv" & Chr(9) & DisplayFormat_Text(mI_vv) & Chr(13) & Chr(10)
        outText &= " r.uu" & Chr(9) & DisplayFormat_Text(mr_uu) & Chr(13) & Chr(10)
        outText &= " r.vv" & Chr(9) & DisplayFormat_Text(mr_vv) & Chr(13) & Chr(10)
        outText &= " xo to centroid" & Chr(9) & DisplayFormat_Text(mXo_c) & Chr(13) & Chr(10)
        outText &= " yo to centroid" & Chr(9) & DisplayFormat_Text(mYo_c) & Chr(13) & Chr(10)
        outText &= " xp to centroid" & Chr(9) & DisplayFormat_Text(mXo_plastic) & Chr(13) & Chr(10)
        outText &= " yp to centroid" & Chr(9) & DisplayFormat_Text(mYo_plastic) & Chr(13) & Chr(10)
        outText &= " Theta from  xx,yy" & Chr(13) & Chr(10)
        ' Theta bypasses DisplayFormat_Text and always shows two decimals, matching lbl_out_19.
        outText &= " to u, v axes" & Chr(9) & mThetaSection.ToString("#,0.00") & Chr(13) & Chr(10)

        RTBresults.Text = outText
    End Sub
    ''' <summary>
    ''' Keep these thresholds the same as in DisplayFormat so the labels and the copyable text
    ''' agree.
    ''' </summary>
    Private Function DisplayFormat_Text(dat As Double)
        Dim txt As String

        ' Values within 1e-11 of zero are treated as rounding noise and shown at one decimal.
        ' Beyond 1e12 in size the Single conversion keeps about seven significant digits and may
        ' switch to E notation. Between −100 and 100 two decimals are kept, and one otherwise:
        ' 45.678 gives "45.68" and 12345.67 gives "12,345.7". Group and decimal marks follow the
        ' current culture.
        If dat < 0.00000000001 And dat > -0.00000000001 Then
            txt = Format(dat, "#,0.0")
        ElseIf dat > 1000000000000.0 Or dat < -1000000000000.0 Then
            txt = CStr(CSng(dat))
        ElseIf dat < 100 And dat > -100 Then
            txt = Format(dat, "#,0.00")
        Else
            txt = Format(dat, "#,0.0")
        End If
        Return txt
    End Function

    Private Sub Display_results()
        ' Shows results in labels

        'Area*****
        DisplayFormat(mA_tot, lbl_out_0)
        DisplayFormat(mI_xx, lbl_out_1)
        DisplayFormat(mI_yy, lbl_out_2)
        DisplayFormat(mI_xy, lbl_out_11)
        DisplayFormat(mZ_xxt, lbl_out_3)
        DisplayFormat(mZ_xxb, lbl_out_4)
        DisplayFormat(mZ_yyl, lbl_out_5)
        DisplayFormat(mZ_yyr, lbl_out_6)

        DisplayFormat(mr_xx, lbl_out_7)
        DisplayFormat(mr_yy, lbl_out_8)
        DisplayFormat(mI_uu, lbl_out_9)
        DisplayFormat(mI_vv, lbl_out_10)
        DisplayFormat(mr_uu, lbl_out_15)
        DisplayFormat(mr_vv, lbl_out_16)
        DisplayFormat(mXo_c, lbl_out_17)
        DisplayFormat(mYo_c, lbl_out_18)
        lbl_out_19.Text = Format(mThetaSection, "#,0.00")
        DisplayFormat(mPlasticMod_X, lbl_out_20)
        DisplayFormat(mPlasticMod_Y, lbl_out_21)
        DisplayFormat(mXo_plastic, lbl_out_22)
        DisplayFormat(mYo_plastic, lbl_out_23)


        ' The copyable text is rebuilt from the same fields after the labels, so both views show
        ' one set of values.
        DisplayResultsAsText()

    End Sub
    ''' <summary>
    ''' Same thresholds as DisplayFormat_Text; change both together.
    ''' </summary>
    Private Sub DisplayFormat(ByRef dat As Double, ByRef lbl As Label)
        If dat < 0.00000000001 And dat > -0.00000000001 Then
            lbl.Text = Format(dat, "#,0.0")
        ElseIf dat > 1000000000000.0 Or dat < -1000000000000.0 Then
            lbl.Text = CStr(CSng(dat))
        ElseIf dat < 100 And dat > -100 Then
            lbl.Text = Format(dat, "#,0.00")
        Else
            lbl.Text = Format(dat, "#,0.0")
        End If
    End Sub
    Public Function DrawSectionBMP(ByVal DrawOrigin As Boolean, ByVal DrawGeometricAxes As Boolean,
                        ByVal DrawPrincipalAxes As Boolean, ByVal DrawPlasticAxes As Boolean, ByVal DrawNumbers As Boolean,
                                    ByVal FillShapes As Boolean, ByVal wid As Integer, ByVal hgt As Integer) As Bitmap

        'The drawing made here is very similar to that of the memeber drawing.


        ' Draws the section and displays geometric and priciple axes
        ' There are two centroids one is on original axes the other is the
        ' principle axes centroid .. Xo, Yo; Xcen, Ycen One centroid is marked with
        ' "O" and the small cross location does not matter which centroid is which

        ' The centroid coinside if symmetric about one principle axis


        Dim X, Y As Single
        Dim scale_X, scale_Y As Double
        Dim ArcStartAngle, ArcEndAngle As Double
        Dim ArcAngleDeg As Double
        Dim ellipseWid, ellipseHgt As Double
        Dim X_print As Single = 0
        Dim Y_print As Single = 0
        Dim ArcEndDeg, kAngleOfArc As Single
        Dim ArcBeta, Beta As Double
        Dim X1ArcStart, Y1ArcStart, X2ArcStart, Y2ArcStart As Single
        Dim X1ArcEnd, Y1ArcEnd, X2ArcEnd, Y2ArcEnd As Single
        Dim ArcCentroidX1, ArcCentroidY1, ArcCentroidX2, ArcCentroidY2 As Single
        Dim TeeBarFlange As Single
        Dim TeeBarWeb As Single
        Dim kRadius, kfThick As Double
        Dim ArcRec As Rectangle
        Dim colSorted As New Collection
        Dim ptCollection() As Point

        ' With no elements the function returns Nothing without creating a bitmap, so callers must
        ' check for it.
        If mcElements.Count < 1 Then Exit Function

        Dim objBMP As Bitmap
        objBMP = New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)

        Dim GFXbmp As Graphics = Graphics.FromImage(objBMP)

        GFXbmp.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic ' Interpolation
        GFXbmp.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        GFXbmp.TextRenderingHint = TextRenderingHint.AntiAlias 'ClearTypeGridFit

        ' Axis and marker lengths are fractions of the bitmap width, not of the section, so they
        ' do not change with section size.
        Dim sectionWid As Single = wid / 4


        Dim penBlack As New Pen(Color.Black, 1)
        Dim penBlack0 As New Pen(Color.Black, 0)
        Dim penDashdBlack As New Pen(Color.Black, 1)
        Dim penBlue As New Pen(Color.Blue, 1)
        Dim penGreen As New Pen(Color.Green, 1)


        penDashdBlack.DashStyle = Drawing2D.DashStyle.Dash
        penBlue.EndCap = Drawing2D.LineCap.ArrowAnchor
        penGreen.EndCap = Drawing2D.LineCap.ArrowAnchor

        Dim fnt1 As New Font("Arial", 10, FontStyle.Regular)
        Dim fontBrushR As New SolidBrush(Color.Red)
        Dim fontBrushBk As New SolidBrush(Color.Black)
        Dim fontBrushBu As New SolidBrush(Color.Blue)
        Dim fontBrushRd As New SolidBrush(Color.Red)
        Dim fontBrushWhite As New SolidBrush(Color.White)

        ' Fill area
        Dim brushR1 As New SolidBrush(Color.LightGray)
        Dim brushC1 As New SolidBrush(Color.LightGray)
        Dim brushT1 As New SolidBrush(Color.LightGray)

        ' Calculate beam ends offsets so the element is centered.
        Dim Lx, Ly, LxNominal, LyNominal As Double

        ' Calc distances to move to translate origin to plot center
        Lx = mXright - mXleft
        Ly = mYtop - mYbott
        ' LxNominal is minus the midpoint of the x extents. For example, mXleft = -50 and mXright
        ' = 150 give Lx = 200 and LxNominal = -50, so the origin moves 50 times the drawing scale
        ' left of centre. Lx and Ly must not be zero, since the scales divide by
        ' them.
        LxNominal = Lx / 2 - mXright
        LyNominal = Ly / 2 - mYtop

        'Transform to scale to fittheplotwindow

        scale_X = 0.8 * wid / Math.Abs(Lx)
        ' The 0.8 factor leaves a margin around the section. Taking the smaller scale keeps x and
        ' y at one scale so circles stay round: wid 400, hgt 300, Lx 200 and Ly 100 give 1.6 and
        ' 2.4, so 1.6 is used.
        scale_Y = 0.8 * hgt / Math.Abs(Ly)

        Dim scale As Double = Math.Min(scale_X, scale_Y)

        ' Translate axes to middle of rectangle
        GFXbmp.TranslateTransform(CSng(wid / 2 + scale * LxNominal), CSng(hgt / 2 - scale * LyNominal))

        ' This will sort element pdf image so angles draw correctly ie less than 180 degrees.
        ' T drawn last should ensure that all angles are drawn correctly reagrdl of location.
        ' flanges are drawn last

        SortElements(colSorted)

        ' Section y points up and bitmap y points down; no flip transform is set, so every y
        ' passed to GDI+ is negated at the call. Later fills paint over earlier ones, so
        ' rectangles come last and the white inner fills of arcs and circles cannot cover them.
        For Each element As cElementSectC In colSorted
            Select Case element.ElementType

                Case "A"
                    ' This draws the fillet at the web root
                    ' This is done to show how the neutral axis will intersect the
                    ' web and flange. The neutral axis intersects the fillet arc
                    ' if this is done rather than wait until the principal axes are
                    ' drawn and intersect the fillet.


                    kRadius = element.Lr_Diam / 2 ' The radius is required to centroid of arc
                    kfThick = element.Ls_tw
                    Beta = element.Theta

                    ' Locate arc starting point at web and flange junction

                    ArcAngleDeg = element.Beta

                    ArcBeta = ArcAngleDeg / 2


                    ' TeeBarWeb is the distance from the arc centre to the element centroid, and
                    ' TeeBarFlange is the rest of the radius. For a solid sector (kfThick =
                    ' kRadius) the bracket reduces to 1, giving the sector centroid
                    ' 2r·sin(a)/(3a), where a is the half angle. For example, r = 10 with a 90°
                    ' arc gives TeeBarWeb 6.00 and TeeBarFlange 4.00. A zero arc angle divides by
                    ' zero here.
                    TeeBarFlange = kRadius * (1 - 2 * Math.Sin(ArcBeta) / (3 * ArcBeta) * (1 - kfThick / kRadius + 1 / (2 - kfThick / kRadius)))
                    TeeBarWeb = kRadius - TeeBarFlange

                    'Locate arc x,y starting at web
                    X = CSng(scale * (element.Xcentroid + TeeBarWeb * Math.Sin(Beta)))
                    Y = CSng(scale * (element.Ycentroid - TeeBarWeb * Math.Cos(Beta)))

                    ' Draw the arc here

                    kRadius = scale * kRadius
                    kfThick = scale * kfThick

                    If DrawNumbers Then GFXbmp.DrawString(CStr(element.ElementNumber), fnt1, Brushes.Red, scale * element.Xcentroid, -scale * element.Ycentroid)

                    'angles need to be redefined as inclined radii do not have angle =0
                    ArcStartAngle = mPi / 2 - ArcBeta + Beta
                    ArcEndAngle = ArcStartAngle + ArcAngleDeg

                    ' Straight end edges of the ring segment, from the outer radius in to the
                    ' inner radius, worked in y-up coordinates and negated when drawn.
                    ArcCentroidX1 = X + kRadius * Math.Cos(ArcStartAngle)
                    ArcCentroidY1 = Y + kRadius * Math.Sin(ArcStartAngle)
                    X1ArcStart = X + (kRadius - kfThick) * Math.Cos(ArcStartAngle)
                    Y1ArcStart = Y + (kRadius - kfThick) * Math.Sin(ArcStartAngle)


                    ArcCentroidX2 = X + kRadius * Math.Cos(ArcEndAngle)
                    ArcCentroidY2 = Y + kRadius * Math.Sin(ArcEndAngle)
                    X1ArcEnd = X + (kRadius - kfThick) * Math.Cos(ArcEndAngle)
                    Y1ArcEnd = Y + (kRadius - kfThick) * Math.Sin(ArcEndAngle)

                    GFXbmp.DrawLine(penBlack, ArcCentroidX1, -ArcCentroidY1, X1ArcStart, -Y1ArcStart)
                    GFXbmp.DrawLine(penBlack, ArcCentroidX2, -ArcCentroidY2, X1ArcEnd, -Y1ArcEnd)

                    'Draw rounded end to flange inside radius
                    kAngleOfArc = ArcAngleDeg * 180 / Math.PI
                    ArcEndDeg = (2 * Math.PI - ArcEndAngle) * 180 / Math.PI


                    ' Draw the Arc and Pie here
                    ArcRec.X = CInt(X - kRadius)
                    ArcRec.Y = CInt(-Y - kRadius)
                    ArcRec.Width = CInt(2 * kRadius)
                    ArcRec.Height = ArcRec.Width

                    GFXbmp.DrawArc(penBlack, ArcRec, ArcEndDeg, kAngleOfArc)


                    If FillShapes Then GFXbmp.FillPie(brushT1, ArcRec, ArcEndDeg, kAngleOfArc)

                    ' The white inner pie cuts the hole that leaves a ring segment kfThick thick,
                    ' and it paints over anything drawn there before. It is skipped only when the
                    ' inner radius is exactly zero, which is a solid sector.
                    If kRadius - kfThick <> 0 Then

                        kRadius = kRadius - kfThick
                        ArcRec.X = CInt(X - kRadius)
                        ArcRec.Y = CInt(-Y - kRadius)
                        ArcRec.Width = CInt(2 * kRadius)
                        ArcRec.Height = ArcRec.Width

                        GFXbmp.DrawArc(penBlack, ArcRec, ArcEndDeg, kAngleOfArc)
                        If FillShapes Then GFXbmp.FillPie(fontBrushWhite, ArcRec, ArcEndDeg, kAngleOfArc)

                    End If

                Case "C"

                    ' Draw circular element
                    X = CSng(scale * element.Xcentroid)
                    Y = CSng(scale * element.Ycentroid)
                    ' Lr_Diam is the outer diameter and Ls_tw the wall thickness; ellipseHgt holds
                    ' that thickness, not a height.
                    ellipseWid = scale * element.Lr_Diam
                    ellipseHgt = scale * element.Ls_tw
                    If DrawNumbers Then GFXbmp.DrawString(CStr(element.ElementNumber), fnt1, Brushes.Red, X, -Y)

                    ' The corner y and the size Y2ArcStart are both negated like coordinates. The
                    ' corner therefore sits at the circle's lower edge on screen, and the height
                    ' is passed as minus the diameter.
                    X1ArcStart = X - ellipseWid / 2
                    Y1ArcStart = Y - ellipseWid / 2
                    X2ArcStart = ellipseWid
                    Y2ArcStart = ellipseWid
                    GFXbmp.DrawEllipse(penBlack, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
                    If FillShapes Then GFXbmp.FillEllipse(brushC1, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)

                    ' The inner circle's diameter is reduced by twice the wall and its corner
                    ' moved in by one wall. Lr_Diam 100 and Ls_tw 10 at scale 1 give an 80-wide
                    ' circle 10 in from the outer corner, and its white fill hollows the tube.
                    X1ArcStart = X - ellipseWid / 2 + ellipseHgt
                    Y1ArcStart = Y - ellipseWid / 2 + ellipseHgt
                    X2ArcStart = ellipseWid - 2 * ellipseHgt
                    Y2ArcStart = X2ArcStart
                    GFXbmp.DrawEllipse(penBlack, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
                    If FillShapes Then GFXbmp.FillEllipse(fontBrushWhite, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
                Case "R"

                    ' Draw Rectangles for the Rectangular Elements

                    Dim dimWidth, dimHeight, ArcR1 As Double

                    dimWidth = element.Lr_Diam * scale
                    dimHeight = element.Ls_tw * scale
                    Beta = element.Theta

                    ' Angle of the diagonal from the width direction, used only by the y corner
                    ' formulas.
                    ArcR1 = Math.Atan(dimHeight / dimWidth)

                    ' if we want to geep track of rectanglular centroid
                    X = scale * element.Xcentroid
                    Y = scale * element.Ycentroid

                    If DrawNumbers Then
                        ' draw node number
                        GFXbmp.DrawString(CStr(element.ElementNumber), fnt1, Brushes.Red, X, -Y)
                    End If

                    'point1
                    X1ArcStart = X + dimWidth / 2 * Math.Cos(Beta) - dimHeight / 2 * Math.Sin(Beta)
                    Y1ArcStart = Y + Math.Sqrt(dimHeight ^ 2 + dimWidth ^ 2) / 2 * Math.Cos(mPi / 2 - ArcR1 - Beta)

                    'point2
                    X1ArcEnd = X - dimWidth / 2 * Math.Cos(Beta) - dimHeight / 2 * Math.Sin(Beta)
                    Y1ArcEnd = Y + Math.Sqrt(dimHeight ^ 2 + dimWidth ^ 2) / 2 * Math.Cos(mPi / 2 - ArcR1 + Beta)

                    'point4
                    X2ArcStart = X - dimWidth / 2 * Math.Cos(Beta) + dimHeight / 2 * Math.Sin(Beta)
                    Y2ArcStart = Y - Math.Sqrt(dimHeight ^ 2 + dimWidth ^ 2) / 2 * Math.Cos(mPi / 2 - ArcR1 - Beta)

                    'point3
                    X2ArcEnd = X + dimWidth / 2 * Math.Cos(Beta) + dimHeight / 2 * Math.Sin(Beta)
                    Y2ArcEnd = Y + Math.Sqrt(dimHeight ^ 2 + dimWidth ^ 2) / 2 * Math.Cos(mPi / 2 + ArcR1 - Beta)

                    ' Draw Rectangle
                    ReDim ptCollection(3)

                    ' Points go top-right, top-left, bottom-left, bottom-right, around the
                    ' perimeter, so the polygon does not cross itself. Point holds integers, so
                    ' each corner is rounded to a whole pixel here.
                    ptCollection(0).X = X1ArcStart
                    ptCollection(0).Y = -Y1ArcStart
                    ptCollection(1).X = X1ArcEnd
                    ptCollection(1).Y = -Y1ArcEnd
                    ptCollection(2).X = X2ArcStart
                    ptCollection(2).Y = -Y2ArcStart
                    ptCollection(3).X = X2ArcEnd
                    ptCollection(3).Y = -Y2ArcEnd
                    ' Draws the rectangle as a polygon
                    GFXbmp.DrawPolygon(penBlack, ptCollection)
                    If FillShapes Then GFXbmp.FillPolygon(brushR1, ptCollection)

            End Select

        Next

        'Draw centroid
        If DrawOrigin Then
            ' The xx, yy and u, v axes start at the drawing's (0, 0), while this "O" cross sits at
            ' (−mXo_c, −mYo_c) scaled. Its dashed arms are 0.25·sectionWid, i.e. wid/16, long.
            X1ArcStart = -mXo_c * scale
            Y1ArcStart = -mYo_c * scale
            X2ArcStart = X1ArcStart + 0.25 * sectionWid
            Y2ArcStart = Y1ArcStart
            GFXbmp.DrawLine(penDashdBlack, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            X2ArcStart = X1ArcStart
            Y2ArcStart = Y1ArcStart + 0.25 * sectionWid
            GFXbmp.DrawLine(penDashdBlack, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            GFXbmp.DrawString("O", fnt1, Brushes.Black, X1ArcStart, -Y1ArcStart)
        End If
        If DrawGeometricAxes Then
            'Draw section axes
            '  Strong axis
            X1ArcStart = 0
            Y1ArcStart = 0
            X2ArcStart = 0.5 * sectionWid
            Y2ArcStart = 0
            GFXbmp.DrawLine(penDashdBlack, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            GFXbmp.DrawString("xx", fnt1, Brushes.Black, X2ArcStart, -Y2ArcStart)
            '  Weak axis
            X1ArcStart = 0
            Y1ArcStart = 0
            X2ArcStart = 0
            Y2ArcStart = 0.5 * sectionWid
            GFXbmp.DrawLine(penDashdBlack, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            GFXbmp.DrawString("  yy", fnt1, Brushes.Black, X2ArcStart, -Y2ArcStart)
        End If
        If DrawPlasticAxes Then
            'Draw plastic axes
            ' Strong axis
            X1ArcStart = scale * mXp_plastic
            Y1ArcStart = scale * mYp_plastic
            ' The green arrows are half of sectionWid, i.e. wid/8, and start at mXp_plastic,
            ' mYp_plastic.
            X2ArcStart = X1ArcStart + 0.5 * sectionWid
            Y2ArcStart = Y1ArcStart
            GFXbmp.DrawLine(penGreen, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            GFXbmp.DrawString("xP", fnt1, Brushes.Green, X2ArcStart, -Y2ArcStart)
            ' Weak axis
            X2ArcStart = X1ArcStart
            Y2ArcStart = Y1ArcStart + 0.5 * sectionWid
            GFXbmp.DrawLine(penGreen, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            GFXbmp.DrawString("  yP", fnt1, Brushes.Green, X2ArcStart, -Y2ArcStart)
        End If
        If DrawPrincipalAxes Then
            ' Draw principal axes u,v
            X1ArcStart = 0
            Y1ArcStart = 0
            ' mThetaSection is in degrees and is converted to radians here. Because y is negated,
            ' positive angles turn counterclockwise on screen, and v is u turned a further 90°.
            X2ArcStart = sectionWid * Math.Cos(mThetaSection * mPi / 180)
            Y2ArcStart = sectionWid * Math.Sin(mThetaSection * mPi / 180)
            GFXbmp.DrawLine(penBlue, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            GFXbmp.DrawString("u", fnt1, Brushes.Black, X2ArcStart, -Y2ArcStart)


            X1ArcStart = 0
            Y1ArcStart = 0
            X2ArcStart = sectionWid * Math.Cos(mThetaSection * mPi / 180 + mPi / 2)
            Y2ArcStart = sectionWid * Math.Sin(mThetaSection * mPi / 180 + mPi / 2)
            GFXbmp.DrawLine(penBlue, X1ArcStart, -Y1ArcStart, X2ArcStart, -Y2ArcStart)
            GFXbmp.DrawString("v", fnt1, Brushes.Black, X2ArcStart, -Y2ArcStart)
        End If
        penBlack.Dispose()
        penBlack0.Dispose()
        penDashdBlack.Dispose()
        penBlue.Dispose()
        penGreen.Dispose()
        fnt1.Dispose()
        fontBrushR.Dispose()
        fontBrushBk.Dispose()
        fontBrushBu.Dispose()
        fontBrushRd.Dispose()
        fontBrushWhite.Dispose()
        brushR1.Dispose()
        brushC1.Dispose()
        brushT1.Dispose()
        GFXbmp.Dispose()
        Return objBMP
    End Function
    Private Sub SortElements(ByRef colSorted As Collection)
        ' This will sort element pdf image so angles draw correctly ie less than 180 degrees.
        ' T drawn last should ensure that all angles are drawn correctly reagrdl of location.
        ' flanges are drawn last

        Dim i As Short
        Dim j As cElementSectC

        ' mcElements is indexed from 1. Three passes put arcs first, then circles, then
        ' rectangles, keeping the original order within each type; any other type is left out and
        ' never drawn. Items are appended, so colSorted must arrive empty or elements are drawn
        ' twice. i is Short, so the passes reach at most 32,767 elements.
        For i = 1 To mcElements.Count
            j = CType(mcElements(i), cElementSectC)
            If j.ElementType = "A" Then
                colSorted.Add(j)
            End If
        Next
        For i = 1 To mcElements.Count
            j = CType(mcElements(i), cElementSectC)
            If j.ElementType = "C" Then
                colSorted.Add(j)
            End If
        Next
        For i = 1 To mcElements.Count
            j = CType(mcElements(i), cElementSectC)
            If j.ElementType = "R" Then
                colSorted.Add(j)
            End If
        Next
        For Each j In colSorted
            Debug.Print(j.ElementType)
        Next
    End Sub


    Private Sub DrawText_nu(ByVal txt As String, ByVal fntTxt As Font, ByVal br As Brush, ByVal x1 As Single, ByVal y1 As Single, ByVal g As Graphics, ByVal rotnDeg As Integer, ByVal wid As Single, ByVal hgt As Single)

        ' This is not used see chm "figure out rotating text.doc" for more info
        g.ScaleTransform(1, 1)
        g.DrawString(txt, fntTxt, Brushes.Black, x1, -y1)
        g.ResetTransform()
        g.TranslateTransform(wid / 2, hgt / 2)
        g.ScaleTransform(1, -1)
    End Sub

#Disable Warning IDE0051 ' Remove unused private members
    Private Sub DrawArcCircle_nu(ByVal X As Double, ByVal Y As Double, ByVal r As Double,
                                        ByRef ArcStart As Single, ByVal ArcAngle As Single, ByRef g As Graphics, ByVal p As Pen)
#Enable Warning IDE0051 ' Remove unused private members
        ' Drawing routine for drawing AND filling elliptical shapes like quadrants of
        ' flanged sections or circular arcs.
        ' This is aweful but it gets it working.

        ' draw lines from each end of arc to O so we know dtaring direction
        ' test and exit routine if angle is zero return error messageexpression
        If ArcAngle = 0 Then
            MsgBox("sub DrawArcCircle, Arc angle = zero")
            Return
        End If

        'If arc is circle then draw circle then exit sub
        If ArcAngle >= 2 * mPi Then
            Dim ptX As Single = CSng(X - r)
            Dim ptY As Single = CSng(Y - r)
            Dim dimX As Single = CSng(2 * r)
            Dim dimY As Single = dimX
            g.DrawEllipse(p, ptX, ptY, dimX, dimY)
            Debug.Print(" ArcAngle > 2.pi, Draw circle")
            Return
        End If

        ' t1 is the  starting angle
        ' t2 is the  end angle
        ' ArcAngle is the arc enclosed


        ' If angle is negative then it has already been lessened by 2.pi so no point dealing with it


        Dim t1 As Single  ' t1 start  value if start angle negative add 2.pi so stays in sequence
        ' A start angle beyond ±2π is reduced into [0, 2π) with Int, which floors. Taking mPi as
        ' π, 7 gives 0.717 and −7 gives 5.566. Starts within ±2π skip this step, and negative ones
        ' get 2π added below.
        If ArcStart > 2 * mPi Or ArcStart < -2 * mPi Then
            t1 = 2 * mPi * (ArcStart / (2 * mPi) - Int(ArcStart / (2 * mPi)))
        Else
            t1 = ArcStart
        End If
        If t1 < 0 Then t1 = 2 * mPi + t1

        Dim t2 As Single = t1 + ArcAngle
        Debug.Print(" EndAngle=" & t2)


        ' test arc end and draw arc pie separaately depending on thought many possilbities exist.

        If t2 < 2 * mPi Then
            'Draw Arc Angle
            Dim ArcRec As Rectangle
            ArcRec.X = CInt(X - r)
            ArcRec.Y = CInt(Y - r)
            ArcRec.Width = CInt(2 * r)
            ArcRec.Height = ArcRec.Width
            g.DrawArc(Pens.Black, ArcRec, -t1 * 180 / mPi, -ArcAngle * 180 / mPi)
        Else

            Dim ArcRec As Rectangle
            ArcRec.X = CInt(X - r)
            ArcRec.Y = CInt(Y - r)
            ArcRec.Width = CInt(2 * r)
            ArcRec.Height = ArcRec.Width
            g.DrawArc(p, ArcRec, -t1 * 180 / mPi, -(2 * mPi - t1) * 180 / mPi)

            If t2 - 2 * mPi > 0.000001 Then
                ArcRec.X = CInt(X - r)
                ArcRec.Y = CInt(Y - r)
                ArcRec.Width = CInt(2 * r)
                ArcRec.Height = ArcRec.Width
                g.DrawArc(p, ArcRec, t1 * 180 / mPi, (2 * mPi - t1) * 180 / mPi)
            End If
        End If
    End Sub

End Class
