' Draws a multi-span beam's loads onto a bitmap and writes the spans, section data and loads to a
' line-based text file. DrawCombinationsBMP walks the beams from left to right. It adds each
' span's scaled length to a running x offset and draws every load by its Key type against a
' baseline at mid-height. It then marks internal supports, numbers the spans, and draws end
' supports from the form's end-condition strings. SaveFile writes a fixed header, then takes the
' load collection from DrawLoading and writes each span's loads as seven lines apiece.
Partial Public Class frmSpanAnalysis
  Inherits Form

  ''' <summary>
  ''' The caller owns the returned bitmap; colBeams must hold at least mNumbSpans beams, indexed
  ''' from 1.
  ''' </summary>
  Private Function DrawCombinationsBMP(ByVal wid As Single, ByVal hgt As Single, ByVal colBeams As Collection,
                                       Optional ByVal ToPrinter As Boolean = False,
                                       Optional ByVal DrawSupports As Boolean = False,
                                       Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap
    Dim iSpan As Integer, iLoad As Integer
    Dim xPos As Double, tBeam As cBeam, Key As Integer
    Dim sx As Double, sy As Double
    Dim newLoad As cBeamLoad
    Dim r As RectangleF
    Dim j As Integer
    Dim penArrow As Pen, penOutLine As Pen, penThinArrow As Pen, penDim As Pen, penLine As Pen
    Dim Hatchbrush As SolidBrush, ArrowBrush As SolidBrush
    Dim LoadArrow() As PointF, p() As PointF
    Dim tmpBMP As Bitmap, g As Graphics
    Dim maxUDL As Double, a As Single, b As Single
    Dim fnt As Font = New System.Drawing.Font("Arial", 10, FontStyle.Regular)
    Dim dimBrush As SolidBrush = New System.Drawing.SolidBrush(Color.Red)

    '--------------------------------------------------------------
    'Draws the loading for all spans on a new bitmap, and the
    'supports at the beam ends if 'DrawSupports' is set
    '--------------------------------------------------------------
    penOutLine = New Pen(Color.DarkGray, 2)
    Hatchbrush = New SolidBrush(Color.DarkGray)
    ArrowBrush = New SolidBrush(Color.Black)
    penArrow = New Pen(Color.Black, 3)
    penArrow.StartCap = Drawing2D.LineCap.ArrowAnchor
    penThinArrow = New Pen(Color.Black, 2)
    penThinArrow.StartCap = Drawing2D.LineCap.ArrowAnchor
    penDim = New Pen(Color.Black, 1)
    penThinArrow.StartCap = Drawing2D.LineCap.ArrowAnchor
    penLine = New Pen(Color.Black, 1)


    ReDim LoadArrow(3)
    ReDim p(2)

    'Create a bitmap to which the drawing is done
    tmpBMP = New Bitmap(wid, hgt, System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

    g = Graphics.FromImage(tmpBMP)

    If ToPrinter Then
      g.Clear(Color.White)
    Else
      g.Clear(SystemColors.Control)
    End If
    g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
    g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
    g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

    ' Moving the origin to mid-height makes y=0 the beam line, so negative y is above it; positive
    ' loads are drawn upward.
    g.TranslateTransform(0, hgt / 2)
    g.DrawLine(penLine, 0, 0, wid, 0)

    a = 0.1 * wid
    ' b sets the size of every glyph: for hgt 200, b is 50, so a positive point load's arrow runs
    ' from y -50 to -100 and a negative one from 50 to 100.
    b = 0.25 * hgt


    sy = wid / (mNumbSpans * (mNumBeamNodes))
    ' Pixels per length unit, shrunk to 99% so the last span ends just inside the image: wid 500
    ' and total length 10 give 49.5.
    sx = 0.99 * wid / mTotalLength
    xPos = 0
    iSpan = 0

    For iSpan = 1 To mNumbSpans
      tBeam = colBeams(iSpan)
      ' xPos is the sum of the earlier spans: with spans 4 and 6, span 2 starts at 4*49.5 = 198
      ' px.
      If iSpan = 1 Then xPos = 0 Else xPos += colBeams(iSpan - 1).span * sx
      For Each newLoad In tBeam.cLoads
        Select Case newLoad.Key
          ' The arrowhead is the start cap at yp, the end nearer the beam, so the arrow points
          ' toward the beam from either side.
          Case 1
            If newLoad.PointValue = 0 Then Continue For
            j = xPos + sx * newLoad.Dist_a
            Dim yp As Integer = -b
            Dim yp1 As Integer = yp - b
            If newLoad.PointValue >= 0 Then
              g.DrawLine(penArrow, j, yp, j, yp1)
            Else
              g.DrawLine(penArrow, j, (-yp), j, (-yp1))
            End If
          ' Moments are drawn as a 275-degree arc in a b-sized square to the left of the load
          ' point; the sign flips the sweep direction.
          Case 2
            If newLoad.PointValue = 0 Then Continue For
            Key = xPos + newLoad.Dist_a * sx
            r.X = Key - 1 * b
            r.Y = -b / 2
            r.Width = 1 * b
            r.Height = 1 * b
            If newLoad.PointValue < 0 Then
              g.DrawArc(penThinArrow, r, 90, -275)
            Else
              g.DrawArc(penThinArrow, r, 90, 275)
            End If
          ' A uniform load is a band b/2 tall, placed above the beam line for positive values and
          ' below it for negative ones.
          Case 3
            If newLoad.UDL1 = 0 Then Continue For
            r.X = xPos + newLoad.Dist_a * sx
            r.Y = -b / 2
            r.Width = sx * (newLoad.Dist_b - newLoad.Dist_a)
            r.Height = b / 2

            If newLoad.UDL1 >= 0 Then
              g.FillRectangle(Hatchbrush, r)
            Else
              r.Y = 0
              g.FillRectangle(Hatchbrush, r)
            End If

          ' Both ends are scaled by the larger magnitude, so that end reaches b: UDL1=2, UDL2=-4,
          ' b=50 give 25 px above at Dist_a and 50 px below at Dist_b.
          Case 4
            If newLoad.UDL1 = 0 And newLoad.UDL2 = 0 Then Continue For
            maxUDL = Math.Max(Math.Abs(newLoad.UDL1), Math.Abs(newLoad.UDL2))
            LoadArrow(0).X = xPos + newLoad.Dist_a * sx
            LoadArrow(0).Y = 0
            LoadArrow(1).X = xPos + newLoad.Dist_a * sx
            LoadArrow(1).Y = (-newLoad.UDL1 / maxUDL) * b
            LoadArrow(2).X = xPos + newLoad.Dist_b * sx
            LoadArrow(2).Y = (-newLoad.UDL2 / maxUDL) * b
            LoadArrow(3).X = xPos + newLoad.Dist_b * sx
            LoadArrow(3).Y = 0
            g.FillPolygon(ArrowBrush, LoadArrow)
        End Select
      Next

      ' A 10 px wide, 5 px tall triangle sits under the beam line at each internal support, with
      ' its tip at the span's start.
      If iSpan > 1 Then
        p(0).X = xPos
        p(0).Y = 0
        p(1).X = xPos + 5
        p(1).Y = 5
        p(2).X = xPos - 5
        p(2).Y = p(1).Y
        g.FillPolygon(ArrowBrush, p)
      End If
    Next

    j = 4 'start the numbering 4 pixels from the left of the beam
    iLoad = 0
    ' Text is drawn with its top at y=0, so the labels sit just below the beam line.
    g.DrawString("1", fnt, Brushes.Black, j, iLoad)
    For iSpan = 2 To mNumbSpans
      ' j is an Integer, so each scaled span is rounded as it is added.
      j += colBeams(iSpan - 1).span * sx
      g.DrawString(CStr(iSpan), fnt, Brushes.Black, j + 4, iLoad)
    Next

    If DrawSupports Then

      'Left end support
      r.Height = b / 2
      r.Width = b / 2
      r.X = 0
      r.Y = -r.Height / 2

      ' Each condition string picks a glyph: "pin" a circle, "fixed" a bar b tall and b/4 wide,
      ' and "slide" two stacked circles beside a bar; "free" and any unmatched string draw
      ' nothing.
      Select Case mEC_start
        Case "pin"
          r.Height = b / 2
          r.Width = b / 2
          r.X = 0
          r.Y = -r.Height / 2
          g.DrawEllipse(Pens.Black, r)
        Case "fixed"
          r.Height = b
          r.Width = b / 4
          r.X = 0
          r.Y = -r.Height / 2
          g.FillRectangle(Brushes.Black, r)
        Case "free"
          'do nothing
        Case "slide"
          r.Height = b / 2
          r.Width = r.Height
          r.X = 0
          r.Y = -r.Height
          g.DrawEllipse(Pens.Black, r)

          r.Y = 0
          g.DrawEllipse(Pens.Black, r)

          r.Height = b
          r.Width = r.Height / 4
          r.X = b / 2
          r.Y = -r.Height / 2
          g.FillRectangle(Brushes.Black, r)
      End Select

      'Right beam end

      r.Height = b / 2
      r.Width = r.Height
      r.X = wid - r.Width
      r.Y = -r.Height / 2

      Select Case mEC_end
        Case "pin"
          g.DrawEllipse(Pens.Black, r)
        Case "fixed"
          r.Height = b
          r.Width = b / 4
          r.X = wid - r.Width
          r.Y = -r.Height / 2
          g.FillRectangle(Brushes.Black, r)
        Case "free"
          'do nothing
        Case "slide"
          r.Height = b / 2
          r.Width = r.Height
          r.X = wid - r.Width
          r.Y = -r.Height
          g.DrawEllipse(Pens.Black, r)

          r.Y = 0
          g.DrawEllipse(Pens.Black, r)

          r.Height = b
          r.Width = r.Height / 4
          r.X = wid - b / 2 - r.Width
          r.Y = -r.Height / 2
          g.FillRectangle(Brushes.Black, r)
      End Select
    End If

    fnt.Dispose() : dimBrush.Dispose() : Hatchbrush.Dispose() : ArrowBrush.Dispose()
    penOutLine.Dispose() : penArrow.Dispose() : penThinArrow.Dispose() : penDim.Dispose() : penLine.Dispose()
    ' Disposing the Graphics before returning leaves the bitmap complete and free for the caller
    ' to use.
    g.Dispose()
    Return tmpBMP

  End Function
  ''' <summary>
  ''' The order of the lines written here is the file layout: a header, the units, the span count,
  ''' five span lengths and five section lines, then the load blocks.
  ''' </summary>
  Private Sub SaveFile(ByVal fname As String)

    Dim mFile As Short, j As Int16
    Dim mcMembers As Collection
    Dim tBeam As cBeam

    mFile = FreeFile()
    FileOpen(mFile, fname, OpenMode.Output)
    PrintLine(mFile, "Beam analysis")
    PrintLine(mFile, mUnits)
    PrintLine(mFile, mNumbSpans)
    ' Five spans are written whatever mNumbSpans is, so mcBeams must hold at least five entries.
    PrintLine(mFile, mcBeams(1).span)
    PrintLine(mFile, mcBeams(2).span)
    PrintLine(mFile, mcBeams(3).span)
    PrintLine(mFile, mcBeams(4).span)
    PrintLine(mFile, mcBeams(5).span)
    ' Each section line joins ax, Ibend, Description and Notes with " , ".
    PrintLine(mFile, mcBeams(1).ax & " , " & mcBeams(1).Ibend & " , " & mcBeams(1).Description & " , " & mcBeams(1).Notes)
    PrintLine(mFile, mcBeams(2).ax & " , " & mcBeams(2).Ibend & " , " & mcBeams(2).Description & " , " & mcBeams(2).Notes)
    PrintLine(mFile, mcBeams(3).ax & " , " & mcBeams(3).Ibend & " , " & mcBeams(3).Description & " , " & mcBeams(3).Notes)
    PrintLine(mFile, mcBeams(4).ax & " , " & mcBeams(4).Ibend & " , " & mcBeams(4).Description & " , " & mcBeams(4).Notes)
    PrintLine(mFile, mcBeams(5).ax & " , " & mcBeams(5).Ibend & " , " & mcBeams(5).Description & " , " & mcBeams(5).Notes)

    ' Loads come from the collection DrawLoading returns, not from mcBeams; its count comes first,
    ' giving the number of span blocks.
    mcMembers = DrawLoading()
    PrintLine(mFile, mcMembers.Count)

    Dim newLoad As cBeamLoad

    For j = 1 To mcMembers.Count
      ' Each block starts with a "spanN" marker, and no load count is written, so a block ends
      ' only where the next marker or the end of the file begins.
      PrintLine(mFile, "span" & j)
      tBeam = mcMembers(j)
      For Each newLoad In tBeam.cLoads
        ' Every load writes the same seven fields in a fixed order, whatever its Key.
        PrintLine(mFile, newLoad.Description)
        PrintLine(mFile, newLoad.Key)
        PrintLine(mFile, newLoad.PointValue)
        PrintLine(mFile, newLoad.UDL1)
        PrintLine(mFile, newLoad.UDL2)
        PrintLine(mFile, newLoad.Dist_a)
        PrintLine(mFile, newLoad.Dist_b)
      Next
    Next
    FileClose(mFile)

  End Sub
End Class
