Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports System.Drawing.Text

''' <summary>
''' Draws a complex section for frmViewComplexSection: the elements (arcs, rings, rectangles), the
''' user origin, the geometric, plastic and principal axes. The drawing is the one frm_sect_comp
''' makes in its own window, scaled to the bitmap given.
''' </summary>
Friend Class cDrawSection

    Private Const mPi As Single = 3.141593

    Public colElements As Collection

    'Outer region, measured from the section centroid
    Public mXright As Double
    Public mXleft As Double
    Public mYtop As Double
    Public mYbott As Double

    'Origin and u-v axes
    Public mXo_c As Double
    Public mYo_c As Double
    Public mXp_plastic As Double
    Public mYp_plastic As Double
    Public mThetaSection As Double

    Public Function cDrawSectionBMP(ByVal DrawOrigin As Boolean, ByVal DrawGeometricAxes As Boolean,
                        ByVal DrawPrincipalAxes As Boolean, ByVal DrawPlasticAxes As Boolean, ByVal DrawNumbers As Boolean,
                        ByVal FillShapes As Boolean, ByVal wid As Integer, ByVal hgt As Integer) As Bitmap

        Dim X, Y As Single
        Dim X1, Y1, X2, Y2 As Single
        Dim kRadius, kfThick, Beta, ArcAngle, ArcBeta, TeeBarFlange, TeeBarWeb As Double
        Dim ArcStartAngle, ArcEndAngle As Double
        Dim ArcRec As Rectangle

        If colElements Is Nothing OrElse colElements.Count < 1 Then Return Nothing
        If wid < 1 Or hgt < 1 Then Return Nothing

        Dim objBMP As New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(objBMP)
        g.Clear(Color.White)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = TextRenderingHint.AntiAlias

        Dim sectionWid As Single = wid / 4
        Dim penBlack As New Pen(Color.Black, 1)
        Dim penDashdBlack As New Pen(Color.Black, 1) With {.DashStyle = Drawing2D.DashStyle.Dash}
        Dim penBlue As New Pen(Color.Blue, 1) With {.EndCap = Drawing2D.LineCap.ArrowAnchor}
        Dim penGreen As New Pen(Color.Green, 1) With {.EndCap = Drawing2D.LineCap.ArrowAnchor}
        Dim fnt1 As New Font("Arial", 10, FontStyle.Regular)
        Dim brushFill As New SolidBrush(Color.LightGray)
        Dim brushWhite As New SolidBrush(Color.White)

        ' Centre the section extents in the bitmap, one scale for x and y.
        Dim Lx As Double = mXright - mXleft
        Dim Ly As Double = mYtop - mYbott
        If Lx = 0 Or Ly = 0 Then Return objBMP
        Dim scale As Double = Math.Min(0.8 * wid / Math.Abs(Lx), 0.8 * hgt / Math.Abs(Ly))
        g.TranslateTransform(CSng(wid / 2 + scale * (Lx / 2 - mXright)), CSng(hgt / 2 - scale * (Ly / 2 - mYtop)))

        ' Arcs first, then rings, then rectangles, so the white hollows never cover a rectangle.
        For Each sType As String In New String() {"A", "C", "R"}
            For Each element As cElementSectC In colElements
                If element.ElementType <> sType Then Continue For
                Select Case sType
                    Case "A"
                        kRadius = element.Lr_Diam / 2
                        kfThick = element.Ls_tw
                        Beta = element.Theta
                        ArcAngle = element.Beta
                        ArcBeta = ArcAngle / 2
                        TeeBarFlange = kRadius * (1 - 2 * Math.Sin(ArcBeta) / (3 * ArcBeta) * (1 - kfThick / kRadius + 1 / (2 - kfThick / kRadius)))
                        TeeBarWeb = kRadius - TeeBarFlange
                        X = CSng(scale * (element.Xcentroid + TeeBarWeb * Math.Sin(Beta)))
                        Y = CSng(scale * (element.Ycentroid - TeeBarWeb * Math.Cos(Beta)))
                        kRadius = scale * kRadius
                        kfThick = scale * kfThick
                        If DrawNumbers Then g.DrawString(CStr(element.ElementNumber), fnt1, Brushes.Red, CSng(scale * element.Xcentroid), CSng(-scale * element.Ycentroid))
                        ArcStartAngle = mPi / 2 - ArcBeta + Beta
                        ArcEndAngle = ArcStartAngle + ArcAngle
                        g.DrawLine(penBlack, CSng(X + kRadius * Math.Cos(ArcStartAngle)), CSng(-(Y + kRadius * Math.Sin(ArcStartAngle))),
                                   CSng(X + (kRadius - kfThick) * Math.Cos(ArcStartAngle)), CSng(-(Y + (kRadius - kfThick) * Math.Sin(ArcStartAngle))))
                        g.DrawLine(penBlack, CSng(X + kRadius * Math.Cos(ArcEndAngle)), CSng(-(Y + kRadius * Math.Sin(ArcEndAngle))),
                                   CSng(X + (kRadius - kfThick) * Math.Cos(ArcEndAngle)), CSng(-(Y + (kRadius - kfThick) * Math.Sin(ArcEndAngle))))
                        Dim sweepDeg As Single = CSng(ArcAngle * 180 / Math.PI)
                        Dim startDeg As Single = CSng((2 * Math.PI - ArcEndAngle) * 180 / Math.PI)
                        ArcRec = New Rectangle(CInt(X - kRadius), CInt(-Y - kRadius), CInt(2 * kRadius), CInt(2 * kRadius))
                        g.DrawArc(penBlack, ArcRec, startDeg, sweepDeg)
                        If FillShapes Then g.FillPie(brushFill, ArcRec, startDeg, sweepDeg)
                        If kRadius - kfThick <> 0 Then
                            kRadius = kRadius - kfThick
                            ArcRec = New Rectangle(CInt(X - kRadius), CInt(-Y - kRadius), CInt(2 * kRadius), CInt(2 * kRadius))
                            g.DrawArc(penBlack, ArcRec, startDeg, sweepDeg)
                            If FillShapes Then g.FillPie(brushWhite, ArcRec, startDeg, sweepDeg)
                        End If

                    Case "C"
                        X = CSng(scale * element.Xcentroid)
                        Y = CSng(scale * element.Ycentroid)
                        Dim dOut As Single = CSng(scale * element.Lr_Diam)
                        Dim tw As Single = CSng(scale * element.Ls_tw)
                        If DrawNumbers Then g.DrawString(CStr(element.ElementNumber), fnt1, Brushes.Red, X, -Y)
                        g.DrawEllipse(penBlack, X - dOut / 2, -Y - dOut / 2, dOut, dOut)
                        If FillShapes Then g.FillEllipse(brushFill, X - dOut / 2, -Y - dOut / 2, dOut, dOut)
                        Dim dIn As Single = dOut - 2 * tw
                        If dIn > 0 Then
                            g.DrawEllipse(penBlack, X - dIn / 2, -Y - dIn / 2, dIn, dIn)
                            If FillShapes Then g.FillEllipse(brushWhite, X - dIn / 2, -Y - dIn / 2, dIn, dIn)
                        End If

                    Case "R"
                        Dim w As Double = element.Lr_Diam * scale
                        Dim h As Double = element.Ls_tw * scale
                        Beta = element.Theta
                        X = CSng(scale * element.Xcentroid)
                        Y = CSng(scale * element.Ycentroid)
                        If DrawNumbers Then g.DrawString(CStr(element.ElementNumber), fnt1, Brushes.Red, X, -Y)
                        ' Corners of the rectangle turned by Theta (counter-clockwise, y up).
                        Dim pts(3) As PointF
                        Dim cx() As Double = {w / 2, -w / 2, -w / 2, w / 2}
                        Dim cy() As Double = {h / 2, h / 2, -h / 2, -h / 2}
                        For k As Integer = 0 To 3
                            pts(k).X = CSng(X + cx(k) * Math.Cos(Beta) - cy(k) * Math.Sin(Beta))
                            pts(k).Y = CSng(-(Y + cx(k) * Math.Sin(Beta) + cy(k) * Math.Cos(Beta)))
                        Next
                        g.DrawPolygon(penBlack, pts)
                        If FillShapes Then g.FillPolygon(brushFill, pts)
                End Select
            Next
        Next

        If DrawOrigin Then
            X1 = CSng(-mXo_c * scale) : Y1 = CSng(-mYo_c * scale)
            g.DrawLine(penDashdBlack, X1, -Y1, X1 + 0.25F * sectionWid, -Y1)
            g.DrawLine(penDashdBlack, X1, -Y1, X1, -(Y1 + 0.25F * sectionWid))
            g.DrawString("O", fnt1, Brushes.Black, X1, -Y1)
        End If
        If DrawGeometricAxes Then
            g.DrawLine(penDashdBlack, 0, 0, 0.5F * sectionWid, 0)
            g.DrawString("xx", fnt1, Brushes.Black, 0.5F * sectionWid, 0)
            g.DrawLine(penDashdBlack, 0, 0, 0, -0.5F * sectionWid)
            g.DrawString("  yy", fnt1, Brushes.Black, 0, -0.5F * sectionWid)
        End If
        If DrawPlasticAxes Then
            X1 = CSng(scale * mXp_plastic) : Y1 = CSng(scale * mYp_plastic)
            g.DrawLine(penGreen, X1, -Y1, X1 + 0.5F * sectionWid, -Y1)
            g.DrawString("xP", fnt1, Brushes.Green, X1 + 0.5F * sectionWid, -Y1)
            g.DrawLine(penGreen, X1, -Y1, X1, -(Y1 + 0.5F * sectionWid))
            g.DrawString("  yP", fnt1, Brushes.Green, X1, -(Y1 + 0.5F * sectionWid))
        End If
        If DrawPrincipalAxes Then
            X2 = CSng(sectionWid * Math.Cos(mThetaSection * mPi / 180))
            Y2 = CSng(sectionWid * Math.Sin(mThetaSection * mPi / 180))
            g.DrawLine(penBlue, 0, 0, X2, -Y2)
            g.DrawString("u", fnt1, Brushes.Black, X2, -Y2)
            X2 = CSng(sectionWid * Math.Cos(mThetaSection * mPi / 180 + mPi / 2))
            Y2 = CSng(sectionWid * Math.Sin(mThetaSection * mPi / 180 + mPi / 2))
            g.DrawLine(penBlue, 0, 0, X2, -Y2)
            g.DrawString("v", fnt1, Brushes.Black, X2, -Y2)
        End If

        g.Dispose()
        penBlack.Dispose() : penDashdBlack.Dispose() : penBlue.Dispose() : penGreen.Dispose()
        fnt1.Dispose() : brushFill.Dispose() : brushWhite.Dispose()
        Return objBMP
    End Function

End Class
