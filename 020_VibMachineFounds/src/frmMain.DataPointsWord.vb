' Writes two sections of a vibration foundation report from the computed results in
' mResultsObject. PrintDataPointsWord types the displacement section into Word through the
' mobjWord selection, using tab stops to align columns. PrintMasses draws the masses, centres of
' gravity, rotation point and mass moments of inertia onto a printed page with GDI+. It takes the
' vertical pen position y by reference and moves it down one line per row, so the caller can
' continue below. Word text is inserted at the current selection, so the order of calls sets the
' order of the report's sections.
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports UserData

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    'PRIVATE DECLARATIONS


#End Region

#Region "Printing"
    ''' <summary>
    ''' Lays out six tab stops, then types the bold italic heading, the amplitude row for each
    ''' disturbing load, the data point coordinate table, the total displacement table and the
    ''' coupled load rows, all at the current Word selection. Numeric results are formatted with the
    ''' "scientific" format.
    ''' </summary>
    Private Sub PrintDataPointsWord()
        '
        'Part of report generation for MSWord 11.0 object library.
        'Includes the formating, font and alingnment of data in the MSWord report.
        'Formatting data into Single line mode and into a text table.
        'The biggest difference is that where tables are used they have to initially be set
        'and then use colums vs tabs.
        '
        Dim iLoop As Integer
        Dim s As cResults
        Dim pt As cNode

        Dim lngZeroToCofG As Integer 'Distance from zero coordinate to the foundations centre of gravity.
        Dim lngSpacer As Integer 'Spacer between one dimension and the next.

        Dim X As Integer 'X ordinate of foundation.
        Dim Z As Integer 'Z ordinate of foundation.
        Dim Y2 As Integer 'Y ordinate of foundation.
        Dim Y As Integer 'Y ordinate of foundation.
        Dim Z2 As Integer 'Z ordinate of foundation.

        s = mResultsObject 'Reference cResults object.


        ''''''
        '   Displacements
        ''''''

        '
        lngSpacer = 12 'Spacing between entities in the table,
        ' The tab positions are built by adding the spacer repeatedly: 17, then X = 29, Y = 41, Y2
        ' = 53, Z = 65 and Z2 = 77.
        lngZeroToCofG = 17 'Spacing from zero to graph point 1.

        'Calculate column tab co-ordinates
        X = lngZeroToCofG + lngSpacer
        Y = X + lngSpacer
        Y2 = Y + lngSpacer
        Z = Y2 + lngSpacer
        Z2 = Z + lngSpacer
        '


        iLoop = 4

        ' Each position is multiplied by iLoop (4), giving stops at 68, 116, 164, 212, 260 and 308
        ' points, since Word measures tab positions in points. Clearing the first paragraph's
        ' stops first means only these six stops apply to the text typed next.
        With mobjWord.selection
            .Paragraphs(1).tabstops.clearall()
            .Paragraphs.tabstops.Add(position:=lngZeroToCofG * iLoop)
            .Paragraphs.tabstops.Add(position:=X * iLoop)
            .Paragraphs.tabstops.Add(position:=Y * iLoop)
            .Paragraphs.tabstops.Add(position:=Y2 * iLoop)
            .Paragraphs.tabstops.Add(position:=Z * iLoop)
            .Paragraphs.tabstops.Add(position:=Z2 * iLoop)
        End With


        ' Bold and italic are switched on only for the heading line and switched off straight
        ' after. Otherwise every later line typed at the selection would inherit them.
        mobjWord.selection.font.Bold = True
        mobjWord.selection.font.italic = True
        mobjWord.selection.typetext("(b)   Displacements" & vbCrLf)
        mobjWord.selection.font.italic = False
        mobjWord.selection.font.Bold = False

        ' Every row below starts with a tab or a short label, so the values fall under the stops
        ' set above.
        mobjWord.selection.typetext("(b) (i)   Displacements and Rotations under individual disturbing loads (L and radians)" & vbCrLf)

        ' Column Headers
        mobjWord.selection.typetext("" & vbTab & "   Px" & vbTab & "   Py" & vbTab & "   Pz" & vbTab & "   Mx" & vbTab & "   My" & vbTab & "   Mz" & vbCrLf)


        ' Data
        mobjWord.selection.typetext("" & vbTab & Format(s.AmpPx, "scientific") & vbTab & Format(s.AmpPy, "scientific") & vbTab & Format(s.AmpPz, "scientific") & vbTab & Format(s.AmpMxx, "scientific") & vbTab & Format(s.AmpMyy, "scientific") & vbTab & Format(s.AmpMzz, "scientific") & vbCrLf)

        ' A blank paragraph separates each block of the report.
        mobjWord.selection.typetext(vbCrLf)

        mobjWord.selection.typetext("(b) (ii)   Data point displacement" & vbCrLf)

        mobjWord.selection.typetext("Data points are at;" & vbCrLf)


        ' This table uses only the first three data columns of the six tab stops.
        mobjWord.selection.typetext("Point" & vbTab & "  X" & vbTab & "  Y" & vbTab & "  Z" & vbCrLf)

        ' Writes one row per node in mcolDataPoints, so an empty collection leaves only the
        ' header. The coordinates are concatenated with their default string form, not with a
        ' number format.
        For Each pt In Me.mcolDataPoints
            mobjWord.selection.typetext("" & pt.ID & vbTab & pt.X & vbTab & pt.Y & vbTab & pt.z & vbCrLf)
        Next

        mobjWord.selection.typetext(vbCrLf)


        mobjWord.selection.typetext("Total displacements of data points under uncoupled disturbing loads (L)" & vbCrLf)

        ' The "Horizontal" column is filled from DispTotalXYplane and the last column from
        ' DispTotalXYZ. The two extra spaces before the last value shift it right under its wider
        ' heading.
        mobjWord.selection.typetext("Point" & vbTab & "   X" & vbTab & "   Y" & vbTab & "   Z" & vbTab & "Horizontal" & vbTab & "Sqr(X2+Y2+Z2)" & vbCrLf)

        For Each pt In Me.mcolDataPoints
            mobjWord.selection.typetext("" & pt.ID & vbTab & Format(pt.DispTotalX, "scientific") & vbTab & Format(pt.DispTotalY, "scientific") & vbTab & Format(pt.DispTotalZ, "scientific") & vbTab & Format(pt.DispTotalXYplane, "scientific") & vbTab & "  " & Format(pt.DispTotalXYZ, "scientific") & vbCrLf)
        Next

        mobjWord.selection.typetext(vbCrLf)

        mobjWord.selection.typetext("Displacements of data points under coupled disturbing loads (L)" & vbCrLf)

        mobjWord.selection.typetext("" & vbTab & "For" & vbTab & " Horz." & vbTab & " Vert." & vbCrLf)

        ' Each point gives two rows, one for the Px + My pair and one for the Py + Mx pair. Each
        ' row shows a horizontal and a vertical displacement, so n points produce 2n rows.
        For Each pt In Me.mcolDataPoints
            mobjWord.selection.typetext("" & pt.ID & vbTab & "Px + My" & vbTab & Format(pt.DispPxMy_H, "scientific") & vbTab & Format(pt.DispPxMy_V, "scientific") & vbCrLf)
            mobjWord.selection.typetext("" & pt.ID & vbTab & "Py + Mx" & vbTab & Format(pt.DispPyMx_H, "scientific") & vbTab & Format(pt.DispPyMx_V, "scientific") & vbCrLf)
        Next

        'Set object to nothing.
        s = Nothing

        ' The trailing blank line leaves the selection on a fresh paragraph for whatever the
        ' report types next.
        mobjWord.selection.typetext(vbCrLf)


    End Sub
    ''' <summary>
    ''' Draws the mass summary starting at the caller's y, in margin coordinates of the page being
    ''' printed. y is passed ByRef and is left one line below the last row drawn. Fonts, pens and
    ''' brushes are created on each call and disposed at the end.
    ''' </summary>
    Private Sub PrintMasses(ByRef y As System.Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '
        'Part of report generation for print objects.
        'Includes the formating, font and alingnment of data in the report being printed.
        '
        Dim lngColumnX As Integer
        Dim lngColumn1 As Integer
        Dim lngColumn2 As Single
        Dim lngColumn3 As Single
        Dim lngColumn4 As Single
        Dim lngColumn5 As Single
        Dim lngColumn6 As Single
        Dim lngColumn7 As Single
        Dim lngColumn8 As Single
        Dim lngColumn9 As Single
        Dim lngColumn10 As Single
        Dim dtToday As Date
        Dim objFontC10B As Font
        Dim objFontC10R As Font
        Dim objFontA8B As Font
        Dim objLinePen As Pen
        Dim objLinePenRed As Pen
        Dim inchHalf As Single
        Dim p As SizeF
        Dim r As RectangleF
        Dim objTextBrushBlack As SolidBrush
        Dim objTextBrushRed As SolidBrush
        Dim m As cMassObjectSum
        Dim result As cResults

        'Set the margin column and the spacers from the left margin.
        lngColumnX = e.MarginBounds.Width / 10
        ' The printable width is split into ten equal columns measured from the left margin. For
        ' example, a margin X of 100 and a width of 650 give a step of 65 and columns at 100, 165,
        ' 230 and so on. Assigning the Double quotient to an Integer rounds it, so a width of 655
        ' gives 66. The drawing below places text only at columns 1, 4 and 6.
        lngColumn1 = e.MarginBounds.X
        lngColumn2 = lngColumn1 + lngColumnX
        lngColumn3 = lngColumn1 + (lngColumnX * 2)
        lngColumn4 = lngColumn1 + (lngColumnX * 3)
        lngColumn5 = lngColumn1 + (lngColumnX * 4)
        lngColumn6 = lngColumn1 + (lngColumnX * 5)
        lngColumn7 = lngColumn1 + (lngColumnX * 6)
        lngColumn8 = lngColumn1 + (lngColumnX * 7)
        lngColumn9 = lngColumn1 + (lngColumnX * 8)
        lngColumn10 = lngColumn1 + (lngColumnX * 9)

        'Set new font types.
        objFontC10R = New Font("Courier New", 10, FontStyle.Regular)
        objFontC10B = New Font("Courier New", 10, FontStyle.Bold)
        objLinePen = New Pen(Color.Black, 1)
        objLinePenRed = New Pen(Color.Red, 1)

        objFontA8B = New Font("Arial", 8, FontStyle.Regular)

        objTextBrushRed = New SolidBrush(Color.Red)
        objTextBrushBlack = New SolidBrush(Color.Black)
        ' The row step is the line height of the 10 point Courier font on this page's Graphics, so
        ' the spacing follows the printer's resolution.
        inchHalf = objFontC10R.GetHeight(e.Graphics)
        p = New SizeF(e.MarginBounds.X, e.MarginBounds.Y)


        'Header 1, 1st line.
        dtToday = Today
        ' The result object and its mass objects are read directly, with no checks, so the results
        ' must already be computed.
        result = Me.mResultsObject

        'Heading line 1
        e.Graphics.DrawString("Masses and their Centre of gravity (CofG) coordinates", objFontC10B, Brushes.Black, lngColumn1, y)


        ' Each increment of y moves down exactly one text line. Every row is drawn at the current
        ' y and then y is advanced.
        y = y + inchHalf
        'Equipment CofG
        e.Graphics.DrawString(result.EquipmentSystemMass.Description & " = " & result.EquipmentSystemMass.Mass, objFontC10R, Brushes.Black, lngColumn1, y)
        y = y + inchHalf

        ' The X, Y and Z coordinates of each mass share one line, placed at columns 1, 4 and 6 and
        ' shown to three decimals. The mass value in the line above is concatenated unformatted.
        e.Graphics.DrawString("X = " & Format(result.EquipmentSystemMass.XCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn1, y)
        e.Graphics.DrawString("Y = " & Format(result.EquipmentSystemMass.YCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn4, y)
        e.Graphics.DrawString("Z = " & Format(result.EquipmentSystemMass.ZCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn6, y)

        y = y + inchHalf
        'Foundation Cofg
        e.Graphics.DrawString(result.FoundationSystemMass.Description & " = " & result.FoundationSystemMass.Mass, objFontC10R, Brushes.Black, lngColumn1, y)

        y = y + inchHalf

        e.Graphics.DrawString("X = " & Format(result.FoundationSystemMass.XCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn1, y)
        e.Graphics.DrawString("Y = " & Format(result.FoundationSystemMass.YCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn4, y)
        e.Graphics.DrawString("Z = " & Format(result.FoundationSystemMass.ZCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn6, y)
        y = y + inchHalf
        'TotalSystem
        e.Graphics.DrawString(result.TotalSystemMass.Description & " = " & result.TotalSystemMass.Mass, objFontC10R, Brushes.Black, lngColumn1, y)

        y = y + inchHalf

        e.Graphics.DrawString("X = " & Format(result.TotalSystemMass.XCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn1, y)
        e.Graphics.DrawString("Y = " & Format(result.TotalSystemMass.YCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn4, y)
        e.Graphics.DrawString("Z = " & Format(result.TotalSystemMass.ZCoordinate, "0.000"), objFontC10R, Brushes.Black, lngColumn6, y)

        'StaticLoadSumma

        y = y + inchHalf
        ' m holds the StaticLoadSystemMass summary, which supplies the rotation point and both
        ' sets of mass moments of inertia below.
        m = result.StaticLoadSystemMass

        e.Graphics.DrawString("Rotation point.", objFontC10R, Brushes.Black, lngColumn1, y)

        y = y + inchHalf

        e.Graphics.DrawString("X = " & Format(m.XcoordRotationPoint, "0.000"), objFontC10R, Brushes.Black, lngColumn1, y)
        e.Graphics.DrawString("Y = " & Format(m.YcoordRotationPoint, "0.000"), objFontC10R, Brushes.Black, lngColumn4, y)
        e.Graphics.DrawString("Z = " & Format(m.ZcoordRotationPoint, "0.000"), objFontC10R, Brushes.Black, lngColumn6, y)
        y = y + inchHalf

        e.Graphics.DrawString("Mass moments of inertia of Equipment + Foundation about their Centre of Mass (C of G).", objFontC10R, Brushes.Black, lngColumn1, y)

        y = y + inchHalf

        ' The moments of inertia use the scientific format, because their magnitudes can differ
        ' greatly from the coordinates.
        e.Graphics.DrawString("Ixx = " & Format(m.IxxMassCoG, "scientific"), objFontC10R, Brushes.Black, lngColumn1, y)
        e.Graphics.DrawString("Iyy = " & Format(m.IyyMassCoG, "scientific"), objFontC10R, Brushes.Black, lngColumn4, y)
        e.Graphics.DrawString("Izz = " & Format(m.IzzMassCoG, "scientific"), objFontC10R, Brushes.Black, lngColumn6, y)
        y = y + inchHalf

        e.Graphics.DrawString("Mass moments of inertia of Equipment + Foundation about the point of rotation.", objFontC10R, Brushes.Black, lngColumn1, y)

        y = y + inchHalf

        e.Graphics.DrawString("Ixx = " & Format(m.IxxMassRotationPoint, "scientific"), objFontC10R, Brushes.Black, lngColumn1, y)
        e.Graphics.DrawString("Iyy = " & Format(m.IyyMassRotationPoint, "scientific"), objFontC10R, Brushes.Black, lngColumn4, y)
        e.Graphics.DrawString("Izz = " & Format(m.IzzMassRotationPoint, "scientific"), objFontC10R, Brushes.Black, lngColumn6, y)
        ' The final increment leaves y on the line after the last inertia row, ready for the
        ' caller's next section.
        y = y + inchHalf

        'Clear objects
        result = Nothing
        m = Nothing
        ' Disposing the fonts, pens and brushes releases their GDI handles; since they are created
        ' on each call, they would otherwise build up across pages.
        objFontC10R.Dispose()
        objFontC10B.Dispose()
        objFontA8B.Dispose()
        objLinePen.Dispose()
        objLinePenRed.Dispose()
        objTextBrushRed.Dispose()
        objTextBrushBlack.Dispose()

    End Sub
#End Region

End Class
