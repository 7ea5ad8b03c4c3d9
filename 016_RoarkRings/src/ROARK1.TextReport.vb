' Builds a fixed-column text report of the ring section, the load combination, the peak stresses,
' the support reactions and the actions and stresses at each angle, then shows it in the main text
' editor form. The report is written to a temporary file, loaded into the editor and then deleted.
' All results come from module-level arrays and values filled elsewhere. The A_2D flag switches
' the header, the array indexing and the extra rows between the node-based 2D solution and the
' Roark table solution. The file must be closed before it is loaded, and loaded before it is
' killed.
Option Strict Off
Option Explicit On
Partial Module ROARK1

	'the following is only dimensioned if the user wants calculations run at external points

	Sub print_gen_rpt_to_RTF()
		Dim w As Short
		Dim file As Short
		Dim widthphase As Double
		Dim widthmoment, widthtot_stress_o, widthtot_stress_i, widthtot_stress_ax, widthtot_stress_v, widthtot_stress_comb As Double
		'------------------------------------------------------

		Dim RichTextForm As System.Drawing.Font
		Dim array_start, array_end As Short
		Dim file_name As String
		Dim widthaxial As Double
		Dim widthTOTshear As Double

		' The same file number is later passed to PrintRadialShearFlowTxt, so the shear flow
		' output is appended to this report.
		file = FreeFile()

		' The name is fixed, and OpenMode.Output truncates any earlier report left at this path.
		file_name = General1.FindTempFilesdir() & "roarktmp"
		FileOpen(file, file_name, OpenMode.Output, OpenAccess.Default, OpenShare.Default)

		If A_2D = True Then
			PrintLine(file, TAB(5), "Solve ring loading using a 2D analysis with nodes")
			' step_phase is held in radians and printed in degrees; for example, step_phase =
			' pi/18 prints as 10.
			PrintLine(file, TAB(5), "at every " & Format(step_phase * 180 / mPi, "0") & " degrees.")
		Else
			PrintLine(file, TAB(5), "Solve ring loading using 'Roark's formulas for stress & strain',")
			PrintLine(file, TAB(5), "W. C. Young, 6th edition, 1989. Tables 16 & 17.", TAB(60), "(ver " & mAppVersion & ")")
		End If

		'SECTION DATA
		Dim member As cRingStiffener
		' member only refers to gcRing, so it is set to Nothing below once the section block is
		' done.
		member = gcRing

		PrintLine(file)
		PrintLine(file, TAB(5), "Section data  (mm)")
		PrintLine(file, TAB(5), " radius to outer flange = " & CStr(member.OuterRadius))
		Print(file, TAB(5), " outer flange", TAB(30), "web", TAB(50))
		PrintLine(file, "inner flange")
		Print(file, TAB(8), Format(member.OuterFlangeWidth, "###0.0") & " x " & Format(member.OuterFlangeThickness, "##0.0"))
		Print(file, TAB(25), Format(member.WebHeight, "###0.0") & " x " & Format(member.WebThickness, "##0.0"))
		PrintLine(file, TAB(50), Format(member.InnerFlangeWidth, "###0.0") & " x " & Format(member.InnerFlangeThickness, "##0.0"))

		PrintLine(file)
		Print(file, TAB(5), " area    = " & Format(member.AreaXSA, "#######.0") & " mm^2", TAB(40))
		PrintLine(file, "I centroid = " & Format(member.Icentroidal / 1000000.0#, "######.0#") & " x10^6 mm^4")
		Print(file, TAB(5), " z outer = " & Format(member.ElasticModZOuter / 1000.0#, "######.0#") & " x10^3 mm^3")
		PrintLine(file, TAB(40), "z inner = " & Format(member.ElasticModZInner / 1000.0#, "######.0#") & " x10^3 mm^3")

		PrintLine(file)
		PrintLine(file, TAB(5), " curved beam factors")
		Print(file, TAB(5), " k outer = " & Format(member.CurvedBeamKouter, "##0.0#"), TAB(30))
		PrintLine(file, "k inner = " & Format(member.CurvedBeamKinner, "##0.0#"))
		Print(file, TAB(5), " ring radius to cent.= " & Format(member.RadiusToCentroid, "#####.0"), TAB(35), " ring radius/depth = " & Format(member.RadiusToCentroid / member.Depth, "0.0"))

		PrintLine(file)
		' Print leaves the line open so that in Roark mode k1 and k2 follow on the same line; in
		' 2D mode, the PrintLine below ends it.
		If gcRing.RingIsThick = True Then
			Print(file, TAB(5), " ring is Thick")
		Else
			Print(file, TAB(5), " ring is Thin")
		End If

		If A_2D = False Then
			PrintLine(file, TAB(25), "k1 = " & Format(member.FactorK1, "0.0000"), TAB(45), "k2 = " & Format(member.FactorK2, "0.0000"))
		End If

		PrintLine(file)
		member = Nothing

		PrintLine(file, TAB(5), "Load combination")

		Print(file, TAB(5), "Case", TAB(15), "W or M", TAB(30), "theta", TAB(45))
		PrintLine(file, "Phi", TAB(60), "phase")
		Print(file, TAB(15), "(kN,kNm)", TAB(31), "(deg)", TAB(45))
		PrintLine(file, "(deg)", TAB(60), "(deg)")
		For w = 1 To array_count
			' Rows whose column 3 load value is zero are treated as empty slots and skipped.
			' Columns 4 to 6 are stored in radians.
			If comb_(w, 3) <> 0.0# Then
				Print(file, TAB(6), comb_(w, 2), TAB(16))
				Print(file, comb_(w, 3), TAB(31))
				Print(file, Format(comb_(w, 4) * 180 / mPi, "##0.0"), TAB(46))
				Print(file, Format(comb_(w, 5) * 180 / mPi, "##0.0"), TAB(61))
				PrintLine(file, Format(comb_(w, 6) * 180 / mPi, "##0.0"))
			End If
		Next w
		PrintLine(file)

		PrintLine(file, TAB(5), "Maximum section stresses  (MPa)")
		Print(file, TAB(5), " axial= " & Format(max_fa, "##0.0#"), TAB(25))
		Print(file, "bend= " & Format(max_fb, "###.0#"), TAB(40))
		Print(file, "max(fax + fb)= " & Format(max_comb, "##0.0#"), TAB(65))
		PrintLine(file, "shear= " & Format(max_fv, "##0.0#"))

		'SUPPORT REACTIONS
		PrintLine(file)
		PrintLine(file)
		If A_2D = True Then

			PrintLine(file, TAB(5), "Support reactions")
			PrintLine(file, TAB(5), "Node", TAB(15), "Angle", TAB(25), "FX (kN)", TAB(40), "FY (kN)", TAB(55), "MZ (kN.m)")
			For w = 1 To gNumbReleases
				Print(file, TAB(5), Format(g2Dreactions(w, 0), "0"))
				' Column 0 of g2Dreactions holds a node number, which is used as the row of
				' gNode_Numbers whose column 2 is printed as the angle.
				Print(file, TAB(15), Format(gNode_Numbers(CInt(g2Dreactions(w, 0)), 2), "0"))
				Print(file, TAB(25), Format(g2Dreactions(w, 1), "0.00"))
				Print(file, TAB(40), Format(g2Dreactions(w, 2), "0.00"))
				PrintLine(file, TAB(55), Format(g2Dreactions(w, 3), "0.00"))
				PrintLine(file, "")
			Next w
		End If

		'SETUP THE LOOP
		If A_2D = True Then
			' 2D result arrays run from 1 to no_points, and Roark arrays from 0 to no_points-1.
			' The angle formulas below offset w to match, so the first row is at 0 degrees in both
			' modes.
			array_start = 1
			array_end = no_points
		Else
			array_start = 0
			array_end = no_points - 1
		End If

		PrintLine(file, TAB(5), "Member actions and stresses")

		Print(file, TAB(10), "|...        Actions        ...|...", TAB(50), "Stresses  (tension =+ve)")
		PrintLine(file, TAB(78), "  ...|")
		PrintLine(file, TAB(5), "Angle is measured clockwise from 12 o'clock (up the page)", TAB(77), "(max)")
		Print(file, TAB(5), "Angle", TAB(13), "Moment", TAB(22), "Axial", TAB(33))
		Print(file, "Shear", TAB(44), "fb(o)", TAB(52), "fb(i)", TAB(60))
		PrintLine(file, "fa", TAB(70), "fv", TAB(77), "(fb+fa)")
		Print(file, TAB(5), "(Deg)", TAB(13), "(kN-m)", TAB(22), "(kN)", TAB(33))
		Print(file, "(kN)", TAB(44), "(MPa)", TAB(52), "(MPa)", TAB(60))
		PrintLine(file, "(MPa)", TAB(70), "(MPa)", TAB(78), "(MPa)")

		'PROVIDE VALUES
		For w = array_start To array_end
			' Each width is the length of the formatted value, so TAB(column - width) right-aligns
			' the value to end just before that column. For example, "12.35" has length 5, so
			' TAB(18 - 5) starts it at column 13 and it ends at column 17. Each TAB is issued
			' after the previous value using the next value's width.
			widthmoment = Len(Format(moment_tot(w) / 1000.0#, "0.00"))
			widthaxial = Len(Format(axial_tot(w), "0.00"))
			widthTOTshear = Len(Format(shear_tot(w), "0.00"))
			widthtot_stress_o = Len(Format(f_bo_(w), "0.0"))
			widthtot_stress_i = Len(Format(f_bi_(w), "0.0"))
			widthtot_stress_ax = Len(Format(f_ax_(w), "0.0"))
			widthtot_stress_v = Len(Format(f_v_(w), "0.0"))
			widthtot_stress_comb = Len(Format(f_comb_(w), "0.0"))

			Print(file, TAB(5))
			If A_2D = True Then
				' In 2D mode, row w is node w, which sits at (w-1) steps from the top.
				Print(file, Format((w - 1) * step_phase * 180 / mPi, "0"), TAB(18 - widthmoment))
			Else
				Print(file, Format(w * step_phase * 180 / mPi, "0"), TAB(18 - widthmoment))
			End If


			' The moment is divided by 1000 for the kN-m column, the same scaling used in the
			' width calculation above.
			Print(file, Format(moment_tot(w) / 1000.0#, "0.00"), TAB(26 - widthaxial))
			Print(file, Format(axial_tot(w), "0.00"), TAB(36 - widthTOTshear))
			Print(file, Format(shear_tot(w), "0.00"), TAB(47 - widthtot_stress_o))
			Print(file, Format(f_bo_(w), "0.0"), TAB(55 - widthtot_stress_i))
			Print(file, Format(f_bi_(w), "0.0"), TAB(65 - widthtot_stress_ax))
			Print(file, Format(f_ax_(w), "0.0"), TAB(73 - widthtot_stress_v))
			Print(file, Format(f_v_(w), "0.0"), TAB(83 - widthtot_stress_comb))
			PrintLine(file, Format(f_comb_(w), "0.0"))

			'if exterior values have been calculated then display them also on the output
			If A_2D = True Then
				' This second row shows the exterior values at the far end of the same element,
				' one step further round at w steps. The moment is printed with its sign reversed.
				' The axial and shear values repeat the interior arrays, and the column widths are
				' reused from the interior row.
				Print(file, TAB(5), Format(w * step_phase * 180 / mPi, "0"), TAB(18 - widthmoment))
				Print(file, Format(-moment_tot_e(w) / 1000.0#, "0.00"), TAB(26 - widthaxial))
				Print(file, Format(axial_tot(w), "0.00"), TAB(36 - widthTOTshear))
				Print(file, Format(shear_tot(w), "0.00"), TAB(47 - widthtot_stress_o))
				Print(file, Format(f_bo_e(w), "0.0"), TAB(55 - widthtot_stress_i))
				Print(file, Format(f_bi_e(w), "0.0"), TAB(65 - widthtot_stress_ax))
				Print(file, Format(f_ax_e(w), "0.0"), TAB(73 - widthtot_stress_v))
				Print(file, Format(f_v_e(w), "0.0"), TAB(83 - widthtot_stress_comb))
				PrintLine(file, Format(f_comb_e(w), "0.0"))
			End If

		Next w


		'--------------------------------------------------
		' go put circumferencial shear flow output to the text file
		PrintRadialShearFlowTxt(file)

		' The file is closed so that its buffered output is written before FileToLoad reads it.
		FileClose(file)

		'SHOW GRAPHICS & OUTPUT
		'------------------------

		'open the text file and display it on the screen
		frmMainTextEditor.Show()
		'***********************************************
		RichTextForm = CType(New System.Drawing.Font("Courier new", 8.25!), System.Drawing.Font)
		' A fixed-pitch font keeps the TAB-based columns lined up in the editor.
		frmMainTextEditor.rtbDoc.Font = RichTextForm
		'Read in the data from the text file to the output window
		frmMainTextEditor.FileToLoad(file_name)
		'Kill the temp file
		Kill(file_name)
		'-----------------------------------------------

	End Sub
End Module
