' Draws a page of displacement results onto a print page. It prints a continuation header, then
' the six single-load amplitudes from the results object, then the data point coordinates, and
' finally the uncoupled and coupled displacements of each data point. Text sits in fixed columns,
' each one tenth of the margin width. Every row moves the ByRef vertical position down by one font
' line height, so the caller gets back the position just below the last row. All three data point
' tables loop over the same form-level collection, so each point appears in the same order in
' every table.
Imports UserData_NET


Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form


    'PURPOSE: Print data points displacements if any defined in UC. Will start on new page.
    Private Sub PrintDataPoints(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)


        Dim fntPrintText As Font
        Dim fntSmallSize As Font
        Dim fntBold As Font

        Dim LinePenBlack As Pen
        Dim LinePenRed As Pen

        Dim BrushRed As SolidBrush
        Dim BrushBlack As SolidBrush

        'Height of one printed line
        Dim lngText As Single

        'Used to calculate points when plotting graphics
        Dim Pt As SizeF

        Dim rectText As RectangleF

        Dim dtPrintDate As Date

        'Column positions across the printable width
        Dim intColWidth As Integer = CInt(e.MarginBounds.Width / 10)
        ' Columns are whole tenths of the margin width, rounded by CInt. With a margin width of
        ' 650 and a left edge of 100, intColWidth is 65, and sngCol4 sits at 100 + 4 * 65 = 360.
        Dim intLeft As Integer = e.MarginBounds.X
        Dim sngCol1 As Single = intLeft + intColWidth
        Dim sngCol2 As Single = intLeft + 2 * intColWidth
        Dim sngCol3 As Single = intLeft + 3 * intColWidth
        Dim sngCol4 As Single = intLeft + 4 * intColWidth
        Dim sngCol5 As Single = intLeft + 5 * intColWidth
        Dim sngCol6 As Single = intLeft + 6 * intColWidth
        Dim sngCol7 As Single = intLeft + 7 * intColWidth
        Dim sngCol8 As Single = intLeft + 8 * intColWidth
        Dim sngCol9 As Single = intLeft + 9 * intColWidth

        '--------------------------------------------------------------------------------

        fntPrintText = New Font("Courier New", 10, FontStyle.Regular)
        fntBold = New Font("Courier New", 10, FontStyle.Bold)
        LinePenBlack = New Pen(Color.Black, 1)
        LinePenRed = New Pen(Color.Red, 1)
        fntSmallSize = New Font("Arial", 8, FontStyle.Regular)
        BrushRed = New SolidBrush(Color.Red)
        BrushBlack = New SolidBrush(Color.Black)

        ' GetHeight with the page's Graphics gives the line spacing in that device's units, so
        ' every y step below follows the printer's scale rather than a fixed count.
        lngText = fntPrintText.GetHeight(e.Graphics)

        Pt = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        dtPrintDate = Today

        ' The header is drawn first, and then y is forced to 180 whatever the caller passed in, so
        ' the tables always start at the same height below the header.
        General1.PrintCalcSheetContinuationHeaderNET(e, False)

        Dim o As cNode

        y = 180


        With mResultsObject


            If .DataPoints.Count < 4 Then
            Else
            End If


            '   Non transient damper factors

            e.Graphics.DrawString("Cs = " & Val(Me.txtSoilPropSlab_3.Text), fntPrintText, Brushes.Black, sngCol3, y)

            e.Graphics.DrawString("Displacements", fntBold, Brushes.Black, intLeft, y)

            ' Two line heights leave a blank line under the heading.
            y = y + 2 * lngText

            e.Graphics.DrawString("Displacements and Rotations under individual disturbing loads (L and radians)", fntPrintText, Brushes.Black, intLeft, y)

            y = y + lngText

            ' Only Px gets two column widths, because sngCol1 is skipped. From Py onwards each
            ' value steps one column width, and the values below use the same positions so they
            ' line up with their labels.
            e.Graphics.DrawString("   Px", fntPrintText, Brushes.Black, intLeft, y)
            e.Graphics.DrawString("   Py", fntPrintText, Brushes.Black, sngCol2, y)
            e.Graphics.DrawString("   Pz", fntPrintText, Brushes.Black, sngCol3, y)
            e.Graphics.DrawString("   Mx", fntPrintText, Brushes.Black, sngCol4, y)
            e.Graphics.DrawString("   My", fntPrintText, Brushes.Black, sngCol5, y)
            e.Graphics.DrawString("   Mz", fntPrintText, Brushes.Black, sngCol6, y)

            y = y + lngText

            ' The VB named format "scientific" prints a mantissa with two decimals and an
            ' exponent, so 0.000123 prints as 1.23E-04.
            e.Graphics.DrawString(Format(.AmpPx, "scientific"), fntPrintText, Brushes.Black, intLeft, y)
            e.Graphics.DrawString(Format(.AmpPy, "scientific"), fntPrintText, Brushes.Black, sngCol2, y)
            e.Graphics.DrawString(Format(.AmpPz, "scientific"), fntPrintText, Brushes.Black, sngCol3, y)
            e.Graphics.DrawString(Format(.AmpMxx, "scientific"), fntPrintText, Brushes.Black, sngCol4, y)
            e.Graphics.DrawString(Format(.AmpMyy, "scientific"), fntPrintText, Brushes.Black, sngCol5, y)
            e.Graphics.DrawString(Format(.AmpMzz, "scientific"), fntPrintText, Brushes.Black, sngCol6, y)

            y = y + lngText

            e.Graphics.DrawString("Data point displacement", fntPrintText, Brushes.Black, intLeft, y)
            y = y + lngText
            e.Graphics.DrawString("Data points are at;", fntPrintText, Brushes.Black, intLeft, y)
            y = y + lngText
            e.Graphics.DrawString("Point", fntPrintText, Brushes.Black, intLeft, y)
            e.Graphics.DrawString("  X", fntPrintText, Brushes.Black, sngCol2, y)
            e.Graphics.DrawString("  Y", fntPrintText, Brushes.Black, sngCol3, y)
            e.Graphics.DrawString("  Z", fntPrintText, Brushes.Black, sngCol4, y)

            y = y + lngText

            ' Coordinates are passed as numbers and turned into text implicitly. They therefore
            ' print in default number form, not in the scientific format used for the
            ' displacements.
            For Each o In mcolDataPoints

                e.Graphics.DrawString(o.ID, fntPrintText, Brushes.Black, intLeft, y)
                e.Graphics.DrawString(o.X, fntPrintText, Brushes.Black, sngCol2, y)
                e.Graphics.DrawString(o.Y, fntPrintText, Brushes.Black, sngCol3, y)
                e.Graphics.DrawString(o.z, fntPrintText, Brushes.Black, sngCol4, y)

                y = y + lngText

            Next

            If .DataPoints.Count < 4 Then
            Else
            End If

            ' One blank line separates each table from the one above it.
            y = y + lngText

            e.Graphics.DrawString("Total displacements of data points under uncoupled disturbing loads (L)", fntPrintText, Brushes.Black, intLeft, y)
            y = y + lngText

            e.Graphics.DrawString("Point", fntPrintText, Brushes.Black, intLeft, y)

            e.Graphics.DrawString("   X", fntPrintText, Brushes.Black, sngCol2, y)
            e.Graphics.DrawString("   Y", fntPrintText, Brushes.Black, sngCol3, y)
            e.Graphics.DrawString("   Z", fntPrintText, Brushes.Black, sngCol4, y)

            ' Horizontal and the vector total each get two column widths, starting at sngCol5 and
            ' sngCol7, to match where their values are drawn below.
            e.Graphics.DrawString("Horizontal", fntPrintText, Brushes.Black, sngCol5, y)
            e.Graphics.DrawString("Sqr(X2+Y2+Z2)", fntPrintText, Brushes.Black, sngCol7, y)


            y = y + lngText

            For Each o In mcolDataPoints
                e.Graphics.DrawString(o.ID, fntPrintText, Brushes.Black, intLeft, y)

                e.Graphics.DrawString(Format(o.DispTotalX, "scientific"), fntPrintText, Brushes.Black, sngCol2, y)
                e.Graphics.DrawString(Format(o.DispTotalY, "scientific"), fntPrintText, Brushes.Black, sngCol3, y)
                e.Graphics.DrawString(Format(o.DispTotalZ, "scientific"), fntPrintText, Brushes.Black, sngCol4, y)

                e.Graphics.DrawString(Format(o.DispTotalXYplane, "scientific"), fntPrintText, Brushes.Black, sngCol5, y)
                e.Graphics.DrawString(Format(o.DispTotalXYZ, "scientific"), fntPrintText, Brushes.Black, sngCol7, y)

                y = y + lngText


            Next


            If .DataPoints.Count < 4 Then
            Else
            End If

            y = y + lngText

            e.Graphics.DrawString("Displacements of data points under coupled disturbing loads (L)", fntPrintText, Brushes.Black, intLeft, y)
            y = y + lngText

            e.Graphics.DrawString("Point", fntPrintText, Brushes.Black, intLeft, y)

            e.Graphics.DrawString("Forces", fntPrintText, Brushes.Black, sngCol1, y)
            e.Graphics.DrawString(" Horz.", fntPrintText, Brushes.Black, sngCol2, y)
            e.Graphics.DrawString(" Vert.", fntPrintText, Brushes.Black, sngCol4, y)
            y = y + lngText

            ' Each point gives two rows, and both repeat its ID: one row for the Px + My pair and
            ' one for the Py + Mx pair. Horizontal values go at sngCol2 and vertical values at
            ' sngCol4, under their headers.
            For Each o In mcolDataPoints

                e.Graphics.DrawString(o.ID, fntPrintText, Brushes.Black, intLeft, y)
                e.Graphics.DrawString("Px + My", fntPrintText, Brushes.Black, sngCol1, y)
                e.Graphics.DrawString(Format(o.DispPxMy_H, "scientific"), fntPrintText, Brushes.Black, sngCol2, y)
                e.Graphics.DrawString(Format(o.DispPxMy_V, "scientific"), fntPrintText, Brushes.Black, sngCol4, y)
                y = y + lngText

                e.Graphics.DrawString(o.ID, fntPrintText, Brushes.Black, intLeft, y)

                e.Graphics.DrawString("Py + Mx", fntPrintText, Brushes.Black, sngCol1, y)
                e.Graphics.DrawString(Format(o.DispPyMx_H, "scientific"), fntPrintText, Brushes.Black, sngCol2, y)
                e.Graphics.DrawString(Format(o.DispPyMx_V, "scientific"), fntPrintText, Brushes.Black, sngCol4, y)
                y = y + lngText


            Next


        End With

        ' Only the fonts, pens and brushes created in this method are disposed. Brushes.Black,
        ' which draws all the text, is a shared system brush and is not disposed here.
        fntPrintText.Dispose()
        fntBold.Dispose()
        fntSmallSize.Dispose()
        LinePenBlack.Dispose()
        LinePenRed.Dispose()
        BrushRed.Dispose()
        BrushBlack.Dispose()
    End Sub
End Class
