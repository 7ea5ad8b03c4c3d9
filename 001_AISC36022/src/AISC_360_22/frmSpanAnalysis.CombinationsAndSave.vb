' Renders a multi-span beam and its loads into a bitmap and writes the beam definition to a
' plain-text file. DrawCombinationsBMP walks a 1-based collection of cBeam spans and places them
' end to end by scaling span lengths to the image width. It then draws point loads, moments,
' uniform and varying distributed loads, interior supports, span numbers and, optionally, end
' supports. SaveFile writes units, span lengths and section data from mcBeams, then the loads of
' each span from the collection DrawLoading returns, one value per line.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Math
Imports VectorFunctions360
Imports SectionPropertiesLib
Imports ReportStrings


Namespace AISC_360_22
Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    
    ''' <summary>
    ''' Returns a new bitmap that the caller owns; the Graphics, font, pens and brushes are disposed
    ''' before it returns. Glyph sizes scale with image height through y1, and horizontal positions
    ''' scale with image width through gacross, so the picture fits any requested size.
    ''' </summary>
    Private Function DrawCombinationsBMP(ByVal wid As Single, ByVal hgt As Single, ByVal colBeams As Collection, Optional ByVal ToPrinter As Boolean = False,
                                Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
        ' Draws the loaded beam on a defined size.

        Dim f1 As New Font("Arial", 10, FontStyle.Regular)

        'Pens
        Dim dPenRed As New SolidBrush(Color.Red)
        Dim dpen As New Pen(Color.DarkGray, 2)
        Dim dPenGray As New SolidBrush(Color.DarkGray)
        Dim dpenWhite As New SolidBrush(Color.Black)

        Dim penLoad As New Pen(Color.Black, 3)
        penLoad.StartCap = LineCap.ArrowAnchor
        Dim dpenArrowred As New Pen(Color.Black, 2)
        dpenArrowred.StartCap = LineCap.ArrowAnchor
        Dim dpenArrow As New Pen(Color.Black, 1)
        dpenArrowred.StartCap = LineCap.ArrowAnchor
        Dim dpenLine As New Pen(Color.Black, 1)

        Dim loadRect As RectangleF

        Dim gacross As Double, dacross As Double
        Dim xtailend As Double, dNxt As Integer, dy As Integer, dyEnd As Integer, cntBeams As Integer
        Dim x1 As Single, y1 As Single, z1 As Single
        Dim dPolyPoints(3) As PointF   ' vector polygon vertices
        Dim trianglePoint(2) As PointF
        Dim Dmax As Double

        Dim mycombination As cBeam

        Const PadLeft As Integer = 4

        ' Make the image to draw on.
        Dim bm As New Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)
        Dim gr As Graphics = Graphics.FromImage(bm)

        ' Fill the background.
        If ToPrinter Then
            gr.Clear(Color.White)
        Else
            gr.Clear(SystemColors.Control)
        End If

        gr.InterpolationMode = InterpolationMode.HighQualityBicubic
        gr.SmoothingMode = SmoothingMode.AntiAlias
        gr.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' Moves the origin to mid-height so y = 0 is the beam axis: negative y lies above the beam
        ' and positive y below, which the load sign tests rely on.
        gr.TranslateTransform(0, hgt / 2)

        gr.DrawLine(dpenLine, 0, 0, wid, 0)

        ' Figure out distances and draw the beam.
        x1 = CSng(0.1 * wid)
        ' y1 is the base glyph size; for a 200-pixel-high image it is 50, so point-load arrows run
        ' from 50 to 100 pixels off the axis.
        y1 = CSng(0.25 * hgt)


        dacross = wid / (mNumbSpans * mNumBeamNodes)
        ' Pixels per unit length over the whole beam; the 0.99 keeps the right end just inside the
        ' image. For wid 500 and mTotalLength 20, gacross is 24.75.
        gacross = 0.99 * wid / mTotalLength

        ' The loop bound is mNumbSpans, so colBeams must hold at least that many items or the
        ' lookup fails.
        For cntBeams = 1 To mNumbSpans
            mycombination = colBeams(cntBeams)
            If cntBeams = 1 Then
                xtailend = 0
            Else
                ' xtailend accumulates the scaled lengths of earlier spans to give this span's
                ' start pixel; with a first span of 8 and gacross 24.75, span 2 starts at 198.
                xtailend += colBeams(cntBeams - 1).span * gacross
            End If


            For Each theLoad As cBeamLoad In mycombination.cLoads

                Select Case theLoad.Key
                    Case BeamLoadTypes.ptLoad
                        If theLoad.PointValue = 0 Then Continue For
                        dNxt = CInt(xtailend + gacross * theLoad.Dist_a)
                        dy = CInt(-y1)
                        dyEnd = CInt(dy - y1)
                        ' Positive loads are drawn above the beam from -y1 to -2*y1 with the
                        ' arrowhead at -y1, pointing down at the beam; negative loads mirror below
                        ' and point up.
                        If theLoad.PointValue >= 0 Then
                            gr.DrawLine(penLoad, dNxt, dy, dNxt, dyEnd)
                        Else
                            gr.DrawLine(penLoad, dNxt, -dy, dNxt, -dyEnd)
                        End If
                    Case BeamLoadTypes.Mload

                        If theLoad.PointValue = 0 Then Continue For
                        dNxt = CInt(xtailend + theLoad.Dist_a * gacross)
                        ' The arc sits in a y1-sized square centred on the axis whose right edge
                        ' is the load position. The sign picks the sweep direction, and the pen's
                        ' start cap puts the arrowhead at 90 degrees, the bottom of the circle.
                        loadRect.X = dNxt - 1 * y1
                        loadRect.Y = -0.5 * y1
                        loadRect.Width = 1 * y1
                        loadRect.Height = 1 * y1

                        If theLoad.PointValue < 0 Then
                            gr.DrawArc(dpenArrowred, loadRect, 90, -275)
                        Else
                            gr.DrawArc(dpenArrowred, loadRect, 90, 275)
                        End If

                    Case BeamLoadTypes.UDL

                        If theLoad.UDL1 = 0 Then Continue For
                        ' The block spans Dist_a to Dist_b with height y1/2; for a positive load
                        ' it fills from -y1/2 up to the axis.
                        loadRect.X = CSng(xtailend + theLoad.Dist_a * gacross)
                        loadRect.Y = -0.5 * y1
                        loadRect.Width = CSng(gacross * (theLoad.Dist_b - theLoad.Dist_a))
                        loadRect.Height = 0.5 * y1

                        If theLoad.UDL1 >= 0 Then
                            gr.FillRectangle(dPenGray, loadRect)
                        Else
                            ' Negating Y places a negative load's block between y1/2 and y1 below
                            ' the axis.
                            loadRect.Y = -loadRect.Y
                            gr.FillRectangle(dPenGray, loadRect)
                        End If


                    Case BeamLoadTypes.VariableUDL

                        If theLoad.UDL1 = 0 And theLoad.UDL2 = 0 Then Continue For
                        ' Both ordinates are divided by the larger magnitude so the taller end
                        ' reaches y1. Dmax cannot be zero because the both-zero case was skipped.
                        ' With UDL1 = 2, UDL2 = 4 and y1 = 50, the left edge rises 25 pixels and
                        ' the right 50.
                        Dmax = Max(Abs(theLoad.UDL1), Abs(theLoad.UDL2))
                        dPolyPoints(0).X = CSng(xtailend + theLoad.Dist_a * gacross)  ' start of first beam
                        dPolyPoints(0).Y = 0
                        dPolyPoints(1).X = CSng(xtailend + theLoad.Dist_a * gacross)
                        dPolyPoints(1).Y = CSng(-theLoad.UDL1 / Dmax * y1)
                        dPolyPoints(2).X = CSng(xtailend + theLoad.Dist_b * gacross)
                        dPolyPoints(2).Y = CSng(-theLoad.UDL2 / Dmax * y1)
                        dPolyPoints(3).X = CSng(xtailend + theLoad.Dist_b * gacross)
                        dPolyPoints(3).Y = 0
                        gr.FillPolygon(dpenWhite, dPolyPoints)

                End Select
            Next theLoad

            ' Each span after the first gets a 10-pixel-wide triangle with its apex on the axis at
            ' the span start, marking the shared support.
            If cntBeams > 1 Then
                trianglePoint(0).X = CSng(xtailend)
                trianglePoint(0).Y = 0
                trianglePoint(1).X = CSng(xtailend + 5)
                trianglePoint(1).Y = 5
                trianglePoint(2).X = CSng(xtailend - 5)
                trianglePoint(2).Y = trianglePoint(1).Y

                gr.FillPolygon(dpenWhite, trianglePoint)
            End If
        Next

        ' Span numbers are written just below the axis: the first at PadLeft, and each later one 4
        ' pixels right of its span's scaled start.
        dNxt = PadLeft
        dy = 0

        gr.DrawString("1", f1, Brushes.Black, dNxt, dy)
        For cntBeams = 2 To colBeams.Count
            dNxt += colBeams(cntBeams - 1).span * gacross
            gr.DrawString(cntBeams, f1, Brushes.Black, dNxt + 4, dy)
        Next
        If DrawSupports Then
            ' End supports are sized from z1, half of y1. The start support is drawn at x = 0 and
            ' the end support at the right image edge. "free" draws nothing, and so does any
            ' string not listed.
            z1 = y1 / 2

            loadRect.Height = z1
            loadRect.Width = z1
            loadRect.X = 0
            loadRect.Y = -loadRect.Height / 2

            Select Case mEC_start
                Case "pin"
                    loadRect.Height = z1
                    loadRect.Width = z1
                    loadRect.X = 0
                    loadRect.Y = -loadRect.Height / 2
                    gr.DrawEllipse(Pens.Black, loadRect)

                Case "fixed"
                    loadRect.Height = y1
                    loadRect.Width = z1 / 2
                    loadRect.X = 0
                    loadRect.Y = -loadRect.Height / 2
                    gr.FillRectangle(Brushes.Black, loadRect)

                Case "free"

                ' A sliding start is two circles, one above and one below the axis, with a bar of
                ' height y1 and width y1/4 just right of them at x = z1.
                Case "slide"
                    loadRect.Height = z1
                    loadRect.Width = loadRect.Height
                    loadRect.X = 0
                    loadRect.Y = -loadRect.Height
                    gr.DrawEllipse(Pens.Black, loadRect)
                    loadRect.Y = 0
                    gr.DrawEllipse(Pens.Black, loadRect)

                    loadRect.Height = y1
                    loadRect.Width = loadRect.Height / 4
                    loadRect.X = z1
                    loadRect.Y = -loadRect.Height / 2
                    gr.FillRectangle(Brushes.Black, loadRect)

            End Select

            ' The rectangle is preset for the pin case, right-aligned at wid; the other cases
            ' overwrite it.
            loadRect.Height = z1
            loadRect.Width = loadRect.Height
            loadRect.X = wid - loadRect.Width
            loadRect.Y = -loadRect.Height / 2

            '----------------------------------------
            Select Case mEC_end
                Case "pin"
                    gr.DrawEllipse(Pens.Black, loadRect)

                Case "fixed"
                    loadRect.Height = y1
                    loadRect.Width = z1 / 2
                    loadRect.X = wid - loadRect.Width
                    loadRect.Y = -loadRect.Height / 2
                    gr.FillRectangle(Brushes.Black, loadRect)

                Case "free"

                Case "slide"
                    loadRect.Height = z1
                    loadRect.Width = loadRect.Height
                    loadRect.X = wid - loadRect.Width
                    loadRect.Y = -loadRect.Height
                    gr.DrawEllipse(Pens.Black, loadRect)
                    loadRect.Y = 0
                    gr.DrawEllipse(Pens.Black, loadRect)

                    loadRect.Height = y1
                    loadRect.Width = loadRect.Height / 4
                    ' The bar sits left of the circles, mirroring the start support.
                    loadRect.X = wid - z1 - loadRect.Width
                    loadRect.Y = -loadRect.Height / 2
                    gr.FillRectangle(Brushes.Black, loadRect)

            End Select
        End If

        ' Only the bitmap survives; everything else created here is released.
        gr.Dispose()
        f1.Dispose()
        dPenRed.Dispose()
        dpen.Dispose()
        dPenGray.Dispose()
        dpenWhite.Dispose()
        penLoad.Dispose()
        dpenArrowred.Dispose()
        dpenArrow.Dispose()
        dpenLine.Dispose()

        Return bm
    End Function

    ''' <summary>
    ''' Writes a line-based text file in a fixed order: header, units, span count, five span
    ''' lengths, five section lines, then the loads of each span. OpenMode.Output replaces any
    ''' existing file of that name.
    ''' </summary>
    Private Sub SaveFile(ByVal fname As String)

        ' Open the file for output.
        Dim fnum As Short = FreeFile()
        Dim thisBeam As cBeam

        FileOpen(fnum, fname, OpenMode.Output)

        ' Write the beam.
        PrintLine(fnum, "Beam analysis")
        PrintLine(fnum, mUnits)
        PrintLine(fnum, mNumbSpans)

        ' Five spans are written whatever mNumbSpans is, so mcBeams must hold at least five items
        ' or the Collection lookup throws.
        PrintLine(fnum, mcBeams(1).span)
        PrintLine(fnum, mcBeams(2).span)
        PrintLine(fnum, mcBeams(3).span)
        PrintLine(fnum, mcBeams(4).span)
        PrintLine(fnum, mcBeams(5).span)

        'Cross Sectional Elements 
        PrintLine(fnum, mcBeams(1).ax & " , " & mcBeams(1).Ibend & " , " & mcBeams(1).Description & " , " & mcBeams(1).Notes)
        ' Each section line joins ax, Ibend, Description and Notes with " , " separators, one line
        ' per span in span order.
        PrintLine(fnum, mcBeams(2).ax & " , " & mcBeams(2).Ibend & " , " & mcBeams(2).Description & " , " & mcBeams(2).Notes)
        PrintLine(fnum, mcBeams(3).ax & " , " & mcBeams(3).Ibend & " , " & mcBeams(3).Description & " , " & mcBeams(3).Notes)
        PrintLine(fnum, mcBeams(4).ax & " , " & mcBeams(4).Ibend & " , " & mcBeams(4).Description & " , " & mcBeams(4).Notes)
        PrintLine(fnum, mcBeams(5).ax & " , " & mcBeams(5).Ibend & " , " & mcBeams(5).Description & " , " & mcBeams(5).Notes)


        Dim mycombinations As Collection
        ' The loads are taken from the collection DrawLoading returns, with one cBeam per span,
        ' rather than from mcBeams.
        mycombinations = DrawLoading()


        ' The count written here tells a reader how many "span" blocks follow.
        PrintLine(fnum, mycombinations.Count)

        Dim tBeamLoad As cBeamLoad

        For cntBeam As Short = 1 To mycombinations.Count
            PrintLine(fnum, "span" & cntBeam)
            thisBeam = CType(mycombinations.Item(cntBeam), cBeam)
            ' Each load takes seven lines in a fixed order. No per-span load count is written, so
            ' a span's loads end at the next "span" line or at end of file.
            For Each tBeamLoad In thisBeam.cLoads

                PrintLine(fnum, tBeamLoad.Description)

                PrintLine(fnum, tBeamLoad.Key)
                PrintLine(fnum, tBeamLoad.PointValue)
                PrintLine(fnum, tBeamLoad.UDL1)
                PrintLine(fnum, tBeamLoad.UDL2)
                PrintLine(fnum, tBeamLoad.Dist_a)
                PrintLine(fnum, tBeamLoad.Dist_b)

            Next

        Next cntBeam
        ' The file is closed only after all spans are written.
        FileClose(fnum)
    End Sub
End Class
End Namespace
