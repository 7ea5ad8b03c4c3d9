' Renders a multi-span beam's loads into a bitmap and writes the beam model to a text file, both
' for the span analysis form. The drawing scales the whole beam to the bitmap width using the
' form's total length. It walks each span's loads, drawing point loads, moments, uniform and
' trapezoidal loads about a horizontal beam line at mid-height, then adds span numbers and
' optional end support symbols. Saving writes fixed header and section lines for five spans, then
' asks DrawLoading for the per-span load collections and writes every load field on its own line.
' Both read form state (span count, total length, end conditions, beams), which must be set before
' either runs.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging


Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a new bitmap that the caller owns and must dispose; the Graphics, font, pens and
    ''' brushes made here are disposed before returning. The load pass reads colBeams items 1 to
    ''' mNumbSpans by 1-based index, so at least that many cBeam entries must exist.
    ''' </summary>
    Private Function DrawCombinationsBMP(ByVal wid As Single, _
                                    ByVal hgt As Single, _
                                    ByVal colBeams As Collection,
                                    Optional ByVal ToPrinter As Boolean = False,
                                    Optional ByVal DrawSupports As Boolean = False,
                                    Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
        Dim n As Double
        Dim bm As Drawing.Font = New Drawing.Font("Arial", 10, FontStyle.Regular)
        Dim rd As SolidBrush = New SolidBrush(Color.Red)
        Dim bw As Pen = New Pen(Color.DarkGray, 2)
        Dim by As SolidBrush = New SolidBrush(Color.DarkGray)
        Dim bd As SolidBrush = New SolidBrush(Color.Black)
        Dim gl As Pen = New Pen(Color.Black, 3)
        gl.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim gr As Pen = New Pen(Color.Black, 2)
        gr.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim gv As Pen = New Pen(Color.Black, 1)
        gr.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim gw As Pen = New Pen(Color.Black, 1)
        Dim m As cBeamLoad
        Dim hd As Single
        Dim ge As Single
        Dim hm As RectangleF
        Dim ho As Double
        Dim hy As Integer
        Dim hp As Integer
        Dim hi As Integer
        Dim i, j As Integer
        Dim u_fac As Double
        Dim hg As Double
        Dim p(3) As PointF
        Dim hn(2) As PointF

        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), PixelFormat.Format32bppPArgb)
        Dim gfx As Graphics = Graphics.FromImage(bmp)
        ' Printed output gets a white background, while on screen it matches the form's control
        ' colour.
        If ToPrinter = True Then
            gfx.Clear(Color.White)
        Else
            gfx.Clear(SystemColors.Control)
        End If

        gfx.InterpolationMode = Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        gfx.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
        gfx.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        ' Moving the origin to mid-height makes y=0 the beam line, so negative y is above the beam
        ' and positive y below it, since GDI+ y grows downward.
        gfx.TranslateTransform(0, hgt / 2.0)
        gfx.DrawLine(gw, 0, 0, wid, 0)
        hd = 0.1 * wid
        ' ge is a quarter of the height and sizes every load and support symbol; with hgt=200,
        ' ge=50, so a point-load arrow is 50 px long.
        ge = 0.25 * hgt
        ho = wid / (mNumbSpans * mNumBeamNodes)

        ' n converts beam length units to pixels, and the 0.99 leaves a small right margin;
        ' wid=500 with a total length of 10 gives 49.5 px per unit.
        n = 0.99 * wid / mTotalLength
        i = 0
        Dim beam As cBeam

        For i = 1 To mNumbSpans
            beam = colBeams.Item(i)
            ' hg is the pixel x of span i's start, built by adding the previous span's length;
            ' spans of 4 and 6 with n=49.5 put span 2 at 198.
            If i = 1 Then
                hg = 0
            Else
                hg = hg + colBeams.Item(i - 1).span * n
            End If
            For Each m In beam.cLoads
                Select Case m.Key
                    Case 1 'Point load
                        If m.PointValue = 0 Then Continue For
                        ' j, hy and hp are Integers, so these pixel positions are rounded on
                        ' assignment.
                        j = hg + n * m.Dist_a
                        hy = -ge
                        hp = hy - ge
                        ' Each line starts at the end nearest the beam, where the arrowhead cap
                        ' sits: a positive value draws an arrow pointing down onto ge above the
                        ' beam, and a negative value mirrors it below the beam pointing up.
                        If m.PointValue >= 0 Then
                            gfx.DrawLine(gl, j, hy, j, hp)
                        Else
                            gfx.DrawLine(gl, j, -hy, j, -hp)
                        End If
                    Case 2 'Moment load
                        If m.PointValue = 0 Then Continue For
                        hi = hg + m.Dist_a * n
                        ' The bounding square has side ge, is centred vertically on the beam line
                        ' and ends at the load position, so the arc lies just left of it.
                        With hm
                            .X = hi - 1 * ge
                            .Y = -ge / 2.0
                            .Width = 1 * ge
                            .Height = 1 * ge
                        End With
                        ' The arc starts at the bottom (90 degrees), where the pen's arrow cap
                        ' sits; GDI+ sweeps clockwise for positive angles, so the sign picks the
                        ' turning direction and leaves an 85 degree gap.
                        If m.PointValue < 0 Then
                            gfx.DrawArc(gr, hm, 90, -275)
                        Else
                            gfx.DrawArc(gr, hm, 90, 275)
                        End If
                    Case 3 'UDL
                        If m.UDL1 = 0 Then Continue For
                        ' The block runs from Dist_a to Dist_b, is ge/2 tall and sits directly on
                        ' top of the beam line.
                        With hm
                            .X = hg + m.Dist_a * n
                            .Y = -ge / 2.0
                            .Width = n * (m.Dist_b - m.Dist_a)
                            .Height = ge / 2.0
                        End With
                        If m.UDL1 >= 0 Then
                            gfx.FillRectangle(by, hm)
                        Else
                            ' Flipping Y to +ge/2 puts a negative block below the beam, spanning
                            ' from ge/2 to ge rather than touching the line.
                            hm.Y = -hm.Y
                            gfx.FillRectangle(by, hm)
                        End If
                    Case 4 'Trapazoidal load
                        ' Skipping the both-zero case also keeps u_fac nonzero for the divisions
                        ' below.
                        If m.UDL1 = 0 And m.UDL2 = 0 Then Continue For
                        ' Both end heights are divided by the larger magnitude, so the bigger end
                        ' reaches ge; UDL1=2, UDL2=-4 gives u_fac=4, the left end 0.5ge above the
                        ' beam and the right end ge below.
                        u_fac = Math.Max(Math.Abs(m.UDL1), Math.Abs(m.UDL2))
                        p(0).X = CSng(hg + m.Dist_a * n)
                        p(0).Y = 0
                        p(1).X = CSng(hg + m.Dist_a * n)
                        p(1).Y = (-m.UDL1 / u_fac) * ge
                        p(2).X = CSng(hg + m.Dist_b * n)
                        p(2).Y = (-m.UDL2 / u_fac) * ge
                        p(3).X = CSng(hg + m.Dist_b * n)
                        p(3).Y = 0
                        gfx.FillPolygon(bd, p)

                End Select
            Next m
            ' At each interior span junction a triangle 10 px wide and 5 px tall is filled with
            ' its tip on the beam line, marking the intermediate support.
            If i > 1 Then
                hn(0).X = hg
                hn(0).Y = 0
                hn(1).X = hg + 5
                hn(1).Y = 5
                hn(2).X = hg - 5
                hn(2).Y = hn(1).Y
                gfx.FillPolygon(bd, hn)
            End If
        Next i

        ' Span numbers sit just below the beam line, about 4 px right of each span start; this
        ' loop follows colBeams.Count rather than mNumbSpans, and hy being an Integer rounds each
        ' cumulative step.
        hy = 4
        hp = 0
        gfx.DrawString("1", bm, Brushes.Black, hy, hp)
        For i = 2 To colBeams.Count
            hy = hy + colBeams(i - 1).span * n
            gfx.DrawString(CStr(i), bm, Brushes.Black, hy + 4, hp)
        Next
        If DrawSupports = True Then
            ' This sets a default square of side ge/2 centred on the line at the left edge; any
            ' end condition string not listed below, including "free", draws nothing.
            With hm
                .Height = ge / 2
                .Width = ge / 2
                .X = 0
                .Y = -.Height / 2
            End With
            Select Case mEC_start
                Case "pin"
                    With hm
                        .Height = ge / 2
                        .Width = ge / 2
                        .X = 0
                        .Y = -.Height / 2
                    End With
                    gfx.DrawEllipse(Pens.Black, hm)
                Case "fixed"
                    With hm
                        .Height = ge
                        .Width = ge / 4
                        .X = 0
                        .Y = -.Height / 2
                    End With
                    gfx.FillRectangle(Brushes.Black, hm)
                Case "free"
                Case "slide"
                    ' A sliding end draws two circles of side ge/2, one just above and one just
                    ' below the beam line, then a bar ge tall at x=ge/2 beside them.
                    With hm
                        .Height = ge / 2
                        .Width = .Height
                        .X = 0
                        .Y = -.Height
                    End With
                    gfx.DrawEllipse(Pens.Black, hm)

                    With hm
                        .Y = 0
                    End With
                    gfx.DrawEllipse(Pens.Black, hm)
                    With hm
                        .Height = ge
                        .Width = .Height / 4
                        .X = ge / 2
                        .Y = -.Height / 2
                    End With
                    gfx.FillRectangle(Brushes.Black, hm)
            End Select

            ' The default square is right-aligned to wid and is what the "pin" case draws at the
            ' far end.
            With hm
                .Height = ge / 2
                .Width = .Height
                .X = wid - .Width
                .Y = -.Height / 2
            End With

            Select Case mEC_end
                Case "pin"
                    gfx.DrawEllipse(Pens.Black, hm)
                Case "fixed"
                    With hm
                        .Height = ge
                        .Width = ge / 4
                        .X = wid - .Width
                        .Y = -.Height / 2
                    End With
                    gfx.FillRectangle(Brushes.Black, hm)
                Case "free"
                Case "slide"
                    With hm
                        .Height = ge / 2
                        .Width = .Height
                        .X = wid - .Width
                        .Y = -.Height
                    End With
                    gfx.DrawEllipse(Pens.Black, hm)

                    With hm
                        .Y = 0
                    End With
                    gfx.DrawEllipse(Pens.Black, hm)

                    With hm
                        .Height = ge
                        .Width = .Height / 4
                        ' The bar is placed left of the circles so the right end mirrors the left
                        ' one.
                        .X = wid - ge / 2 - .Width
                        .Y = -.Height / 2
                    End With
                    gfx.FillRectangle(Brushes.Black, hm)
            End Select

        End If

        gfx.Dispose()
        bm.Dispose()
        rd.Dispose()
        bw.Dispose()
        by.Dispose()
        bd.Dispose()
        gl.Dispose()
        gr.Dispose()
        gv.Dispose()
        gw.Dispose()
        Return bmp
    End Function


    ''' <summary>
    ''' Writes the beam model as plain text, one value per line, in a fixed order that whatever
    ''' reads it must follow exactly.
    ''' </summary>
    Private Sub SaveFile(ByVal fname As String)
        Dim z As Short
        Dim beam As cBeam
        Dim loads As Collection
        Dim ld As cBeamLoad
        ' FreeFile supplies an unused file number, and OpenMode.Output creates or overwrites
        ' fname.
        Dim MyFile As Short = CShort(FreeFile())
        FileOpen(MyFile, fname, OpenMode.Output)
        PrintLine(MyFile, "Beam analysis")
        PrintLine(MyFile, mUnits)
        PrintLine(MyFile, mNumbSpans)
        ' Five span lengths and five section lines are always written whatever mNumbSpans is, so
        ' mcBeams must hold items 1 to 5 and the header keeps a fixed line count.
        PrintLine(MyFile, mcBeams(1).span)
        PrintLine(MyFile, mcBeams(2).span)
        PrintLine(MyFile, mcBeams(3).span)
        PrintLine(MyFile, mcBeams(4).span)
        PrintLine(MyFile, mcBeams(5).span)
        ' Each section line joins ax, Ibend, Description and Notes with " , " as separator.
        PrintLine(MyFile, mcBeams(1).ax & " , " & mcBeams(1).Ibend & " , " & mcBeams(1).Description & " , " & mcBeams(1).Notes)
        PrintLine(MyFile, mcBeams(2).ax & " , " & mcBeams(2).Ibend & " , " & mcBeams(2).Description & " , " & mcBeams(2).Notes)
        PrintLine(MyFile, mcBeams(3).ax & " , " & mcBeams(3).Ibend & " , " & mcBeams(3).Description & " , " & mcBeams(3).Notes)
        PrintLine(MyFile, mcBeams(4).ax & " , " & mcBeams(4).Ibend & " , " & mcBeams(4).Description & " , " & mcBeams(4).Notes)
        PrintLine(MyFile, mcBeams(5).ax & " , " & mcBeams(5).Ibend & " , " & mcBeams(5).Description & " , " & mcBeams(5).Notes)

        ' Loads come from the collection DrawLoading returns, not from mcBeams; its count is
        ' written so the number of span groups is known.
        loads = DrawLoading()
        PrintLine(MyFile, loads.Count)

        For z = 1 To loads.Count
            ' The number of loads per span is not written, so this "spanN" line is the only
            ' boundary between one span's loads and the next.
            PrintLine(MyFile, "span" & CStr(z))
            beam = loads.Item(z)
            For Each ld In beam.cLoads
                ' Every load takes exactly seven lines in this order.
                PrintLine(MyFile, ld.Description)
                PrintLine(MyFile, ld.Key)
                PrintLine(MyFile, ld.PointValue)
                PrintLine(MyFile, ld.UDL1)
                PrintLine(MyFile, ld.UDL2)
                PrintLine(MyFile, ld.Dist_a)
                PrintLine(MyFile, ld.Dist_b)
            Next
        Next z
        ' Closing the file number releases it for FreeFile and finishes the write.
        FileClose(MyFile)

    End Sub

End Class
