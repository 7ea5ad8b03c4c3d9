' Writes the joint code-check results and the Q factors into a Word document by typing text at the
' current selection of mobjWord; late binding is allowed by Option Strict Off. Both routines only
' read and format result fields of the class, without changing them. Each call adds text at the
' cursor, so the order of calls sets the order of sections in the report.
Option Strict Off
Option Explicit On

Partial Friend Class frmApiPunchWSD_1993
	Inherits System.Windows.Forms.Form



	Private Sub PrintCodeCheckWord()
		Dim Unit As String
		Dim Lunit As String
		Dim rTension As String
		Dim mBraceAxPerpUnit As String

		' Any value of mUnits other than exactly "US" takes the metric labels.
		Dim USunits As Boolean = (mUnits = "US")

		If USunits = True Then
			Lunit = "  in"
			mBraceAxPerpUnit = "  kip"
			rTension = " kip-in"
			Unit = " ksi"
		Else
			Lunit = "  mm"
			mBraceAxPerpUnit = "  kN"
			rTension = " kNm"
			Unit = " MPa"

		End If
		' Bold is switched on only around headings and verdicts and then back off, because text
		' typed later takes the selection's current font state.
		With mobjWord.selection
			.Font.Bold = True
			.typetext("Code check results" & vbCrLf)
			.Font.Bold = False
			If mOverlap = 0 Then

				.typetext("Section 4 equations" & vbCrLf)
				.typetext("eq (4.1-1)    = " & Format(mIR1, "#0.00") & vbCrLf)
				.typetext("eq (4.3.1-3a) = ")
				' Each combined check prints its two terms and their sum; for example, 0.45 and
				' 0.40 print as "0.45 + 0.40 = 0.85".
				.typetext(Format(mIR2, "#0.00") & " + " & Format(mIR3, "#0.00") & " = ")
				.typetext(Format(mIR2 + mIR3, "#0.00") & vbCrLf)
				.typetext("eq (4.3.1-3b) = ")
				.typetext(Format(mIR4, "#0.00") & " + " & Format(mIR5, "#0.00") & " = ")

				.typetext(Format(mIR4 + mIR5, "#0.00") & vbCrLf)
				.typetext(vbCrLf & vbCrLf)
				.Font.Bold = True
				' The joint passes only if all three ratios are strictly below 1, so a ratio of
				' exactly 1.00 fails.
				If mIR1 < 1 And mIR2 + mIR3 < 1 And mIR4 + mIR5 < 1 Then
					.typetext(vbTab & vbTab & vbTab & vbTab)
					.Font.underline = True

					.typetext("Joint  O.K ")
				Else
					.typetext(vbTab & vbTab & " Joint  FAILS")

				End If
				.Font.Bold = False
				.Font.underline = False

			Else
				.typetext("Joint braces are overlapped." & vbCrLf)
				.typetext("length l1 (brace to chord contact)  = " & mOverlapL1 & vbCrLf)
				.typetext("length l2 (projected chord length)   = " & mOverlapL2 & vbCrLf & vbCrLf)

				.typetext("In plane and out of plane moments are deemed to be insignificant." & vbCrLf)
				.typetext("Perpendicular component of brace load =")
				.typetext(Format(mBraceAxPerp, "###0.0") & mBraceAxPerpUnit & vbCrLf & vbCrLf)
				.typetext("eq (4.3.2-1)" & vbCrLf)
				.typetext("Allowable axial component perpendicular to chord = ")
				.typetext(Format(mOverlapAllowP, "###0.0") & mBraceAxPerpUnit & vbCrLf & vbCrLf)
				.typetext("interaction ratio = " & Format(mIR_Olap, "#0.00") & vbCrLf)

				.typetext(vbCrLf & vbCrLf)
				.Font.Bold = True
				' The overlapped case has one ratio, against the allowable axial component
				' perpendicular to the chord.
				If mIR_Olap < 1 Then
					.typetext(vbTab & vbTab & vbTab & vbTab)
					.Font.underline = True

					.typetext("Joint  O.K ")
				Else
					.typetext(vbTab & vbTab & " Joint  FAILS")

				End If
				.Font.Bold = False
				.Font.underline = False

			End If
		End With

	End Sub

	Private Sub PrintQfactorsWord()

		With mobjWord.selection
			.Font.Bold = True
			.typetext("Q factors" & vbCrLf)
			.Font.Bold = False

			' When A is calculated and the chord is in tension, no value is printed; a user-set A
			' is always printed, followed by a note.
			If mUserSetA <> True Then

				If mChordTension = True Then
					.typetext("chord stress ratio  A = n.a., tension in chord" & vbCrLf)
				Else
					.typetext("chord stress ratio  A = " & Format(mChord_A, "##0.00") & vbCrLf)
				End If
			Else
				.typetext("chord stress ratio  A = " & Format(mChord_A, "##0.00") & vbCrLf)

				.typetext(vbCrLf & vbCrLf & "(A has been set by user)" & vbCrLf)
			End If
			.typetext("Qq(Ax) = " & Format(mQqax, "##0.00") & vbTab)
			.typetext("Qq(ip) = " & Format(mQqip, "##0.00") & vbTab)
			.typetext("Qq(op) = " & Format(mQqop, "##0.00") & vbCrLf)

			.typetext("Qf(Ax) = " & Format(mQfax, "#0.00") & vbTab)
			.typetext("Qf(ip) = " & Format(mQfip, "#0.00") & vbTab)
			.typetext("Qf(op) = " & Format(mQfop, "#0.00") & vbCrLf)


			.typetext(vbCrLf)

		End With

	End Sub

End Class
