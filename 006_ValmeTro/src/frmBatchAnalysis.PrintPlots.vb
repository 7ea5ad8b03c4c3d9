' Prints a batch beam analysis on paper: each load combination gets a block with its loads table,
' a loading diagram, shear force and bending moment plots, and a row of results. PrintCombsOutput
' draws one page per call and walks mcolLoadCombinations from the index held in Beam_fs. It calls
' PrintCombLoads for the table and the three Print…BMP functions, which each return a bitmap sized
' by the caller. The form fields Beam_fs and mPageCount carry the paging state between page calls.
' mPageCount is 0 on the first page and is set back to 0 once the last combination has been drawn.
' The two menu handlers refuse to print until the combinations collection has entries.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ValmeTro.General1

Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing


Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

    ' embedded (end) conditions

    ' inclined dimension

    ' first combination to print on the next page
    Dim Beam_fs As Short


#Region "Printing"

    ' prints combination loads
    ' called by PrintCombsOutput
    Private Sub PrintCombLoads(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                                    ByRef lcomb As cBatchAnalysisLoadComb)

        Const FONTSIZE As Single = 10
        Dim dateValue As Date
        Dim i As Integer

        Dim displayFont As Font
        Dim displayFontBold As Font
        Dim penBlack As Pen
        Dim textbrush_red As SolidBrush
        Dim textbrush As SolidBrush

        Dim lheight As Single
        Dim cs As SizeF 'size of control

        Dim lcomb_item As cBatchAnalysisLoad

        Dim col1 As Single
        Dim col2 As Single
        Dim col3 As Single
        Dim col4 As Single
        Dim col5 As Single

        Dim col6 As Single
        Dim col7 As Single

        Dim col8 As Single
        Dim col9 As Single
        Dim col10 As Single
        Dim col11 As Single
        Dim col12 As Single

        ' dimensions
        Dim colwidth As Integer
        Dim left_margin As Integer

        ' The page width inside the margins is split into ten equal columns. colwidth is an
        ' Integer, so the quotient is rounded; for example, a margin width of 650 gives 65, and
        ' col4 lands 195 to the right of the margin.
        left_margin = e.MarginBounds.X
        colwidth = e.MarginBounds.Width / 10

        ' col1 to col10 are the left edges of the ten columns; some of them are never drawn to in
        ' this method.
        col1 = left_margin
        col2 = col1 + colwidth
        col3 = left_margin + 2 * colwidth
        col4 = left_margin + 3 * colwidth
        col5 = left_margin + 4 * colwidth
        col6 = left_margin + 5 * colwidth
        col7 = left_margin + 6 * colwidth
        col8 = left_margin + 7 * colwidth
        col9 = left_margin + 8 * colwidth
        col10 = left_margin + 9 * colwidth

        displayFont = New Font("Courier New", FONTSIZE, FontStyle.Regular)
        displayFontBold = New Font("Courier New", FONTSIZE, FontStyle.Bold)
        penBlack = New Pen(System.Drawing.Color.Black, 1)
        Dim penRed As New Pen(System.Drawing.Color.Red, 1)
        Dim smallFont As Font
        smallFont = New Font("Arial", 8, FontStyle.Regular)
        textbrush_red = New SolidBrush(System.Drawing.Color.Red)
        textbrush = New SolidBrush(System.Drawing.Color.Black)
        ' Each line advances y by the line height of the 10 pt Courier font on this page's
        ' Graphics, so rows stay evenly spaced at any printer resolution.
        lheight = displayFont.GetHeight(e.Graphics)
        cs = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        dateValue = System.DateTime.Today

        ' The header row's labels sit on the same x positions that the value rows below use.
        e.Graphics.DrawString("Basic load", displayFont, System.Drawing.Brushes.Black, CSng(left_margin), y)

        e.Graphics.DrawString("Load factor", displayFont, System.Drawing.Brushes.Black, col3, y)

        ' A half-column offset puts the P/M/w1 values midway between col4 and col5.
        e.Graphics.DrawString("P/M/w1", displayFont, System.Drawing.Brushes.Black, col4 + colwidth / 2, y)
        e.Graphics.DrawString("w2", displayFont, System.Drawing.Brushes.Black, col6, y)


        ' y is passed ByRef, so the caller continues drawing directly below the last row printed
        ' here.
        y = y + lheight

        ' One row is printed per load in the combination; an empty loads collection prints only
        ' the header.
        For Each lcomb_item In lcomb.GetLoadsCollection
            With lcomb_item
                e.Graphics.DrawString((.LoadID), displayFont, System.Drawing.Brushes.Black, CSng(left_margin), y)

                ' LoadID and LoadFactor are passed to DrawString as they are and are not
                ' formatted, unlike the two load values, which are rounded to one decimal.
                e.Graphics.DrawString((.LoadFactor), displayFont, System.Drawing.Brushes.Black, col3 + colwidth / 2, y)

                e.Graphics.DrawString(Format(.LoadValue1, "0.0"), displayFont, System.Drawing.Brushes.Black, col4 + colwidth / 2, y)
                e.Graphics.DrawString(Format(.LoadValue2, "0.0"), displayFont, System.Drawing.Brushes.Black, col6, y)
            End With
            y = y + lheight
        Next lcomb_item

        ' The fonts, pens and brushes created at the top are disposed here; the text itself is
        ' drawn with the shared Brushes.Black.
        displayFont.Dispose()
        displayFontBold.Dispose()
        penBlack.Dispose()
        penRed.Dispose()
        smallFont.Dispose()
        textbrush_red.Dispose()
        textbrush.Dispose()

    End Sub

    ' prints output for one or more load combination
    ' repeats child and column headings for every new page
    ' called by PrintCalculationSheet
    Private Sub PrintCombsOutput(ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Const FONTSIZE As Single = 9
        Dim dateValue As Date
        Dim i As Integer

        Dim displayFont As Font
        Dim displayFontBold As Font
        Dim penBlack As Pen
        Dim textbrush_red As SolidBrush
        Dim textbrush As SolidBrush

        Dim lheight As Single
        Dim cs As SizeF 'size of control

        Dim lcomb_item As cBatchAnalysisLoadComb

        Dim col1 As Single
        Dim col2 As Single
        Dim col3 As Single
        Dim col4 As Single
        Dim col5 As Single

        Dim col6 As Single
        Dim col7 As Single

        Dim col8 As Single
        Dim col9 As Single
        Dim col10 As Single
        Dim col11 As Single
        Dim col12 As Single

        ' dimensions
        Dim colwidth As Integer
        Dim left_margin As Integer

        left_margin = e.MarginBounds.X
        ' The same ten-column grid as in PrintCombLoads, computed from the same page margins, so
        ' the two tables line up.
        colwidth = e.MarginBounds.Width / 10

        col1 = left_margin
        col2 = col1 + colwidth
        col3 = left_margin + 2 * colwidth
        col4 = left_margin + 3 * colwidth
        col5 = left_margin + 4 * colwidth
        col6 = left_margin + 5 * colwidth
        col7 = left_margin + 6 * colwidth
        col8 = left_margin + 7 * colwidth
        col9 = left_margin + 8 * colwidth
        col10 = left_margin + 9 * colwidth

        displayFont = New Font("Courier New", FONTSIZE, FontStyle.Regular)
        displayFontBold = New Font("Courier New", FONTSIZE, FontStyle.Bold)
        penBlack = New Pen(System.Drawing.Color.Black, 1)
        Dim penRed As New Pen(System.Drawing.Color.Red, 1)
        Dim smallFont As Font
        smallFont = New Font("Arial", 8, FontStyle.Regular)
        textbrush_red = New SolidBrush(System.Drawing.Color.Red)
        textbrush = New SolidBrush(System.Drawing.Color.Black)
        lheight = displayFont.GetHeight(e.Graphics)
        cs = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
        dateValue = System.DateTime.Today

        Dim i_count_combs As Short
        Dim l_start_comb As Short
        Dim lmax_comb_per_page As Short
        Dim lcomb As Short
        Dim y As Single
        Dim lrect As RectangleF
        Dim lcombo As New cBatchAnalysisLoadComb
        Dim ly1 As Single

        ' The continuation header is drawn first, and the combinations start below it at a fixed y
        ' of 180.
        General1.PrintCalcSheetContinuationHeaderNET(e, False)

        y = 180 'initial y
        lrect = New RectangleF


        ' mPageCount 0 marks the first page, so printing starts from combination 1 and Beam_fs is
        ' reset. On later pages, Beam_fs holds the first combination not yet printed, which the
        ' previous call stored before it exited.
        If mPageCount = 0 Then
            l_start_comb = 1
            Beam_fs = 1
        Else
            l_start_comb = Beam_fs
        End If

        ' maximum load combinations of loads, load diagrams and design code checks
        ' are plotted on a page
        Dim lMinSpacePerCombo As Double
        ' lMinSpacePerCombo is the zero_limit for both diagram plots: a peak magnitude not above
        ' 0.001 draws only the axis, with no curve.
        lMinSpacePerCombo = 0.001

        i_count_combs = 0
        ' The collection is read from index 1 up to Count, so it is treated as 1-based.
        For lcomb = l_start_comb To mcolLoadCombinations.Count
            lcombo = mcolLoadCombinations(lcomb)
            e.Graphics.DrawString("Combination: ", displayFontBold, System.Drawing.Brushes.Black, CSng(left_margin), y)
            e.Graphics.DrawString((lcombo.LoadCombNumber), displayFont, System.Drawing.Brushes.Black, col3, y)
            y = y + lheight
            ' ly1 records the top of the loads table, so the loading plot can be drawn beside it
            ' in the right-hand columns.
            ly1 = y
            PrintCombLoads(y, e, lcombo)


            ' Each plot is 200 wide and 100 high, since the height is half the width.
            lrect.X = col7
            lrect.Y = ly1
            lrect.Width = 200
            lrect.Height = 0.5 * lrect.Width
            ' Each bitmap is disposed by the Using block as soon as it has been copied onto the
            ' page.
            Using lbmp As Bitmap = PrintLoadingPlotBMP(lrect.Width, lrect.Height, lcombo)
                e.Graphics.DrawImage(lbmp, lrect.X, lrect.Y)
            End Using

            ' The shear and moment row goes below whichever is lower: the loads table or the
            ' loading plot. For example, with a plot spanning 250 to 350, a table ending at 300
            ' gives ly1 = 380 (30 below the plot). A table ending at 400 gives ly1 = 400 plus one
            ' line height.
            If y > lrect.Y + lrect.Height + 10 Then
                y = y + lheight
                ly1 = y
            Else
                ly1 = lrect.Y + lrect.Height + 30
            End If

            ' The shear plot goes at the left margin and the moment plot at col7, side by side on
            ' the same row.
            lrect.Y = ly1
            lrect.X = left_margin
            Using lbmp As Bitmap = PrintShearforcePlotBMP(lrect.Width, lrect.Height, lMinSpacePerCombo, lcombo)
                e.Graphics.DrawImage(lbmp, lrect.X, lrect.Y)
            End Using
            lrect.X = col7
            Using lbmp As Bitmap = PrintBendingMomentPlotBMP(lrect.Width, lrect.Height, lMinSpacePerCombo, lcombo)
                e.Graphics.DrawImage(lbmp, lrect.X, lrect.Y)
            End Using

            ' The results block starts 60 below the bottom of the two diagram plots.
            y = lrect.Y + lrect.Height + 60 'set y to next output line


            ' The ASF value is joined to the label by string concatenation, so it prints with
            ' default number formatting.
            e.Graphics.DrawString("Results.  ASF = " & lcombo.AllowableStressFactor, displayFont, System.Drawing.Brushes.Black, left_margin, y)
            e.Graphics.DrawString("  V = shear, D = deflection (mm)", displayFont, System.Drawing.Brushes.Black, col6, y)


            y = y + lheight ' lheight of one line
            e.Graphics.DrawString("A(xial)", displayFont, System.Drawing.Brushes.Black, left_margin, y)

            e.Graphics.DrawString("M(xx)", displayFont, System.Drawing.Brushes.Black, col2, y)
            e.Graphics.DrawString("M(yy)", displayFont, System.Drawing.Brushes.Black, col3, y)

            e.Graphics.DrawString("Shear", displayFont, System.Drawing.Brushes.Black, col4, y)

            e.Graphics.DrawString("UF A+M", displayFont, System.Drawing.Brushes.Black, col5, y)
            e.Graphics.DrawString("UF V", displayFont, System.Drawing.Brushes.Black, col6, y)


            e.Graphics.DrawString("Max D", displayFont, System.Drawing.Brushes.Black, col7, y)
            e.Graphics.DrawString("Span/D", displayFont, System.Drawing.Brushes.Black, col8, y)
            y = y + lheight ' lheight of one line

            e.Graphics.DrawString(lcombo.Axial, displayFont, System.Drawing.Brushes.Black, CSng(left_margin), y)
            e.Graphics.DrawString(Format(lcombo.MomentMajor, "0.0"), displayFont, System.Drawing.Brushes.Black, CSng(col2), y)
            e.Graphics.DrawString(lcombo.MomentMinor, displayFont, System.Drawing.Brushes.Black, col3, y)

            e.Graphics.DrawString(Format(lcombo.Shear, "0.00"), displayFont, System.Drawing.Brushes.Black, col4, y)

            e.Graphics.DrawString(Format(lcombo.MaxUF, "0.00"), displayFont, System.Drawing.Brushes.Black, col5, y)
            e.Graphics.DrawString(Format(lcombo.MaxUFshear, "0.00"), displayFont, System.Drawing.Brushes.Black, col6, y)

            ' MaxDelta is multiplied by 1000 so that it matches the "(mm)" unit shown in the
            ' legend line above.
            e.Graphics.DrawString(Format(lcombo.MaxDelta * 1000, "0.00"), displayFont, System.Drawing.Brushes.Black, col7, y)
            ' Span/deflection ratios above 10000 are printed as the text ">10000" instead of the
            ' number.
            If lcombo.AbsMaxSpan_Delta > 10000 Then

                e.Graphics.DrawString(">10000", displayFont, System.Drawing.Brushes.Black, col8, y)
            Else
                e.Graphics.DrawString(Format(lcombo.AbsMaxSpan_Delta, "0.00"), displayFont, System.Drawing.Brushes.Black, col8, y)
            End If

            ' A blank line, then a rule across the page, then one more line separate this
            ' combination from the next.
            y = y + 2 * lheight ' lheight of one line

            e.Graphics.DrawLine(penBlack, 0, y, e.MarginBounds.Width, y)
            y = y + lheight

            ' After the last combination, mPageCount returns to 0, so the next print run starts
            ' from combination 1 again.
            If lcomb = mcolLoadCombinations.Count Then
                mPageCount = 0
            Else
                ' i_count_combs counts the combinations drawn on this page so far. Reaching a
                ' limit stores the next index in Beam_fs, increments mPageCount and ends this
                ' page.
                i_count_combs += 1
                ' After one combination, the page ends only if y has passed halfway down the space
                ' below 200. For example, with a margin height of 900, the limit is 200 + 0.5 ×
                ' 700 = 550.
                If i_count_combs = 1 And y > 200 + 0.5 * (e.MarginBounds.Height - 200) Then
                    Beam_fs = lcomb + 1
                    mPageCount += 1
                    Exit Sub
                ElseIf i_count_combs = 2 And y > 200 + (2 / 3) * (e.MarginBounds.Bottom - 200) Then
                    Beam_fs = lcomb + 1
                    mPageCount += 1
                    Exit Sub
                ElseIf i_count_combs = 3 Then
                    Beam_fs = lcomb + 1
                    mPageCount += 1
                    Exit Sub
                End If

            End If

        Next
        ' Reached when the loop runs out without exiting early, including when the start index is
        ' already past Count; paging restarts from the first page.
        mPageCount = 0

    End Sub

    ' this prints only the loading diagram - axial, major end moments and transverse loading
    Private Function PrintLoadingPlotBMP(ByVal wid As Single, ByVal hgt As Single, ByRef lcomb As cBatchAnalysisLoadComb) As System.Drawing.Bitmap

        ' Draws the combination's loads as symbols along a horizontal beam axis through the middle
        ' of a wid × hgt bitmap, followed by the end fixity symbols chosen by mEC_start and
        ' mEC_end. The caller owns the returned bitmap and disposes it.
        Dim g As Graphics
        Dim myBitmap_loading As Bitmap
        Dim i As Short
        Dim dist_left As Single
        Dim dist_right As Single
        Dim ld_size As Single
        Dim dx As Single
        Dim y_cutline As Single


        ' The bitmap is premultiplied ARGB and cleared to white, so the page behind it does not
        ' show through once it is drawn.
        myBitmap_loading = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

        g = Graphics.FromImage(myBitmap_loading)
        g.Clear(Color.White)


        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim pen_blk As New Pen(System.Drawing.Color.Black, 0)
        Dim pen_blk_normal As New Pen(System.Drawing.Color.Black, 0)
        Dim pen_blk_axial As New Pen(System.Drawing.Color.Black, 2)

        Dim pen_blk_moment As New Pen(System.Drawing.Color.Black, 3)
        pen_blk_moment.StartCap = Drawing2D.LineCap.ArrowAnchor

        Dim pen_blk_normal_moments As New Pen(System.Drawing.Color.Black, 3)
        pen_blk_normal_moments.StartCap = Drawing2D.LineCap.ArrowAnchor


        Dim drawFont_small As Font
        drawFont_small = New Font("Arial", 8, FontStyle.Regular)
        Dim penRed As New Pen(System.Drawing.Color.Red, 1)
        Dim textbrush_red As New SolidBrush(System.Drawing.Color.Red)
        Dim textbrush As New SolidBrush(System.Drawing.Color.Black)
        Dim grayBrush As New SolidBrush(System.Drawing.Color.LightGray)
        Dim grayPen As New Pen(System.Drawing.Color.Black, 0)

        Dim DarkGrayBrush As New SolidBrush(System.Drawing.Color.Gray)
        Dim pen_black_hair As New Pen(System.Drawing.Color.Black, 0)
        Dim pen_moment_line As New Pen(System.Drawing.Color.Black, 2)
        pen_moment_line.StartCap = Drawing2D.LineCap.ArrowAnchor
        Dim pen_force_arrow As New Pen(System.Drawing.Color.Black, 1)
        pen_moment_line.StartCap = Drawing2D.LineCap.ArrowAnchor


        Dim max_dimen As New SizeF

        max_dimen.Height = 15
        max_dimen.Width = 5



        ' dx × m_i_points equals wid. A load position therefore maps to pixels as its distance
        ' divided by mSpan, times wid; for example, 1.5 on a span of 6 in a 200-wide plot gives x
        ' = 50.
        dx = wid / m_i_points

        ' The origin moves to mid-height. Negative y is above the axis and positive y is below it.
        g.TranslateTransform(0, hgt / 2)

        dist_left = 0
        dist_right = wid
        ld_size = 0
        y_cutline = 0
        ' The beam axis is drawn across the whole width at y = 0.
        g.DrawLine(pen_blk, dist_left, ld_size, dist_right, y_cutline)

        ' load diagram
        Dim y_incr As Single
        ' y_incr is the spacing between stacked load symbols: half the height, shared over the
        ' load count plus 2, and capped at 6. For example, hgt 100 with 3 loads gives 50 / 5 = 10,
        ' which the cap reduces to 6.
        y_incr = 0.5 * hgt / (lcomb.GetLoadsCollection.Count + 2)
        If y_incr > 6 Then y_incr = 6

        Dim lpen As Pen
        Dim lbrush As Brush
        Dim lrect As Rectangle

        Dim load_lev As Double
        Dim loadvalue1 As Double
        Dim loadvalue2 As Double

        Dim y1 As Single
        Dim y2 As Single
        Dim x1 As Single
        Dim x2 As Single

        Dim ly1 As Single
        Dim ly2 As Single
        Dim lx1 As Single
        Dim lx2 As Single

        Dim lpolypoints(3) As Point
        Dim lscale As Double

        Dim lcomb_item As cBatchAnalysisLoad

        ' Each load drawn moves the next one further from the axis by y_incr, so overlapping loads
        ' stay readable.
        For Each lcomb_item In lcomb.GetLoadsCollection

            With lcomb_item


                ' **********************************************************************
                ' here the loads might be eccentric to the transverse centroidal axis
                ' **********************************************************************

                'EXTERNAL MAJOR AXIS  (ie up is down in space)
                loadvalue1 = .LoadValue1
                ' Only LoadValue1 is used for keys 1, 2 and 3; key 4 also uses LoadValue2.
                loadvalue2 = .LoadValue2
                ' The values already carry the load factor, so a negative factor has reversed them.


                Select Case .LoadKey

                    ' A zero value jumps to c_nextone. This skips the y_cutline step, so a load
                    ' that draws nothing leaves no gap.
                    Case 1  ' axial load end moments - major axis
                        load_lev = loadvalue1
                        If load_lev = 0 Then GoTo c_nextone

                        ' The arrow stands at the load's position and is 15 long
                        ' (max_dimen.Height). It starts at the current offset from the axis and
                        ' points up for positive values and down for negative ones.
                        lx1 = .LoadDistance_a / mSpan * (m_i_points * dx)
                        lx2 = lx1

                        If load_lev >= 0 Then
                            ly2 = -(y_cutline + max_dimen.Height)
                            ly1 = -y_cutline
                            g.DrawLine(pen_blk_moment, lx2, ly1, lx1, ly2)
                        Else
                            ly2 = (y_cutline + max_dimen.Height)
                            ly1 = y_cutline
                            g.DrawLine(pen_blk_moment, lx2, ly1, lx1, ly2)
                        End If


                    ' ld_size is set here and in case 2. It is still read after the loop, where it
                    ' sizes the end fixity symbols.
                    Case 3 ' segment 

                        ld_size = 10

                        ' load  total (1)
                        load_lev = loadvalue1
                        If load_lev = 0 Then GoTo c_nextone


                        ' The load covers the span from distance a to distance b as a gray band of
                        ' height 5 (half of ld_size). The band sits just above the current offset
                        ' for positive values and just below it for negative ones.
                        lx1 = (.LoadDistance_a) / mSpan * (m_i_points * dx)
                        lx2 = (.LoadDistance_b) / mSpan * (m_i_points * dx)

                        lrect.X = lx1
                        lrect.Width = lx2 - lx1
                        lrect.Height = 0.5 * ld_size
                        If load_lev >= 0 Then
                            lrect.Y = -(y_cutline + lrect.Height)
                        Else
                            lrect.Y = y_cutline
                        End If

                        g.FillRectangle(grayBrush, lrect)
                        g.DrawRectangle(grayPen, lrect)

                    Case 4 ' distributed load - major axis

                        load_lev = loadvalue1
                        If load_lev = 0 And loadvalue2 = 0 Then GoTo c_nextone

                        ' The larger of the two end magnitudes is scaled to 0.1 × hgt. For
                        ' example, hgt 100 with w1 = 2 and w2 = 4 gives lscale 2.5, so the end
                        ' heights are 5 and 10.
                        lscale = 0.1 * hgt / Math.Max(Math.Abs(load_lev), Math.Abs(loadvalue2))
                        ReDim lpolypoints(3)
                        ' The four corners form a trapezoid that runs from a to b and hangs below
                        ' the offset line; corners 1 and 2 carry the scaled end values.
                        lpolypoints(0).X = .LoadDistance_a / mSpan * (m_i_points * dx)
                        lpolypoints(0).Y = y_cutline
                        lpolypoints(1).X = lpolypoints(0).X
                        lpolypoints(1).Y = lpolypoints(0).Y + System.Math.Abs(load_lev * lscale)
                        lpolypoints(2).X = .LoadDistance_b / mSpan * (m_i_points * dx)
                        lpolypoints(2).Y = lpolypoints(0).Y + System.Math.Abs(loadvalue2 * lscale)
                        lpolypoints(3).X = lpolypoints(2).X
                        lpolypoints(3).Y = lpolypoints(0).Y

                        ' reverse  y values if neg
                        If load_lev > 0 Or loadvalue2 > 0 Then
                            ' If either end value is positive, all four y values are mirrored,
                            ' which puts the trapezoid above the axis.
                            lpolypoints(0).Y = -lpolypoints(0).Y
                            lpolypoints(1).Y = -lpolypoints(1).Y
                            lpolypoints(2).Y = -lpolypoints(2).Y
                            lpolypoints(3).Y = -lpolypoints(3).Y
                        End If


                        ' Point holds integer coordinates, so the corner values are rounded when
                        ' they are stored.
                        g.FillPolygon(DarkGrayBrush, lpolypoints)
                        g.DrawPolygon(pen_black_hair, lpolypoints)

                    ' Key 2 is drawn as a 275-degree arc with a 15 × 15 bounding box whose right
                    ' edge sits at the load position.
                    Case 2  ' transverse force
                        load_lev = loadvalue1
                        If load_lev = 0 Then GoTo c_nextone

                        ld_size = 15

                        ' load  total (1)

                        lx1 = .LoadDistance_a / mSpan * (m_i_points * dx) ' force 
                        lrect.X = lx1 - 1 * ld_size
                        lrect.Width = 1 * ld_size
                        lrect.Height = 1 * ld_size
                        ' A positive value sweeps the arc clockwise from 90 degrees, starting
                        ' above the offset; a negative value sweeps it the other way, starting
                        ' below.
                        If load_lev >= 0 Then
                            lrect.Y = -(y_cutline + ld_size / 2)
                            g.DrawArc(pen_blk_normal_moments, lrect, 90, 275)
                        Else
                            lrect.Y = y_cutline + ld_size / 2
                            g.DrawArc(pen_blk_normal_moments, lrect, 90, -275)
                        End If

                End Select

                ' y_cutline also grows after load keys that match no case, because it sits outside
                ' the Select.
                y_cutline += y_incr

' The zero-value skips land here, past the y_cutline step.
c_nextone:
            End With

        Next lcomb_item

        ' draw fixity
        lrect.Height = ld_size / 2
        ' From here ld_size holds 10 or 15, whichever was set by the last key 3 or key 2 load
        ' drawn, or 0 if neither was drawn. Every fixity symbol is scaled from it.
        lrect.Width = ld_size / 2
        lrect.X = 0
        lrect.Y = lrect.Height / 2

        ' draw starting end fixity
        Select Case mEC_start
            ' A pin is a small circle on the axis at the left end; "free" draws nothing, and any
            ' other string also draws nothing.
            Case "pin"
                lrect.Height = ld_size / 2
                lrect.Width = ld_size / 2
                lrect.X = 0
                lrect.Y = -lrect.Height / 2
                g.DrawEllipse(Pens.Black, lrect)

            ' A fixed end is a black bar, one ld_size tall and a quarter of it wide, centred on
            ' the axis.
            Case "fixed"
                lrect.Height = 1 * ld_size
                lrect.Width = 0.25 * ld_size
                lrect.X = 0
                lrect.Y = -lrect.Height / 2
                g.FillRectangle(Brushes.Black, lrect)

            Case "free"

            Case "slide" ' slide

                ' A slide is two circles stacked at the end, one above the axis and one below,
                ' with a bar beside them on the inner side.
                lrect.Height = ld_size / 2
                lrect.Width = lrect.Height
                lrect.X = 0
                lrect.Y = -lrect.Height
                g.DrawEllipse(Pens.Black, lrect)

                lrect.Y = 0
                g.DrawEllipse(Pens.Black, lrect)

                lrect.Height = 1 * ld_size
                lrect.Width = lrect.Height / 4
                lrect.X = ld_size / 2
                lrect.Y = -lrect.Height / 2
                g.FillRectangle(Brushes.Black, lrect)

        End Select

        ' draw finishing end fixity
        lrect.Height = ld_size / 2
        ' The right-end symbols mirror the left-end ones: each x is measured back from wid so that
        ' the symbol ends at the bitmap's edge.
        lrect.Width = lrect.Height
        lrect.X = wid - lrect.Width
        lrect.Y = -lrect.Height / 2
        ' A pin uses the circle rectangle already set up above; the other cases rebuild it.
        Select Case mEC_end
            Case "pin"
                g.DrawEllipse(Pens.Black, lrect)

            Case "fixed"
                lrect.Height = 1 * ld_size
                lrect.Width = 0.25 * ld_size
                lrect.X = wid - lrect.Width
                lrect.Y = -lrect.Height / 2
                g.FillRectangle(Brushes.Black, lrect)

            Case "free"

            Case "slide" ' slide

                ' For the right-end slide, the bar sits half an ld_size in from the edge, on the
                ' left of the circles.
                lrect.Height = ld_size / 2
                lrect.Width = lrect.Height
                lrect.X = wid - lrect.Width
                lrect.Y = -lrect.Height
                g.DrawEllipse(Pens.Black, lrect)

                lrect.Y = 0
                g.DrawEllipse(Pens.Black, lrect)

                lrect.Height = 1 * ld_size
                lrect.Width = lrect.Height / 4
                lrect.X = wid - ld_size / 2 - lrect.Width
                lrect.Y = -lrect.Height / 2
                g.FillRectangle(Brushes.Black, lrect)

        End Select

        ' The pens, brushes, font and Graphics made here are released before the bitmap is
        ' returned.
        pen_blk.Dispose()
        pen_blk_normal.Dispose()
        pen_blk_axial.Dispose()
        pen_blk_moment.Dispose()
        pen_blk_normal_moments.Dispose()
        drawFont_small.Dispose()
        penRed.Dispose()
        textbrush_red.Dispose()
        textbrush.Dispose()
        grayBrush.Dispose()
        grayPen.Dispose()
        DarkGrayBrush.Dispose()
        pen_black_hair.Dispose()
        pen_moment_line.Dispose()
        pen_force_arrow.Dispose()
        g.Dispose()

        ' Only the bitmap leaves the function; the caller disposes it.
        PrintLoadingPlotBMP = myBitmap_loading

    End Function

    ''' <summary>
    ''' Plots column 1 of the combination's bending moment array as a line graph about a centred
    ''' axis, scaled so that the largest magnitude reaches 0.45 × hgt from the axis. If no magnitude
    ''' exceeds zero_limit, only the axis is drawn.
    ''' </summary>
    Private Function PrintBendingMomentPlotBMP(ByVal wid As Single, ByVal hgt As Single, _
            ByRef zero_limit As Double, _
                    ByRef lcomb As cBatchAnalysisLoadComb) As System.Drawing.Bitmap
        Dim lMomentArray(,) As Double
        Dim i_item As Short
        ' left dist
        Dim dx As Single
        Dim y_cutline As Single

        Dim g As Graphics
        Dim myBitmap_buckling As Bitmap
        Dim max_moment As Double

        ' The bitmap is white-backed and sized to the caller's rectangle, and the caller owns and
        ' disposes it.
        myBitmap_buckling = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

        g = Graphics.FromImage(myBitmap_buckling)
        g.Clear(Color.White)

        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim pen_blk_hair As New Pen(System.Drawing.Color.Black, 0)
        Dim pen_blue_hair As New Pen(System.Drawing.Color.Blue, 0)
        Dim pen_white_hair As New Pen(System.Drawing.Color.Black, 0)
        Dim text_pen As New Pen(System.Drawing.Color.Black, 3)
        Dim text_pen_red As New Pen(System.Drawing.Color.Red, 1)
        Dim text_font As New Font("Arial", 8, FontStyle.Regular)
        Dim textbrush_red As New SolidBrush(System.Drawing.Color.Red)
        Dim textbrush As New SolidBrush(System.Drawing.Color.Black)
        Dim brush_dark_gray As New SolidBrush(System.Drawing.Color.Gray)
        Dim brush_gray As New SolidBrush(System.Drawing.Color.Gray)
        Dim iplot As Single

        ' Point i is drawn at x = i × dx. If the array's upper bound equals m_i_points, the last
        ' point lands at x = wid.
        dx = CSng(wid / m_i_points)

        g.TranslateTransform(0, hgt / 2)
        ' The array is filled through the ByRef argument; only its first column is read here.
        lcomb.GetBendingMomentArray(lMomentArray)

        ' The array is treated as 1-based. The peak is taken over indices 1 to the upper bound.
        max_moment = System.Math.Abs(lMomentArray(1, 1))
        For i_item = 1 To UBound(lMomentArray, 1)
            If System.Math.Abs(lMomentArray(i_item, 1)) > max_moment Then
                max_moment = System.Math.Abs(lMomentArray(i_item, 1))
            End If
        Next
        ' The zero line is drawn whether or not a curve follows.
        g.DrawLine(pen_blk_hair, 0.0!, 0, wid, 0)

        ' max_moment is an absolute value, so in practice only the "> zero_limit" test decides
        ' whether the curve is drawn.
        If max_moment < -zero_limit Or max_moment > zero_limit Then
            ' more than trivial bending moment
            Dim mscale As Double
            ' For example, hgt 100 puts the peak 45 from the axis, which leaves 5 spare inside the
            ' 50-high half.
            mscale = 0.45 * hgt / max_moment
            ' Values are negated so that positive moments plot above the axis. This first line
            ' joins the axis at x = 0 to the first value.
            g.DrawLine(pen_blue_hair, 0, 0, 0, CSng(-lMomentArray(1, 1) * mscale))
            Dim x1 As Single, y1 As Single, x2 As Single, y2 As Single

            ' The points are joined pairwise, from index 1 up to the upper bound.
            For i_item = 1 To UBound(lMomentArray, 1) - 1
                iplot = i_item
                x1 = iplot * dx
                y1 = -lMomentArray(i_item, 1) * mscale
                x2 = (iplot + 1) * dx
                y2 = -lMomentArray(i_item + 1, 1) * mscale

                g.DrawLine(pen_blue_hair, x1, y1, x2, y2)

            Next

            ' The curve is closed back to the axis at the right edge, one pixel in so the line
            ' stays inside the bitmap; y2 holds the last value drawn.
            g.DrawLine(pen_blue_hair, wid - 1, 0, wid - 1, y2)
        End If

        pen_blk_hair.Dispose()
        pen_blue_hair.Dispose()
        pen_white_hair.Dispose()
        text_pen.Dispose()
        text_pen_red.Dispose()
        text_font.Dispose()
        textbrush_red.Dispose()
        textbrush.Dispose()
        brush_dark_gray.Dispose()
        brush_gray.Dispose()
        g.Dispose()

        ' The returned bitmap is the one drawn on above; the Graphics used to draw it has already
        ' been disposed.
        PrintBendingMomentPlotBMP = myBitmap_buckling

    End Function

    ''' <summary>
    ''' Draws column 1 of the combination's shear force array in the same way as the bending moment
    ''' plot: centred axis, largest magnitude scaled to 0.45 × hgt, and a curve only when that peak
    ''' exceeds zero_limit.
    ''' </summary>
    Private Function PrintShearforcePlotBMP(ByVal wid As Single, ByVal hgt As Single, _
        ByRef zero_limit As Double, _
                ByRef lcomb As cBatchAnalysisLoadComb) As System.Drawing.Bitmap

        Dim lShearArray(,) As Double
        Dim i_item As Short
        ' left dist
        Dim dx As Single
        Dim y_cutline As Single

        Dim g As Graphics
        Dim myBitmap_buckling As Bitmap
        Dim max_shear As Double

        myBitmap_buckling = New Bitmap(CInt(wid), CInt(hgt), System.Drawing.Imaging.PixelFormat.Format32bppPArgb)

        g = Graphics.FromImage(myBitmap_buckling)
        g.Clear(Color.White)

        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

        Dim pen_blk_hair As New Pen(System.Drawing.Color.Black, 0)
        Dim pen_blue_hair As New Pen(System.Drawing.Color.Blue, 0)
        Dim pen_white_hair As New Pen(System.Drawing.Color.Black, 0)
        Dim text_pen As New Pen(System.Drawing.Color.Black, 3)
        Dim text_pen_red As New Pen(System.Drawing.Color.Red, 1)
        Dim text_font As New Font("Arial", 8, FontStyle.Regular)
        Dim textbrush_red As New SolidBrush(System.Drawing.Color.Red)
        Dim textbrush As New SolidBrush(System.Drawing.Color.Black)
        Dim brush_gray As New SolidBrush(System.Drawing.Color.Gray)
        Dim brush_dark_gray As New SolidBrush(System.Drawing.Color.Gray)
        Dim iplot As Single

        ' As in the moment plot, point i sits at x = i × dx.
        dx = wid / m_i_points

        g.TranslateTransform(0, hgt / 2)
        ' The shear array is filled through the ByRef argument, and the peak is searched from
        ' index 1.
        lcomb.GetShearForceArray(lShearArray)
        max_shear = System.Math.Abs(lShearArray(1, 1))
        For i_item = 1 To UBound(lShearArray, 1)
            If System.Math.Abs(lShearArray(i_item, 1)) > max_shear Then
                max_shear = System.Math.Abs(lShearArray(i_item, 1))
            End If
        Next

        g.DrawLine(pen_blk_hair, 0.0!, 0, wid, 0)

        ' With a peak of 0.001 or less, as passed from PrintCombsOutput, only the zero line
        ' appears.
        If max_shear < -zero_limit Or max_shear > zero_limit Then
            ' more than trivial shear force
            Dim mscale As Double
            ' mscale maps the peak shear to 0.45 × hgt; with the negation below, positive shear
            ' plots above the axis.
            mscale = 0.45 * hgt / max_shear
            g.DrawLine(pen_blue_hair, 0, 0, 0, CSng(-lShearArray(1, 1) * mscale))
            Dim x1 As Single, y1 As Single, x2 As Single, y2 As Single

            For i_item = 1 To UBound(lShearArray, 1) - 1
                iplot = i_item
                x1 = iplot * dx
                y1 = -lShearArray(i_item, 1) * mscale
                x2 = (iplot + 1) * dx
                y2 = -lShearArray(i_item + 1, 1) * mscale

                g.DrawLine(pen_blue_hair, x1, y1, x2, y2)

            Next

            ' A vertical line closes the curve back to the axis at the right edge, from the last
            ' plotted value.
            g.DrawLine(pen_blue_hair, wid - 1, 0, wid - 1, y2)
        End If

        pen_blk_hair.Dispose()
        pen_blue_hair.Dispose()
        pen_white_hair.Dispose()
        text_pen.Dispose()
        text_pen_red.Dispose()
        text_font.Dispose()
        textbrush_red.Dispose()
        textbrush.Dispose()
        brush_gray.Dispose()
        brush_dark_gray.Dispose()
        g.Dispose()

        PrintShearforcePlotBMP = myBitmap_buckling

    End Function

#End Region

    ''' <summary>
    ''' Printing is refused, with a message in lstErrors, while there are no load combinations;
    ''' otherwise PrintOutput is called with False.
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        If mcolLoadCombinations.Count = 0 Then
            Me.DisplayListError(lstErrors, "Beam not yet analysed")
        Else
            PrintOutput(False)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard as mnuPrint_Click, but passes True to PrintOutput.
    ''' </summary>
    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        If mcolLoadCombinations.Count = 0 Then
            Me.DisplayListError(lstErrors, "Beam not yet analysed")
        Else
            PrintOutput(True)
        End If
    End Sub


End Class
