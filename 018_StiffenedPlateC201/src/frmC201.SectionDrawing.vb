' Prints the code-check results onto a print page and draws a scaled cross-section of a stiffened
' plate into a bitmap, both from form fields that must already hold computed values when they are
' called. PrintCodeCheck_nu reads the precomputed interaction ratios (the mIR_ fields) and chooses
' which formulae to print from mIsContinuous and the signs of mMomentM1 or mMomentM2. It advances
' the caller's vertical cursor so later print routines continue below it. DrawSectionBMP reads the
' section object mS and mStiffenerType, fits the section to the requested pixel size, and returns
' a new bitmap showing the plate, the stiffener, the neutral axis and, optionally, dimension
' annotations.
Imports System.Math

Partial Public Class frmC201
    Inherits System.Windows.Forms.Form

#Region " Global & class-wide Variable Declarations"
#End Region
#Region " Printing"


    ''' <summary>
    ''' y is passed ByRef as the page's running vertical position. Every printed row moves it down
    ''' by one font height, and the routine returns with y three lines below the last result so the
    ''' next block can start there.
    ''' </summary>
    Public Sub PrintCodeCheck_nu(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)
        'PRINTS DESIGN CHECK CALCULATIONS TO PAGE
        '
        '-----------------------------------------
        'SET UP PRINTING FORMATS
        Dim ColWid As Integer = e.MarginBounds.Width / 10
        ' The margin width is split into ten equal columns. ColWid is an Integer, so the width is
        ' rounded: a 650-unit margin gives 65. Results are printed two per row, in column 0 and
        ' column 4.
        Dim ColX0 As Single = e.MarginBounds.X
        Dim ColX1 As Single = e.MarginBounds.X + ColWid
        Dim ColX2 As Single = e.MarginBounds.X + 2 * ColWid
        Dim ColX3 As Single = e.MarginBounds.X + 3 * ColWid
        Dim ColX4 As Single = e.MarginBounds.X + 4 * ColWid
        Dim ColX5 As Single = e.MarginBounds.X + 5 * ColWid
        Dim ColX6 As Single = e.MarginBounds.X + 6 * ColWid
        Dim ColX7 As Single = e.MarginBounds.X + 7 * ColWid
        Dim ColX8 As Single = e.MarginBounds.X + 8 * ColWid
        Dim ColX9 As Single = e.MarginBounds.X + 9 * ColWid

        ' A fixed-width font keeps the "(7.xx) = " labels aligned. The fonts are disposed at the
        ' end of the routine.
        Dim fontNorm As New Font("Courier New", 10, FontStyle.Regular)
        Dim fontBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim fontBoldUnder As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
        ' The row height comes from the printer Graphics, so the line spacing matches the actual
        ' page resolution.
        Dim Yincr As Single = fontNorm.GetHeight(e.Graphics)
        Dim SizeHead As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        Dim RectHead As New RectangleF

        'PRINT HEADERS
        e.Graphics.DrawString("7.0 Verification", fontBold, Brushes.Black, ColX0, y)
        y += Yincr
        ' This chooses the loading-side heading with the same test used for the interaction
        ' formulae below. For a continuous member, a negative M1 means plate side; otherwise a
        ' positive M2 means plate side.
        If mIsContinuous Then
            If mMomentM1 < 0 Then
                e.Graphics.DrawString("Plate side loading", fontNorm, Brushes.Black, ColX0, y)
            Else
                e.Graphics.DrawString("Stiffener side", fontNorm, Brushes.Black, ColX0, y)
            End If
        Else
            If mMomentM2 > 0 Then
                e.Graphics.DrawString("Plate side loading", fontNorm, Brushes.Black, ColX0, y)
            Else
                e.Graphics.DrawString("Stiffener side", fontNorm, Brushes.Black, ColX0, y)
            End If
        End If
        ' The gamma symbol and the material factor go on the same row as the heading, in the fifth
        ' column.
        e.Graphics.DrawString(mchrGamma & "M = " & mGammaDNV.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
        y += Yincr


        e.Graphics.DrawString("7.7 Interaction formulae", fontNorm, Brushes.Black, ColX0, y)
        y += Yincr
        ' Continuous members print four ratios on two rows, either 7.50–7.53 or 7.54–7.57
        ' depending on the sign of M1.
        If mIsContinuous Then
            If mMomentM1 < 0 Then
                e.Graphics.DrawString("(7.50) = " & mIR_750.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
                e.Graphics.DrawString("(7.51) = " & mIR_751.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
                y += Yincr
                e.Graphics.DrawString("(7.52) = " & mIR_752.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
                e.Graphics.DrawString("(7.53) = " & mIR_753.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
                y += Yincr
            Else '7.54 TO 7.57
                e.Graphics.DrawString("(7.54) = " & mIR_754.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
                e.Graphics.DrawString("(7.55) = " & mIR_755.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
                y += Yincr
                e.Graphics.DrawString("(7.56) = " & mIR_756.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
                e.Graphics.DrawString("(7.57) = " & mIR_757.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
                y += Yincr
            End If
        Else
            If mMomentM2 > 0 Then '7.59 TO 7.60
                e.Graphics.DrawString("(7.59) = " & mIR_759.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
                e.Graphics.DrawString("(7.60) = " & mIR_760.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
                y += Yincr
            Else
                ' When M2 is not positive, its magnitude is compared with N_Sd times z*. For
                ' example, N_Sd = 100 and z* = 20 give a threshold of 2000: |M2| = 2500 prints
                ' 7.61/7.62, while |M2| = 1500 prints 7.63/7.64.
                If Abs(mMomentM2) >= mN_Sd * mZ_star Then
                    e.Graphics.DrawString("(7.61) = " & mIR_761.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
                    e.Graphics.DrawString("(7.62) = " & mIR_762.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
                    y += Yincr
                Else
                    e.Graphics.DrawString("(7.63) = " & mIR_763.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
                    e.Graphics.DrawString("(7.64) = " & mIR_764.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
                    y += Yincr
                End If
            End If
        End If
        ' Adds one blank line to separate the interaction block from the panel shear block.
        y += 1 * Yincr

        e.Graphics.DrawString("7.4 Panel shear", fontNorm, Brushes.Black, ColX0, y)
        y += Yincr
        e.Graphics.DrawString("(7.18) = " & mIR_718.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
        e.Graphics.DrawString("(7.19) = " & mIR_719.ToString("0.00"), fontNorm, Brushes.Black, ColX4, y)
        y += (2 * Yincr)


        e.Graphics.DrawString("7.8 Check shear", fontNorm, Brushes.Black, ColX0, y)
        y += Yincr
        e.Graphics.DrawString("(7.76) = " & mIR_776.ToString("0.00"), fontNorm, Brushes.Black, ColX0, y)
        y += (3 * Yincr)
        ' The fonts are released here; brushes come from the shared Brushes class and are not
        ' disposed.
        fontNorm.Dispose()
        fontBold.Dispose()
        fontBoldUnder.Dispose()

    End Sub
#End Region
    ''' <summary>
    ''' Returns a new bitmap that the caller owns. With ShowDimensions, 60 pixels of height are held
    ''' back for the dimension lines and labels drawn above the plate.
    ''' </summary>
    Public Function DrawSectionBMP(ByVal wid As Integer, ByVal hgt As Integer, Optional ByVal ShowDimensions As Boolean = False) As System.Drawing.Bitmap
        'RECREATES SECTION AS A MULTILINED POLY AND DRAWS IT
        '
        '--------------------------------------------------------------------------
        Dim bmp As New Bitmap(wid, hgt)
        ' All drawing goes to an in-memory Graphics on the bitmap, which is cleared to white
        ' first.
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)

        Dim f, B, D, tp, t, w, h As Single  'DIMENSIONS FOR SCALED DRAWING
        Dim x As Single = 0
        Dim y As Single = 0
        Dim xmax, ymax, scale As Single
        Dim plush As Boolean

        Dim TextFontBrush As SolidBrush
        Dim TextFontBrush2 As SolidBrush
        Dim TextFontBrush3 As SolidBrush
        Dim CriticalTextBrush As SolidBrush
        Dim TextFontBrush5 As SolidBrush
        Dim TextFontBrush6 As SolidBrush
        Dim BulbBrush As SolidBrush
        Dim PlateBrush As SolidBrush
        Dim FlangeBrush As SolidBrush
        Dim StiffenerBrush As SolidBrush
        Dim PolyBrushStiff As SolidBrush
        Dim LineCenterPen As Pen
        Dim DimPen As Pen
        Dim DimPenLite As Pen
        Dim DimPenPlate As Pen
        Dim StiffenerPolyPen As Pen

        Dim TextFont As Font
        Dim TextFont2 As Font
        Dim TextHt As Single
        Dim strText As String


        ' Holds the four corners of the bulb polygon. Point uses integer coordinates, so the
        ' Single values assigned to it are rounded.
        Dim stiffnerpoints(0 To 3) As Point  'DEFINE POINTS FOR TRAPIZODAL STIFFENERS

        LineCenterPen = New Pen(Color.Red, 2)
        LineCenterPen.DashStyle = Drawing2D.DashStyle.Dash
        DimPen = New Pen(Color.DarkSlateGray, 1)
        StiffenerPolyPen = New Pen(Color.Black, 0)
        DimPenPlate = New Pen(Color.Black, 0)
        DimPenLite = New Pen(Color.Black, 0)
        DimPenPlate.EndCap = Drawing2D.LineCap.ArrowAnchor
        DimPenPlate.StartCap = Drawing2D.LineCap.ArrowAnchor
        DimPenLite.StartCap = Drawing2D.LineCap.ArrowAnchor

        TextFont = New Font("Arial", 10, FontStyle.Regular)
        TextHt = TextFont.GetHeight
        TextFont2 = New Font("Arial", 9, FontStyle.Regular)

        CriticalTextBrush = New SolidBrush(Color.Red)
        TextFontBrush = New SolidBrush(Color.Blue)
        TextFontBrush5 = New SolidBrush(Color.Black)
        TextFontBrush6 = New SolidBrush(Color.Red)
        TextFontBrush3 = New SolidBrush(Color.Green)
        TextFontBrush2 = New SolidBrush(Color.White)
        StiffenerBrush = New SolidBrush(Color.DarkSlateGray)
        ' PolyBrushStiff is the same object as StiffenerBrush, so disposing StiffenerBrush at the
        ' end also releases it.
        PolyBrushStiff = StiffenerBrush
        FlangeBrush = New SolidBrush(Color.Gray)
        PlateBrush = New SolidBrush(Color.Red)
        BulbBrush = New SolidBrush(Color.Black)


        ' Moves the origin to the bitmap centre. The stiffener web is centred on x = 0 and spans y
        ' from -D/2 (plate side, top of image) to +D/2 (free end).
        g.TranslateTransform(wid / 2, hgt / 2)
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim factor As Double = 0.8
        If ShowDimensions Then
            ' The height-based scale fits plate thickness plus depth into 80% of the usable
            ' height. For example, hgt = 400, thickness 10 and depth 200 give 0.8 × 340 / 210 ≈
            ' 1.295 pixels per unit.
            scale = (factor * (hgt - 60)) / (mPlateT + mS.Depth)
        Else
            scale = (factor * hgt) / (mPlateT + mS.Depth)
        End If
        ' Scale to fit window
        xmax = Math.Max(mS.PlateEffectiveWidth, 2 * mS.flangewidth)
        ' The width limit uses the larger of the effective plate width and twice the flange width,
        ' and the smaller of the two scales wins. For example, wid = 500 and xmax = 600 give
        ' 0.667, which replaces 1.295; plush records whether height governed. A non-positive xmax
        ' keeps the height scale.
        If xmax > 0 Then
            ymax = factor * wid / xmax
            If scale < ymax Then
                plush = True
            Else
                scale = ymax
                plush = False
            End If
        Else
            plush = True
        End If

        ' These are the section dimensions converted to pixels with the chosen scale; all later
        ' geometry is built from them or from mS times scale.
        D = mS.Depth * scale
        B = mS.PlateEffectiveWidth * scale
        tp = mS.PlateThickness * scale
        t = mS.Thickness * scale
        f = mS.flangewidth * scale


        ' Any exception while drawing is reported in a message box, and the partly drawn bitmap is
        ' still returned.
        Try
            'DRAW PLATE
            x = -B / 2
            ' The plate is drawn directly above the stiffener's top edge, from -D/2 - tp up to
            ' -D/2, across the full scaled effective width.
            y = ((0 - D / 2) - (mS.PlateThickness * scale))
            w = B
            h = tp
            g.DrawRectangle(DimPen, x, y, w, h)
            g.FillRectangle(FlangeBrush, x, y, w, h)

            'DRAW FLATBAR LIP STIFFENER SECTION
            If mStiffenerType = "BF" Then
                ' Bulb-flat case: the web rectangle is drawn first, then a quadrilateral and a
                ' circle that form the bulb at the free end.
                x = -t / 2
                y = 0 - D / 2
                w = t
                h = D
                g.DrawRectangle(DimPen, x, y, w, h)
                g.FillRectangle(PolyBrushStiff, x, y, w, h)

                ' The polygon starts at the web's bottom-left corner, runs left by the bulb
                ' height, rises by the bulb diameter, and returns to the web face BulbWidth above
                ' the free end.
                stiffnerpoints(0).X = -t / 2
                stiffnerpoints(0).Y = D / 2
                stiffnerpoints(1).X = (-t / 2) - (mS.BulbHeight * scale)
                stiffnerpoints(1).Y = stiffnerpoints(0).Y
                stiffnerpoints(2).X = stiffnerpoints(1).X
                stiffnerpoints(2).Y = stiffnerpoints(1).Y - (2 * mS.BulbRadius * scale)
                stiffnerpoints(3).X = stiffnerpoints(0).X
                stiffnerpoints(3).Y = stiffnerpoints(0).Y - (mS.BulbWidth * scale)

                g.DrawPolygon(DimPen, stiffnerpoints)
                g.FillPolygon(PolyBrushStiff, stiffnerpoints)


                ' The circle has diameter 2 × BulbRadius and spans horizontally from p1.X - r to
                ' p1.X + r. Vertically it runs from p2.Y down to p1.Y, so it is centred on the
                ' polygon's outer edge and rounds it off.
                x = stiffnerpoints(1).X - (mS.BulbRadius * scale)
                y = stiffnerpoints(2).Y
                w = 2 * mS.BulbRadius * scale
                h = w
                g.DrawEllipse(DimPen, x, y, w, h)
                g.FillEllipse(PolyBrushStiff, x, y, w, h)
            Else
                x = -t / 2
                y = 0 - D / 2
                w = t
                h = D
                g.DrawRectangle(DimPen, x, y, w, h)
                g.FillRectangle(PolyBrushStiff, x, y, w, h)

                ' The flange's right edge lines up with the web's right face (x + w = t/2), and it
                ' extends left by the flange width. It sits flush with the free end and uses the
                ' web thickness t as its height.
                x = t / 2 - (mS.flangewidth * scale)
                y = (D / 2) - t
                w = mS.flangewidth * scale
                h = t
                g.DrawRectangle(DimPen, x, y, w, h)
                g.FillRectangle(PolyBrushStiff, x, y, w, h)
            End If



            'DRAW AND LABEL NEUTRAL AXIS LENGTH OF LINE IS TWO TIMES MAXIMUM PROPORTION
            Dim strSize As SizeF = g.MeasureString("X", TextFont)  'HOLDER FOR STRING SIZE

            'DRAW NEUTRAL AXIS y IN RED DASHED PEN
            x = 0 - wid / 10
            ' The neutral axis is drawn NAoffsetBase above the free end, running from -wid/10 to
            ' +wid/10 about the centre.
            y = (D / 2) - (mS.NAoffsetBase * scale)
            Dim x2 As Single = -x
            Dim y2 As Single = y
            g.DrawLine(LineCenterPen, x, y, x2, y2)  'NA lines
            'GET MEASURE OF STRING FOR 'y'
            x -= strSize.Width
            ' Both "y" labels are centred vertically on the axis line. The left one is shifted one
            ' character width so it ends where the line starts.
            y = (D / 2) - (mS.NAoffsetBase * scale) - TextHt / 2
            g.DrawString("y", TextFont, PlateBrush, x, y)
            g.DrawString("y", TextFont, PlateBrush, x2, y)

            ' The dimension lines sit above the plate: the width arrow 20 px up, its end ticks
            ' from 15 to 25 px up, and the width value 40 px up. This keeps them within the 60 px
            ' reserved when the scale was computed.
            If ShowDimensions Then
                'TD
                x = (-mS.PlateEffectiveWidth * scale / 2)
                y = ((0 - D / 2) - (mS.PlateThickness * scale) - 20)
                x2 = -x
                y2 = y
                g.DrawLine(DimPenPlate, x, y, x2, y2)

                'PLATE WIDTH, B
                x = -mS.PlateEffectiveWidth * scale / 2
                y = ((0 - D / 2) - (mS.PlateThickness * scale) - 15)
                x2 = x
                y2 = (y - 10)
                g.DrawLine(StiffenerPolyPen, x, y, x, y2)

                x = mS.PlateEffectiveWidth * scale / 2
                y = ((0 - D / 2) - (mS.PlateThickness * scale) - 15)
                x2 = x
                y2 = (y - 10)
                g.DrawLine(StiffenerPolyPen, x, y, x, y2)

                ''LABEL B, PLATE WIDTH
                strSize = g.MeasureString(Format(mS.PlateEffectiveWidth, "0.0"), TextFont2)
                x = -strSize.Width / 2
                y = ((0 - D / 2) - (mS.PlateThickness * scale) - 40)
                strText = Format(mS.PlateEffectiveWidth, "0.0")
                g.DrawString(strText, TextFont2, TextFontBrush5, x, y)


                ''DIMENSION TO N.A.x
                x = mS.PlateEffectiveWidth * scale / 4
                ' A double-headed arrow at a quarter of the plate width runs from the free end up
                ' to the neutral axis. Each end gets a 10 px horizontal tick centred on the arrow.
                y = D / 2
                x2 = x
                y2 = y - (mS.NAoffsetBase * scale)
                g.DrawLine(DimPenPlate, x, y, x2, y2)
                x -= 5
                x2 = x + 10
                g.DrawLine(StiffenerPolyPen, x, y, x2, y)

                ''LABEL N.A.y
                x = (mS.PlateEffectiveWidth * scale / 4) - 5
                x2 = x + 10
                g.DrawLine(StiffenerPolyPen, x, y2, x2, y2)


                'NAoffset
                strText = Format(mS.NAoffsetBase, "0.0")
                ' The offset value is written beside the arrow, halfway between the free end and
                ' the axis.
                g.DrawString(strText, TextFont2, TextFontBrush5, x2, (y + y2) / 2)


                'YP
                x = ((-mS.PlateEffectiveWidth * scale * 0.4))
                ' Two 10 px leaders at 0.4 of the plate width mark the plate's faces. One runs up
                ' from the top face and one runs down from the underside. The thickness value is
                ' written at the end of the lower leader.
                y = (0 - D / 2) - (mS.PlateThickness * scale)
                x2 = x
                y2 = (0 - D / 2) - (mS.PlateThickness * scale) - 10
                g.DrawLine(DimPenLite, x, y, x2, y2)
                'YF
                x += 0
                y = (0 - D / 2)
                x2 = x
                y2 = y + 10
                g.DrawLine(DimPenLite, x, y, x2, y2)

                'PLATETHICK
                strText = Format(mS.platethickness, "0.0")
                g.DrawString(strText, TextFont2, TextFontBrush5, x2, y2)

            End If
        Catch ex As Exception
            ' Shows the full exception text, including the stack trace, as a critical message.
            MsgBox(ex.ToString, MsgBoxStyle.Critical)
        End Try

        ' Every pen, font and brush created above is disposed, along with the Graphics. The bitmap
        ' itself is left undisposed because it is returned.
        g.Dispose()
        LineCenterPen.Dispose()
        DimPen.Dispose()
        DimPenLite.Dispose()
        DimPenPlate.Dispose()
        StiffenerPolyPen.Dispose()
        TextFont.Dispose()
        TextFont2.Dispose()
        CriticalTextBrush.Dispose()
        TextFontBrush.Dispose()
        TextFontBrush2.Dispose()
        TextFontBrush3.Dispose()
        TextFontBrush5.Dispose()
        TextFontBrush6.Dispose()
        StiffenerBrush.Dispose()
        FlangeBrush.Dispose()
        PlateBrush.Dispose()
        BulbBrush.Dispose()

        Return bmp
    End Function

End Class
