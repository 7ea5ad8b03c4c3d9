' Types the joint code-check results and the Q factors into Word at the cursor of the shared
' mobjWord application, using late-bound calls on its Selection. Each routine appends at the
' current selection, so the order of the calls sets the order of the sections in the document. The
' overlap flag chooses between printing the Section E equation ratios and printing the
' overlapped-brace check.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic


Partial Friend Class frmApiPunchLRFD_1
	Inherits System.Windows.Forms.Form
	
	'word object for printing calcs
	
	Private Sub PrintCodeCheckWord()
		Dim s_unit, ks_unit, f As Object
		
		' Any value of mUnits other than "US" gets the metric labels.
		If mUnits = "US" Then
			s_unit = "  in"
			ks_unit = "  kip"
		Else
			s_unit = "  mm"
			ks_unit = "  kN"
		End If
		
		' Because f is an Object, Font and TypeText are resolved at run time, so mobjWord must
		' already hold a live Word session.
		f = mobjWord.Selection
		
		f.Font.Bold = True
		f.TypeText("Code check results" & vbCrLf)
		f.Font.Bold = False
		
		If mOverlap = False Then
			
			f.TypeText("Section E equations" & vbCrLf)
			
			f.TypeText("E.3-1" & vbTab & "(joint cap.)" & vbTab & "= " & Format(mIR1, "#0.00") & vbCrLf)
			f.TypeText("E.3-2" & vbTab & "(axial load)" & vbTab & "= " & Format(mIR2, "#0.00") & vbCrLf)
			f.TypeText("E.3-3" & vbTab & "(Moment in plane)" & vbTab & "= " & Format(mIR3, "#0.00") & vbCrLf)
			
			f.TypeText("E.3-3" & vbTab & "(Moment out plane)" & vbTab & "= " & Format(mIR4, "#0.00") & vbCrLf)
			
			' E.3-4 is typed in two calls: the first prints the axial term after "1 - ", and the
			' second prints the moment term and the combined ratio mIR5.
			f.TypeText("E.3-4" & vbTab & "(1 - axial + moment)" & vbTab & "= 1 - " & Format(mIR5_1, "#0.00") & vbTab)
			f.TypeText(" + " & Format(mIR5_2, "#0.00") & " = " & vbTab & Format(mIR5, "#0.00") & vbCrLf)
			
			f.TypeText(vbCrLf & vbCrLf)
			
			f.Font.Bold = True
			' mIR1 to mIR4 pass at exactly 1, but mIR5 must be strictly below 1, so mIR5 = 1.00
			' prints FAILS.
			If (mIR1 <= 1) And (mIR2 <= 1) And (mIR3 <= 1) And (mIR4 <= 1) And (mIR5 < 1) Then
				f.TypeText(vbTab & vbTab & vbTab & vbTab)
				' Only the passing message is underlined, and bold and underline are both cleared
				' afterwards so later text is typed plain.
				f.Font.Underline = True
				f.TypeText("Joint  O.K ")
			Else
				f.TypeText(vbTab & vbTab & vbTab & vbTab & " Joint  FAILS")
			End If
			f.Font.Bold = False
			f.Font.Underline = False
		Else
			
			f.TypeText("Joint braces are overlapped." & vbCrLf)
			' CStr prints these lengths unrounded, unlike the circumference below, which is
			' formatted to one decimal.
			f.TypeText("length l1 (brace to chord contact)  = " & CStr(mOverlapL1) & s_unit & vbCrLf)
			f.TypeText("length l2 (projected chord length)   = " & CStr(mOverlapL2) & s_unit & vbCrLf)
			
			f.TypeText("length l  (circumf. with no o'lap)   = " & Format(mOverLapLcirc, "##0.0") & s_unit & vbCrLf & vbCrLf)
			
			f.TypeText("In plane and out of plane moments are deemed to be insignificant." & vbCrLf)
			f.TypeText("Perpendicular component of brace load =")
			f.TypeText(Format(mBraceAx_perp, "###0.0") & ks_unit & vbCrLf & vbCrLf)
			f.TypeText("eq (E.3-7)" & vbCrLf)
			f.TypeText("axial capacity component perpendicular to chord = ")
			f.TypeText(Format(mOlap_cap_P, "###0.0") & ks_unit & vbCrLf & vbCrLf)
			f.TypeText("interaction ratio = " & Format(ir_olap, "#0.00") & vbCrLf)
			f.TypeText(vbCrLf & vbCrLf)
			f.Font.Bold = True
			' As with mIR5, a ratio of exactly 1.00 reports FAILS.
			If (ir_olap < 1) Then
				f.TypeText(vbTab & vbTab & vbTab & vbTab)
				f.Font.Underline = True
				f.TypeText("Joint  O.K ")
			Else
				f.TypeText(vbTab & vbTab & vbTab & vbTab & " Joint  FAILS")
			End If
			f.Font.Bold = False
			f.Font.Underline = False
			
		End If
		
		f = Nothing
	End Sub
	Private Sub PrintQfactorsWord()
		Dim f As Object
		
		f = mobjWord.Selection
		
		f.Font.Bold = True
		f.TypeText("Q factors" & vbCrLf)
		f.Font.Bold = False
		
		' A user-set A is printed even when the chord is in tension; otherwise tension prints n.a.
		' in place of the value.
		If mUserSetA = False Then
			
			If mChordTension = True Then
				f.TypeText("chord stress ratio  A = n.a., tension in chord" & vbCrLf)
				
			Else
				f.TypeText("chord stress ratio  A = " & Format(mChord_A, "##0.00") & vbCrLf)
			End If
		Else
			f.TypeText("chord stress ratio  A = " & Format(mChord_A, "##0.00") & vbCrLf)
			f.TypeText(vbCrLf & vbCrLf & "(A has been set by user)" & vbCrLf)
		End If
		
		' The Q factors are laid out as tab-separated rows in the order axial, in-plane and
		' out-of-plane.
		f.TypeText("Qu(Ax) = " & Format(mQuax, "##0.00") & vbTab)
		f.TypeText("Qu(ip) = " & Format(mQuip, "##0.00") & vbTab)
		f.TypeText("Qu(op) = " & Format(mQuop, "##0.00") & vbCrLf)
		f.TypeText("Qf(Ax) = " & Format(mQfax, "#0.00") & vbTab)
		f.TypeText("Qf(ip) = " & Format(mQfip, "#0.00") & vbTab)
		f.TypeText("Qf(op) = " & Format(mQfop, "#0.00") & vbCrLf)
		f.TypeText("Q(beta) = " & Format(mQbeta, "#0.00") & vbTab)
		f.TypeText("Q(gap)   (K joints only) = " & Format(mQgap, "##0.00") & vbCrLf)
		f.TypeText(vbCrLf)
		
		' Only the local reference is released, and mobjWord stays open for further output.
		f = Nothing
	End Sub
End Class
