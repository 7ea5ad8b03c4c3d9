' Reports the hydrostatic member code-check results in two forms: a routine that draws rows onto a
' print page with GDI+, and a routine that types the same rows into a Word selection. Both read
' ratio fields from mCC, branch on the sign of mPu, and choose between a tension set of rows and a
' compression set of rows. Each routine passes the row totals back through its ByRef sum arguments
' so the caller can use them. The print routine also moves the caller's y down the page as it
' draws, so later output starts below these rows.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Friend Class cApiLrfdRunUS
	
	Private Sub PrintAPIcodecheckHydro(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByRef y As Single, ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single, ByRef sum4 As Single, ByRef sum5 As Single)
		' The margin width is split into ten equal columns, and CInt rounds the column width. For
		' example, a width of 650 gives 65, so column5_x is X+260 and column7_x is X+390. Labels
		' go in column 1, the working in column 5 and the totals in column 7.
		Dim col_width As Integer = CInt(e.MarginBounds.Width / 10)
		Dim column1_x As Integer = e.MarginBounds.X
		Dim column2_x As Single = column1_x + col_width
		Dim column3_x As Single = column1_x + 2 * col_width
		Dim column4_x As Single = column1_x + 3 * col_width
		Dim column5_x As Single = column1_x + 4 * col_width
		Dim column6_x As Single = column1_x + 5 * col_width
		Dim column7_x As Single = column1_x + 6 * col_width
		Dim column8_x As Single = column1_x + 7 * col_width
		Dim column9_x As Single = column1_x + 8 * col_width
		Dim column10_x As Single = column1_x + 9 * col_width
		
		' Make a font for printing.
		Dim print_font As New Font("Courier New", 10, FontStyle.Regular)
		Dim header_font As New Font("Courier New", 10, FontStyle.Bold Or FontStyle.Underline)
		
		' Each drawn row adds this font height to y. The caller's y therefore marks the next free
		' line.
		Dim text_height As Single = print_font.GetHeight(e.Graphics)
		
		Dim pt As New SizeF(e.MarginBounds.X, e.MarginBounds.Y)
		Dim line As String = ""
		
		With mCC
			' A negative mPu selects the tension rows, and zero or positive selects the
			' compression rows. The sign of mPu is the only test used to choose between them.
			If mPu < 0 Then
				sum1 = .ir1 + .ir2 + .ir3
                If mCC.D_3_3_1_A_negative = True Then
                    e.Graphics.DrawString("(D.3.4-1)  tension, A is -ve, fx = fb - ft + 0.5fh", print_font, Brushes.Black, column1_x, y)
                    y += text_height
                    ' "#0.00" rounds to two decimals and keeps at least one integer digit, so
                    ' 0.456 prints as "0.46".
                    line = Format(.ir1, "#0.00") & " + " & Format(.ir2, "#0.00") & " = " & Format(sum1, "#0.00")
                    e.Graphics.DrawString(line, print_font, Brushes.Black, column5_x, y)
                Else

                    e.Graphics.DrawString("(D.3.3-1)   tension", print_font, Brushes.Black, column1_x, y)

                    y += text_height
                    e.Graphics.DrawString(" A^2 + B^2n +2v|A|B = ", print_font, Brushes.Black, column1_x, y)
                    line = Format(.ir1, "#0.00") & " + " & Format(.ir2, "#0.00") & " + " & Format(.ir3, "#0.00") & " = " & Format(sum1, "#0.00")
                    e.Graphics.DrawString(line, print_font, Brushes.Black, column5_x, y)
                End If
				y += text_height
			Else
				' mCmx and mCmy are joined with default string conversion, not the two-decimal
				' format used for the ratios.
				e.Graphics.DrawString(" Cm(x) = " & mCmx & "     Cm(y) = " & mCmy, print_font, Brushes.Black, column1_x, y)
				y += text_height
				sum1 = .ir1 + .ir2
				e.Graphics.DrawString("(D.3.2-1)", print_font, Brushes.Black, column1_x, y)
				line = Format(.ir1, "#0.00") & " + " & Format(.ir2, "#0.00")
				e.Graphics.DrawString(line, print_font, Brushes.Black, column5_x, y)
				e.Graphics.DrawString(" = " & Format(sum1, "#0.00"), print_font, Brushes.Black, column7_x, y)
				y += text_height
				' sum2 is 1 minus ir4 plus ir5. For example, ir4 = 0.30 and ir5 = 0.25 give 0.95.
				sum2 = 1 - .ir4 + .ir5
                e.Graphics.DrawString("(D.3.2-2), fc = fac + 0.5fh.", print_font, Brushes.Black, column1_x, y)
				line = "1 - " & Format(.ir4, "#0.00") & " + " & Format(.ir5, "#0.00")
				e.Graphics.DrawString(line, print_font, Brushes.Black, column5_x, y)
				e.Graphics.DrawString(" = " & Format(sum2, "#0.00"), print_font, Brushes.Black, column7_x, y)
				y += text_height
				sum3 = .ir6
                e.Graphics.DrawString("(D.3.1-3), fc = fac + 0.5fh.", print_font, Brushes.Black, column1_x, y)
				e.Graphics.DrawString("fc/" & Chr(216) & "c.Fxc  ", print_font, Brushes.Black, column5_x, y)
				e.Graphics.DrawString(" = " & Format(sum3, "#0.00"), print_font, Brushes.Black, column7_x, y)
				y += text_height
				sum4 = .IR7 + .IR8
				' The D.3.4-1 total is shown only when IR7 + IR8 is above zero. A zero or negative
				' total prints the explanatory note in its place.
				If sum4 > 0 Then
					e.Graphics.DrawString("(D.3.4-1)", print_font, Brushes.Black, column1_x, y)
					line = Format(.IR7, "#0.00") & " + " & Format(.IR8, "#0.00")
					e.Graphics.DrawString(line, print_font, Brushes.Black, column5_x, y)
					e.Graphics.DrawString(" = " & Format(sum4, "#0.00"), print_font, Brushes.Black, column7_x, y)
				Else
					e.Graphics.DrawString("(D.3.4-1)" & " is not used as hydrostatic UF < 0.5", print_font, Brushes.Black, column1_x, y)
				End If
				y += text_height
			End If
		End With
		' This adds a blank line after the block, so the next section is spaced away from it.
		y += text_height
		' The fonts are disposed here because the method creates them on each call.
		print_font.Dispose()
		header_font.Dispose()
	End Sub
	
	Private Sub PrintAPIcodecheckHydroWord(ByRef sum1 As Single, ByRef sum2 As Single, ByRef sum3 As Single, ByRef sum4 As Single, ByRef sum5 As Single)
		' All output goes to the current Word selection through typetext, in order. Line breaks
		' and column gaps come only from the embedded vbCrLf and vbTab characters.
		With mobjWord.selection
			If mPu < 0 Then
				sum1 = mCC.ir1 + mCC.ir2 + mCC.ir3
                If mCC.D_3_3_1_A_negative = True Then
                    .typetext("(D.3.4-1)  tension, A is -ve, , fx = fb - ft + 0.5fh")
                    .typetext(Format(mCC.ir1, "#0.00") & " + ")
                    .typetext(Format(mCC.ir2, "#0.00") & " = ")
                    .typetext(Format(sum1, "#0.00"))
                Else
                    .typetext("(D.3.3-1)   tension")
                    .typetext(Format(mCC.ir1, "#0.00") & " + ")
                    .typetext(Format(mCC.ir2, "#0.00") & " + ")
                    .typetext(Format(mCC.ir3, "#0.00") & " = ")
                    .typetext(Format(sum1, "#0.00"))

                End If

			Else
				' Two vbCrLf leave a blank line between the Cm values and the equation rows.
				.typetext(" Cm(x) = " & mCmx & "     Cm(y) = " & mCmy & vbCrLf & vbCrLf)
				sum1 = mCC.ir1 + mCC.ir2
				' The tab characters separate the label, the working and the total into the same
				' three columns as the printed layout.
				.typetext(" (D.3.2-1)" & vbTab)
				.typetext(Format(mCC.ir1, "#0.00") & " + ")
				.typetext(Format(mCC.ir2, "#0.00") & vbTab & " = " & Format(sum1, "#0.00") & vbCrLf)
				sum2 = 1 - mCC.ir4 + mCC.ir5
				.typetext(" (D.3.2-2), fc = fac + 0.5fh." & vbTab)
				.typetext("1 - " & Format(mCC.ir4, "#0.00") & " + ")
				.typetext(Format(mCC.ir5, "#0.00") & vbTab & " = " & Format(sum2, "#0.00") & vbCrLf)
				sum3 = mCC.ir6
				.typetext(" (D.3.1-3), fc = fac + 0.5fh." & vbTab)
				.typetext("fc/" & Chr(216) & "c.Fxc  " & vbTab & " = " & Format(sum3, "#0.00") & vbCrLf)
				sum4 = mCC.IR7 + mCC.IR8
				' The same above-zero test as in the print routine decides whether the D.3.4-1
				' working or the note is typed.
				If sum4 > 0 Then
					.typetext(" (D.3.4-1)" & vbTab)
					.typetext(Format(mCC.IR7, "#0.00") & " + ")
					.typetext(Format(mCC.IR8, "#0.00") & vbTab & " = " & Format(sum4, "#0.00") & vbCrLf)
				Else
					.typetext(" (D.3.4-1)" & " is not used as hydrostatic UF < 0.5")
				End If
			End If
			
		End With
		
	End Sub
	

End Class
