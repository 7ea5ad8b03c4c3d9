' Draws the section-strength and code-check part of the angle report onto one print page. It
' advances down the page by one regular font line per row and hands the final position back
' through y, so the caller continues below it. It only reads results already held in mA, mS and
' the mIR ratio array; apart from summing ratios, it does no design work. Equal angles get a
' single H1 interaction line and unequal angles get three point checks, followed by the two shear
' ratios and a pass or fail line.
Namespace AISC_360_22
Partial Public Class frmAISC_360_16_angle
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' y is ByRef: it comes in as the top of this block and goes out as the position below the last
    ''' row drawn.
    ''' </summary>
    Private Sub PrintCodeCheck_stresses(ByRef y As Single, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim col_x1 As Single, col_x2 As Single, col_x4 As Single, col_x5 As Single, col_x7 As Single
        Dim col_x8 As Single
        Dim col_w As Integer
        Dim indent_x As Single
        Dim lf As Single

        Dim x As Double
        Dim x1 As Double
        Dim x2 As Double
        Dim Fca_c As Double
        Dim Fca_t As Double
        ''
        col_w = e.MarginBounds.Width / 10
        indent_x = e.MarginBounds.X

        col_x1 = indent_x + col_w   '' 1 column wide
        col_x2 = indent_x + (2 * col_w)   '' 1 column wide
        col_x4 = indent_x + (3 * col_w)   '' 2 column wide
        col_x5 = indent_x + (4 * col_w)   '' 3 column wide
        col_x7 = indent_x + (5 * col_w)   '' 4 column 
        col_x8 = indent_x + (6 * col_w)   '' 4 column 

        Dim fnt_regular As New Font("Courier New", 10, FontStyle.Regular)
        Dim fnt_bold As New Font("Courier New", 10, FontStyle.Bold)
        Dim fnt_under As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)

        ' lf is the height of one regular font line on this Graphics, and it is the step for every
        ' row.
        lf = fnt_regular.GetHeight(e.Graphics)

        ' Axial stress is capacity divided by area, and UK units also multiply by 1000. For
        ' example, UK Pc_C = 200 and Area = 2500 give 80, while US Pc_C = 50 and Area = 2.5 give
        ' 20.
        If mUnits = "UK" Then
            '' ksi/Mpa
            Fca_c = mA.Pc_C * 1000 / mS.Area
            Fca_t = mA.Pc_T * 1000 / mS.Area
        Else
            Fca_c = mA.Pc_C / mS.Area
            Fca_t = mA.Pc_T / mS.Area
        End If

        '' Section capacities

        If mA.UsingGeometricAxes Then
            ' On geometric axes the report lists axial and moment capacities instead of stresses.
            ' No line step follows the Mcx row, so the two-line gap below is the only spacing.
            e.Graphics.DrawString("Section design strengths", fnt_bold, Brushes.Black, indent_x, y)
            y = y + lf

            e.Graphics.DrawString("Axial.", fnt_regular, Brushes.Black, indent_x, y)
            e.Graphics.DrawString("Pc(c) = " & Format(mA.Pc_C, "0.0"), fnt_regular, Brushes.Black, col_x1, y)
            e.Graphics.DrawString("Pc(t) = " & Format(mA.Pc_T, "0.0"), fnt_regular, Brushes.Black, col_x5, y)
            y = y + lf

            e.Graphics.DrawString("Mcx = " & mA.Mcx.ToString("0.00"), fnt_regular, Brushes.Black, col_x1, y)
            e.Graphics.DrawString("Mcy = " & mA.Mcy.ToString("0.00"), fnt_regular, Brushes.Black, col_x5, y)

        Else
            ' On the other axes the same axial stresses are repeated under all three points, and
            ' only the bending stresses Fbw and Fbz change from point to point.
            e.Graphics.DrawString("Section available stresses", fnt_bold, Brushes.Black, indent_x, y)
            y = y + lf
            With mA
                e.Graphics.DrawString("Point 1", fnt_regular, Brushes.Black, col_x1, y)
                e.Graphics.DrawString("Point 2", fnt_regular, Brushes.Black, col_x4, y)
                e.Graphics.DrawString("Point 3", fnt_regular, Brushes.Black, col_x7, y)
                y = y + lf
                e.Graphics.DrawString("Fca(c) = " & Format(Fca_c, "0.0"), fnt_regular, Brushes.Black, indent_x, y)
                e.Graphics.DrawString("" & Format(Fca_c, "0.0"), fnt_regular, Brushes.Black, col_x4, y)
                e.Graphics.DrawString("" & Format(Fca_c, "0.0"), fnt_regular, Brushes.Black, col_x7, y)

                y = y + lf
                e.Graphics.DrawString("Fca(t) = " & Format(Fca_t, "0.0"), fnt_regular, Brushes.Black, indent_x, y)
                e.Graphics.DrawString("" & Format(Fca_t, "0.0"), fnt_regular, Brushes.Black, col_x4, y)
                e.Graphics.DrawString("" & Format(Fca_t, "0.0"), fnt_regular, Brushes.Black, col_x7, y)
                y = y + lf
                e.Graphics.DrawString("Fcbw   = " & .Fbw1.ToString("0.0"), fnt_regular, Brushes.Black, indent_x, y)
                e.Graphics.DrawString("" & .Fbw2.ToString("0.0"), fnt_regular, Brushes.Black, col_x4, y)
                e.Graphics.DrawString("" & .Fbw3.ToString("0.0"), fnt_regular, Brushes.Black, col_x7, y)

                y = y + lf
                e.Graphics.DrawString("Fcbz   = " & .Fbz1.ToString("0.0"), fnt_regular, Brushes.Black, indent_x, y)
                e.Graphics.DrawString("" & .Fbz2.ToString("0.0"), fnt_regular, Brushes.Black, col_x4, y)
                e.Graphics.DrawString("" & .Fbz3.ToString("0.0"), fnt_regular, Brushes.Black, col_x7, y)

            End With
        End If

        '' Section check 
        y = y + 2 * lf
        e.Graphics.DrawString("Code check results", fnt_bold, Brushes.Black, indent_x, y)
        y = y + lf
        ' All three sums start at 0, so any check that a branch does not compute stays 0 and
        ' cannot fail the final test.
        x = 0 : x1 = 0 : x2 = 0

        If mS.IsEqualAngle Then
            ' An axial ratio of 0.2 or more adds the full axial term (H1-1a); below that it is
            ' halved (H1-1b). For example, 0.1, 0.3 and 0.2 give 0.05 + 0.3 + 0.2 = 0.55.
            If mIR(1) >= 0.2 Then
                '' H1-1a 

                x = mIR(1) + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1a)", fnt_regular, Brushes.Black, indent_x, y)
                e.Graphics.DrawString("" & Format(mIR(1), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x4, y)
                e.Graphics.DrawString("" & Format(mIR(2), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x5, y)
                e.Graphics.DrawString("" & Format(mIR(3), "#0.00") & " = ", fnt_regular, Brushes.Black, col_x7, y)
                e.Graphics.DrawString(Format(x, "#0.00"), fnt_regular, Brushes.Black, col_x8, y)
            Else
                x = mIR(1) / 2 + mIR(2) + mIR(3)
                e.Graphics.DrawString("(H1-1b)", fnt_regular, Brushes.Black, indent_x, y)
                e.Graphics.DrawString("" & Format((mIR(1) / 2), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x4, y)
                e.Graphics.DrawString("" & Format(mIR(2), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x5, y)
                e.Graphics.DrawString("" & Format(mIR(3), "#0.00") & " = ", fnt_regular, Brushes.Black, col_x7, y)
                e.Graphics.DrawString(Format(x, "#0.00"), fnt_regular, Brushes.Black, col_x8, y)
            End If
            y = y + lf
        Else
            '' section is unequal angle and has to designs 
            '' at each face of the leg
            '' Column 1        
            e.Graphics.DrawString("(H2-1)", fnt_regular, Brushes.Black, indent_x, y)

            ' Each point sums the common axial ratio with that point's two ratios (12/13, 22/23 or
            ' 32/33) and takes the magnitude. For example, 0.2 + (-0.9) + 0.1 shows 0.60.
            x = Math.Abs(mIR(1) + mIR(12) + mIR(13))
            e.Graphics.DrawString("point 1", fnt_regular, Brushes.Black, col_x1, y)
            e.Graphics.DrawString("" & Format(mIR(1), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x4, y)
            e.Graphics.DrawString("" & Format(mIR(12), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x5, y)
            e.Graphics.DrawString("" & Format(mIR(13), "#0.00") & " = ", fnt_regular, Brushes.Black, col_x7, y)
            e.Graphics.DrawString(Format(x, "#0.00"), fnt_regular, Brushes.Black, col_x8, y)


            y = y + lf
            x1 = Math.Abs(mIR(1) + mIR(22) + mIR(23))
            e.Graphics.DrawString("point 2", fnt_regular, Brushes.Black, col_x1, y)
            e.Graphics.DrawString("" & Format(mIR(1), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x4, y)
            e.Graphics.DrawString("" & Format(mIR(22), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x5, y)
            e.Graphics.DrawString("" & Format(mIR(23), "#0.00") & " = ", fnt_regular, Brushes.Black, col_x7, y)
            e.Graphics.DrawString(Format(x1, "#0.00"), fnt_regular, Brushes.Black, col_x8, y)

            y = y + lf
            x2 = Math.Abs(mIR(1) + mIR(32) + mIR(33))
            e.Graphics.DrawString("point 3", fnt_regular, Brushes.Black, col_x1, y)
            e.Graphics.DrawString("" & Format(mIR(1), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x4, y)
            e.Graphics.DrawString("" & Format(mIR(32), "#0.00") & " + ", fnt_regular, Brushes.Black, col_x5, y)
            e.Graphics.DrawString("" & Format(mIR(33), "#0.00") & " = ", fnt_regular, Brushes.Black, col_x7, y)
            e.Graphics.DrawString(Format(x2, "#0.00"), fnt_regular, Brushes.Black, col_x8, y)
            y = y + lf
        End If
        '' Shear
        y = y + lf
        e.Graphics.DrawString("Shear", fnt_regular, Brushes.Black, indent_x, y)
        y = y + lf
        e.Graphics.DrawString(" On short leg", fnt_regular, Brushes.Black, indent_x, y)
        e.Graphics.DrawString("Vrx /Vcx   = ", fnt_regular, Brushes.Black, col_x4, y)
        ' Index 10 holds the short-leg shear ratio and index 11 the long-leg one. Both are printed
        ' as stored.
        e.Graphics.DrawString(Format(mIR(10), "#0.00"), fnt_regular, Brushes.Black, col_x8, y)

        y = y + lf
        e.Graphics.DrawString(" On long leg", fnt_regular, Brushes.Black, indent_x, y)
        e.Graphics.DrawString("Vry /Vcy   = ", fnt_regular, Brushes.Black, col_x4, y)
        e.Graphics.DrawString(Format(mIR(11), "#0.00"), fnt_regular, Brushes.Black, col_x8, y)

        y = y + 3 * lf
        ' The section passes only when every interaction sum and both shear ratios are at most
        ' 1.00.
        If x <= 1 And x1 <= 1 And x2 <= 1 And mIR(10) <= 1 And mIR(11) <= 1 Then
            '' Section is O.K
            e.Graphics.DrawString("Section O.K.    use  " & mS.ID, fnt_under, Brushes.Black, col_x4, y)
        Else
            e.Graphics.DrawString("Section FAILS", fnt_bold, Brushes.Black, col_x4, y)
        End If

        y = y + lf


        ' The three fonts are created on every call and released here once drawing is done.
        fnt_regular.Dispose()
        fnt_bold.Dispose()
        fnt_under.Dispose()

    End Sub
End Class
End Namespace
