' Draws the span analysis diagrams and writes the beam model to a text file. DrawShearforceBMP
' plots shear values against node positions, and DrawCombinationsBMP draws the load symbols,
' supports and span numbers. Both create a new bitmap, clear it, and move the origin to the middle
' of the left edge so that y = 0 is the beam axis. Both also scale x from model lengths to pixels.
' They read form-level state (node coordinates, shear values, the beam collection and the end
' conditions), so that state must be filled before either is called. SaveFile writes a fixed
' sequence of lines that a reader must consume in the same order.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Partial Public Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

#Region "Definitions"

#Region "submodels and criteria"
    ' combination of submodels
#End Region

#Region "Beam analysis"
#End Region

#End Region

#Region "Beam analysis"

    ''' <summary>
    ''' Plots mSF_plot against mNodesX into a new wid-by-hgt bitmap, and sets mSF_max and
    ''' lblMaxShear as side effects. zero_limit is only read here, as the threshold below which no
    ''' curve is drawn. The caller owns the returned bitmap and must dispose it.
    ''' </summary>
    Private Function DrawShearforceBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double) As Bitmap

        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)

        Dim myFont As New Font("Arial", 8, FontStyle.Regular)
        Dim myBrushRed As New SolidBrush(Color.Red)
        Dim myBrushBlack As New SolidBrush(Color.Black)
        Dim myBrushGray As New SolidBrush(Color.Gray)
        Dim myBrushWhite As New SolidBrush(Color.Gray)


        ' The background is always white here, unlike DrawCombinationsBMP, which can use the
        ' control colour.
        g.Clear(System.Drawing.Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim aPen As Pen = New Pen(Color.Black, 0)
        Dim dPen2 As Pen = New Pen(Color.Blue, 2)
        Dim aPen2 As Pen = New Pen(Color.Black, 0)
        Dim iCnt As Short
        Dim bPen2 As Pen = New Pen(Color.Black, 3)
        Dim bPen3 As Pen = New Pen(Color.Red, 1)

        Dim stringPoint As PointF
        Dim iDirection As Short
        Dim textHeight As Single
        Dim fontSize As SizeF


        ' determine scalingfactors
        Dim scale_x, scale_y As Double
        ' Treats the last node's x as the full beam length, so that node lands on the right edge.
        ' For example, wid 400 with a last node at 20 gives 20 px per unit.
        scale_x = wid / mNodesX(mNodesX.Length - 1)

        ' Translate coordinate system: x from left, y upward
        g.TranslateTransform(0, hgt / 2)

        ' determine maximum shear force
        mSF_max = System.Math.Abs(mSF_plot(1))
        ' Finds the largest absolute shear over entries 1 to mNumbNodesTotal, starting from entry
        ' 1. Index 0 is never read, so these arrays are used 1-based.
        For iCnt = 1 To mNumbNodesTotal
            If System.Math.Abs(mSF_plot(iCnt)) > mSF_max Then mSF_max = System.Math.Abs(mSF_plot(iCnt))
        Next

        ' The label shows the peak magnitude to two decimals, whatever its sign.
        lblMaxShear.Text = mSF_max.ToString("0.00")
        g.DrawLine(aPen, 0, 0, wid, 0)

        Dim x0, y0, x1, y1 As Single
        ' mSF_max is an absolute value, so only the upper test can pass. Skipping the curve at or
        ' below zero_limit also keeps the scale below from dividing by zero.
        If mSF_max < (-zero_limit) Or mSF_max > zero_limit Then
            ' The peak maps to 38% of hgt, which is 76% of the half-height, leaving room for the
            ' edge labels. For example, hgt 200 with a peak of 50 gives 1.52 px per unit, so the
            ' peak sits 76 px from the axis inside a 100 px half.
            scale_y = 0.38 * hgt / mSF_max


            x0 = 0
            y0 = 0
            x1 = 0
            ' Screen y grows downward, so values are negated to plot positive shear above the
            ' axis. This first segment is the vertical jump at x = 0 from the axis to the first
            ' value.
            y1 = CSng(-mSF_plot(1) * scale_y)
            g.DrawLine(dPen2, x0, y0, x1, y1) ' draw line between nodes

            'midnodes
            For iCnt = 1 To CShort(mSF_plot.GetUpperBound(0))
                ' Each pass joins the previous point to node iCnt. This loop is bounded by
                ' mSF_plot's upper bound, whereas the peak search uses mNumbNodesTotal.
                x0 = x1
                y0 = y1
                x1 = CSng(mNodesX(iCnt) * scale_x)
                y1 = CSng(-mSF_plot(iCnt) * scale_y)
                g.DrawLine(dPen2, x0, y0, x1, y1) ' draw line between nodes
            Next iCnt

            ' Closes the diagram with a vertical stroke back to the axis, drawn 3 px left of the
            ' last node.
            x0 = x1 - 3
            y0 = y1
            x1 = x0
            y1 = 0
            g.DrawLine(dPen2, x0, y0, x1, y1) ' draw line between nodes
        End If


        ' The height of a sample string serves as the line height that keeps bottom-edge labels
        ' inside the bitmap.
        fontSize = g.MeasureString("XX", myFont) ' measure size of string


        ' determine height of text
        textHeight = fontSize.Height

        ' draw shear force values
        For iCnt = 1 To mNumbSpans
            ' Each span gets two labels, taken from mcBeams rather than mSF_plot: its start shear
            ' at its start node and its end shear at its end node.
            With CType(mcBeams.Item(iCnt), cBeam)

                ' determine horizontal position of string
                If .StartShear = 0 Then
                    iDirection = 1
                Else
                    ' iDirection is the negated sign of the shear. Positive shear gives -1 (top
                    ' edge, matching the curve drawn upward) and negative gives +1 (bottom edge).
                    ' Zero goes to the bottom, which avoids dividing by zero.
                    iDirection = CShort(-.StartShear / Math.Abs(.StartShear))
                End If
                stringPoint.X = mNodesX(.StartNode) * scale_x

                ' determine vertical position of string
                If iDirection < 0 Then
                    stringPoint.Y = iDirection * 0.5 * hgt
                Else
                    ' At the bottom edge the text height is subtracted, so the whole line stays
                    ' inside. For example, hgt 200 with a 12 px line puts the label's top at y =
                    ' 88.
                    stringPoint.Y = iDirection * 0.5 * hgt - textHeight
                End If
                ' Left labels start exactly at the start node. The value is rounded to one decimal
                ' through its string form, then shown with its sign flipped.
                x0 = 0
                ' draw shear forces left
                g.DrawString(CStr(-CDbl(.StartShear.ToString("0.0"))), myFont, Brushes.Black, stringPoint.X - x0, stringPoint.Y)


                ' determine right position of string
                If .EndShear = 0 Then
                    iDirection = 1
                Else
                    ' Uses the same sign rule as the start label, here applied to the end shear.
                    iDirection = CShort(-.EndShear / System.Math.Abs(.EndShear))
                End If

                ' determine position of strings
                stringPoint.X = mNodesX(.EndNode) * scale_x
                If iDirection < 0 Then
                    stringPoint.Y = iDirection * 0.5 * hgt
                Else

                    stringPoint.Y = iDirection * 0.5 * hgt - textHeight
                End If

                ' offset for texts at the right-hand side
                fontSize = g.MeasureString(CStr(-CDbl(.EndShear.ToString("0.0"))), myFont)
                ' Right labels are shifted left by their own measured width so that they end at
                ' the end node. This keeps the label at the last node from running past the right
                ' edge.
                x0 = fontSize.Width ' determine position of string

                ' draw shear forces at right-hand side
                g.DrawString(CStr(-CDbl(.EndShear.ToString("0.0"))), myFont, Brushes.Black, stringPoint.X - x0, stringPoint.Y)

            End With ' myCol.Item.....
        Next iCnt ' each span
        '.......................................

        ' return the bitmap for viewing
        g.Dispose()
        ' Only the drawing objects are released; the bitmap stays alive for the caller.
        myFont.Dispose()
        myBrushRed.Dispose()
        myBrushBlack.Dispose()
        myBrushGray.Dispose()
        myBrushWhite.Dispose()
        aPen.Dispose()
        dPen2.Dispose()
        aPen2.Dispose()
        bPen2.Dispose()
        bPen3.Dispose()
        Return bmp

    End Function

    ''' <summary>
    ''' Draws the loading diagram for colBeams: load symbols for each span, triangles at
    ''' intermediate supports, span numbers and, if DrawSupports is set, end-support symbols from
    ''' mEC_start and mEC_end. ToPrinter selects a white background instead of the control colour.
    ''' blnDrawDeflectedShape is not read in this body. Spans are iterated up to mNumbSpans, so
    ''' colBeams must hold at least that many items.
    ''' </summary>
    Private Function DrawCombinationsBMP(ByVal wid As Single, ByVal hgt As Single, ByVal colBeams As Collection, Optional ByVal ToPrinter As Boolean = False, Optional ByVal DrawSupports As Boolean = False, Optional ByVal blnDrawDeflectedShape As Boolean = False) As Bitmap

        Dim drawFont As Font = New Font("Arial", 10, FontStyle.Regular)
        Dim drawBrush As SolidBrush = New SolidBrush(Color.Red)
        Dim PenDarkGray As Pen = New Pen(Color.DarkGray, 2)
        Dim drawBrushDarkGray As SolidBrush = New SolidBrush(Color.DarkGray)
        Dim drawBrushBlack As SolidBrush = New SolidBrush(Color.Black)
        Dim PenDimarr9 As Pen = New Pen(Color.Black, 3)
        ' An arrow StartCap puts the arrowhead at the first point passed to DrawLine, or at the
        ' start angle of DrawArc.
        PenDimarr9.StartCap = LineCap.ArrowAnchor
        Dim PenDimarr10 As Pen = New Pen(Color.Black, 2)
        PenDimarr10.StartCap = LineCap.ArrowAnchor

        Dim PenDimarr As Pen = New Pen(Color.Black, 1)
        PenDimarr10.StartCap = LineCap.ArrowAnchor
        Dim penBlank As Pen = New Pen(Color.Black, 1)
        Dim rectLine15 As New RectangleF


        Dim myRect As RectangleF
        Dim float_all_gray(3) As PointF
        Dim myPts(2) As PointF

        Dim iCnt As Integer

        ' determine scalingfactors
        Dim bmp As New Bitmap(CInt(wid), CInt(hgt), Imaging.PixelFormat.Format32bppPArgb)
        Dim g As Graphics
        Dim scale_x, scale_nodes As Double
        Dim scale_symbol, arrow_width_rad As Single

        Dim pencil_y, pencil_x As Integer
        Dim dummy_x As Integer
        Dim UD_range As Double

        ' determine scalingfactors
        g = Graphics.FromImage(bmp)
        ' Draw background
        If ToPrinter Then
            g.Clear(System.Drawing.Color.White)
        Else
            g.Clear(System.Drawing.SystemColors.Control)
        End If

        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias


        'Translate coordinate system: x from left, y upward
        g.TranslateTransform(0, hgt / 2)

        'Draw axis
        g.DrawLine(penBlank, 0, 0, wid, 0)

        ' Compute scale_symbol in pixels
        scale_symbol = 0.1 * wid
        ' arrow_width_rad is the common symbol size. A point-load arrow runs from one to two times
        ' this value off the axis, filling exactly one half of the bitmap. For example, hgt 200
        ' gives 50, so the arrow runs from 50 px to the edge at 100 px.
        arrow_width_rad = 0.25 * hgt

        ' node spacing in pixels
        scale_nodes = wid / (mNumbSpans * mNumBeamNodes)

        ' determine scalingfactor in pixels per unit length
        scale_x = 0.99 * wid / (mTotalLength)

        ' Draw all load types in all beams
        '......................................................................
        Dim dCum As Double  'displacement from left
        ' Horizontal positions use 0.99·wid/mTotalLength px per unit, so the full length stops 1%
        ' short of the right edge.
        iCnt = 0
        For iCnt = 1 To mNumbSpans
            With CType(colBeams.Item(iCnt), cBeam)
                'spans

                ' total distance from left to the start of the beam
                If iCnt = 1 Then
                    dCum = 0.0
                Else
                    ' dCum is already in pixels: the start of span iCnt is the sum of the scaled
                    ' lengths of the spans before it. For example, wid 500, a total of 10, and
                    ' spans 4 and 6 give 49.5 px per unit and starts at 0 and 198.
                    dCum += colBeams(iCnt - 1).span * scale_x
                End If

                ' loop through the loads
                For Each bLoad As cBeamLoad In .cLoads
                    ' Load types not listed in this Select draw nothing, and zero-valued loads are
                    ' skipped in every case.
                    Select Case bLoad.Key
                        Case enumLOADTYPES.axial_conc
                            If bLoad.PointValue <> 0 Then
                                ' A positive point load is drawn above the axis from
                                ' -arrow_width_rad to -2·arrow_width_rad, with its arrowhead on
                                ' the end nearer the beam. A negative load is mirrored below the
                                ' axis.
                                pencil_x = CInt(dCum + (scale_x * bLoad.Dist_a))
                                pencil_y = CInt(CSng(-arrow_width_rad))

                                dummy_x = CInt((CSng(pencil_y - arrow_width_rad)))
                                If bLoad.PointValue >= 0 Then
                                    g.DrawLine(PenDimarr9, pencil_x, pencil_y, pencil_x, dummy_x)
                                Else
                                    g.DrawLine(PenDimarr9, pencil_x, -pencil_y, pencil_x, -dummy_x)
                                End If
                            End If
                        Case enumLOADTYPES.moment_conc
                            If bLoad.PointValue <> 0 Then
                                pencil_x = CInt(dCum + (bLoad.Dist_a * scale_x))
                                ' The arc's bounding square has side arrow_width_rad, ends at the
                                ' load position and is centred vertically on the axis.
                                myRect.X = pencil_x - (1 * arrow_width_rad)
                                myRect.Y = -arrow_width_rad / 2
                                myRect.Width = 1 * arrow_width_rad
                                myRect.Height = 1 * arrow_width_rad

                                If (bLoad.PointValue < 0) Then
                                    ' The sweep sign follows the moment sign. GDI+ measures angles
                                    ' clockwise on screen, so 90° is the bottom of the circle,
                                    ' where the arrowhead cap sits. A 275° sweep leaves a gap so
                                    ' the rotation direction can be read.
                                    g.DrawArc(PenDimarr10, myRect, 90, -275)
                                Else
                                    g.DrawArc(PenDimarr10, myRect, 90, 275)
                                End If
                            End If
                        Case enumLOADTYPES.axial_2UDL

                            ' draw uniformly distributed loads
                            If (bLoad.UDL1 <> 0) Then

                                ' A uniform load is a band of height arrow_width_rad/2 from Dist_a
                                ' to Dist_b, spanning y = -arrow_width_rad/2 to 0, which is above
                                ' the axis.
                                myRect.X = CSng(dCum + (bLoad.Dist_a * scale_x))
                                myRect.Y = -arrow_width_rad / 2
                                myRect.Width = CSng(scale_x * (bLoad.Dist_b - bLoad.Dist_a))
                                myRect.Height = arrow_width_rad / 2

                                If bLoad.UDL1 >= 0 Then
                                    g.FillRectangle(drawBrushDarkGray, myRect)
                                Else
                                    ' Setting Y to 0 moves the band from -arw/2..0 to 0..arw/2, which
                                    ' places negative loads below the axis.
                                    myRect.Y = 0
                                    g.FillRectangle(drawBrushDarkGray, myRect)

                                End If
                            End If

                        Case enumLOADTYPES.axial_trap

                            ' At least one end value is non-zero, so UD_range is positive and the
                            ' divisions below cannot be by zero.
                            If (bLoad.UDL1 <> 0) Or (bLoad.UDL2 <> 0) Then

                                ' scale y-axis
                                UD_range = Math.Max(Math.Abs(bLoad.UDL1), Math.Abs(bLoad.UDL2))

                                'global nodes
                                float_all_gray(0).X = CSng(dCum + (bLoad.Dist_a * scale_x))
                                float_all_gray(0).Y = 0
                                float_all_gray(1).X = CSng(dCum + (bLoad.Dist_a * scale_x))
                                ' End heights are scaled so the larger magnitude reaches
                                ' arrow_width_rad. For example, UDL1 2 and UDL2 4 with a symbol
                                ' size of 50 give heights of 25 and 50 px above the axis; negative
                                ' values fall below it.
                                float_all_gray(1).Y = CSng(-bLoad.UDL1 / UD_range * arrow_width_rad)

                                float_all_gray(2).X = CSng(dCum + (bLoad.Dist_b * scale_x))
                                float_all_gray(2).Y = CSng(-bLoad.UDL2 / UD_range * arrow_width_rad)
                                float_all_gray(3).X = CSng(dCum + (bLoad.Dist_b * scale_x))
                                float_all_gray(3).Y = 0
                                g.FillPolygon(drawBrushBlack, float_all_gray)
                            End If

                    End Select
                Next bLoad

            End With ' myCol.Item.....

            ' intermediate supports
            If (iCnt > 1) Then
                'top
                myPts(0).X = CSng(dCum)
                ' A 10 px wide triangle with its tip on the axis marks the support at the start of
                ' every span after the first, which is the support shared with the previous span.
                myPts(0).Y = 0

                'right
                myPts(1).X = CSng(dCum + CInt(1.0 * 5))
                myPts(1).Y = CInt(1.0 * 5)

                'left
                myPts(2).X = CSng(dCum - CInt(1.0 * 5))
                myPts(2).Y = myPts(1).Y

                g.FillPolygon(drawBrushBlack, myPts)
            End If

        Next iCnt

        ' draw beam numbers
        pencil_x = 4
        ' Span numbers sit just below the axis, 4 px right of each span start.
        pencil_y = 0
        ' draw first number
        g.DrawString(CStr(1), drawFont, Brushes.Black, CSng(pencil_x), CSng(pencil_y))

        'other numbers
        For iCnt = 2 To colBeams.Count
            ' Accumulates scaled span lengths as dCum does, but into an Integer and up to
            ' colBeams.Count rather than mNumbSpans.
            pencil_x += colBeams(iCnt - 1).span * scale_x
            g.DrawString(CStr(iCnt), drawFont, Brushes.Black, CSng(pencil_x + 4), CSng(pencil_y))

        Next iCnt
        '.......................................

        If (DrawSupports) Then

            ' Draw supports, based on EC_s
            '......................................................................

            ' start
            rectLine15.Height = arrow_width_rad / 2
            rectLine15.Width = arrow_width_rad / 2
            rectLine15.X = 0
            rectLine15.Y = -rectLine15.Height / 2
            ' "free" has an empty case and draws nothing, and any other unmatched string also
            ' draws nothing. "pin" redraws the circle already sized above, centred on the axis at
            ' the left edge.
            Select Case mEC_start
                Case "pin"
                    rectLine15.Height = arrow_width_rad / 2
                    rectLine15.Width = arrow_width_rad / 2
                    rectLine15.X = 0
                    rectLine15.Y = -rectLine15.Height / 2
                    g.DrawEllipse(Pens.Black, rectLine15)

                Case "fixed"
                    ' A fixed end is a filled bar, arrow_width_rad high and a quarter of that
                    ' wide, against the left edge.
                    rectLine15.Height = arrow_width_rad
                    rectLine15.Width = arrow_width_rad / 4
                    rectLine15.X = 0
                    rectLine15.Y = -rectLine15.Height / 2
                    g.FillRectangle(Brushes.Black, rectLine15)

                Case "free"
                Case "slide"
                    ' A sliding end is two roller circles, one above and one touching below the
                    ' axis, with a bar to their right at x = arrow_width_rad/2.
                    rectLine15.Height = arrow_width_rad / 2
                    rectLine15.Width = rectLine15.Height
                    rectLine15.X = 0
                    rectLine15.Y = -rectLine15.Height
                    g.DrawEllipse(Pens.Black, rectLine15)
                    rectLine15.Y = 0
                    g.DrawEllipse(Pens.Black, rectLine15)

                    rectLine15.Height = arrow_width_rad
                    rectLine15.Width = rectLine15.Height / 4
                    rectLine15.X = arrow_width_rad / 2
                    rectLine15.Y = -rectLine15.Height / 2
                    g.FillRectangle(Brushes.Black, rectLine15)

            End Select

            ' end
            rectLine15.Height = arrow_width_rad / 2
            rectLine15.Width = rectLine15.Height
            ' The end support mirrors the start: each shape's x is measured back from wid by its
            ' own width, so it ends at the right edge.
            rectLine15.X = wid - rectLine15.Width
            rectLine15.Y = -rectLine15.Height / 2
            Select Case mEC_end
                Case "pin"
                    g.DrawEllipse(Pens.Black, rectLine15)

                Case "fixed"
                    rectLine15.Height = arrow_width_rad
                    rectLine15.Width = arrow_width_rad / 4
                    rectLine15.X = wid - rectLine15.Width
                    rectLine15.Y = -rectLine15.Height / 2
                    g.FillRectangle(Brushes.Black, rectLine15)

                Case "free"
                Case "slide"
                    'rollers
                    rectLine15.Height = arrow_width_rad / 2
                    rectLine15.Width = rectLine15.Height
                    rectLine15.X = wid - rectLine15.Width
                    rectLine15.Y = -rectLine15.Height
                    g.DrawEllipse(Pens.Black, rectLine15)
                    rectLine15.Y = 0
                    g.DrawEllipse(Pens.Black, rectLine15)
                    'plate
                    rectLine15.Height = arrow_width_rad
                    rectLine15.Width = rectLine15.Height / 4
                    ' The plate is placed to the left of the rollers, mirroring the start side.
                    rectLine15.X = wid - arrow_width_rad / 2 - rectLine15.Width
                    rectLine15.Y = -rectLine15.Height / 2
                    g.FillRectangle(Brushes.Black, rectLine15)


            End Select
        End If

        ' The returned bitmap is not disposed here; the caller takes ownership of it.
        g.Dispose()
        drawFont.Dispose()
        drawBrush.Dispose()
        PenDarkGray.Dispose()
        drawBrushDarkGray.Dispose()
        drawBrushBlack.Dispose()
        PenDimarr9.Dispose()
        PenDimarr10.Dispose()
        PenDimarr.Dispose()
        penBlank.Dispose()
        Return bmp

    End Function

#End Region


    ''' <summary>
    ''' Writes the model as plain text lines: title, units, span count, five span lengths, five
    ''' section lines, then the loads grouped by span. The lines must be read back in this same
    ''' order.
    ''' </summary>
    Private Sub SaveFile(ByVal fname As String)

        Dim iCnt As Short
        Dim fnum As Short
        Dim myColl As Collection

        ' open file
        fnum = CShort(FreeFile())
        ' FreeFile supplies an unused file number, and OpenMode.Output creates the file or
        ' overwrites an existing one.
        FileOpen(fnum, fname, OpenMode.Output)

        ' write text at the beginning of new line
        ' title
        PrintLine(fnum, "Beam analysis")

        ' units
        PrintLine(fnum, mUnits)

        ' number of spans
        PrintLine(fnum, mNumbSpans)

        ' lengths
        PrintLine(fnum, mcBeams(1).span)
        ' Exactly five spans are written whatever mNumbSpans is, so mcBeams must hold at least
        ' five beams or the Item access fails.
        PrintLine(fnum, mcBeams(2).span)
        PrintLine(fnum, mcBeams(3).span)
        PrintLine(fnum, mcBeams(4).span)
        PrintLine(fnum, mcBeams(5).span)

        ' section property
        PrintLine(fnum, mcBeams(1).ax & " , " & mcBeams(1).Ibend & " , " & mcBeams(1).Description & " , " & mcBeams(1).Notes)
        ' Each section line holds ax, Ibend, Description and Notes, separated by " , ".
        PrintLine(fnum, mcBeams(2).ax & " , " & mcBeams(2).Ibend & " , " & mcBeams(2).Description & " , " & mcBeams(2).Notes)
        PrintLine(fnum, mcBeams(3).ax & " , " & mcBeams(3).Ibend & " , " & mcBeams(3).Description & " , " & mcBeams(3).Notes)
        PrintLine(fnum, mcBeams(4).ax & " , " & mcBeams(4).Ibend & " , " & mcBeams(4).Description & " , " & mcBeams(4).Notes)
        PrintLine(fnum, mcBeams(5).ax & " , " & mcBeams(5).Ibend & " , " & mcBeams(5).Description & " , " & mcBeams(5).Notes)

        ' beamloads 
        ' search for used loadcases!
        myColl = DrawLoading()
        ' The count written here is the number of items in the collection returned by DrawLoading,
        ' which drives the loop that follows.
        PrintLine(fnum, myColl.Count)

        ' each span
        For iCnt = 1 To CShort(myColl.Count)
            ' A "span" header followed by the span number opens each group. No load count is
            ' written, so a group's loads end where the next header or the end of the file begins.
            PrintLine(fnum, "span" & CStr(iCnt))


            ' each span
            With CType(myColl.Item(iCnt), cBeam)

                For Each bLoad As cBeamLoad In .cLoads

                    ' write loadtype description 
                    ' write value

                    PrintLine(fnum, bLoad.Description)
                    ' Every load takes seven lines in a fixed order: Description, Key, PointValue,
                    ' UDL1, UDL2, Dist_a and Dist_b.
                    PrintLine(fnum, bLoad.Key)
                    PrintLine(fnum, bLoad.PointValue)
                    PrintLine(fnum, bLoad.UDL1)
                    PrintLine(fnum, bLoad.UDL2)
                    PrintLine(fnum, bLoad.Dist_a)
                    PrintLine(fnum, bLoad.Dist_b)
                Next bLoad

            End With ' myCol.Item

        Next iCnt ' each span
        '.......................................

        FileClose(fnum)

    End Sub

End Class
