' Writes stress-check ratios into a Word document and shows or resets the main form's error and
' warning lists. PrintAPIHydroWord chooses its formulas by the sign of mPax. It types each term
' and total to two decimals and hands the totals back through its ByRef arguments. Both list
' helpers treat the text CLEAR as a reset and append any other text.
Option Strict Off
Option Explicit On

Partial Friend Class cApiWsdRunUS
	
	Private Sub PrintAPIHydroWord(ByRef sum1 As Object, ByRef sum2 As Object, ByRef sum3 As Object, ByRef sum4 As Object)
		
		With mobjWord.selection
			
			' A negative mPax takes the tension branch, which assigns only sum1, so sum2 to sum4
			' keep the caller's values.
			If (mPax < 0) Then
				
				sum1 = mCC.ir1 + mCC.ir2 + mCC.ir3
				.typetext("(3.3.3-1)   tension" & vbCrLf)
				.typetext(" A^2 + B^2n +2v|A|B = " & vbTab)
				' The "#0.00" pattern rounds to two decimals and keeps a leading zero, so 0.456
				' prints as 0.46.
				.typetext(Format(mCC.ir1, "#0.00") & " + ")
				.typetext(Format(mCC.ir2, "#0.00") & " + ")
				.typetext(Format(mCC.ir3, "#0.00") & " = ")
				.typetext(Format(sum1, "#0.00") & vbCrLf & vbCrLf)
				
				
			Else
				
				sum1 = mCC.ir4 + mCC.ir5
				.typetext(" (3.3.4-1)" & vbCrLf)
				.typetext(" [fa + .5fh](SFx)/Fxc + fb(SFb)/Fy = " & vbTab)
				.typetext(Format(mCC.ir4, "#0.00") & " + ")
				.typetext(Format(mCC.ir5, "#0.00") & " = ")
				.typetext(Format(sum1, "#0.00") & vbCrLf & vbCrLf)
				
				sum2 = mCC.ir6
				.typetext(" (3.3.4-2)" & vbCrLf)
				.typetext(" fh(SFh)/Fhc = ")
				.typetext(Format(sum2, "#0.00") & vbCrLf & vbCrLf)
				
				sum3 = mCC.IR7 + mCC.IR8
				
				' A zero or negative sum skips this block; for example, IR7 0.40 and IR8 0.20
				' print as 0.40 + 0.20 = 0.60.
				If sum3 > 0 Then
					.typetext(" (3.3.4-3)" & vbCrLf)
					.typetext(" (fx-.5Fha)/(Faa-.5Fha) + (fh/Fha)^2 = " & vbTab)
					.typetext(Format(mCC.IR7, "#0.00") & " + ")
					.typetext(Format(mCC.IR8, "#0.00") & " = ")
					.typetext(Format(sum3, "#0.00") & vbCrLf & vbCrLf)
				End If
				
				sum4 = mCC.ir1 + mCC.ir2 + mCC.ir3
				
				If sum4 > 0 Then
					.typetext(" (3.3.3-1)     (fb > fa + .5fh)" & vbCrLf)
					.typetext(" A^2 + B^2 +2v|A|B = " & vbTab & vbTab)
					.typetext(Format(mCC.ir1, "#0.00") & " + ")
					.typetext(Format(mCC.ir2, "#0.00") & " + ")
					.typetext(Format(mCC.ir3, "#0.00") & " = ")
					.typetext(Format(sum4, "#0.00") & vbCrLf & vbCrLf)
				End If
				
			End If
			
		End With
		
	End Sub
	
	Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
		
		With lst
			
			' UCase lets clear or Clear also trigger the reset, which hides and empties the list
			' and hides its label.
			If UCase(txt) = "CLEAR" Then
				My.Forms.frmMain.lbl_lstErrors.Visible = False
				.BackColor = System.Drawing.SystemColors.Control
				.Visible = False
				.Items.Clear()
			Else
				My.Forms.frmMain.lbl_lstErrors.Visible = True
				.BackColor = System.Drawing.Color.White
				.ForeColor = System.Drawing.Color.Black
				.Visible = True
				.Items.Add(txt)
			End If
			
		End With
		
	End Sub
	
	Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
		
		With lst
			
			If UCase(txt) = "CLEAR" Then
				My.Forms.frmMain.Lbl_LstWarnings.Visible = False
				.BackColor = System.Drawing.SystemColors.Control
				.Visible = False
				.Items.Clear()
			Else
				My.Forms.frmMain.Lbl_LstWarnings.Visible = True
				.BackColor = System.Drawing.Color.White
				.ForeColor = System.Drawing.Color.Black
				.Visible = True
				.Items.Add(txt)
			End If
			
		End With
		
	End Sub
End Class
