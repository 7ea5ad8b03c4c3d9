' Builds two engineering reports for a curved ring section, one written as fixed-column text to an
' open file number and one drawn onto a printed page. The text routine tabulates radial shear
' stress at each angular step around the ring. It multiplies the total radial shear at that step
' by stored stress factors for the outer flange, the web and the inner flange. The page routine
' lays out section properties, the active load cases, the maximum stresses and, for the 2D
' analysis, the support reactions and a loading picture. It reads these from the shared ring
' object and module-level result arrays, which must already hold computed results.
Imports VB = Microsoft.VisualBasic
Partial Module ROARK1

    'Print calculated radial shear stress
    Private Sub PrintRadialShearFlowTxt(ByRef f As Short)
        ' s_min and s_max bound the text columns over which the web values are spread. Each web
        ' value's tab stop is interpolated between them.
        Const s_max As Short = 85 'Spaces max
        Const s_min As Short = 8 'Spaces min
        Dim X As Short
        Dim h As Short
        Dim i As Short
        PrintLine(f)
        PrintLine(f, TAB(5), "Radial/horizontal web shear stress, fv (N/mm2)")
        PrintLine(f, TAB(5), " Ref. Roark, Chapt 8, art 8.1 'Shear stress due to the radial shear force V'.")
        PrintLine(f, TAB(5), " The three lines per angle (*) are :  outer flange, web (d), inner flange.")
        PrintLine(f, TAB(5), " The shear stresses (fv) in the web are given at fractions of the web depth (d).")
        PrintLine(f, TAB(5), " The first value, 0.0d is at the web inner surace (web/flange intersection).")
        PrintLine(f, TAB(5), " The last, 1.0d, is at the outer web surface (web/flange intersection).")
        PrintLine(f, TAB(5), " Flange values are given at : inner face, centre (T/2), outer face.")
        PrintLine(f, TAB(5), " fv = radial shear * factor(d). See 'Plot shear factors' for values.")
        PrintLine(f)
        PrintLine(f, TAB(4), "* Angle", TAB(15), "Radial shear ", TAB(29), "Max fv")
        PrintLine(f, TAB(5), "(Deg)", TAB(15), "(kN)", TAB(29), "MPa")
        PrintLine(f, TAB(s_min), "Outer flange")
        Print(f, TAB(s_min))
        ' The number of rows in the web factor table sets how many depth fractions appear in the
        ' header. The same count sets their spacing, so the header lines up with the web stress
        ' row printed later with the same tab formula.
        i = UBound(gcRing.StressFactorsWeb, 1)
        For X = 1 To i
            ' The label runs from 0.00d to 1.00d and needs at least two web rows. With i = 5 the
            ' labels are 0.00d, 0.25d, 0.50d, 0.75d and 1.00d. The first tab is CShort(8 + 1*77/5)
            ' = CShort(23.4) = 23.
            Print(f, Format((X - 1) / (i - 1), "0.00d"), TAB(CShort(s_min + (X * (s_max - s_min)) / i)))
        Next
        PrintLine(f)
        PrintLine(f, TAB(s_min), "Inner flange")
        PrintLine(f)
        With gcRing
            ' Each step h is one angular position. Its angle in degrees is h * step_phase * 180 /
            ' mPi, so with step_phase = mPi/18, h = 3 prints "30 deg". Three lines follow the
            ' heading line, matching the three-line key printed above.
            For h = 0 To no_points - 1 'For each radial angular increment
                PrintLine(f, TAB(4), "* " & Format(h * step_phase * 180.0# / mPi, "0") & " deg", TAB(15), Format(shear_tot(h), "0.00") & " kN", TAB(27), Format(f_v_(h), "0.0") & " MPa")

                'Outer flange 3 Radial stresses
                Print(f, TAB(s_min))
                i = UBound(.StressFactorsOuterFlange, 1)
                For X = 1 To i
                    ' Column 2 of each factor row holds the factor. Factor * 1000 * shear in kN
                    ' gives the printed stress, so a factor of 0.002 with 5 kN prints 10.0. Flange
                    ' values are separated by fixed spaces rather than tab stops.
                    Print(f, Format((.StressFactorsOuterFlange(X, 2) * 1000) * shear_tot(h), "0.0") & ("    "))
                Next
                PrintLine(f)
                Print(f, TAB(s_min))
                i = UBound(.StressFactorsWeb, 1)
                For X = 1 To i 'Web shear stress
                    ' Web values use the same interpolated tab stop as the header, so each stress
                    ' sits under its depth-fraction label.
                    Print(f, Format((.StressFactorsWeb(X, 2) * 1000) * shear_tot(h), "0.0"), TAB(CShort(s_min + (X * (s_max - s_min)) / i)))
                Next
                PrintLine(f)

                Print(f, TAB(s_min))
                'inner flange
                i = UBound(.StressFactorsInnerFlange, 1)
                For X = 1 To i
                    Print(f, Format(.StressFactorsInnerFlange(X, 2) * 1000 * shear_tot(h), "0.0") & "    ")
                Next

            Next h
        End With
    End Sub

    ''' <summary>
    ''' Handles a PrintPage event and draws the whole report on one page. D_X.Height serves as a
    ''' running vertical cursor that each printed line advances by one font line height h.
    ''' Horizontal positions come from tenths of the margin width.
    ''' </summary>
    Public Sub Print_GeneralReportRK(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim a_comb As Integer
        Dim x_left, x_mid As Single

        Dim x_end, y, y_end As Single
        Dim Font As System.Drawing.Font
        Dim FontRnBold As System.Drawing.Font
        Dim h As Single
        Dim PrintLayout, TitleRect As RectangleF
        Dim pos_x, dX As Integer
        Dim area_forces As Rectangle
        Dim R_p As Boolean
        Dim D_X As System.Drawing.SizeF


        ' The shared header routine draws the sheet heading and returns whether printing may go
        ' on. When it returns False the page body is left blank and no fonts are created.
        R_p = General1.PrintCalcSheetHeaderNET(RegisteredUser, e, False)
        If Not R_p Then Exit Sub
        D_X.Height = 180

        area_forces = e.MarginBounds
        ' The margin width is divided into tenths to give column positions. With a 650-unit width,
        ' dX = 65, and the columns fall at X, X+130, X+260, X+325, X+390 and X+520. Despite its
        ' name, y is one of these horizontal columns, not a vertical position.
        dX = area_forces.Width / 10
        pos_x = area_forces.X
        x_left = pos_x + 2 * dX
        x_mid = pos_x + 4 * dX
        x_end = pos_x + 5 * dX
        y = pos_x + 6 * dX
        y_end = pos_x + 8 * dX
        Font = New System.Drawing.Font("Courier New", 10, FontStyle.Regular)
        FontRnBold = New System.Drawing.Font("Courier New", 10, FontStyle.Bold)
        '
        h = Font.GetHeight(e.Graphics)
        TitleRect = New Drawing.RectangleF
        '
        If A_2D Then
            e.Graphics.DrawString("Solve ring loading using a 2D analysis with nodes", Font, Brushes.Black, pos_x, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString("at every " & Format(step_phase * 180 / mPi, "0") & " degrees.", Font, Brushes.Black, pos_x, D_X.Height)
        Else
            e.Graphics.DrawString("Solve ring loading using 'Roark's formulas for stress & strain',", Font, Brushes.Black, pos_x, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString("W. C. Young, 6th edition, 1989. Tables 16 & 17.", Font, Brushes.Black, pos_x, D_X.Height)
        End If
        '
        D_X.Height = D_X.Height + 3 * h
        ' The thumbnail is placed at a fixed 30-by-30 spot in page units, not relative to the
        ' cursor. It therefore stays in the same place whatever text is above it.
        TitleRect.X = 525
        TitleRect.Y = 290
        TitleRect.Width = 30
        TitleRect.Height = TitleRect.Width
        ' The 2D analysis shows the section picture. The formula-based analysis shows the geometry
        ' picture.
        If A_2D Then
            e.Graphics.DrawImage(frm_section.Pic_draw.Image, TitleRect)
        Else
            e.Graphics.DrawImage(frm_geometry.Pic_draw.Image, TitleRect)
        End If

        With gcRing
            '
            '
            e.Graphics.DrawString("Section data  (mm)", FontRnBold, Brushes.Black, pos_x, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString(" radius to outer flange = " & .OuterRadius, Font, Brushes.Black, pos_x, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString("outer flange", Font, Brushes.Black, pos_x, D_X.Height)
            e.Graphics.DrawString("web", Font, Brushes.Black, x_left, D_X.Height)
            e.Graphics.DrawString("inner flange", Font, Brushes.Black, x_mid, D_X.Height)
            e.Graphics.DrawString("shape", Font, Brushes.Black, y, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString(Format(.OuterFlangeWidth, "###0.0") & " x " & Format(.OuterFlangeThickness, "##0.0"), Font, Brushes.Black, pos_x, D_X.Height)
            e.Graphics.DrawString(Format(.WebHeight, "###0.0") & " x " & Format(.WebThickness, "##0.0"), Font, Brushes.Black, x_left, D_X.Height)
            e.Graphics.DrawString(Format(.InnerFlangeWidth, "###0.0") & " x " & Format(.InnerFlangeThickness, "##0.0"), Font, Brushes.Black, x_mid, D_X.Height)
            D_X.Height = D_X.Height + 3 * h
            e.Graphics.DrawString("area    = " & Format(.AreaXSA, "#######.0") & " mm^2", Font, Brushes.Black, pos_x, D_X.Height)
            ' The second moment of area is scaled by 10^6 and the section moduli by 10^3, to match
            ' the units printed beside them.
            e.Graphics.DrawString("I centroid= " & Format(.Icentroidal / 1.0E+06, "######.0#") & " x10^6 mm^4", Font, Brushes.Black, x_mid, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString("z outer = " & Format(.ElasticModZOuter / 1000.0#, "######.0#") & " x10^3 mm^3", Font, Brushes.Black, pos_x, D_X.Height)
            e.Graphics.DrawString("z inner   = " & Format(.ElasticModZInner / 1000.0#, "######.0#") & " x10^3 mm^3", Font, Brushes.Black, x_mid, D_X.Height)
            D_X.Height = D_X.Height + 2 * h
            e.Graphics.DrawString("Curved beam factors", Font, Brushes.Black, pos_x, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString(" k outer = " & Format(.CurvedBeamKouter, "##.0#"), Font, Brushes.Black, pos_x, D_X.Height)
            e.Graphics.DrawString("k inner = " & Format(.CurvedBeamKinner, "##.0#"), Font, Brushes.Black, x_mid, D_X.Height)
            D_X.Height = D_X.Height + 2 * h
            e.Graphics.DrawString(" radius to centroid of ring section = " & Format(.RadiusToCentroid, "#####.0"), Font, Brushes.Black, pos_x, D_X.Height)
            D_X.Height = D_X.Height + h
        End With
        '
        D_X.Height = D_X.Height + 2 * h
        e.Graphics.DrawString("Load combination", FontRnBold, Brushes.Black, pos_x, D_X.Height)
        D_X.Height = D_X.Height + h
        e.Graphics.DrawString("Case", Font, Brushes.Black, pos_x, D_X.Height)
        e.Graphics.DrawString("W or M", Font, Brushes.Black, x_left, D_X.Height)
        e.Graphics.DrawString("theta", Font, Brushes.Black, x_mid, D_X.Height)
        e.Graphics.DrawString("Phi", Font, Brushes.Black, y, D_X.Height)
        e.Graphics.DrawString("phase", Font, Brushes.Black, y_end, D_X.Height)
        D_X.Height = D_X.Height + h
        e.Graphics.DrawString("(kN,kNm)", Font, Brushes.Black, x_left, D_X.Height)
        e.Graphics.DrawString("(deg)", Font, Brushes.Black, x_mid, D_X.Height)
        e.Graphics.DrawString("(deg)", Font, Brushes.Black, y, D_X.Height)
        e.Graphics.DrawString("(deg)", Font, Brushes.Black, y_end, D_X.Height)
        D_X.Height = D_X.Height + h
        ' Only load cases whose W or M entry is nonzero are printed, because column 3 is tested as
        ' a Boolean before it is printed as the load value. Columns 4 to 6 hold angles in radians
        ' and are converted to degrees for display.
        For a_comb = 1 To array_count
            If comb_(a_comb, 3) Then 'Assign for moment in plane
                e.Graphics.DrawString(comb_(a_comb, 2), Font, Brushes.Black, pos_x, D_X.Height)
                e.Graphics.DrawString(comb_(a_comb, 3), Font, Brushes.Black, x_left, D_X.Height)
                e.Graphics.DrawString(Format(comb_(a_comb, 4) * 180.0# / mPi, "##0.0"), Font, Brushes.Black, x_mid, D_X.Height)
                e.Graphics.DrawString(Format(comb_(a_comb, 5) * 180.0# / mPi, "##0.0"), Font, Brushes.Black, y, D_X.Height)
                e.Graphics.DrawString(Format(comb_(a_comb, 6) * 180.0# / mPi, "##0.0"), Font, Brushes.Black, y_end, D_X.Height)
                D_X.Height = D_X.Height + h
            End If
        Next a_comb

        D_X.Height = D_X.Height + 3 * h
        e.Graphics.DrawString("Maximum section stresses  (MPa)", FontRnBold, Brushes.Black, pos_x, D_X.Height)
        D_X.Height = D_X.Height + h
        ' These maxima come from module-level results and are printed as they stand. Axial and
        ' combined values go in the first column, bending and shear at x_end.
        e.Graphics.DrawString("axial= " & Format(max_fa, "##0.0#"), Font, Brushes.Black, pos_x, D_X.Height)
        e.Graphics.DrawString("bend= " & Format(max_fb, "###.0#"), Font, Brushes.Black, x_end, D_X.Height)
        D_X.Height = D_X.Height + h
        e.Graphics.DrawString("max(fax + fb)= " & Format(max_comb, "##0.0#"), Font, Brushes.Black, pos_x, D_X.Height)
        e.Graphics.DrawString("shear= " & Format(max_fv, "##0.0#"), Font, Brushes.Black, x_end, D_X.Height)
        D_X.Height = D_X.Height + 3 * h
        '
        If A_2D Then  'results from 2D analysis
            e.Graphics.DrawString("Support reactions", FontRnBold, Brushes.Black, pos_x, D_X.Height)
            D_X.Height = D_X.Height + h
            e.Graphics.DrawString("Node", Font, Brushes.Black, pos_x, D_X.Height)
            e.Graphics.DrawString("Angle", Font, Brushes.Black, x_left, D_X.Height)
            e.Graphics.DrawString("FX (kN)", Font, Brushes.Black, x_mid, D_X.Height)
            e.Graphics.DrawString("FY (kN)", Font, Brushes.Black, y, D_X.Height)
            e.Graphics.DrawString("MZ (kN.m)", Font, Brushes.Black, y_end, D_X.Height)
            D_X.Height = D_X.Height + h
            ' Each reaction row's column 0 is a node number. That number also indexes
            ' gNode_Numbers, whose column 2 supplies the node's angle. Columns 1 to 3 are FX, FY
            ' and MZ.
            For a_comb = 1 To gNumbReleases
                e.Graphics.DrawString(Format(g2Dreactions(a_comb, 0), "0"), Font, Brushes.Black, pos_x, D_X.Height)
                e.Graphics.DrawString(Format(gNode_Numbers(g2Dreactions(a_comb, 0), 2), "0"), Font, Brushes.Black, x_left, D_X.Height)
                e.Graphics.DrawString(Format(g2Dreactions(a_comb, 1), "0.00"), Font, Brushes.Black, x_mid, D_X.Height)
                e.Graphics.DrawString(Format(g2Dreactions(a_comb, 2), "0.00"), Font, Brushes.Black, y, D_X.Height)
                e.Graphics.DrawString(Format(g2Dreactions(a_comb, 3), "0.00"), Font, Brushes.Black, y_end, D_X.Height)
                D_X.Height = D_X.Height + h
            Next a_comb
        End If

        If A_2D Then
            PrintLayout.Width = 300
            PrintLayout.Height = 300
            PrintLayout.X = 200
            ' The combined loading picture is placed four lines below the last reaction row with a
            ' fixed 300-by-300 size. Its bottom therefore depends on how many rows were printed
            ' above it.
            PrintLayout.Y = D_X.Height + 4 * h
            'print distributed loading results
            e.Graphics.DrawImage(frm_calc_forces.pic_comb.Image, PrintLayout)
        End If
        ' The footer is anchored to the bottom margin rather than to the cursor, so its three
        ' lines end just above the margin whatever the body length.
        D_X.Height = e.MarginBounds.Bottom - 4 * h
        e.Graphics.DrawString(General1.Footer1, Font, Brushes.Black, pos_x, D_X.Height)
        D_X.Height = D_X.Height + h
        e.Graphics.DrawString(General1.Footer2, Font, Brushes.Black, pos_x, D_X.Height)
        D_X.Height = D_X.Height + h
        e.Graphics.DrawString(General1.Footer3, Font, Brushes.Black, pos_x, D_X.Height)
        ' The fonts are created for each page and released here once all drawing on this page is
        ' done.
        Font.Dispose()
        FontRnBold.Dispose()
    End Sub

End Module
