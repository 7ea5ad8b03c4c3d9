' Reports and checks the wave grid held by the form. SaveGridFile and DisplayWaveTextInListbox
' read the same shared state: mWave, the current settings, and the surface (wgs_*) and node (wg_*)
' arrays. They lay it out as a fixed-column text file or as tab-separated listbox rows, surface
' data first and then node rows from the highest Jp down to 1. GetGridSurface finds the
' free-surface elevation above a horizontal position by stepping a point upward in ever finer
' steps. DataCheck tests the inputs in a fixed order, stops at the first failure, and reports it
' through lbl_error and the wgError flag.
Partial Friend Class frmWgInput
	Inherits System.Windows.Forms.Form

	''''''''''''''''''''''''''''''''''''''''''''''''''''
	
	'Public method SaveGridFile
	'
	'Purpose:
	'   Writes the wave data, surface data and node results to a text file.
	Public Sub SaveGridFile(ByVal fname As String)
		Dim c As Short
		Dim oDataSet As cCurrentData
		Dim f As Short = FreeFile()
		Dim Ip, Jp As Short
		
		f = FreeFile()
		' OpenMode.Output replaces any existing file of that name.
		FileOpen(f, fname, OpenMode.Output)
		' c is the left margin column; the other TAB arguments are fixed columns every 10
		' characters from 15 to 75, so headings and values line up.
		c = 5
		
		If mUseCurrentData Then
			PrintLine(f, TAB(c), "Current applied in same direction as wave. (includes blockage factor=" & mCurrentBlockageFactor & ")")
			PrintLine(f, TAB(c), "From seabed", TAB(c + 15), "velocity")
			For Each oDataSet In mcolCurrentDataSets
				' Level is scaled by still water depth to give height from the seabed, so a Level
				' of 0.5 at 20 m depth prints as 10.0.
				PrintLine(f, TAB(c), Format(oDataSet.Level * mWave.StillWaterDepth, "0.0"), TAB(c + 15), Format(oDataSet.Vel_X_blockage, "0.00"))
			Next
			PrintLine(f)
			PrintLine(f, TAB(c), "Wave height       =" & mWave.WaveHeight, TAB(35), "Period input =" & mWave.WavePeriod, TAB(60), "Period used =" & Format(mTused, "0.00"))
			PrintLine(f, TAB(c), "Still water depth =" & mWave.StillWaterDepth, TAB(45), "Celerity   =" & Format(mWave.Celerity, "0.00"))
			' Print leaves the line open so the theory name, and Lambda for Stokes 5th, follow on
			' the same line.
			Print(f, TAB(c), "Wave theory = ")
		Else
			PrintLine(f, TAB(c), "Wave height =" & mWave.WaveHeight, TAB(25), "Period =" & mTused, TAB(45), "Still water depth =" & mWave.StillWaterDepth & "   Celerity =" & Format(mWave.Celerity, "0.00"))
			Print(f, TAB(c), "Wave theory = ")
		End If
		Print(f, mWave.WaveTheory)
		' Only an exact match on "Stokes 5th" adds Lambda; any other theory name is printed alone.
		If mWave.WaveTheory = "Stokes 5th" Then
			Print(f, ",   Lambda " & Format(mWave.Lambda, "0.00000"))
		End If
		PrintLine(f, TAB(c), "Wavelength = " & Format(mWave.WaveLength, "0.00"))
		PrintLine(f, TAB(c), "Crest elev  = " & Format(mWave.CrestHeight, "0.00"))
		PrintLine(f)
		PrintLine(f, TAB(c), "u and v are the horizontal and vertical wave axes respectively.")
		PrintLine(f, TAB(c), "Origin is on the seabed, beneath the crest.")
		PrintLine(f, TAB(c), "Units are metres, sec")
		PrintLine(f)
		
		PrintLine(f, TAB(c), "Surface data")
		PrintLine(f, TAB(c), "u coord", TAB(15), "elevation", TAB(25), "u vel", TAB(35), "v vel", TAB(45), "u acc", TAB(55), "v acc", TAB(65), "slope", TAB(75), "normal")
		' Surface arrays are indexed from 1 to x_points, one row per u position.
		For Ip = 1 To x_points
			Print(f, TAB(c), Format(wgs_uloc(Ip), "0.000"), TAB(15), Format(wgs_vloc(Ip), "0.000"))
			Print(f, TAB(25), Format(wgs_u(Ip), "0.000"), TAB(35), Format(wgs_v(Ip), "0.000"))
			Print(f, TAB(45), Format(wgs_udot(Ip), "0.000"), TAB(55), Format(wgs_vdot(Ip), "0.000"))
			Print(f, TAB(65), Format(wgs_slope(Ip), "0.000000"))
			PrintLine(f, TAB(75), Format(wgs_normal(Ip), "0.00"))
		Next Ip
		PrintLine(f)
		
		PrintLine(f, TAB(c), "Node results")
		PrintLine(f, TAB(c), "u coord", TAB(15), "elev.", TAB(25), "u vel", TAB(35), "v vel", TAB(45), "u acc", TAB(55), "v acc", TAB(65), "pressure kPa")
		' Node arrays are indexed (Jp, Ip); rows go from the highest Jp down to 1, with a blank
		' line after each Jp block.
		For Jp = y_points To 1 Step -1
			For Ip = 1 To x_points
				Print(f, TAB(c), Format(wg_uloc(Jp, Ip), "0.000"), TAB(15), Format(wg_vloc(Jp, Ip), "0.000"))
				Print(f, TAB(25), Format(wg_u(Jp, Ip), "0.000"), TAB(35), Format(wg_v(Jp, Ip), "0.000"))
				Print(f, TAB(45), Format(wg_udot(Jp, Ip), "0.000"), TAB(55), Format(wg_vdot(Jp, Ip), "0.000"))
				' Pressure is divided by 1000 to print kPa, so 101325 prints as 101.3.
				PrintLine(f, TAB(65), Format(wg_pressure(Jp, Ip) / 1000.0#, "0.0"))
			Next Ip
			PrintLine(f)
		Next Jp
		
		FileClose(f)
		
	End Sub
	
	''' <summary>
	''' Finds the surface elevation above horizontal position X with three upward searches, using
	''' steps of 1, 0.1 and 0.01 m. Each search starts just below where the previous one crossed the
	''' surface. The u, v, ud, vd and slope values come from the last point calculated, which is the
	''' first one found above the surface.
	''' </summary>
	Private Sub GetGridSurface(ByVal X As Double, ByRef u As Double, ByRef v As Double, ByRef ud As Double, ByRef vd As Double, ByRef surface As Double, Optional ByRef slope As Double = 0.0#)
		Dim deltav As Double
		Dim waveCalc As New cWaterWaveCalculations
		
		waveCalc.WaveHeight = mWave.WaveHeight 'm
		waveCalc.WavePeriod = mWave.WavePeriodUsed 'In case user wants Sine wave period set to a suggested value.
		waveCalc.StillWaterDepth = mWave.StillWaterDepth
		
		' The search starts one wave height below still water level, for example 15 m for 20 m
		' depth and 5 m height.
		deltav = mWave.StillWaterDepth - mWave.WaveHeight
		Do Until waveCalc.PointIsAboveSurface
			waveCalc.Uposition = X
			waveCalc.Vposition = deltav
			waveCalc.CalculateWaveData()
			u = waveCalc.Uvelocity
			v = waveCalc.Vvelocity 'real velocity.
			ud = waveCalc.Uacceleration
			vd = waveCalc.Vacceleration
			deltav = deltav + 1.0#
		Loop 
		' The loop adds one more step after the first point found above the surface, so
		' subtracting two steps returns to the last point below it. If 18 is first above, deltav
		' is 19, and the next pass starts at 17.
		deltav = deltav - 2.0#
		
		' A new calculator is needed because the old one's PointIsAboveSurface is already true and
		' would skip the next loop entirely.
		waveCalc = New cWaterWaveCalculations
		waveCalc.WaveHeight = mWave.WaveHeight 'm
		waveCalc.WavePeriod = mWave.WavePeriodUsed 'In case user wants Sine wave period set to a suggested value.
		waveCalc.StillWaterDepth = mWave.StillWaterDepth
		
		Do Until waveCalc.PointIsAboveSurface
			waveCalc.Uposition = X
			waveCalc.Vposition = deltav
			waveCalc.CalculateWaveData()
			u = waveCalc.Uvelocity
			v = waveCalc.Vvelocity 'real velocity.
			ud = waveCalc.Uacceleration
			vd = waveCalc.Vacceleration
			deltav = deltav + 0.1
		Loop 
		' Same rule at 0.1 m: starting from 17, if 17.6 is first above, deltav is 17.7 and the
		' last pass starts at 17.5.
		deltav = deltav - 0.2
		
		waveCalc = New cWaterWaveCalculations
		waveCalc.WaveHeight = mWave.WaveHeight 'm
		waveCalc.WavePeriod = mWave.WavePeriodUsed 'In case user wants Sine wave period set to a suggested value.
		waveCalc.StillWaterDepth = mWave.StillWaterDepth
		
		Do Until waveCalc.PointIsAboveSurface
			waveCalc.Uposition = X
			waveCalc.Vposition = deltav
			waveCalc.CalculateWaveData()
			u = waveCalc.Uvelocity
			v = waveCalc.Vvelocity 'real velocity.
			ud = waveCalc.Uacceleration
			vd = waveCalc.Vacceleration
			deltav = deltav + 0.01
		Loop 
		slope = waveCalc.SurfaceSlope 'Using method of last surface point inside the loop.
		' If 17.53 is first above, deltav ends at 17.54 and the surface is 17.52, which is 0.01 m
		' below the point whose kinematics were returned.
		surface = deltav - 0.02 'but when out of the loop is the elevation of the surface.
		
	End Sub
	
	''' <summary>
	''' Only the first failing check is reported. wgError stays False when all checks pass, and the
	''' cursor is reset to the default on every failure.
	''' </summary>
	Private Sub DataCheck(ByRef wgError As Boolean)
		DisplayError(lbl_error, "CLEAR")
		wgError = False
		
		'Entered wave data?
		If mWave.WaveHeight <= 0.0# Or mWave.WavePeriod <= 0# Or mWave.StillWaterDepth <= 0.0# Then

			DisplayError(lbl_error, "Invalid wave input data")
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			wgError = True
			Exit Sub
		ElseIf (u_step <= 0.0#) Or (v_step <= 0.0#) Then

			DisplayError(lbl_error, "Grid spacing must be > zero")
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			wgError = True
			Exit Sub
		ElseIf (x_points < 2) Or (y_points < 2) Then

			' Two points span one grid step, so fewer than two in either direction is rejected.
			DisplayError(lbl_error, "Must use at least 1 grid step")
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			wgError = True
			Exit Sub
		ElseIf mWaveKinematicsFactor <= 0.5 Then

			' A factor of exactly 0.5 also fails.
			DisplayError(lbl_error, "Wave kinematics factor <= 0.5.")
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			wgError = True
			Exit Sub
		ElseIf optCurrentApply.Checked Then

			' With current applied, loaded current data passes the check. Otherwise, a blockage
			' factor that Val reads as zero or less, including non-numeric text, is reported
			' first; if the factor is set, the missing current data is reported instead.
			If mHaveCurrentData Then
				Exit Sub
			End If

			If Val(txtBlockageFactor.Text) <= 0 Then
				'User hasn't entered a value for current blockage factor.
				DisplayError(lbl_error, "Current blockage factor not set.")
				System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
				wgError = True
				Exit Sub
			End If

			'User hasn't yet loaded a set of current values.
			DisplayError(lbl_error, "Current asked for, but none set.")
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			wgError = True
			Exit Sub

		End If

	End Sub

	'Public method DisplayWaveTextInListbox
	'
	'Purpose:
	'   This method has a listbox control passed to it from Sheet2 of the Torreza
	'   spreadsheet. The method fills the listbox with the wave data 
	'   to be displayed for the user.
	Public Sub DisplayWaveTextInListbox(ByRef lst As System.Windows.Forms.ListBox)
		Dim Ip, Jp As Short
		Dim strTemp As String

		lst.Items.Clear()

		If mUseCurrentData Then
			'Output set of current velocities to Listbox
			'Write speed of current values
			strTemp = "Current applied in same direction as wave. (includes blockage factor=" & mCurrentBlockageFactor & ")"
			lst.Items.Add(strTemp)
			strTemp = "From seabed" & vbTab & "velocity"
			lst.Items.Add(strTemp)
			Dim oDataSet As cCurrentData
			For Each oDataSet In mcolCurrentDataSets
				strTemp = Format(oDataSet.Level * mWave.StillWaterDepth, "0.0") & vbTab & vbTab & Format(oDataSet.Vel_X_blockage, "0.00")
				lst.Items.Add(strTemp)
			Next
			lst.Items.Add(" ")

			' With current applied, both the input and the used periods are shown; without it,
			' only mTused is shown.
			strTemp = "Wave height = " & mWave.WaveHeight & vbTab & "Period =" & Format(mWave.WavePeriod, "0.00") & vbTab & "Period used =" & Format(mWave.WavePeriodUsed, "0.00") & vbTab & "Still water depth =" & mWave.StillWaterDepth
			lst.Items.Add(strTemp)
		Else
			strTemp = "Wave height = " & mWave.WaveHeight & vbTab & "Period =" & mTused & vbTab & "Still water depth =" & mWave.StillWaterDepth
			lst.Items.Add(strTemp)
		End If
		strTemp = "Wavelength  = " & Format(mWave.WaveLength, "0.00") & vbTab & "Crest elev  = " & Format(mWave.CrestHeight, "0.00")
		lst.Items.Add(strTemp)


		If mWave.WaveTheory = "Airy" Then
			lst.Items.Add("Wave theory = Airy")
		Else 'Must be Stokes 5th order
			lst.Items.Add("Wave theory = " & "Stokes 5th" & vbTab & "Lambda =" & Format(mWave.Lambda, "0.00000") & "         kD = 2piD/L =" & Format(mWave.K_D, "0.000") & "     Celerity = " & Format(mWave.Celerity, "0.00"))
		End If
		lst.Items.Add("Wave kinematics factor applied to horizontal wave velocity and acceleration=" & mWaveKinematicsFactor)

		lst.Items.Add(" ")
		lst.Items.Add("Units are metres, sec")

		lst.Items.Add(" ")
		lst.Items.Add("Surface data")
		lst.Items.Add(" (normal = total component of u and v velocities, normal to the water surface (for wave slam).)")
		lst.Items.Add("u coord" & vbTab & "elevation" & vbTab & "u vel" & vbTab & "v vel" & vbTab & "u acc" & vbTab & "v acc" & vbTab & "slope" & vbTab & vbTab & "normal")
		For Ip = 1 To x_points

			strTemp = "  " & Format(wgs_uloc(Ip), "0.000") & vbTab & Format(wgs_vloc(Ip), "0.000") & vbTab
			strTemp = strTemp & Format(wgs_u(Ip), "0.000") & vbTab & Format(wgs_v(Ip), "0.000") & vbTab
			strTemp = strTemp & Format(wgs_udot(Ip), "0.000") & vbTab & Format(wgs_vdot(Ip), "0.000") & vbTab
			' Slope is shown in exponent form here, whereas the file uses six fixed decimals.
			strTemp = strTemp & Format(wgs_slope(Ip), "0.000e+00") & vbTab & Format(wgs_normal(Ip), " 0.00")
			lst.Items.Add(strTemp)

		Next Ip
		lst.Items.Add(" ")
		lst.Items.Add("Node results")
		For Jp = y_points To 1 Step -1

			lst.Items.Add("u coord" & vbTab & "elev." & vbTab & "u vel" & vbTab & "v vel" & vbTab & "u acc" & vbTab & "v acc" & vbTab & "pressure kPa")
			For Ip = 1 To x_points

				strTemp = "  " & Format(wg_uloc(Jp, Ip), "0.000") & vbTab & Format(wg_vloc(Jp, Ip), "0.000") & vbTab
				strTemp = strTemp & Format(wg_u(Jp, Ip), "0.000") & vbTab & Format(wg_v(Jp, Ip), "0.000") & vbTab
				strTemp = strTemp & Format(wg_udot(Jp, Ip), "0.000") & vbTab & Format(wg_vdot(Jp, Ip), "0.000") & vbTab
				strTemp = strTemp & Format(wg_pressure(Jp, Ip) / 1000.0#, "0.0")
				lst.Items.Add(strTemp)

			Next Ip
			lst.Items.Add(" ")

		Next Jp

	End Sub

	Public Sub picGridMousedown(ByRef frm As Object, ByRef X As Single, ByRef Y As Single)
		
	End Sub
End Class
