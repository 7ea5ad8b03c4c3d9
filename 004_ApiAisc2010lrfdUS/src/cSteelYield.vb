''' <summary>
''' Looks up a steel yield strength from a grade name and a plate thickness under one of several
''' material codes, and can scale the result into the caller's unit system. Callers set Grade,
''' thickness and OutputUnits first. Each Fy function then runs a private table routine that writes
''' the shared field mFy, and the public function reads that field back. FyByMaterialCode adds unit
''' scaling, while the per-code Fy functions return the raw table value. The LoadListBox routines
''' fill Windows Forms list boxes with the grade strings that the matching tables compare against
''' exactly.
''' </summary>
Friend Class cSteelYield
	
	Private mGrade As String
	Private mThickness As Single
	Private mFy, mFu As Single
	Private mUnits As String
	''' <summary>
	''' Conversion factor chosen by OutputUnits. It stays 0 until that property is set, so any
	''' branch of FyByMaterialCode that multiplies by it returns 0 before then.
	''' </summary>
	Private mcvF As Single
	
	Public WriteOnly Property OutputUnits() As String
		Set(ByVal value As String)
			mUnits = value
			Dim c As New cCodeUnitConvert()
			' The choice ignores case: "US" or "us" picks the MPa_ksi factor, and any other value
			' picks ksi_MPa.
			Select Case UCase(mUnits)
				Case "US"
					mcvF = c.MPa_ksi
				Case Else
					mcvF = c.ksi_MPa
			End Select
		End Set
	End Property
	
	Public WriteOnly Property Grade() As String
		Set(ByVal Value As String)
			mGrade = Value
		End Set
	End Property
	
	Public Property thickness() As Single
		Get
			thickness = mThickness
		End Get
		Set(ByVal Value As Single)
			mThickness = Value
		End Set
	End Property
	
	''' <summary>
	''' The code treats AISC table values as already in US units and scales them only for non-US
	''' output. The BS5950, EN10025 and NORSOK values are scaled only when output is US. An unknown
	''' code returns 0. BS4360 has no case here and is reached only through FyBS4360.
	''' </summary>
	Public Function FyByMaterialCode(ByRef CodeToUse As String) As Single
		Select Case UCase(CodeToUse)
			Case "AISC"
				SetFyAISC()
				' This compare ignores case, matching the UCase in OutputUnits.
				If UCase(mUnits) = "US" Then
					FyByMaterialCode = mFy
				Else
					FyByMaterialCode = mFy * mcvF
				End If
			Case "BS5950_2000"
				SetFyBS5950_2000()
				' This is an exact, case-sensitive compare, as are the EN10025 and NORSOK branches
				' below. With OutputUnits set to "us", the setter still picks MPa_ksi, but this
				' test fails and the unscaled table value is returned.
				If mUnits = "US" Then
					FyByMaterialCode = mFy * mcvF
				Else
					FyByMaterialCode = mFy	
				End If
			Case "EN10025"
				SetFyEN10025()
				If mUnits = "US" Then
					FyByMaterialCode = mFy * mcvF
				Else
					FyByMaterialCode = mFy
				End If
			Case "NORSOK"
				SetFyNORSOK()
				If mUnits = "US" Then
					FyByMaterialCode = mFy * mcvF
				Else
					FyByMaterialCode = mFy
				End If
			Case Else
				FyByMaterialCode = 0
		End Select
	End Function
	
	''' <summary>
	''' Returns the table value with no unit scaling. If the grade is not found, mFy keeps whatever
	''' an earlier lookup left in it, which is 0 on a fresh instance.
	''' </summary>
	Public Function FyAISC() As Single
		SetFyAISC()
		FyAISC = mFy
	End Function
	
	Public Function FyBS5950_2000() As Single
		SetFyBS5950_2000()
		FyBS5950_2000 = mFy
	End Function
	
	Public Function FyBS4360() As Single
		SetFyBS4360()
		FyBS4360 = mFy
	End Function
	
	Public Function FyEN10025() As Single
		SetFyEN10025()
		FyEN10025 = mFy
	End Function
	
	Public Function fyNORSOK() As Single
		SetFyNORSOK()
		fyNORSOK = mFy
	End Function
	
	''' <summary>
	''' The bands are independent If statements with exclusive lower bounds, so exactly one fires
	''' for any thickness. For grade 43, thickness 16 gives 275 and 16.5 gives 265. A thickness at
	''' or below zero lands in the first band.
	''' </summary>
	Private Sub SetFyBS4360()
		Dim thick As Single = mThickness
		Dim Grade As String = mGrade
		Select Case Grade
			Case "43"
				If thick <= 16 Then mFy = 275
				If thick > 16 And thick <= 40 Then mFy = 265
				If thick > 40 And thick <= 63 Then mFy = 255
				If thick > 63 And thick <= 80 Then mFy = 245
				If thick > 80 Then mFy = 235
			Case "50"
				If thick <= 16 Then mFy = 355
				If thick > 16 And thick <= 40 Then mFy = 345
				If thick > 40 And thick <= 63 Then mFy = 340
				If thick > 63 Then mFy = 325
			Case "55"
				If thick <= 16 Then mFy = 450
				If thick > 16 And thick <= 25 Then mFy = 430
				If thick > 25 And thick <= 40 Then mFy = 415
				If thick > 40 And thick <= 63 Then mFy = 400
				If thick > 63 Then mFy = 400
			Case Else
				' An unrecognised grade only shows a message box. mFy is not reset, so the caller
				' receives the previous result.
				MsgBox("Grade " & mGrade & " not recognised", MsgBoxStyle.Critical, "ERROR")
		End Select
	End Sub
	
	
	''' <summary>
	''' The A242/A441 grades step down with thickness: 19 gives Fy 50 and Fu 70, 30 gives 46 and 67,
	''' and anything above 37 gives 42 and 63. unitConv is fixed at 1, so values are stored as
	''' written.
	''' </summary>
	Private Sub SetFyAISC()
		Dim thick, unitConv As Single
		thick = mThickness
		unitConv = 1
		Select Case mGrade
			Case "A36"
				mFy = 36 * unitConv
				mFu = 58 * unitConv
			Case "A529"
				mFy = 42 * unitConv
				mFu = 60 * unitConv
			Case "A242", "A441"
				If thick <= 19 Then 
					mFy = 50 * unitConv
					mFu = 70 * unitConv
				ElseIf thick <= 37 Then
					mFy = 46 * unitConv
					mFu = 67 * unitConv
				Else
					mFy = 42 * unitConv
					mFu = 63 * unitConv
				End If
			Case "A572/42"
				mFy = 42 * unitConv
				mFu = 60 * unitConv
			Case "A572/50"
				mFy = 50 * unitConv
				mFu = 65 * unitConv
			Case "A572/60"
				mFy = 60 * unitConv
				mFu = 75 * unitConv
			Case "A572/65"
				mFy = 65 * unitConv
				mFu = 80 * unitConv
			Case Else
				MsgBox("Grade " & mGrade & " not recognised in SetFyAISC", MsgBoxStyle.Critical, "ERROR")
		End Select
	End Sub
	
	''' <summary>
	''' Matches the grade names listed by LoadListBoxEN10025_old and uses a single break at 40. For
	''' example, Fe 430 at 50 gives Fy 255 and Fu 410. With no Case Else, an unknown grade leaves
	''' mFy and mFu untouched.
	''' </summary>
	Private Sub SetFyEN10025_old()
		Dim thick, unitConv As Single
		unitConv = 1
		Dim grade As String
		thick = mThickness
		grade = mGrade
		Select Case grade
			Case "Fe 360"
				If thick <= 40 Then
					mFy = 235 * unitConv
					mFu = 360 * unitConv
				Else
					mFy = 215 * unitConv
					mFu = 340 * unitConv
				End If
			Case "Fe 430"
				If thick <= 40 Then
					mFy = 275 * unitConv
					mFu = 430 * unitConv
				Else
					mFy = 255 * unitConv
					mFu = 410 * unitConv
				End If
			Case "Fe 510"
				If thick <= 40 Then
					mFy = 355 * unitConv
					mFu = 510 * unitConv
				Else
					mFy = 335 * unitConv
					mFu = 490 * unitConv
				End If
		End Select
	End Sub
	
	''' <summary>
	''' Grade strings include a space ("S 355") to match LoadListBoxEN10025. For example, S 355 at
	''' thickness 50 passes the 16 and 40 tests, stops at 63 and gives 335. S 355, S 420 and S 460
	''' have no 200 break, so any thickness above 150 takes their last value.
	''' </summary>
	Private Sub SetFyEN10025()
		Dim t, uc As Single
		t = mThickness
		uc = 1
		Dim grade As String
		grade = mGrade
		Select Case grade
			Case "S 235"
				If t <= 16 Then
					mFy = 235 * uc
				ElseIf t <= 40 Then
					mFy = 225 * uc
				ElseIf t <= 63 Then
					mFy = 215 * uc
				ElseIf t <= 80 Then
					mFy = 215 * uc
				ElseIf t <= 100 Then
					mFy = 215 * uc
				ElseIf t <= 150 Then
					mFy = 195 * uc
				ElseIf t <= 200 Then
					mFy = 185 * uc
				Else
					mFy = 175 * uc
				End If
			Case "S 275"
				If t <= 16 Then
					mFy = 275 * uc
				ElseIf t <= 40 Then
					mFy = 265 * uc
				ElseIf t <= 63 Then
					mFy = 255 * uc
				ElseIf t <= 80 Then
					mFy = 245 * uc
				ElseIf t <= 100 Then
					mFy = 235 * uc
				ElseIf t <= 150 Then
					mFy = 225 * uc
				ElseIf t <= 200 Then
					mFy = 215 * uc
				Else
					mFy = 205 * uc
				End If
			Case "S 355"
				If t <= 16 Then
					mFy = 355 * uc
				ElseIf t <= 40 Then
					mFy = 345 * uc
				ElseIf t <= 63 Then
					mFy = 335 * uc
				ElseIf t <= 80 Then
					mFy = 325 * uc
				ElseIf t <= 100 Then
					mFy = 315 * uc
				ElseIf t <= 150 Then
					mFy = 295 * uc
				Else
					mFy = 285 * uc
				End If
			Case "S 420"
				If t <= 16 Then
					mFy = 420 * uc
				ElseIf t <= 40 Then
					mFy = 400 * uc
				ElseIf t <= 63 Then
					mFy = 390 * uc
				ElseIf t <= 80 Then
					mFy = 370 * uc
				ElseIf t <= 100 Then
					mFy = 360 * uc
				ElseIf t <= 150 Then
					mFy = 340 * uc
				Else
					mFy = 330 * uc
				End If
			Case "S 460"
				If t <= 16 Then
					mFy = 460 * uc
				ElseIf t <= 40 Then
					mFy = 440 * uc
				ElseIf t <= 63 Then
					mFy = 430 * uc
				ElseIf t <= 80 Then
					mFy = 410 * uc
				ElseIf t <= 100 Then
					mFy = 400 * uc
				ElseIf t <= 150 Then
					mFy = 380 * uc
				Else
					mFy = 370 * uc
				End If
		End Select
	End Sub
	
	
	''' <summary>
	''' Uses the same banding as SetFyEN10025 but stops at 100: beyond it, S 275 gives 225 and S 460
	''' gives 400. With no Case Else, an unknown grade silently returns the previous mFy.
	''' </summary>
	Private Sub SetFyBS5950_2000()
		Dim unitConv, t As Single
		unitConv = 1
		t = mThickness
		Dim Grade As String
		Grade = mGrade
		Select Case Grade
			Case "S 275"
				If t <= 16 Then
					mFy = 275 * unitConv
				ElseIf t <= 40 Then
					mFy = 265 * unitConv
				ElseIf t <= 63 Then
					mFy = 255 * unitConv
				ElseIf t <= 80 Then
					mFy = 245 * unitConv
				ElseIf t <= 100 Then
					mFy = 235 * unitConv
				Else
					mFy = 225 * unitConv
				End If
			Case "S 355"
				If t <= 16 Then
					mFy = 355 * unitConv
				ElseIf t <= 40 Then
					mFy = 345 * unitConv
				ElseIf t <= 63 Then
					mFy = 335 * unitConv
				ElseIf t <= 80 Then
					mFy = 325 * unitConv
				ElseIf t <= 100 Then
					mFy = 315 * unitConv
				Else
					mFy = 295 * unitConv
				End If
			Case "S 460"
				If t <= 16 Then
					mFy = 460 * unitConv
				ElseIf t <= 40 Then
					mFy = 440 * unitConv
				ElseIf t <= 63 Then
					mFy = 430 * unitConv
				ElseIf t <= 80 Then
					mFy = 410 * unitConv
				ElseIf t <= 100 Then
					mFy = 400 * unitConv
				Else
					mFy = 400 * unitConv
				End If
		End Select
	End Sub
	
	''' <summary>
	''' Uses the same grade names and bands as SetFyBS4360, but shows no message for unknown grades.
	''' </summary>
	Private Sub SetFyBS5950_1990()
		Dim thick, unitConv As Single
		unitConv = 1
		thick = mThickness
		Dim Grade As String
		Grade = mGrade
		Select Case Grade
			Case "43"
				If thick <= 16 Then mFy = 275 * unitConv
				If thick > 16 And thick <= 40 Then mFy = 265 * unitConv
				If thick > 40 And thick <= 63 Then mFy = 255 * unitConv
				If thick > 63 And thick <= 80 Then mFy = 245 * unitConv
				If thick > 80 Then mFy = 235 * unitConv
			Case "50"
				If thick <= 16 Then mFy = 355 * unitConv
				If thick > 16 And thick <= 40 Then mFy = 345 * unitConv
				If thick > 40 And thick <= 63 Then mFy = 340 * unitConv
				If thick > 63 Then mFy = 325 * unitConv
			Case "55"
				If thick <= 16 Then mFy = 450 * unitConv
				If thick > 16 And thick <= 25 Then mFy = 430 * unitConv
				If thick > 25 And thick <= 40 Then mFy = 415 * unitConv
				If thick > 40 And thick <= 63 Then mFy = 400 * unitConv
				If thick > 63 Then mFy = 400 * unitConv
		End Select
	End Sub
	
	''' <summary>
	''' Each loader clears the list first, so calling it twice leaves one copy of each grade.
	''' </summary>
	Public Sub LoadListBoxAISC(ByRef lst As System.Windows.Forms.ListBox)
		With lst
			.Items.Clear()
			.Items.Add("A36")
			.Items.Add("A529")
			.Items.Add("A242")
			.Items.Add("A441")
			.Items.Add("A572/42")
			.Items.Add("A572/50")
			.Items.Add("A572/60")
			.Items.Add("A572/65")
		End With
	End Sub
	
	Public Sub LoadListBoxBS4360(ByRef lst As System.Windows.Forms.ListBox)
		With lst
			.Items.Clear()
			.Items.Add("43")
			.Items.Add("50")
			.Items.Add("55")
		End With
	End Sub
	
	Public Sub LoadListBoxBS5950_2000(ByRef lst As System.Windows.Forms.ListBox)
		With lst
			.Items.Clear()
			.Items.Add("S 275")
			.Items.Add("S 355")
			.Items.Add("S 460")
		End With
	End Sub
	
	Public Sub LoadListBoxEN10025(ByRef lst As System.Windows.Forms.ListBox)
		With lst
			.Items.Clear()
			.Items.Add("S 235")
			.Items.Add("S 275")
			.Items.Add("S 355")
			.Items.Add("S 420")
			.Items.Add("S 460")
		End With
	End Sub
	
	Public Sub LoadListBoxEN10025_old(ByRef lst As System.Windows.Forms.ListBox)
		With lst
			.Items.Clear()
			.Items.Add("Fe 360")
			.Items.Add("Fe 430")
			.Items.Add("Fe 510")
		End With
	End Sub
	
	Public Sub LoadListBoxNorsok(ByRef lst As System.Windows.Forms.ListBox)
		With lst
			.Items.Clear()
			.Items.Add("S235")
			.Items.Add("S275")
			.Items.Add("S355")
			.Items.Add("S420")
			.Items.Add("S460")
		End With
	End Sub
	
	''' <summary>
	''' These labels are not all keys of FyByMaterialCode. After UCase, only "EN10025" and "Norsok"
	''' match a case there; "US" and "BS5950" fall to the Else branch and return 0 if passed through
	''' unchanged.
	''' </summary>
	Sub LoadListBoxSteelCodes(ByRef lst As System.Windows.Forms.ListBox, Optional ByRef AddNorsok As Boolean = False)
		With lst
			.Items.Clear()
			.Items.Add("US")
			.Items.Add("EN10025")
			.Items.Add("BS5950")
			If AddNorsok Then .Items.Add("Norsok")
		End With
	End Sub
	
	''' <summary>
	''' Grades are written without a space ("S355"), matching LoadListBoxNorsok rather than the
	''' EN10025 lists. Each grade passes its four band values to FyForT_16_40_63_80 and then sets
	''' mFu, which does not depend on thickness.
	''' </summary>
	Private Sub SetFyNORSOK()
		Dim thick As Single
		Dim unitConv As Single
		unitConv = 1
		thick = mThickness
		Dim Grade As String
		Grade = mGrade
		If Grade = "S235" Then
			FyForT_16_40_63_80(thick, 235, 225, 215, 215)
			mFu = 340
		ElseIf Grade = "S275" Then
			FyForT_16_40_63_80(thick, 275, 265, 245, 235)
			mFu = 410
		ElseIf Grade = "S355" Then
			FyForT_16_40_63_80(thick, 355, 345, 335, 325)
			mFu = 490
		ElseIf Grade = "S420" Then
			FyForT_16_40_63_80(thick, 420, 410, 400, 400)
			mFu = 500
		ElseIf Grade = "S460" Then
			FyForT_16_40_63_80(thick, 460, 440, 430, 430)
			mFu = 540
		Else
			MsgBox("Grade " & mGrade & " not recognised in SetFyNORSOK", MsgBoxStyle.Critical, "ERROR")
		End If
	End Sub
	
	''' <summary>
	''' Picks one of four values by thickness bands with inclusive upper limits of 16, 40, 63 and
	''' 80; above 80 the last value is reused. For example, S275 at thickness 50 fails the first two
	''' tests and gets 245, and at thickness 90 it gets 235.
	''' </summary>
	Private Sub FyForT_16_40_63_80(ByRef t As Single, ByRef fy16 As Single, ByRef fy40 As Single, ByRef fy63 As Single, ByRef fy80 As Single)
		If t <= 16 Then
			mFy = fy16
		ElseIf t <= 40 Then 
			mFy = fy40
		ElseIf t <= 63 Then 
			mFy = fy63
		ElseIf t <= 80 Then 
			mFy = fy80
		Else
			mFy = fy80
		End If
	End Sub
End Class
