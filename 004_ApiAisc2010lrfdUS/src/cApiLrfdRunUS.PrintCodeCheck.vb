' Renders a member's section properties and its code-check interaction ratios, either onto a
' printed page or into a Word selection. The two page routines place text on a ten-column grid
' derived from the printable width, and each advances the caller's y by one font line per row,
' returning it below the last row drawn. The code-check routines read precomputed ratios from mCC,
' choose tension or compression equations by the sign of mPu, and hand the governing sums back
' through ByRef parameters. The Word routine types the same equations using tabs and line breaks
' instead of coordinates.
Option Strict Off
Imports SecureOnCloudClient.COCApi
Imports UserData

Partial Friend Class cApiLrfdRunUS

    ''' <summary>
    ''' Draws the effective lengths, the section name and steel strength, and then the geometric
    ''' properties, one row at a time starting at the incoming y.
    ''' </summary>
    Private Sub PrintSectionData(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single)


        ' Each column is one tenth of the printable width, and CInt rounds it to a whole unit. For
        ' example, a margin width of 650 gives 65, so x4 sits at MarginBounds.X + 260.
        Dim mm2InterCol As Integer = CInt(e.MarginBounds.Width / 10)

        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + mm2InterCol
        Dim x2 As Single = x0 + 2 * mm2InterCol
        Dim x3 As Single = x0 + 3 * mm2InterCol
        Dim x4 As Single = x0 + 4 * mm2InterCol
        Dim x5 As Single = x0 + 5 * mm2InterCol
        Dim x6 As Single = x0 + 6 * mm2InterCol
        Dim x7 As Single = x0 + 7 * mm2InterCol
        Dim x8 As Single = x0 + 8 * mm2InterCol
        Dim x9 As Single = x0 + 9 * mm2InterCol

        Dim printFont As New System.Drawing.Font( _
            "Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim printFontbld As New System.Drawing.Font( _
           "Courier New", 10, System.Drawing.FontStyle.Bold)
        ' This is the row height for the regular font in the page's Graphics units, and every
        ' advance of y in this routine is a multiple of it.
        Dim dy As Single = printFont.GetHeight(e.Graphics)
        Dim leftMargin As New System.Drawing.SizeF _
            (e.MarginBounds.X, e.MarginBounds.Y)

        ' Only "US" divides lengths by 12, so a stored 144 prints as 12. Any other units string
        ' prints lengths unchanged.
        Dim convfact As Single
        If mUnits = "US" Then
            convfact = 12#
        Else
            convfact = 1#
        End If

        'prepare globalized strings
        Dim mms As String
        Dim mm2 As String
        Dim mm3 As String
        Dim mm4 As String
        Dim mm6 As String
        Dim str1 As String
        Dim str2 As String

        ' Only "UK" selects metric labels. Every other value, "US" included, gets inch, ksi and
        ' lb/ft labels.
        If mUnits = "UK" Then
            mms = "mm"
            mm2 = " mm2"
            mm3 = " mm3"
            mm4 = " mm4"
            mm6 = " mm6"
            str1 = " MPa"
            ' Area / 10^6 turns mm2 into m2, which is then multiplied by 7850. For example, 5000
            ' mm2 gives 0.005 * 7850 = 39.25, which prints as "39".
            str2 = "w = " & Format(mS.Area / 10 ^ 6 * 7850, "0") & " kg/m"
        Else
            mms = "in"
            mm2 = " in2"
            mm3 = " in3"
            mm4 = " in4"
            mm6 = " in6"
            str1 = " ksi"
            ' Area / 144 turns in2 into ft2, which is then multiplied by 7.85 * 62.5 = 490.625.
            ' For example, 10 in2 gives about 34.07, which prints as "34".
            str2 = "w = " & Format(mS.Area / 144 * 7.85 * 62.5, "0") & " lb/ft"
        End If


        e.Graphics.DrawString("Effective lengths ", printFontbld, System.Drawing.Brushes.Black, x0, y)
        y = y + dy
        ' Lb is printed from the same mLcolx value as Lx.
        e.Graphics.DrawString("Lb = " & mLcolx / convfact, printFont, System.Drawing.Brushes.Black, x0, y)
        e.Graphics.DrawString("Lx = " & mLcolx / convfact, printFont, System.Drawing.Brushes.Black, x2, y)
        e.Graphics.DrawString("Ly = " & mLcoly / convfact, printFont, System.Drawing.Brushes.Black, x4, y)
        y = y + 2 * dy

        'Section
        e.Graphics.DrawString("Section", printFontbld, System.Drawing.Brushes.Black, x0, y)
        Dim formstring As String = mS.UserDescription & "  "
        ' The user description is followed by "welded" when the section is fabricated and by
        ' "rolled" otherwise.
        If mS.Fabricated Then
            formstring = formstring & "welded"
        Else
            formstring = formstring & "rolled"
        End If
        e.Graphics.DrawString(formstring, printFont, System.Drawing.Brushes.Black, x1, y)

        ' A user-entered Fy prints alone at x5. Otherwise the grade takes x5 and Fy moves to x7 on
        ' the same row.
        If mIsUserFy Then
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & str1, printFont, System.Drawing.Brushes.Black, x5, y)
        Else
            e.Graphics.DrawString("Grade : " & mGrade, printFont, System.Drawing.Brushes.Black, x5, y)
            e.Graphics.DrawString("Fy =" & Format(mFy, "0.0") & str1, printFont, System.Drawing.Brushes.Black, x7, y)
        End If

        y = y + dy
        e.Graphics.DrawString("Dia  = " & Format(mS.Depth, "0.0"), printFont, System.Drawing.Brushes.Black, x0, y)
        e.Graphics.DrawString("t.wall = " & mS.tweb, printFont, System.Drawing.Brushes.Black, x2, y)
        ' The diameter is divided by the wall thickness and rounded to one decimal. For example,
        ' 10.75 / 0.365 = 29.45, which prints as "29.5".
        e.Graphics.DrawString("D / t = " & Format(mS.Depth / mS.tweb, "####.#"), printFont, System.Drawing.Brushes.Black, x4, y)
        y = y + dy
        e.Graphics.DrawString("Area = " & Format(mS.Area, "###,###.0 ") & mm2, printFont, System.Drawing.Brushes.Black, x0, y)
        e.Graphics.DrawString(str2, printFont, System.Drawing.Brushes.Black, x4, y)
        y = y + dy
        e.Graphics.DrawString("Elastic Mod = " & Format(mS.Zxx, "###,###,###"), printFont, System.Drawing.Brushes.Black, x0, y)
        e.Graphics.DrawString("Plastic Mod = " & Format(mS.Sxx, "###,###,###") & mm3, printFont, System.Drawing.Brushes.Black, x4, y)
        y = y + dy
        ' Only rxx is printed under the combined rx,y label.
        e.Graphics.DrawString("rx,y = " & Format(mS.rxx, "###0.0 "), printFont, System.Drawing.Brushes.Black, x0, y)
        y = y + dy
        ' The slenderness ratios use the raw mLcolx and mLcoly, not the convfact-scaled values
        ' shown in the effective-length row. For example, 144 / 3.5 prints as 41.1.
        e.Graphics.DrawString("Lx/rx = " & Format(mLcolx / mS.rxx, "###0.0 "), printFont, System.Drawing.Brushes.Black, x0, y)
        e.Graphics.DrawString("Ly/ry = " & Format(mLcoly / mS.ryy, "###0.0 "), printFont, System.Drawing.Brushes.Black, x4, y)
        ' Both fonts are created on each call, so they are released here before returning.
        printFont.Dispose()
        printFontbld.Dispose()


    End Sub

    ''' <summary>
    ''' Prints the code-check equations for the current member and returns their results in sum1 to
    ''' sum3 for the caller to use.
    ''' </summary>
    Private Sub PrintAPICodeCheck(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, _
                                    ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single)


        Dim mm2InterCol As Integer = CInt(e.MarginBounds.Width / 10)

        Dim x0 As Integer = e.MarginBounds.X
        Dim x1 As Single = x0 + mm2InterCol
        Dim x2 As Single = x0 + 2 * mm2InterCol
        Dim x3 As Single = x0 + 3 * mm2InterCol
        Dim x4 As Single = x0 + 4 * mm2InterCol
        Dim x5 As Single = x0 + 5 * mm2InterCol
        Dim x6 As Single = x0 + 6 * mm2InterCol
        Dim x7 As Single = x0 + 7 * mm2InterCol
        Dim x8 As Single = x0 + 8 * mm2InterCol
        Dim x9 As Single = x0 + 9 * mm2InterCol

        Dim printFont As New System.Drawing.Font( _
            "Courier New", 10, System.Drawing.FontStyle.Regular)
        Dim printFontbld As New System.Drawing.Font( _
           "Courier New", 10, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
        Dim dy As Single = printFont.GetHeight(e.Graphics)
        Dim leftMargin As New System.Drawing.SizeF _
            (e.MarginBounds.X, e.MarginBounds.Y)
        Dim mystr As String = ""


        'on moving to US only the Axial side
        With mCC
            ' A negative mPu selects the tension equations, while zero or a positive value takes
            ' the compression branch. In the tension branch sum3 is not assigned, so it keeps
            ' whatever value the caller passed in.
            If (mPu) < 0 Then

                sum1 = .ir1
                e.Graphics.DrawString("(D.2.1-1)   tension ", printFont, System.Drawing.Brushes.Black, x0, y)
                e.Graphics.DrawString("ft/" & Chr(&HD8) & "t.Fy", printFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(" = " & Format(.ir1, "#0.0#"), printFont, System.Drawing.Brushes.Black, x5, y)
                y = y + dy

                ' The expression "1 - ir2 + ir3" is shown only as text. The value returned and
                ' printed is ir4 as stored in mCC, not recomputed here.
                sum2 = mCC.ir4
                e.Graphics.DrawString("(D.3.1-1)   tension ", printFont, System.Drawing.Brushes.Black, x0, y)
                mystr = "1 - " & Format(.ir2, "#0.00") & " + " & Format(.ir3, "#0.00")
                e.Graphics.DrawString(mystr, printFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(" = " & Format(.ir4, "#0.00"), printFont, System.Drawing.Brushes.Black, x5, y)
                y = y + dy

            Else

                e.Graphics.DrawString(" Cm(x) = " & mCmx & "     Cm(y) = " & mCmy, printFont, System.Drawing.Brushes.Black, x0, y)
                y = y + dy

                ' The first compression check is the plain sum of the two ratios. For example, ir1
                ' = 0.40 and ir2 = 0.35 give sum1 = 0.75.
                sum1 = .ir1 + .ir2
                e.Graphics.DrawString("(D.3.2-1)", printFont, System.Drawing.Brushes.Black, x0, y)
                mystr = Format(.ir1, "#0.00") & " + " & Format(.ir2, "#0.00")
                e.Graphics.DrawString((mystr), printFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(" = " & Format(sum1, "#0.00"), printFont, System.Drawing.Brushes.Black, x5, y)
                y = y + dy

                ' For example, ir4 = 0.30 and ir5 = 0.45 give sum2 = 1 - 0.30 + 0.45 = 1.15.
                sum2 = 1 - .ir4 + .ir5
                e.Graphics.DrawString("(D.3.2-2)", printFont, System.Drawing.Brushes.Black, x0, y)
                mystr = "1 - " & Format(.ir4, "#0.00") & " + " & Format(.ir5, "#0.00")
                e.Graphics.DrawString((mystr), printFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(" = " & Format(sum2, "#0.00"), printFont, System.Drawing.Brushes.Black, x5, y)
                y = y + dy

                sum3 = .ir6
                e.Graphics.DrawString("(D.3.1-3)", printFont, System.Drawing.Brushes.Black, x0, y)
                e.Graphics.DrawString("fc/" & Chr(&HD8) & "c.Fxc  ", printFont, System.Drawing.Brushes.Black, x3, y)
                e.Graphics.DrawString(" = " & Format(sum3, "#0.00"), printFont, System.Drawing.Brushes.Black, x5, y)
                y = y + dy


            End If
            ' An extra blank row follows either branch, separating this block from whatever is
            ' drawn next.
            y = y + dy
        End With
        printFont.Dispose()
        printFontbld.Dispose()


    End Sub

    ''' <summary>
    ''' Types the same equations as PrintAPICodeCheck into mobjWord's current selection and fills
    ''' sum1 to sum3 by the same rules, so printed and Word output report matching sums.
    ''' </summary>
    Private Sub PrintAPICodeCheckWord(ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single)


        With mobjWord.selection
            'on moving to US only the Axial side
            If mPu < 0 Then

                sum1 = mCC.ir1
                .typetext(" (D.2.1-1) tension " & vbTab)
                .typetext(" ft/" & Chr(&HD8) & "t.Fy =" & vbTab)
                .typetext(Format(mCC.ir1, "#0.0#") & vbCrLf)

                sum2 = mCC.ir4
                .typetext(" (D.3.1-1) tension ")
                .typetext("1 - " & Format(mCC.ir2, "#0.00") & " + ")
                .typetext(Format(mCC.ir3, "#0.00") & " = ")
                ' The tension branch ends without vbCrLf, so the next text typed into the
                ' selection continues on this same line.
                .typetext(Format(mCC.ir4, "#0.00"))

            Else

                .typetext(" Cm(x) = " & mCmx & "     Cm(y) = " & mCmy & vbCrLf)
                sum1 = mCC.ir1 + mCC.ir2
                .typetext(" (D.3.2-1)" & vbTab)
                .typetext(Format(mCC.ir1, "#0.00") & " + ")
                .typetext(Format(mCC.ir2, "#0.00") & vbTab & " = " & Format(sum1, "#0.00") & vbCrLf)

                ' This uses the same formula as the printed compression check, so both outputs
                ' yield the same sum2 for a given mCC.
                sum2 = 1 - mCC.ir4 + mCC.ir5
                .typetext(" (D.3.2-2)" & vbTab)
                .typetext("1 - " & Format(mCC.ir4, "#0.00") & " + ")
                .typetext(Format(mCC.ir5, "#0.00") & vbTab & " = " & Format(sum2, "#0.00") & vbCrLf)

                sum3 = mCC.ir6
                .typetext(" (D.3.1-3)" & vbTab)
                .typetext("fc/" & Chr(&HD8) & "c.Fxc  " & vbTab & " = " & Format(sum3, "#0.00") & vbCrLf)


            End If
        End With

    End Sub

End Class
