' Renders two diagrams of a continuous beam as bitmaps and writes the beam model to a plain-text
' file. The shear routine scales the plotted shear values held in the form's arrays to the bitmap
' height, draws them about a centre line and labels each span's end shears. The loading routine
' draws each span's loads, the intermediate supports, the span numbers and, optionally, the end
' conditions. Both drawing routines return a new bitmap that the caller owns, after disposing
' their own Graphics, pens, brushes and fonts. The save routine writes a header, five spans'
' lengths and section properties, and then the loads of the collection returned by DrawLoading.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic.FileIO.FileSystem


Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "Private Variables"

#End Region

    ''' <summary>
    ''' Returns a wid by hgt shear-force diagram; zero_limit is the magnitude at or below which the
    ''' largest shear counts as zero, in which case only the centre line and the end-shear labels
    ''' are drawn.
    ''' </summary>
    Private Function DrawShearforceBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double) As Bitmap
        Dim c As cBeam, SFBMP As Bitmap
        Dim g As Graphics, sh As Short
        Dim xmax As Single, ymax As Single
        Dim x As Single, y As Single, x0 As Single, y0 As Single
        Dim i As Short, sum_length As Double
        Dim x_vert As Single, y_vert As Single
        Dim blnEnd As Boolean, idx As Short, bln As Boolean
        Dim bsh As SolidBrush
        Dim f As Font
        Dim sz As System.Drawing.SizeF
        Dim wtext As Single, htext As Single
        Dim penBorder As Pen, penX As Pen
        Dim penHatch As Pen
        Dim penGrid As Pen, penAxis As Pen, brLoadText As SolidBrush
        Dim scale_moment As Single, moment_max As Double
        Dim scale_disp As Single, defl_max As Double
        Dim scale_SF As Double, scale_x As Double
        Dim scale_deflbeam As Double
        Dim brBlack As SolidBrush, brBackground As SolidBrush, brGray As SolidBrush
        Dim stat_max_label As String, gmin As Single, gmax As Single
        Dim dx As Single, startShear As Double, sfact As Double
        Dim ncount As Long, sx As Single, sy As Single
        Dim xlast As Single, ylast As Single
        Dim zero_shear As Double

        ' CInt rounds the requested sizes, and the premultiplied ARGB format is shared with the
        ' loading diagram.
        SFBMP = New Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)

        g = Graphics.FromImage(SFBMP)
        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        penBorder = New Pen(Color.Black, 0)
        penAxis = New Pen(Color.Blue, 2)
        penGrid = New Pen(Color.Black, 0)
        scale_moment = 1
        scale_disp = 1
        penHatch = New Pen(Color.Black, 3)
        penX = New Pen(Color.Red, 1)
        f = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        brLoadText = New SolidBrush(Color.Red)
        brBlack = New SolidBrush(Color.Black)
        brGray = New SolidBrush(Color.Gray)
        brBackground = New SolidBrush(Color.Gray)

        ' Pixels per length unit, taking the last mNodesX entry as the beam's total length so that
        ' node maps to the right edge; for example, wid 500 with a last node at 10 gives 50 px per
        ' unit, so a node at 4 lands at x = 200.
        scale_x = wid / mNodesX(mNodesX.Length - 1)

        ' The origin moves to mid-height, so the shear values are negated below to plot positive
        ' shear upward against GDI's downward y axis.
        g.TranslateTransform(0.0F, hgt / 2)

        ' The scan starts from element 1 and covers 1 to mNumbNodesTotal, so element 0 never sets
        ' the maximum; the result is also kept in the form field and shown in the label.
        mSF_max = Math.Abs(mSF_plot(1))

        For idx = 1 To mNumbNodesTotal
            If Math.Abs(mSF_plot(idx)) > mSF_max Then mSF_max = Math.Abs(mSF_plot(idx))
        Next idx

        lblMaxShear.Text = mSF_max.ToString("0.00")
        g.DrawLine(penBorder, 0.0F, 0.0F, CSng(wid), 0.0F)

        ' Because mSF_max is a magnitude, the curve is drawn only when it exceeds zero_limit,
        ' which also keeps the scale division below away from zero.
        If mSF_max < -zero_limit Or mSF_max > zero_limit Then
            ' The peak shear reaches 38% of the height from the centre, leaving room at the edges
            ' for the labels; for example, hgt 300 and a maximum of 50 give 2.28 px per unit, so a
            ' shear of -20 plots at y = 45.6, below the axis.
            scale_SF = 0.38 * hgt / mSF_max
            ' Draw the S.F. diagram
            x0 = 0
            y0 = 0
            x = 0
            ' The first segment is vertical at x = 0, rising from the axis to the first shear
            ' value.
            y = CSng(-mSF_plot(1) * scale_SF)

            g.DrawLine(penAxis, x0, y0, x, y)

            ' mSF_plot and mNodesX are read in parallel by index; two consecutive entries at the
            ' same x draw a vertical step, which is how a jump in shear at a node appears.
            For idx = 1 To mSF_plot.GetUpperBound(0)
                x0 = x
                y0 = y
                x = CSng(mNodesX(idx) * scale_x)
                y = CSng(-mSF_plot(idx) * scale_SF)

                g.DrawLine(penAxis, x0, y0, x, y)
            Next idx

            ' The closing segment returns to the axis 3 px left of the last point, so it stays
            ' inside the bitmap when the last node maps onto the right edge.
            x0 = x - 3
            y0 = y
            x = x0
            y = 0
            g.DrawLine(penAxis, x0, y0, x, y)

        End If
        Dim Sz1 As System.Drawing.SizeF
        ' The height of a sample string is used as the text line height, so labels in the lower
        ' half can be lifted clear of the bottom edge.
        Sz1 = g.MeasureString("XX", f)
        htext = Sz1.Height
        For idx = 1 To mNumbSpans
            c = mcBeams.Item(idx)

            ' sh is the sign of the negated shear, with zero treated as +1; with the origin at
            ' mid-height, -1 puts the label on the top edge and +1 puts it on the bottom edge.
            If c.StartShear = 0 Then
                sh = 1
            Else
                ' With Option Strict Off, the Double result of plus or minus one is converted
                ' implicitly to Short.
                sh = (-c.StartShear / Math.Abs(c.StartShear))
            End If
            x0 = CSng((mNodesX(c.StartNode) * scale_x))
            If sh < 0 Then
                y0 = CSng((sh * 0.5 * hgt))
            Else
                y0 = CSng((sh * 0.5 * hgt - htext))
            End If
            wtext = 0
            ' The shear is formatted to one decimal, parsed back and negated; for example, 12.34
            ' becomes "12.3" and is labelled -12.3 at the top edge, starting at the start node so
            ' the label reads rightward into its own span.
            g.DrawString(CStr(-CDbl(c.StartShear.ToString("0.0"))), f, Brushes.Black, x0 - wtext, y0)

            If c.EndShear = 0 Then
                sh = 1
            Else
                sh = (-c.EndShear / Math.Abs(c.EndShear))
            End If
            x0 = CSng((mNodesX(c.EndNode) * scale_x))
            If sh < 0 Then
                y0 = CSng((sh * 0.5 * hgt))
            Else
                y0 = CSng((sh * 0.5 * hgt - htext))
            End If
            ' The end label is measured and then shifted left by its width, so it ends at the end
            ' node and stays inside the span it belongs to.
            Sz1 = g.MeasureString(CStr(-CDbl(c.EndShear.ToString("0.0"))), f)
            wtext = Sz1.Width
            g.DrawString(CStr(-CDbl(c.EndShear.ToString("0.0"))), f, Brushes.Black, x0 - wtext, y0)
        Next

        ' Only the drawing resources are disposed here; the bitmap is returned to the caller.
        g.Dispose()
        penBorder.Dispose() : penAxis.Dispose() : penGrid.Dispose() : penHatch.Dispose() : penX.Dispose()
        f.Dispose()
        brLoadText.Dispose() : brBlack.Dispose() : brGray.Dispose() : brBackground.Dispose()

        Return SFBMP
    End Function

    ''' <summary>
    ''' Returns a loading diagram for the first mNumbSpans beams of colBeams; ToPrinter picks a
    ''' white background instead of the control colour, and DrawSupports adds the end-condition
    ''' symbols.
    ''' </summary>
    Private Function DrawCombinationsBMP(ByVal wid As Single, ByVal hgt As Single, ByVal colBeams As Collection, Optional ByVal ToPrinter As Boolean = False, Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
        Dim c As cBeam, ld As cBeamLoad, BMPbm As Bitmap
        Dim g As Graphics, pf As Font
        Dim ystart As Single, dl As Single
        Dim ix As Integer
        Dim y As Integer
        Dim shear As Single, mom As Single
        Dim v1 As Single, v2 As Single, i As Integer
        Dim max_sf As Single, max_bm As Single
        Dim mnodes() As cNode, mBeamNodes() As Integer, istart As Integer
        Dim istart_node As Integer, iend_node As Integer, idb As Short
        Dim vb As Single, vi As Single, dx As Single
        Dim mdef As Double, zdef As Double, span_max As Double
        Dim xscale As Double
        Dim xstart As Double, penBear As Pen, penH As Pen, penFixed As Pen
        Dim penAxis As Pen
        Dim penMom As Pen, penload As Pen, penLoadFill As Pen
        Dim penShear As Pen, penLETTER As Pen, pen As Pen
        Dim mnum As Double, xsq As Double, ysq As Double, wsq As Double
        Dim hsq As Double, psq As Double, col As Color
        Dim RectSym As RectangleF
        Dim psym As PointF
        Dim SymLETTER As Drawing.Drawing2D.GraphicsPath
        Dim brLoadText As SolidBrush, brLoadFill As SolidBrush, brBackground As SolidBrush
        Dim brBlack As SolidBrush
        Dim PfillBL() As PointF
        Dim PfillH() As PointF
        Dim mid As Single ' mid pt in y

        Dim xy As New PointF
        Dim xy_old As New PointF, y_start As Double
        Dim idash As Integer, charx As String, x_off As Double
        Dim x1_off As Double, x1 As Integer, x2 As Double
        Dim z_shear As Double ' max scale on shear
        Dim max_sw As Single, max_bmw As Single, max_swp As Single
        Dim max_bmh As Single, sr_start As Double, sr_end As Double
        Dim y_end As Integer
        Dim span As Single, xcount As Integer
        Dim sf_plot() As Double, nodesx() As Double, numb_nodes As Integer
        Dim ndx As Integer, numbcontribnodes As Integer, inc As Short
        Dim istart_text As Integer, ssx As String, blnleft As Boolean
        Dim stemp As String, it As Integer, x_mid As Single
        Dim FontArial8 As Font

        FontArial8 = New Drawing.Font("Arial", 10, FontStyle.Regular)
        brLoadText = New SolidBrush(Color.Red)
        penBear = New Pen(Color.DarkGray, 2)
        brLoadFill = New SolidBrush(Color.DarkGray)
        brBlack = New SolidBrush(Color.Black)
        penLoadFill = New Pen(Color.Black, 3)
        penLoadFill.StartCap = Drawing2D.LineCap.ArrowAnchor
        penload = New Pen(Color.Black, 2)
        penload.StartCap = Drawing2D.LineCap.ArrowAnchor
        penShear = New Pen(Color.Black, 1)
        penload.StartCap = Drawing2D.LineCap.ArrowAnchor
        penMom = New Pen(Color.Black, 1)
        ReDim PfillBL(3), PfillH(2)
        BMPbm = New Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)
        g = Graphics.FromImage(BMPbm)
        If ToPrinter Then
            g.Clear(Color.White)
        Else
            g.Clear(SystemColors.Control)
        End If


        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        ' The origin moves to mid-height, and the beam is drawn as a full-width line along the new
        ' x axis.
        g.TranslateTransform(0, hgt / 2)
        g.DrawLine(penMom, 0, 0, wid, 0)

        ystart = 0.1 * wid

        ' Here span holds a symbol size in pixels, a quarter of the height, used for arrow
        ' lengths, moment arcs and load-block heights.
        span = 0.25 * hgt
        xscale = (wid) / (mNumbSpans * mNumBeamNodes)
        ' This setting is the one in effect: 99% of the width over the total length, so 800 px and
        ' a total length of 16 give 49.5 px per unit.
        xscale = 0.99 * wid / mTotalLength
        ' increase size if possible

        For i = 1 To mNumbSpans
            c = colBeams.Item(i)
            If i = 1 Then
                xstart = 0
            Else
                ' xstart accumulates the scaled lengths of the preceding spans, so each load's
                ' Dist_a is measured from its own span's start; spans of 4 and 6 at 50 px per unit
                ' put span 2 at 200 px.
                xstart = xstart + (colBeams(i - 1).span * xscale) ' tally once
            End If

            For Each ld In c.cLoads
                Select Case ld.Key
                    Case eLoadType.Point
                        If Not ld.PointValue = 0 Then
                            x1_off = ld.Dist_a
                            ' The position is rounded to a whole pixel when stored in an Integer.
                            ix = xstart + xscale * x1_off ' x location to be placed
                            ' The arrow runs from span to 2 * span above the beam, with its head
                            ' at the start point nearest the beam; negative loads are mirrored
                            ' below the beam and point upward.
                            y = CInt(-span)
                            y_end = CInt(y - span)
                            If ld.PointValue >= 0 Then
                                g.DrawLine(penLoadFill, ix, y, ix, y_end)
                            Else
                                g.DrawLine(penLoadFill, ix, -y, ix, -y_end)
                            End If
                        End If
                    Case eLoadType.Moment
                        If Not ld.PointValue = 0 Then
                            x1_off = ld.Dist_a
                            x1 = xstart + x1_off * xscale ' x location to be placed
                            ' The moment symbol is a circle of diameter span, placed to the left
                            ' of the load position and centred on the axis; the sign of the
                            ' 275-degree sweep from the bottom point sets its turning direction.
                            RectSym.X = x1 - 1 * span
                            RectSym.Y = -span / 2
                            RectSym.Width = 1 * span
                            RectSym.Height = 1 * span
                            If ld.PointValue < 0 Then
                                g.DrawArc(penload, RectSym, 90, -275)
                            Else
                                g.DrawArc(penload, RectSym, 90, 275)
                            End If
                        End If
                    Case eLoadType.UDL
                        If Not ld.UDL1 = 0 Then
                            ' A uniform load is a block span/2 high spanning Dist_a to Dist_b,
                            ' drawn above the axis for positive values and below it for negative
                            ' ones.
                            RectSym.X = xstart + ld.Dist_a * xscale
                            RectSym.Y = -span / 2
                            RectSym.Width = (ld.Dist_b - ld.Dist_a) * xscale
                            RectSym.Height = span / 2
                            If ld.UDL1 >= 0 Then
                                g.FillRectangle(brLoadFill, RectSym)
                            Else
                                RectSym.Y = 0
                                g.FillRectangle(brLoadFill, RectSym)
                            End If
                        End If
                    Case eLoadType.TrapUDL
                        ' Both end heights are divided by the larger magnitude, so the larger end
                        ' reaches span pixels; for example, UDL1 = 2 and UDL2 = 5 with span 50
                        ' give heights of 20 and 50 px, and mixed signs cross the axis.
                        If Not (ld.UDL1 = 0 And ld.UDL2 = 0) Then
                            mnum = System.Math.Max(System.Math.Abs(ld.UDL1), System.Math.Abs(ld.UDL2))
                            PfillBL(0).X = xstart + ld.Dist_a * xscale
                            PfillBL(0).Y = 0.0F
                            PfillBL(1).X = xstart + ld.Dist_a * xscale
                            PfillBL(1).Y = CSng(-ld.UDL1 / mnum * span)
                            PfillBL(2).X = xstart + ld.Dist_b * xscale
                            PfillBL(2).Y = CSng(-ld.UDL2 / mnum * span)
                            PfillBL(3).X = xstart + ld.Dist_b * xscale
                            PfillBL(3).Y = 0
                            g.FillPolygon(brBlack, PfillBL)
                        End If
                End Select

            Next ld

            ' Each interior span junction gets a small filled triangle with its apex on the axis
            ' and a base 10 px wide, 5 px below it.
            If i > 1 Then
                ' the supports between the spans

                PfillH(0).X = xstart
                PfillH(0).Y = 0
                PfillH(1).X = xstart + 5
                PfillH(1).Y = 5
                PfillH(2).X = xstart - 5
                PfillH(2).Y = PfillH(1).Y
                g.FillPolygon(brBlack, PfillH)
            End If

        Next i

        ' Span numbers sit just below the axis, starting 4 px from the left and advancing by each
        ' preceding span's scaled length; this loop follows colBeams.Count rather than mNumbSpans.
        x2 = 4
        ' Draw the span numbers
        y = 0
        g.DrawString("1", FontArial8, Brushes.Black, CSng(x2), y)

        For i = 2 To colBeams.Count
            x2 = x2 + (colBeams(i - 1).span * xscale)

            g.DrawString(CStr(i), FontArial8, Brushes.Black, CSng(x2), y)
        Next i

        ' draw the supports

        If DrawSupports Then

            ' This rectangle is a default that each case replaces; an end-condition string
            ' matching none of the cases draws nothing.
            RectSym.Height = span / 2
            RectSym.Width = span / 2
            RectSym.X = 0
            RectSym.Y = -RectSym.Height / 2

            Select Case mEC_start
                Case "pin"
                    RectSym.Height = span / 2
                    RectSym.Width = span / 2
                    RectSym.X = 0
                    RectSym.Y = -RectSym.Height / 2
                    g.DrawEllipse(Pens.Black, RectSym)
                Case "fixed"
                    RectSym.Height = span
                    RectSym.Width = span / 4
                    RectSym.X = 0
                    RectSym.Y = -RectSym.Height / 2
                    g.FillRectangle(Brushes.Black, RectSym)
                Case "free"
                    ' do nothing
                Case "slide"
                    ' A sliding end is drawn as two circles stacked above and below the axis, with
                    ' a solid bar just beyond them.
                    RectSym.Height = span / 2
                    RectSym.Width = RectSym.Height
                    RectSym.X = 0
                    RectSym.Y = -RectSym.Height
                    g.DrawEllipse(Pens.Black, RectSym)
                    RectSym.Y = 0
                    g.DrawEllipse(Pens.Black, RectSym)
                    RectSym.Height = span
                    RectSym.Width = RectSym.Height / 4
                    RectSym.X = span / 2
                    RectSym.Y = -RectSym.Height / 2
                    g.FillRectangle(Brushes.Black, RectSym)

            End Select

            ' The end-support symbols mirror the start ones but are right-aligned to wid.
            RectSym.Height = span / 2
            RectSym.Width = RectSym.Height
            RectSym.X = wid - RectSym.Width
            RectSym.Y = -RectSym.Height / 2
            Select Case mEC_end
                Case "pin"
                    g.DrawEllipse(Pens.Black, RectSym)
                Case "fixed"
                    RectSym.Height = span
                    RectSym.Width = span / 4
                    RectSym.X = wid - RectSym.Width
                    RectSym.Y = -RectSym.Height / 2
                    g.FillRectangle(Brushes.Black, RectSym)
                Case "free"
                    ' do nothing
                Case "slide"
                    RectSym.Height = span / 2
                    RectSym.Width = RectSym.Height
                    RectSym.X = wid - RectSym.Width
                    RectSym.Y = -RectSym.Height
                    g.DrawEllipse(Pens.Black, RectSym)
                    RectSym.Y = 0
                    g.DrawEllipse(Pens.Black, RectSym)
                    RectSym.Height = span
                    RectSym.Width = RectSym.Height / 4
                    RectSym.X = wid - span / 2 - RectSym.Width
                    RectSym.Y = -RectSym.Height / 2
                    g.FillRectangle(Brushes.Black, RectSym)
            End Select
        End If

        g.Dispose()
        FontArial8.Dispose()
        brLoadText.Dispose() : brLoadFill.Dispose() : brBlack.Dispose()
        penBear.Dispose() : penLoadFill.Dispose() : penload.Dispose() : penShear.Dispose() : penMom.Dispose()

        Return BMPbm


    End Function

    ''' <summary>
    ''' Writes the model as plain-text lines in a fixed order that a reader must follow;
    ''' OpenMode.Output creates the file or replaces its contents.
    ''' </summary>
    Private Sub SaveFile(ByVal fname As String)

        Dim fileNum As Short
        Dim c As cBeam, coll As Collection
        Dim i As Short, ld As cBeamLoad

        ' FreeFile supplies a file number not currently in use, which every later PrintLine and
        ' the FileClose call rely on.
        fileNum = FreeFile()
        VB.FileOpen(fileNum, fname, OpenMode.Output)

        PrintLine(fileNum, "Beam analysis")
        PrintLine(fileNum, mUnits)
        PrintLine(fileNum, mNumbSpans)
        ' print out the beam material and length
        PrintLine(fileNum, mcBeams.Item(1).span)
        ' Five spans are always written, whatever mNumbSpans holds, so mcBeams must contain at
        ' least five items.
        PrintLine(fileNum, mcBeams.Item(2).span)
        PrintLine(fileNum, mcBeams.Item(3).span)
        PrintLine(fileNum, mcBeams.Item(4).span)
        PrintLine(fileNum, mcBeams.Item(5).span)
        ' Each span's properties go on one line with the fields separated by " , ".
        PrintLine(fileNum, mcBeams.Item(1).ax & " , " & mcBeams.Item(1).Ibend & " , " & mcBeams.Item(1).Description & " , " & mcBeams.Item(1).Notes)
        PrintLine(fileNum, mcBeams.Item(2).ax & " , " & mcBeams.Item(2).Ibend & " , " & mcBeams.Item(2).Description & " , " & mcBeams.Item(2).Notes)
        PrintLine(fileNum, mcBeams.Item(3).ax & " , " & mcBeams.Item(3).Ibend & " , " & mcBeams.Item(3).Description & " , " & mcBeams.Item(3).Notes)
        PrintLine(fileNum, mcBeams.Item(4).ax & " , " & mcBeams.Item(4).Ibend & " , " & mcBeams.Item(4).Description & " , " & mcBeams.Item(4).Notes)
        PrintLine(fileNum, mcBeams.Item(5).ax & " , " & mcBeams.Item(5).Ibend & " , " & mcBeams.Item(5).Description & " , " & mcBeams.Item(5).Notes)
        ' The load sections come from the collection that DrawLoading returns, and its count is
        ' written here, which may differ from the mNumbSpans value written above.
        coll = DrawLoading()

        PrintLine(fileNum, coll.Count)

        For i = 1 To coll.Count

            ' No per-span load count is written, so span sections are separated only by these
            ' "span" header lines.
            PrintLine(fileNum, "span" & i)

            c = coll.Item(i)

            For Each ld In c.cLoads

                ' Each load takes exactly seven lines in this order, whatever its type; unused
                ' values are still written.
                PrintLine(fileNum, ld.Description)
                PrintLine(fileNum, ld.Key)
                PrintLine(fileNum, ld.PointValue)
                PrintLine(fileNum, ld.UDL1)
                PrintLine(fileNum, ld.UDL2)
                PrintLine(fileNum, ld.Dist_a)
                PrintLine(fileNum, ld.Dist_b)

            Next ld

        Next i

        ' Closing the file flushes the written lines and frees the file number for reuse.
        FileClose(fileNum)

    End Sub

End Class
