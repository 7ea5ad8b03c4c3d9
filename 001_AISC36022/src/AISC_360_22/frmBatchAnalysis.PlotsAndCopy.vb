' Prints the results of a batch beam analysis, one page at a time, and handles the menu and grid
' events that start printing or copy and paste grid cells. PrintCombsOutput runs once per page and
' walks mcolLoadCombinations. For each combination it prints the basic-load table
' (PrintCombLoads), then three bitmaps drawn by the plot functions (loading, shear force and
' bending moment), then a result row. When a page is judged full it stores the next combination
' index in ir and increments mPageCount, so the next call resumes there. mPageCount returns to 0
' once the last combination has been printed. The plot bitmaps use the form's m_i_points, mSpan,
' mEC_start and mEC_end.
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports ToolsVB
Imports BaseDesignClasses
Imports SteelDesignCode

Imports BaseGraphicDisplay
Imports AISC_360_22_Base.General1
Imports AISC_360_22_Base.DB_Access

Namespace AISC_360_22
Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the 1-based index of the load combination that the next continuation page starts with.
    ''' It is written when a page is cut short and read only while mPageCount is nonzero.
    ''' </summary>
    Dim ir As Short

    ''' <summary>
    ''' Writes a header row, then one row per basic load in the combination, moving y down one font
    ''' height per row. y is ByRef, so the caller learns where the table ended and can place the
    ''' plots below it. With no loads, only the header is printed and y moves down one line.
    ''' </summary>
    Private Sub PrintCombLoads(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef lcomb As cBatchAnalysisLoadComb)
        'e argument:  passed by VALUE from the calling procedure.
        Dim dx As Integer
        ' Splits the printable width into ten columns. For example, a margin width of 650 gives dx
        ' = 65, so ix3 = X + 130 and ix6 = X + 325.
        dx = CInt(e.MarginBounds.Width / 10)
        Dim ix1 As Single = e.MarginBounds.X            'left margin for numerical output
        Dim ix2 As Single = ix1 + dx
        Dim ix3 As Single = ix2 + dx                    'factor
        Dim ix4 As Single = ix3 + dx                    'P
        Dim ix5 As Single = ix4 + dx
        Dim ix6 As Single = ix5 + dx                    'w2
        Dim ix7 As Single = ix6 + dx                    'non printing dummy
        Dim ix8 As Single = ix7 + dx                    'non printing dummy
        Dim ix9 As Single = ix8 + dx                    'non printing dummy
        Dim ix10 As Single = ix9 + dx                   'non printing dummy

        Dim prntFontNum As New Font("Courier New", 10, FontStyle.Regular)
        Dim prntFontNumBold As New Font("Courier New", 10, FontStyle.Bold)
        Dim prntPenBlack As New Pen(Color.Black, 1)
        Dim prntPenRed As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim prntPtDescript As String

        'font parameters
        Dim pFontHeight As Single = prntFontNum.GetHeight(e.Graphics)
        Dim leftMargin As SizeF
        leftMargin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim [cDate] As Date = Today()

        e.Graphics.DrawString("Basic load", prntFontNum, Brushes.Black, ix1, y)
        e.Graphics.DrawString("Load factor", prntFontNum, Brushes.Black, ix3, y)
        ' The header is shifted half a column so it sits over the values, which are printed at ix4
        ' + dx / 2.
        e.Graphics.DrawString("P/M/w1", prntFontNum, Brushes.Black, ix4 + dx / 2, y)
        e.Graphics.DrawString("w2", prntFontNum, Brushes.Black, ix6, y)
        y += pFontHeight

        For Each lcase As cBatchAnalysisLoad In lcomb.GetLoadsCollection
            e.Graphics.DrawString(lcase.LoadID, prntFontNum, Brushes.Black, ix1, y)
            ' LoadFactor is drawn without Format, so it appears as the value's default string
            ' form.
            e.Graphics.DrawString(lcase.LoadFactor, prntFontNum, Brushes.Black, ix3 + dx / 2, y)
            e.Graphics.DrawString(Format(lcase.LoadValue1, "0.0"), prntFontNum, Brushes.Black, ix4 + dx / 2, y)
            e.Graphics.DrawString(Format(lcase.LoadValue2, "0.0"), prntFontNum, Brushes.Black, ix6, y)
            y += pFontHeight
        Next lcase

    End Sub

    ''' <summary>
    ''' Prints one page of combination results, resuming where the previous page stopped. Page
    ''' breaks are signalled only through ir and mPageCount.
    ''' </summary>
    Private Sub PrintCombsOutput(e As System.Drawing.Printing.PrintPageEventArgs)

        'e argument:  passed by VALUE from the calling procedure.
        Dim ptCount, i, ipagelimit As Short
        Dim dx As Integer
        dx = CInt(e.MarginBounds.Width / 10)
        Dim ix1 As Single = e.MarginBounds.X            'left margin for numerical output, axial
        Dim ix2 As Single = ix1 + dx                    'M(xx)
        Dim ix3 As Single = ix2 + dx                    'M(yy)
        Dim ix4 As Single = ix3 + dx                    'shear
        Dim ix5 As Single = ix4 + dx                    'UF A+M
        Dim ix6 As Single = ix5 + dx                    'UF V
        Dim ix7 As Single = ix6 + dx                    'max displ.
        Dim ix8 As Single = ix7 + dx                    'span/delta
        Dim ix9 As Single = ix8 + dx                    'non printing dummy
        Dim ix10 As Single = ix9 + dx                   'non printing dummy

        Dim prntFontNum As New Font("Courier New", 9, FontStyle.Regular)
        Dim prntFontNumBold As New Font("Courier New", 9, FontStyle.Bold)
        Dim prntPenBlack As New Pen(Color.Black, 1)
        Dim prntPenRed As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim prntPtDescript As String

        'font parameters
        Dim pFontHeight As Single = prntFontNum.GetHeight(e.Graphics)
        Dim leftMargin As SizeF
        leftMargin = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim [cDate] As Date = Today()

        Dim y As Single
        Dim lcomb As New cBatchAnalysisLoadComb
        Dim ys As Single

        ' After the continuation header, output starts at a fixed y of 180.
        PrintCalcSheetContinuationHeaderNET(e, False)
        Dim zero_limit As Double
        y = 180

        'ipagelimit flag is set to 1 or 2 when on 2nd or 3rd pass of same load combination
        If mPageCount = 0 Then
            ' On a first page (mPageCount = 0) printing starts at combination 1. On later pages it
            ' resumes at the index stored in ir.
            ipagelimit = 1
            ir = 1
        Else
            ipagelimit = ir
        End If

        ' Plots whose largest absolute value does not exceed this limit show only the baseline.
        zero_limit = 0.001    'only plot shear and moment plots if values outside +/-zero_limit
        ptCount = 0

        For i = ipagelimit To mcolLoadCombinations.Count
            lcomb = mcolLoadCombinations(i)

            'output for load combination
            'output calc
            e.Graphics.DrawString("Combination: ", prntFontNumBold, Brushes.Black, ix1, y)
            e.Graphics.DrawString(lcomb.LoadCombNumber, prntFontNum, Brushes.Black, ix3, y)
            y += pFontHeight

            ' Remembers the top of the load table so the loading diagram can be drawn alongside it
            ' on the right.
            ys = y                                              'store starting y-point of section

            PrintCombLoads(y, e, lcomb)

            'output load plot
            'right graphic for load
            Dim r As New RectangleF
            r.X = ix7
            r.Y = ys
            ' Every plot is a 200 x 100 bitmap. The loading plot sits in the seventh column.
            r.Width = 200
            r.Height = 0.5 * r.Width

            Using plotBmp As Bitmap = PrintLoadingPlotBMP(r.Width, r.Height, lcomb)
                e.Graphics.DrawImage(plotBmp, r.X, r.Y)
            End Using

            'output shear and moment plots
            If y > r.Y + r.Height + 10 Then
                'move to next line
                y += pFontHeight
                ys = y                                          'starting y-point of this section
            Else
                'loading plot has been printed to the right.
                'set y to loading height
                ys = r.Y + r.Height + 30
            End If

            ' The shear and moment plots start one line below the load table if the table ran more
            ' than 10 below the loading plot. Otherwise they start 30 below the plot. For example,
            ' with ys = 200 the loading plot ends at 300: a table ending at 250 puts the plots at
            ' 330, and one ending at 320 puts them at 320 plus a font height.
            r.Y = ys

            'left graphic for shear
            r.X = ix1
            ' Shear goes in the left column and bending moment in the right column, on the same
            ' row and at the same size.
            Using plotBmp As Bitmap = PrintShearforcePlotBMP(r.Width, r.Height, zero_limit, lcomb)
                e.Graphics.DrawImage(plotBmp, r.X, r.Y)
            End Using

            'right graphic for moment
            r.X = ix7
            Using plotBmp As Bitmap = PrintBendingMomentPlotBMP(r.Width, r.Height, zero_limit, lcomb)
                e.Graphics.DrawImage(plotBmp, r.X, r.Y)
            End Using

            ' The results block starts 60 below the bottom of the plots.
            y = r.Y + r.Height + 60

            ' ASF is concatenated unformatted.
            e.Graphics.DrawString("Results.  ASF = " & lcomb.AllowableStressFactor, prntFontNum, Brushes.Black, ix1, y)
            e.Graphics.DrawString("  V = shear, D = deflection (mm)", prntFontNum, Brushes.Black, ix6, y)
            y += pFontHeight

            e.Graphics.DrawString("A(xial)", prntFontNum, Brushes.Black, ix1, y)
            e.Graphics.DrawString("M(xx)", prntFontNum, Brushes.Black, ix2, y)
            e.Graphics.DrawString("M(yy)", prntFontNum, Brushes.Black, ix3, y)
            e.Graphics.DrawString("Shear", prntFontNum, Brushes.Black, ix4, y)
            e.Graphics.DrawString("UF A+M", prntFontNum, Brushes.Black, ix5, y)
            e.Graphics.DrawString("UF V", prntFontNum, Brushes.Black, ix6, y)
            e.Graphics.DrawString("Max D", prntFontNum, Brushes.Black, ix7, y)
            e.Graphics.DrawString("Span/D", prntFontNum, Brushes.Black, ix8, y)
            y += pFontHeight

            'output calc
            e.Graphics.DrawString(lcomb.Axial, prntFontNum, Brushes.Black, ix1, y)
            ' Axial and MomentMinor are drawn without Format, while the other values are fixed to
            ' one or two decimals.
            e.Graphics.DrawString(Format(lcomb.MomentMajor, "0.0"), prntFontNum, Brushes.Black, ix2, y)
            e.Graphics.DrawString(lcomb.MomentMinor, prntFontNum, Brushes.Black, ix3, y)
            e.Graphics.DrawString(Format(lcomb.Shear, "0.00"), prntFontNum, Brushes.Black, ix4, y)
            e.Graphics.DrawString(Format(lcomb.MaxUF, "0.00"), prntFontNum, Brushes.Black, ix5, y)
            e.Graphics.DrawString(Format(lcomb.MaxUFshear, "0.00"), prntFontNum, Brushes.Black, ix6, y)
            ' Scaled by 1000 to match the "(mm)" unit in the heading above.
            e.Graphics.DrawString(Format(lcomb.MaxDelta * 1000, "0.00"), prntFontNum, Brushes.Black, ix7, y)
            ' Large span/deflection ratios are printed as the text ">10000" rather than as a
            ' number.
            If lcomb.AbsMaxSpan_Delta > 10000 Then
                e.Graphics.DrawString(">10000", prntFontNum, Brushes.Black, ix8, y)
            Else
                e.Graphics.DrawString(Format(lcomb.AbsMaxSpan_Delta, "0.00"), prntFontNum, Brushes.Black, ix8, y)
            End If

            y += 2 * pFontHeight

            'print underline to separate previous item from the next item
            e.Graphics.DrawLine(prntPenBlack, 0, y, e.MarginBounds.Width, y)
            y += pFontHeight

            'if more load combinations remain and the page is full then store the next one and leave for a continuation page
            If i = mcolLoadCombinations.Count Then
                ' Once the last combination is printed, mPageCount returns to 0, so the next print
                ' job starts from combination 1.
                mPageCount = 0
            Else
                ' ptCount counts the combinations already printed on this page. After the first,
                ' the page breaks if y has passed halfway between 200 and the margin height. After
                ' the second, it breaks if y has passed two-thirds of the way to the margin
                ' bottom. After the third, it always breaks, so a page holds at most three
                ' combinations. For example, with margin Y 100 and height 900 the thresholds are
                ' 550 and about 733.
                ptCount += 1
                If ptCount = 1 And y > 200 + 0.5 * (e.MarginBounds.Height - 200) Then
                    ' Stores the next combination for the following page and increments
                    ' mPageCount, which marks that page as a continuation.
                    ir = i + 1
                    mPageCount = mPageCount + 1
                    Exit Sub
                ElseIf ptCount = 2 And y > 200 + (2 / 3) * (e.MarginBounds.Bottom - 200) Then
                    ir = i + 1
                    mPageCount = mPageCount + 1
                    Exit Sub
                ElseIf ptCount = 3 Then
                    ir = i + 1
                    mPageCount = mPageCount + 1
                    Exit Sub
                End If
            End If

        Next i

        'completed so set mpagecount back to zero
        mPageCount = 0
    End Sub

    ''' <summary>
    ''' Returns a new bitmap of the beam line, with symbols for each basic load and each end
    ''' condition. The caller owns the bitmap and disposes it. The origin is moved to mid-height, so
    ''' negative y is above the beam line.
    ''' </summary>
    Private Function PrintLoadingPlotBMP(ByVal wid As Single, ByVal hgt As Single, ByRef lcomb As cBatchAnalysisLoadComb) As Bitmap

        'y-axis is positive up
        Dim bmp As New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim prntPenDash As New Pen(Color.Black, 0)
        Dim prntPenBeam As New Pen(Color.Black, 0)
        Dim prntPenLoadmarker As New Pen(Color.Black, 2)
        Dim prntPenLoadline As New Pen(Color.Black, 3)
        prntPenLoadline.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim prntPenMoment As New Pen(Color.Black, 3)
        prntPenMoment.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim prntPenRed As New Pen(Color.Red, 1)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim solidBrushLggray As New SolidBrush(Color.LightGray)
        Dim prntPenLtGrayfill As New Pen(Color.Black, 0)
        Dim solidBrushGray As New SolidBrush(Color.Gray)
        Dim prntPenSuppFill As New Pen(Color.Black, 0)
        Dim prntPenThickLine As New Pen(Color.Black, 2)
        prntPenThickLine.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor
        Dim prntPen1Line As New Pen(Color.Black, 1)
        prntPenThickLine.StartCap = System.Drawing.Drawing2D.LineCap.ArrowAnchor

        Dim bt, by, cx, cy, startY, loadSpacing As Single
        Dim startOffset As Double
        Dim wire_loc As Single = 15
        Dim wire_radius As Single = 5
        Dim loadValue1, loadValue2 As Double
        ' delta * m_i_points equals wid, so a distance a maps to x = a / mSpan * wid. For example,
        ' with mSpan 6, a = 1.5 and wid 200, the symbol is drawn at x = 50.
        Dim delta As Single = wid / m_i_points
        Dim j As Short
        Dim iarr As Single = 10
        Dim r As Rectangle
        Dim partHgt As Single

        startOffset = 0
        g.TranslateTransform(0, hgt / 2)

        bt = 0
        cx = wid
        by = 0
        cy = 0
        g.DrawLine(prntPenDash, bt, by, cx, cy) 'draw line at base
        ' Successive loads are stacked further from the beam line by loadSpacing, capped at 6
        ' pixels. For example, hgt 100 with three loads gives 50 / 5 = 10, which is capped to 6.
        loadSpacing = 0.5 * hgt / (lcomb.GetLoadsCollection.Count + 2)
        If loadSpacing > 6 Then loadSpacing = 6
        startY = startOffset
        For Each lcase As cBatchAnalysisLoad In lcomb.GetLoadsCollection
            ' The values already carry the load factor, so a negative factor has reversed them.
            loadValue1 = lcase.LoadValue1
            loadValue2 = lcase.LoadValue2

            Select Case lcase.LoadKey
                Case 1  'point load
                    ' Zero-valued loads are skipped and do not advance startY, so the remaining
                    ' symbols stack without gaps.
                    If loadValue1 = 0 Then Continue For
                    bt = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    cx = bt
                    ' The arrow cap is at the start point, which is the end nearer the beam. A
                    ' positive load is drawn above the beam pointing down, and a negative one
                    ' below the beam pointing up, each 15 pixels long.
                    If loadValue1 >= 0 Then
                        by = -(startY + wire_loc)
                        cy = -startY
                        g.DrawLine(prntPenLoadline, cx, cy, bt, by) 'draw load arrow
                    Else
                        by = startY + wire_loc
                        cy = startY
                        g.DrawLine(prntPenLoadline, cx, cy, bt, by) 'draw load arrow
                    End If

                Case 3
                    ' Sets iarr even when the load is then skipped. The final iarr also sizes the
                    ' support symbols drawn after the loop.
                    iarr = 10
                    If loadValue1 = 0 Then Continue For
                    'line load with constant value so perform single draw
                    bt = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    ' A uniform line load is drawn as a light-gray bar 5 pixels thick, spanning
                    ' from a to b.
                    cx = lcase.LoadDistance_b / mSpan * (m_i_points * delta)

                    'set initial top left corner of rectangle
                    r.X = bt
                    r.Width = cx - bt
                    r.Height = iarr / 2
                    If loadValue1 >= 0 Then
                        r.Y = -(startY + r.Height)
                    Else
                        r.Y = startY
                    End If

                    g.FillRectangle(solidBrushLggray, r)
                    g.DrawRectangle(prntPenLtGrayfill, r)

                Case 4
                    'left and right sides of trapezoid line load
                    If loadValue1 = 0 And loadValue2 = 0 Then Continue For
                    Dim n As Short

                    'scale for the largest load value
                    Dim d As Double
                    ' Scales the larger end magnitude to a tenth of the height. For example, with
                    ' hgt 100, w1 = 2 and w2 = 5, d = 2, so the ends are 4 and 10 pixels tall.
                    d = 0.1 * hgt / Math.Max(Math.Abs(loadValue1), Math.Abs(loadValue2))
                    Dim myPoints(3) As Point
                    'create points for load plot
                    myPoints(0).X = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    ' Points are integer Points, so the scaled coordinates are rounded to whole
                    ' pixels.
                    myPoints(0).Y = startY
                    myPoints(1).X = myPoints(0).X
                    myPoints(1).Y = myPoints(0).Y + Math.Abs(loadValue1 * d)
                    myPoints(2).X = lcase.LoadDistance_b / mSpan * (m_i_points * delta)
                    myPoints(2).Y = myPoints(0).Y + Math.Abs(loadValue2 * d)
                    myPoints(3).X = myPoints(2).X
                    myPoints(3).Y = myPoints(0).Y

                    ' The polygon is built below the offset line and mirrored above it when either
                    ' end value is positive. A mixed-sign trapezoid is therefore drawn above the
                    ' beam.
                    If loadValue1 > 0 Or loadValue2 > 0 Then
                        myPoints(0).Y = -myPoints(0).Y
                        myPoints(1).Y = -myPoints(1).Y
                        myPoints(2).Y = -myPoints(2).Y
                        myPoints(3).Y = -myPoints(3).Y
                    End If

                    g.FillPolygon(solidBrushGray, myPoints)
                    g.DrawPolygon(prntPenSuppFill, myPoints)

                Case 2  'Moment
                    'perform arc drawing
                    If loadValue1 = 0 Then Continue For
                    iarr = 15
                    bt = lcase.LoadDistance_a / mSpan * (m_i_points * delta)
                    ' The 15-pixel circle lies just left of the load position. About
                    ' three-quarters of it is drawn, above the beam for positive values and below
                    ' it for negative ones. The sweep direction is reversed for negative values so
                    ' the arrow cap turns the other way.
                    r.X = bt - 1 * iarr
                    r.Width = 1 * iarr
                    r.Height = 1 * iarr
                    If loadValue1 >= 0 Then
                        r.Y = -(startY + iarr / 2)
                        g.DrawArc(prntPenMoment, r, 90, 275)
                    Else
                        r.Y = startY + iarr / 2
                        g.DrawArc(prntPenMoment, r, 90, -275)
                    End If

            End Select

            startY += loadSpacing
        Next lcase

        'draw at start.  Pin = circle, Fixed = solid rectangle, slide = two circles and a solid rectangle
        'draw at end. Pin = circle, fixed = solid rectangle, slide = two circles and a solid rectangle
        r.Height = iarr / 2
        r.Width = iarr / 2

        r.X = 0
        r.Y = r.Height / 2
        ' The support size depends on iarr as last set by a line or moment load. It stays at 10
        ' when there is none. A "free" end, or any other string, draws nothing.
        Select Case mEC_start
            Case "pin"
                r.Height = iarr / 2
                r.Width = iarr / 2

                r.X = 0
                r.Y = -r.Height / 2
                g.DrawEllipse(System.Drawing.Pens.Black, r)
            Case "fixed"
                r.Height = iarr
                r.Width = iarr / 4

                r.X = 0
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
            Case "free"

            ' A slide support is two stacked circles at the edge, with a bar just inside them.
            Case "slide"
                'set left hand circles
                r.Height = iarr / 2
                r.Width = r.Height
                r.X = 0
                r.Y = -r.Height
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                r.Y = 0
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                'now set right hand rectangle
                r.Height = iarr
                r.Width = r.Height / 4
                r.X = iarr / 2
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
        End Select

        r.Height = iarr / 2
        r.Width = r.Height

        r.X = wid - r.Width
        r.Y = -r.Height / 2
        ' The end support mirrors the start support at the right edge, positioned from wid minus
        ' the symbol width.
        Select Case mEC_end
            Case "pin"
                g.DrawEllipse(System.Drawing.Pens.Black, r)
            Case "fixed"
                r.Height = iarr
                r.Width = iarr / 4

                r.X = wid - r.Width
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
            Case "free"

            Case "slide"
                'set right hand circles
                r.Height = iarr / 2
                r.Width = r.Height
                r.X = wid - r.Width
                r.Y = -r.Height
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                r.Y = 0
                g.DrawEllipse(System.Drawing.Pens.Black, r)
                'now set left hand rectangle
                r.Height = iarr
                r.Width = r.Height / 4
                r.X = wid - iarr / 2 - r.Width
                r.Y = -r.Height / 2
                g.FillRectangle(Brushes.Black, r)
        End Select

        ' Releases the Graphics object and drawing tools but not the bitmap, which is returned to
        ' the caller.
        DisposeAll(g, prntPenDash, prntPenBeam, prntPenLoadmarker, prntPenLoadline, prntPenMoment, prntFontSmall, prntPenRed, solidBrushRed, solidBrushBalck, solidBrushLggray, prntPenLtGrayfill, solidBrushGray, prntPenSuppFill, prntPenThickLine, prntPen1Line)
        Return bmp
    End Function

    ''' <summary>
    ''' Returns a new bitmap plotting column 1 of the bending-moment array as a polyline. The origin
    ''' is at mid-height, and positive moments are drawn upward.
    ''' </summary>
    Private Function PrintBendingMomentPlotBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double, ByRef lcomb As cBatchAnalysisLoadComb) As Bitmap
        'y-axis is positive up
        Dim bmp As New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim prntPenDash As New Pen(Color.Black, 0)
        Dim prntPenLinePlot As New Pen(Color.Blue, 0)
        Dim prntPenBeamline As New Pen(Color.Black, 0)
        Dim prntPenLoadmarker As New Pen(Color.Black, 3)
        Dim prntPenValueLine As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim solidBrushLggray As New SolidBrush(Color.Gray)
        Dim solidBrushGray As New SolidBrush(Color.Gray)

        Dim i As Short
        Dim maxVal, scalefactor, xVal1, yVal1, xVal2, yVal2 As Double
        Dim x1, y1, x2, y2 As Single
        Dim bendingMomentArray(,) As Double
        Dim delta As Single = wid / m_i_points

        g.TranslateTransform(0, hgt / 2)

        'set max moment value
        lcomb.GetBendingMomentArray(bendingMomentArray)
        ' The peak is taken over rows 1 to m_i_points - 1 only, although the polyline runs to the
        ' array's upper bound.
        maxVal = Abs(bendingMomentArray(1, 1))
        For i = 1 To m_i_points - 1
            If Abs(bendingMomentArray(i, 1)) > maxVal Then maxVal = Abs(bendingMomentArray(i, 1))
        Next i

        g.DrawLine(prntPenDash, 0, 0, wid, 0) 'draw line at base
        ' maxVal is an absolute value, so only the upper bound matters. At or below zero_limit
        ' only the baseline is drawn, which also prevents division by zero.
        If maxVal < -zero_limit Or maxVal > zero_limit Then
            ' The largest magnitude reaches 45% of the height. For example, hgt 100 and maxVal 120
            ' give a scale factor of 0.375, so a moment of 80 is drawn 30 pixels above the base.
            scalefactor = 0.45 * hgt / maxVal

            ' drawline commands use screen orientation but moving downwards is positive so a -1 corrects this.
            g.DrawLine(prntPenLinePlot, 0, 0, 0, CSng(-bendingMomentArray(1, 1) * scalefactor))
            ' Row i is plotted at x = i * delta. The vertical lines drawn before and after this
            ' loop join the curve to the baseline at both edges. If the loop never runs, y2 stays
            ' 0.
            For i = 1 To UBound(bendingMomentArray) - 1
                x1 = i * delta
                y1 = -(bendingMomentArray(i, 1) * scalefactor)
                x2 = (i + 1) * delta
                y2 = -(bendingMomentArray(i + 1, 1) * scalefactor)
                g.DrawLine(prntPenLinePlot, x1, y1, x2, y2)
            Next i
            g.DrawLine(prntPenLinePlot, wid - 1, 0, wid - 1, y2)
        End If

        DisposeAll(g, prntPenDash, prntPenLinePlot, prntPenBeamline, prntPenLoadmarker, prntPenValueLine, prntFontSmall, solidBrushRed, solidBrushBalck, solidBrushLggray, solidBrushGray)
        Return bmp
    End Function

    ''' <summary>
    ''' Draws the shear-force diagram in the same way as the moment plot, from the shear array and
    ''' with the same 45% scaling and zero_limit test.
    ''' </summary>
    Private Function PrintShearforcePlotBMP(ByVal wid As Single, ByVal hgt As Single, ByRef zero_limit As Double, ByRef lcomb As cBatchAnalysisLoadComb) As Bitmap
        'y-axis is positive up
        Dim bmp As New Bitmap(wid, hgt, PixelFormat.Format32bppPArgb)
        Dim g As Graphics = Graphics.FromImage(bmp)
        g.Clear(Color.White)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        Dim prntPenDash As New Pen(Color.Black, 0)
        Dim prntPenLinePlot As New Pen(Color.Blue, 0)
        Dim prntPenBeamline As New Pen(Color.Black, 0)
        Dim prntPenLoadmarker As New Pen(Color.Black, 3)
        Dim prntPenValueLine As New Pen(Color.Red, 1)
        Dim prntFontSmall As New Font("Arial", 8, FontStyle.Regular)
        Dim solidBrushRed As New SolidBrush(Color.Red)
        Dim solidBrushBalck As New SolidBrush(Color.Black)
        Dim solidBrushLggray As New SolidBrush(Color.Gray)
        Dim solidBrushGray As New SolidBrush(Color.Gray)

        Dim i As Short
        Dim maxVal, scalefactor, xVal1, yVal1, xVal2, yVal2 As Double
        Dim x1, y1, x2, y2 As Single
        Dim shearForceArray(,) As Double

        Dim delta As Single = wid / m_i_points
        g.TranslateTransform(0, hgt / 2)

        'set max shear value
        lcomb.GetShearForceArray(shearForceArray)
        ' The peak is taken over rows 1 to m_i_points - 1.
        maxVal = Abs(shearForceArray(1, 1))
        For i = 1 To m_i_points - 1
            If Abs(shearForceArray(i, 1)) > maxVal Then maxVal = Abs(shearForceArray(i, 1))
        Next i

        g.DrawLine(prntPenDash, 0, 0, wid, 0) 'draw line at base
        If maxVal < -zero_limit Or maxVal > zero_limit Then
            scalefactor = 0.45 * hgt / maxVal

            ' drawline commands use screen orientation but moving downwards is positive so a -1 corrects this.
            g.DrawLine(prntPenLinePlot, 0, 0, 0, CSng(-shearForceArray(1, 1) * scalefactor))
            ' Row i is drawn at x = i * delta, and the closing line at wid - 1 uses the last
            ' segment's end value.
            For i = 1 To UBound(shearForceArray) - 1
                x1 = i * delta
                y1 = -(shearForceArray(i, 1) * scalefactor)
                x2 = (i + 1) * delta
                y2 = -(shearForceArray(i + 1, 1) * scalefactor)
                g.DrawLine(prntPenLinePlot, x1, y1, x2, y2)
            Next i
            g.DrawLine(prntPenLinePlot, wid - 1, 0, wid - 1, y2)
        End If

        DisposeAll(g, prntPenDash, prntPenLinePlot, prntPenBeamline, prntPenLoadmarker, prntPenValueLine, prntFontSmall, solidBrushRed, solidBrushBalck, solidBrushLggray, solidBrushGray)
        Return bmp
    End Function

    ''' <summary>
    ''' Disposes each argument in order and skips Nothing entries.
    ''' </summary>
    Private Sub DisposeAll(ByVal ParamArray items() As IDisposable)
        For Each item As IDisposable In items
            If item IsNot Nothing Then item.Dispose()
        Next item
    End Sub

#Region "Menu handles"

    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        ' Printing needs analysed combinations. With none, an error is listed instead.
        If mcolLoadCombinations.Count = 0 Then
            DisplayListError(lstErrors, "Beam not yet analysed")
        Else
            PrintOutput(False)
        End If
    End Sub

    Private Sub mnuPrintPreview_Click(sender As Object, e As EventArgs) Handles mnuPrintPreview.Click
        If mcolLoadCombinations.Count = 0 Then
            DisplayListError(lstErrors, "Beam not yet analysed")
        Else
            ' Passes True for the preview menu and False for direct printing.
            PrintOutput(True)
        End If
    End Sub

    Private Sub grdLoadCombs_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdLoadCombs.CellMouseClick
        ' Header clicks give an index of -1 and are ignored. Making the right-clicked cell current
        ' lets the shared context menu act on it.
        If e.Button = MouseButtons.Right And e.ColumnIndex > -1 And e.RowIndex > -1 Then
            Dim selectedCell As DataGridViewCell
            selectedCell = grdLoadCombs.Rows(e.RowIndex).Cells(e.ColumnIndex)
            grdLoadCombs.CurrentCell = selectedCell
            dgvContextMenuStrip.Show(Cursor.Position)
        End If
    End Sub

    Private Sub dgvContextLoadCombsCopy_Click(sender As Object, e As EventArgs) Handles dgvContextLoadCombsCopy.Click
        'clipboard copy routine for datagridview controls
        Dim clipboardObject As DataObject
        ' GetClipboardContent returns Nothing when no cells are selected, in which case the
        ' clipboard is left unchanged.
        clipboardObject = grdLoadCombs.GetClipboardContent()

        If Not IsNothing(clipboardObject) Then Clipboard.SetDataObject(clipboardObject)

        ' Debug.Print echoes the copied text in debug builds only.
        Debug.Print("clipboard " & Clipboard.GetText)
    End Sub

    Private Sub dgvContextLoadCombsPaste_Click(sender As Object, e As EventArgs) Handles dgvContextLoadCombsPaste.Click
        ' Pasting into the combinations grid is left entirely to PasteClipboardValue.
        PasteClipboardValue(grdLoadCombs)
    End Sub

    Private Sub grdLoads_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdLoads.CellMouseClick
        ' Uses the same right-click logic as the combinations grid, and shows the same
        ' dgvContextMenuStrip.
        If e.Button = MouseButtons.Right And e.ColumnIndex > -1 And e.RowIndex > -1 Then
            Dim selectedCell As DataGridViewCell
            selectedCell = grdLoads.Rows(e.RowIndex).Cells(e.ColumnIndex)
            grdLoads.CurrentCell = selectedCell
            dgvContextMenuStrip.Show(Cursor.Position)
        End If
    End Sub

    Private Sub dgvContextCopy_Click(sender As Object, e As EventArgs) Handles dgvContextCopy.Click
        'clipboard copy routine for datagridview controls
        Dim clipboardObject As DataObject
        ' Copies the selected cells of the loads grid in the grid's clipboard formats.
        clipboardObject = grdLoads.GetClipboardContent()

        If Not IsNothing(clipboardObject) Then Clipboard.SetDataObject(clipboardObject)

        Debug.Print("clipboard " & Clipboard.GetText)
    End Sub

#End Region

End Class
End Namespace
