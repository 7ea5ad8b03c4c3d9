' Draws the allowable-stress, capacity and actual-stress block of a printed report page from the
' results held in mCC and the unit setting in mUnits. The caller passes the vertical print
' position y by reference, and every row drawn here moves it down by one line height of the
' regular font, so the caller continues below this block. The sign of mPu chooses between a
' tension layout and a compression layout. When mApplyAPIhydro is set, PrintHydroRing is called
' last and draws on from the same y.
Imports System.Drawing.Printing

Partial Friend Class cApiLrfdRunUS

    Private Sub PrintAPIstresses(ByVal e As System.Drawing.Printing.PrintPageEventArgs, _
                                ByRef y As Single)

        Dim x_factor As Single

        ' The usable width is split into ten equal columns, with CInt rounding the width. For
        ' example, a margin width of 650 gives colWidth 65.
        Dim colWidth As Integer = CInt(e.MarginBounds.Width / 10)
        Dim xLength() As Integer = {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}
        Dim xDistance(9) As Single
        ' Because xLength(i) equals i, xDistance(i) is MarginBounds.X plus i column widths. With
        ' colWidth 65, xDistance(4) is 260 to the right of the left margin.
        For i As Integer = 0 To 9
            xDistance(i) = e.MarginBounds.X + colWidth * xLength(i)
        Next i

        Dim font1 As New Font("Courier New", 10, FontStyle.Regular)
        Dim font2 As New Font("Courier New", 10, FontStyle.Bold)
        
        ' The row height comes from the regular font at the page's Graphics resolution. Every y
        ' step below is one or two of these heights.
        Dim sectionHeight As Single = font1.GetHeight(e.Graphics)
        Dim sectionZeroOrigin As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)

        Dim measureString As String
        
        Dim CC = mCC

        ' x_factor is 12 only when mUnits is exactly "US"; any other value leaves moment
        ' capacities unscaled.
        If Me.mUnits = "US" Then
            x_factor = 12
        Else
            x_factor = 1
        End If
        
        Dim uLength As String
        Dim soil_field As String
        Dim moment_in_kipin As String
        
        ' The unit labels test for "UK" instead, so any value other than "UK" gets the ft and kip
        ' labels.
        If Me.mUnits = "UK" Then
            uLength = "m"
            soil_field = "kN"
            moment_in_kipin = "kn-m"
        Else
            uLength = "ft"
            soil_field = "kip"
            moment_in_kipin = "kip-in"
        End If
        '3d stress capacities and comp
        If Me.mUnits = "UK" Then
            e.Graphics.DrawString("Allowable stresses   (MPa)", font2, Brushes.Black, e.MarginBounds.X, y) ' use english)
        Else
            e.Graphics.DrawString("Allowable stresses   (ksi)", font2, Brushes.Black, e.MarginBounds.X, y) ' use english)
        End If
        y += sectionHeight

        measureString = Chr(216) & " Fbn(x,y) = " & CC.Phi_b & " x " & Format(CC.Fbn, "0.0") & " = " & Format(CC.Phi_b * CC.Fbn, "0.0")
        e.Graphics.DrawString(measureString, font1, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString(CC.Fb_eqn, font1, Brushes.Black, xDistance(5), y)
        y += sectionHeight

        ' A negative mPu selects the tension rows. Zero or positive mPu falls to the compression
        ' branch.
        If Me.mPu < 0 Then
            measureString = Chr(216) & " Ftn = " & CC.Phi_t & " x " & Format(mFy, "0.0") & " = " & Format(CC.Phi_t * mFy, "0.0")
            e.Graphics.DrawString(measureString, font1, Brushes.Black, e.MarginBounds.X, y)
            ' Two row heights are added here to leave a blank line before the capacity heading.
            y += 2 * sectionHeight
            If Me.mUnits = "UK" Then
                e.Graphics.DrawString("Capacity data  (kN, kN-m)", font1, Brushes.Black, e.MarginBounds.X, y) ' use english)
            Else
                e.Graphics.DrawString("Capacity data  (kip, kip-ft)", font1, Brushes.Black, e.MarginBounds.X, y) ' use english)
            End If
            y += sectionHeight

            ' The moment capacity is divided by x_factor to match the kip-ft heading in US units.
            ' For example, 1200 divided by 12 prints as 100.0.
            e.Graphics.DrawString(Chr(216) & " Mn(x,y) = " & Format(CC.Mnx_cap / x_factor, "##0.0"), font1, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString(Chr(216) & " Pnt = " & Format(CC.Pnt_cap, "##0.0"), font1, Brushes.Black, xDistance(2), y)
            e.Graphics.DrawString(Chr(216) & " Vn  = " & Format(CC.Vn_cap, "##0.0"), font1, Brushes.Black, xDistance(4), y)
            y += sectionHeight

        Else   ' compression
            ' In compression, both axes are printed as the phi factor, the nominal stress and
            ' their product. The equation text for each axis goes in column 5.
            measureString = Chr(216) & " Fcn(x-x) = " & CC.Phi_c & " x " & Format(CC.Fcnx, "##0.0") & " = " & Format(CC.Phi_c * CC.Fcnx, "##0.0")
            e.Graphics.DrawString(measureString, font1, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString(CC.Fcx_eqn, font1, Brushes.Black, xDistance(5), y)
            y += sectionHeight
            measureString = Chr(216) & " Fcn(y-y) = " & CC.Phi_c & " x " & Format(CC.Fcny, "##0.0") & " = " & Format(CC.Phi_c * CC.Fcny, "##0.0")
            e.Graphics.DrawString(measureString, font1, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString(CC.Fcy_eqn, font1, Brushes.Black, xDistance(5), y)
            y += sectionHeight
            e.Graphics.DrawString("Fxe = " & Format(CC.Fxe, "##0.0"), font1, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString("Fxc = " & Format(CC.Fxc, "##0.0"), font1, Brushes.Black, xDistance(4), y)
            ' A blank line is left before the capacity heading, as in the tension branch.
            y += 2 * sectionHeight

            If Me.mUnits = "UK" Then
                e.Graphics.DrawString("Capacity data  (kN, kN-m)", font1, Brushes.Black, e.MarginBounds.X, y) ' use english)
            Else
                e.Graphics.DrawString("Capacity data  (kip, kip-ft)", font1, Brushes.Black, e.MarginBounds.X, y) ' use english)
            End If

            y += sectionHeight

            ' This uses the same x_factor scaling as the tension branch. Pnx and Pny take the
            ' place of the single tension capacity.
            e.Graphics.DrawString(Chr(216) & "Mn(x,y) = " & Format(CC.Mnx_cap / x_factor, "##0.0"), font1, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString(Chr(216) & "Vn  = " & Format(CC.Vn_cap, "##0.0"), font1, Brushes.Black, xDistance(4), y)
            y += sectionHeight

            e.Graphics.DrawString(Chr(216) & "Pnx     = " & Format(CC.Pnx_cap, "##0.0"), font1, Brushes.Black, e.MarginBounds.X, y)
            e.Graphics.DrawString(Chr(216) & "Pny = " & Format(CC.Pny_cap, "##0.0"), font1, Brushes.Black, xDistance(4), y)
            y += sectionHeight

        End If

        ' Both branches end here, so the actual-stress rows always follow one blank line after the
        ' last capacity row.
        y += sectionHeight
        e.Graphics.DrawString(If(Me.mUnits = "UK", "Actual stresses    (MPa)", "Actual stresses    (ksi)"), font1, Brushes.Black, e.MarginBounds.X, y)

        y += sectionHeight
        e.Graphics.DrawString("fb(x-x) = " & Format(CC.FbxActual, "0.0"), font1, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("fb(y-y) = " & Format(CC.FbyActual, "0.0"), font1, Brushes.Black, xDistance(4), y)
        y += sectionHeight
        e.Graphics.DrawString("fa      = " & Format(CC.faxActual, "0.0"), font1, Brushes.Black, e.MarginBounds.X, y)
        e.Graphics.DrawString("fv      = " & Format(CC.fvActual, "0.0"), font1, Brushes.Black, xDistance(4), y)
        ' The fh value is placed in column 7, giving three values on this row.
        e.Graphics.DrawString("fh      = " & Format(CC.FhActual, "0.0"), font1, Brushes.Black, xDistance(7), y)
        y += sectionHeight
        
        CC = Nothing
        ' The fonts are created on every call, so they are disposed here once the last row is
        ' drawn.
        font1.Dispose()
        font2.Dispose()
        ' One more line of space is left below, so that PrintHydroRing, when called, starts from
        ' the updated y.
        y += sectionHeight
        If mApplyAPIhydro then PrintHydroRing(e, y)

    End Sub

End Class
