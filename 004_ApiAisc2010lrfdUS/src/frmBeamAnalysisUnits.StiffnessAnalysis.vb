' Runs a linear stiffness analysis of a straight beam split into i_points equally spaced nodes
' along mSpan, joined by i_points-1 two-node frame elements with three degrees of freedom per
' node. stiff_analysis turns the rows of loadcomb into nodal loads (NLD) and member loads (MLD),
' applies the end restraints named by ec_start and ec_end, then assembles and solves a banded
' global stiffness system. Results go to delta_tot and rotation_tot per node, SF_tot and BM_tot
' per node, and the support reactions in rest. With no loads at all it clears the diagram images
' and labels and zeroes SF_tot and BM_tot instead.
Imports System.Math

Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form
	Private Sub stiff_analysis()
		'local variables
		Dim NLD_counter As Short
		Dim counter2 As Short
		Dim R1, R2, R3, R4, R5, R6, R7, R8 As Short
		Dim NLD_orig(,) As Double
		Dim SLD(,) As Double
		Dim Eda As Double
		Dim Edb As Double
		Dim area As Double
		Dim inertia As Double
		Dim f As Double
		Dim g As Short
		Dim h As Double
		Dim dx As Single
		Dim E1 As Double = mYoungsModulus
		Dim iX As Double
		Dim iY As Double
		Dim counter As Short
		Dim joint1 As Double
		Dim joint2 As Double
		Dim index As Short
		Dim elem As Short
		Dim ival As Short
		Dim el_len As Double
		Dim K0(,) As Double
		Dim F0() As Double
		Dim site As Short
		Dim col As Double
		Dim memb_load_count As Short
		Dim factor As Double
		Dim n As Short
		Dim node_load_count As Short
		Dim n_elem As Short
		Dim nodes As Short = i_points
		n_elem = i_points - 1
		'redim setting
		ReDim ND(nodes, 2)
		' EL columns as used below: 1 start node (equal to the element number), 2 end node, 3
		' area, 4 inertia, 5 release type, 6 length, 7 and 8 direction cosines.
		Dim EL(n_elem, 8) As Double
		Dim dof(3 * nodes) As Double
		Dim s(6, 6) As Double
		Dim p(6) As Double
		Dim ec_check As Short
		Dim sup_loads As Short
		Dim pivot As Double
		Dim rest(,) As Double
		Dim sn As Double
		Dim release As Integer
		Dim endforce(12) As Double
		ReDim nodal_load(nodes)
		Dim offset As Double
		Dim loaded_length As Double
		Dim int_load_start As Double
		Dim b As Double
		Dim a As Double

		'build geometry and set end conditions
		'dx, point to point distance depending on geometry and points only
		'nodal x coordinate (ND(i,1)), nodal y coordiante=0 (ND(i,2))
		If ec_start = "free" Or ec_end = "free" Then
			ec_check = 1
		Else
			ec_check = 2
		End If
		dx = mSpan / (nodes - 1)
		For counter = 1 To nodes
			ND(counter, 1) = (counter - 1) * dx
			ND(counter, 2) = 0
		Next
		' The last node is set straight to mSpan, so rounding in the Single dx cannot leave the
		' beam end short of the span.
		ND(nodes, 1) = mSpan 'end pt

		'member numbers (EL(i,1)), node numbers (EL(i,2))
		'element area (EL(i,3)), element inertia (EL(i,4))
		area = mArea
		inertia = mIbend
		For counter = 1 To n_elem
			EL(counter, 1) = counter
			EL(counter, 2) = counter + 1
			EL(counter, 3) = area
			EL(counter, 4) = inertia
			EL(counter, 5) = 1 ' release type
		Next
		'initialization of total number of loads
		mNode_loads = 0
		mNode_loadcount = 0
		mMember_loads = 0
		mLoadcount = 0
		'load couting is done here. ALL node and member loads are counted
		count_memb_loads()

		node_load_count = mNode_loads
		memb_load_count = mMember_loads
		sup_loads = 0
		If node_load_count = 0 And memb_load_count = 0 Then
			mLoadsExist = False
			pic_comb.Image = Nothing
			pic_SFD.Image = Nothing
			pic_BMD.Image = Nothing
			lbl_shear.Text = ""
			lbl_moment.Text = ""
			ReDim SF_tot(i_points)
			ReDim BM_tot(i_points)
		Else

			If node_load_count <> 0 Then
				ReDim NLD(node_load_count, 3)
				ReDim NLD_orig(node_load_count, 3)
			End If
			If memb_load_count <> 0 Then
				ReDim MLD(memb_load_count, 11)
			End If
			If sup_loads <> 0 Then
				ReDim SLD(sup_loads, 3)
			End If
			For counter = 1 To array_count
				' Column 2 of loadcomb selects the load type. A zero magnitude ends the whole scan
				' (Exit For), so rows after it are not read.
				If loadcomb(counter, 2) = 1 Then 'node load
					If loadcomb(counter, 4) = 0 Then
						Exit For
					End If
					calc_point(loadcomb(counter, 4), loadcomb(counter, 5))
				ElseIf loadcomb(counter, 2) = 2 Then 'node moment
					If loadcomb(counter, 4) = 0 Then
						Exit For
					End If
					' The moment is passed with its sign flipped.
					calc_mom(-loadcomb(counter, 4), loadcomb(counter, 5))
				ElseIf loadcomb(counter, 2) = 3 Then 'uniform load
					If loadcomb(counter, 4) = 0 Then
						Exit For
					End If
					calc_UDL(loadcomb(counter, 4), loadcomb(counter, 5),
							loadcomb(counter, 6))
				ElseIf loadcomb(counter, 2) = 4 Then 'trapezodial load
					If loadcomb(counter, 3) = 0 And loadcomb(counter, 4) = 0 Then
						Exit For
					End If
					calc_trap(loadcomb(counter, 3), loadcomb(counter, 4),
							loadcomb(counter, 5),
							loadcomb(counter, 6))
				Else
					MsgBox("Fall through in stiff_an.. calling member load calcs")
				End If
			Next counter

			'combine all collinear loads with same result as one load
			For counter = 1 To mNode_loads
				For counter2 = 1 To mNode_loads
					If counter <> counter2 Then
						' A later row at the same node and direction is summed into the earlier
						' one and then zeroed. Zeroed rows only ever match each other with zero
						' magnitudes, so no sum changes.
						If NLD(counter, 1) = NLD(counter2, 1) And
								NLD(counter, 2) = NLD(counter2, 2) Then
							NLD(counter, 3) = NLD(counter, 3) +
									NLD(counter2, 3)
							NLD(counter2, 1) = 0
							NLD(counter2, 2) = 0
							NLD(counter2, 3) = 0
						End If
					End If
				Next counter2
			Next counter
			' Rows whose node was zeroed by the merge are dropped and NLD is rebuilt without them,
			' so node_load_count below is the compacted count.
			node_load_count = 0 'identifies non zero loads and recounts
			For counter = 1 To mNode_loads
				NLD_orig(counter, 1) = NLD(counter, 1)
				NLD_orig(counter, 2) = NLD(counter, 2)
				NLD_orig(counter, 3) = NLD(counter, 3) 'a backup copy
				If NLD_orig(counter, 1) <> 0 Then
					node_load_count = node_load_count + 1
				End If
			Next counter
			ReDim NLD(node_load_count, 3)
			For counter = 1 To mNode_loads
				If NLD_orig(counter, 1) <> 0 Then 'no zero loads are kept
					NLD_counter = NLD_counter + 1
					NLD(NLD_counter, 1) = NLD_orig(counter, 1)
					NLD(NLD_counter, 2) = NLD_orig(counter, 2)
					NLD(NLD_counter, 3) = NLD_orig(counter, 3)
				End If
			Next counter
			'rest(i,1) = restrained node, rest(i,2) = restrained dof code
			'rest(i,3..5) = reactions
			ReDim rest(2, 8)
			' rest(i,2) packs the restrained directions as decimal digits (1 x, 2 y, 3 theta),
			' e.g. 123 means fully fixed.
			If ec_check = 1 Then
				If ec_start = "fixed" And ec_end = "free" Then
					rest(1, 1) = 1
					rest(1, 2) = 123
				ElseIf ec_start = "free" And ec_end = "fixed" Then
					rest(1, 1) = nodes
					rest(1, 2) = 123
				End If
			Else
				Select Case ec_start
					Case "pin"
						rest(1, 1) = 1
						rest(1, 2) = 12
					Case "fixed"
						rest(1, 1) = 1
						rest(1, 2) = 123
					Case "slide"
						rest(1, 1) = 1
						rest(1, 2) = 13
					Case "free"
					Case Else
						MsgBox("fallthrough in calc_for.frm/stiff_analysis start")
						End
				End Select
				Select Case ec_end
					Case "pin"
						rest(2, 1) = nodes
						rest(2, 2) = 12
					Case "fixed"
						rest(2, 1) = nodes
						rest(2, 2) = 123
					Case "slide"
						rest(2, 1) = nodes
						rest(2, 2) = 13
					Case "free"
					Case Else
						MsgBox("fallthrough in calc_for.frm/stiff_analysis end")
						End
				End Select
			End If
			For counter = 1 To 3 * nodes
				dof(counter) = 0
			Next counter
			'dof vector is identifying the global dof for each of the points
			'each point has 3 dof: 1 x, 2 y, 3 theta. The defined restraints set that dof to one.
			For counter = 1 To ec_check
				ival = rest(counter, 2)
				Do
					' Peels one digit per pass. For example, node 1 with code 12 marks dof
					' 3*1-3+2=2, then dof 1.
					index = 3 * rest(counter, 1) - 3 + ival Mod 10
					dof(index) = 1
					ival = ival \ 10
				Loop While ival > 0
			Next counter
			n = 0
			'identifies active dof, assigns number
			For counter = 1 To 3 * nodes
				' Before this loop, dof holds 1 for restrained entries and 0 otherwise. Free
				' entries get equation numbers 1..n in node order and restrained ones become 0,
				' e.g. a pin at node 1 gives dof(3)=1, dof(4)=2.
				If dof(counter) <> 1 Then 'found an active dof
					n = n + 1
					dof(counter) = n
				Else 'inactive dof
					dof(counter) = 0
				End If
			Next counter
			' K0 keeps only the upper band: row r holds the diagonal in column 1 and the entry for
			' equation c in column c-r+1.
			ReDim K0(n, n)
			ReDim F0(n)
			For counter = 1 To n
				For counter2 = 1 To n
					K0(counter, counter2) = 0
				Next counter2
				F0(counter) = 0
			Next counter
			' f ends up as the widest column used in K0, i.e. the half bandwidth.
			f = 0 'variable band width
			'each bar has the typical dof (index i of the matrices):
			'index 1=end1 x-dof
			'index 2=end1 y-dof
			'index 3=end1 theta dof
			'index 4=end2 x-dof
			'index 5=end2 y-dof
			'index 6=end2 theta dof
			For elem = 1 To n_elem
				joint1 = EL(elem, 1)
				joint2 = EL(elem, 2)
				' All nodes lie on y=0, so h is 1 and sn is 0 for every element here.
				EL(elem, 6) =
						Sqrt((ND(joint2, 1) - ND(joint1, 1)) ^ 2 + (ND(joint2, 2) -
						ND(joint1, 2)) ^ 2)
				EL(elem, 7) = (ND(joint2, 1) - ND(joint1, 1)) / EL(elem, 6)
				EL(elem, 8) = (ND(joint2, 2) - ND(joint1, 2)) / EL(elem, 6)
				area = EL(elem, 3)
				inertia = EL(elem, 4)
				el_len = EL(elem, 6)
				h = EL(elem, 7)
				sn = EL(elem, 8)
				release = EL(elem, 5)
				' memRelease sets the coefficients R1..R8 for the element's release type. Only the
				' upper triangle of s is filled, since assembly reads pairs with counter2 >=
				' counter.
				memRelease(release, R1, R2, R3, R4, R5, R6, R7, R8)
				s(1, 1) = E1 * area * h ^ 2 / el_len + R1 * E1 * inertia * sn ^ 2 / el_len ^ 3
				s(1, 2) = E1 * area * sn * h / el_len - R1 * E1 * inertia * sn * h / el_len ^ 3
				s(1, 3) = -R2 * E1 * inertia * sn / el_len ^ 2
				s(1, 4) = -s(1, 1)
				s(1, 5) = -s(1, 2)
				s(1, 6) = -R3 * E1 * inertia * sn / el_len ^ 2

				s(2, 2) = E1 * area * sn ^ 2 / el_len + R1 * E1 * inertia * h ^ 2 / el_len ^ 3
				s(2, 3) = R2 * E1 * inertia * h / el_len ^ 2
				s(2, 4) = -s(1, 2)
				s(2, 5) = -s(2, 2)
				s(2, 6) = R3 * E1 * inertia * h / el_len ^ 2

				s(3, 3) = R4 * E1 * inertia / el_len
				s(3, 4) = -R5 * E1 * inertia * sn / el_len ^ 2
				s(3, 5) = R5 * E1 * inertia * h / el_len ^ 2
				s(3, 6) = R6 * E1 * inertia / el_len
				s(4, 4) = s(1, 1)
				s(4, 5) = s(1, 2)
				s(4, 6) = -R7 * E1 * inertia * sn / el_len ^ 2
				s(5, 5) = s(2, 2)
				s(5, 6) = R7 * E1 * inertia * h / el_len ^ 2
				s(6, 6) = R8 * E1 * inertia / el_len
				' p maps the element's six local dofs to global equation numbers; 0 marks a
				' restrained dof, which is skipped during assembly.
				p(1) = dof(3 * joint1 - 2)
				p(2) = dof(3 * joint1 - 1)
				p(3) = dof(3 * joint1)
				p(4) = dof(3 * joint2 - 2)
				p(5) = dof(3 * joint2 - 1)
				p(6) = dof(3 * joint2)
				'add element stiffness into banded global stiffness matrix
				For counter = 1 To 6
					If p(counter) <> 0 Then
						For counter2 = counter To 6
							If p(counter2) <> 0 Then
								' el_len is reused as the row number. Equation numbers rise with
								' node order, so col is at least 1; e.g. rows 4 and 6 land in
								' column 3.
								el_len = p(counter)
								col = p(counter2) - el_len + 1
								If col > f Then f = col
								K0(el_len, col) = K0(el_len, col) + s(counter, counter2)
							End If
						Next counter2
					End If
				Next counter
			Next elem
			If sup_loads <> 0 Then
				For counter = 1 To sup_loads
					index = 3 * SLD(counter, 1) - 3 + SLD(counter, 2)
					el_len = dof(index)
					K0(el_len, 1) = K0(el_len, 1) + SLD(counter, 3)
				Next counter
			End If
			'adding nodal loads to the load vector
			For counter = 1 To node_load_count
				index = 3 * NLD(counter, 1) - 3 + NLD(counter, 2)
				index = dof(index)
				' Assignment, not addition, works because duplicates were merged above. A load on
				' a restrained dof (index 0) is skipped, so F0(0) stays zero.
				If index <> 0 Then F0(index) = NLD(counter, 3)
			Next counter
			'member loads turned into fixed end forces and added to the load vector
			For counter = 1 To memb_load_count
				joint1 = MLD(counter, 1)
				joint2 = MLD(counter, 2)
				For elem = 1 To n_elem
					If EL(elem, 1) = joint1 Then
						If EL(elem, 2) = joint2 Then counter2 = elem
					End If
				Next elem
				' As the formulas use them, offset is the start intensity of a distributed load or
				' the force of a point load, and loaded_length is the change in intensity across
				' the load. int_load_start is the distance to the load and b its extent. a is the
				' distance from the load's far end to the element end.
				offset = MLD(counter, 4)
				loaded_length = MLD(counter, 5) - offset
				int_load_start = MLD(counter, 6)
				b = MLD(counter, 7)
				el_len = EL(counter2, 6)
				h = EL(counter2, 7)
				sn = EL(counter2, 8)
				a = el_len - int_load_start - b
				iX = int_load_start + b
				iY = b + a
				' Type 2 jumps to the point-load formulas; any other type uses the distributed
				' ones.
				Select Case MLD(counter, 3)
					Case 1
						' Uniform and trapezoidal loads share the formulas below.
					Case 2
						GoTo 20
				End Select
				' Full-span uniform load w (offset=w, loaded_length=0, int_load_start=0, b=L,
				' a=0): Eda=L^4, so MLD(9)=-wL²/12, MLD(11)=+wL²/12, and both end shears MLD(8)
				' and MLD(10) come out as -wL/2.
				Eda = iY ^ 3 * (4 * el_len - 3 * iY) - a ^ 3 * (4 * el_len - 3 * a)
				Edb = a ^ 3 * (15 * a * el_len - 20 * iY * el_len - 12 * a ^ 2 + 15 * a * iY) +
						iY ^ 4 * (5 * el_len - 3 * iY)
10:
				MLD(counter, 9) = -offset / 12 / el_len ^ 2 * Eda - loaded_length / 60 / b / el_len ^ 2 * Edb
				Eda = iX ^ 3 * (4 * el_len - 3 * iX) - int_load_start ^ 3 * (4 * el_len - 3 * int_load_start)
				Edb = iX ^ 3 * (15 * iX * el_len - 20 * int_load_start * el_len - 12 * iX ^ 2 + 15 * int_load_start * iX) +
						int_load_start ^ 4 * (5 * el_len - 3 * int_load_start)
				MLD(counter, 11) = offset / 12 / el_len ^ 2 * Eda + loaded_length / 60 / b / el_len ^ 2 * Edb
				MLD(counter, 8) = (-offset * b * (b / 2 + a) - loaded_length / 2 * b * (b / 3 +
						a) + MLD(counter, 9) + MLD(counter, 11)) / el_len
				MLD(counter, 10) = (-2 * offset - loaded_length) / 2 * b - MLD(counter, 8)
				GoTo 30
20:
				'point load
				MLD(counter, 9) = -offset * int_load_start * (a / el_len) ^ 2
				' Point load P at int_load_start from the start: these are the P·x·a²/L² fixed-end
				' moments. For P=10, L=4 at midspan: MLD(9)=-5, MLD(11)=5, and both shears are -5.
				MLD(counter, 11) = offset * a * (int_load_start / el_len) ^ 2
				MLD(counter, 8) = (-offset * a + MLD(counter, 9) + MLD(counter, 11)) / el_len
				MLD(counter, 10) = (-offset * int_load_start - MLD(counter, 9) - MLD(counter, 11)) / el_len
30:
				' Every element is given release type 1 above, which goes straight to 50. Values
				' other than 1 to 4 fall through to 53.
				Select Case EL(counter2, 5)
					Case 1
						GoTo 50
					Case 2
						GoTo 54
					Case 3, 4
						GoTo 53
				End Select
53:
				' Zeroes the start moment, carries half of it to the far end, and corrects both
				' shears by 1.5M/L. Type 3 stops here, while the remaining types continue to 55.
				MLD(counter, 8) = MLD(counter, 8) - 1.5 * MLD(counter, 9) / el_len
				MLD(counter, 10) = MLD(counter, 10) + 1.5 * MLD(counter, 9) / el_len
				MLD(counter, 11) = MLD(counter, 11) - MLD(counter, 9) / 2
				MLD(counter, 9) = 0
				If EL(counter2, 5) = 3 Then GoTo 50
				GoTo 55
54:
				' Zeroes the end moment and carries half of it to the start, with the same 1.5M/L
				' shear correction.
				MLD(counter, 8) = MLD(counter, 8) - 1.5 * MLD(counter, 11) / el_len
				MLD(counter, 10) = MLD(counter, 10) + 1.5 * MLD(counter, 11) / el_len
				MLD(counter, 9) = MLD(counter, 9) - MLD(counter, 11) / 2
				MLD(counter, 11) = 0
				GoTo 50
55:
				' Zeroes the end moment left after the 53 step and moves M/L into the shears.
				MLD(counter, 8) = MLD(counter, 8) - MLD(counter, 11) / el_len
				MLD(counter, 10) = MLD(counter, 10) + MLD(counter, 11) / el_len
				MLD(counter, 11) = 0
50:
				' The fixed-end forces are rotated to global axes and subtracted, giving
				' equivalent nodal loads; for the uniform example this adds +wL/2 in y at each
				' end.
				index = dof(3 * joint1 - 2)
				If index <> 0 Then F0(index) = F0(index) + MLD(counter, 8) * sn
				index = dof(3 * joint1 - 1)
				If index <> 0 Then F0(index) = F0(index) - MLD(counter, 8) * h
				index = dof(3 * joint1)
				If index <> 0 Then F0(index) = F0(index) - MLD(counter, 9)
				index = dof(3 * joint2 - 2)
				If index <> 0 Then F0(index) = F0(index) + MLD(counter, 10) * sn
				index = dof(3 * joint2 - 1)
				If index <> 0 Then F0(index) = F0(index) - MLD(counter, 10) * h
				index = dof(3 * joint2)
				If index <> 0 Then F0(index) = F0(index) - MLD(counter, 11)
			Next counter
			'solve banded system, forward elimination
			g = f
			' Gaussian elimination in band storage. Each row is divided by its pivot, so the
			' diagonal becomes 1.
			For counter = 1 To n
				' Near the bottom of the matrix the band is cut so that it never runs past
				' equation n.
				If counter > n - f + 1 Then g = n - counter + 1
				pivot = K0(counter, 1)
				For counter2 = 1 To g
					K0(counter, counter2) = K0(counter, counter2) / pivot
				Next counter2
				F0(counter) = F0(counter) / pivot
				If g <> 1 Then
					For elem = 2 To g
						el_len = counter + elem - 1
						' Multiplying back by the pivot recovers the row's value before division,
						' which by symmetry is the coupling term in row el_len below the pivot.
						factor = K0(counter, elem) * pivot
						For counter2 = elem To g
							col = counter2 - elem + 1
							K0(el_len, col) = K0(el_len, col) - factor * K0(counter, counter2)
						Next counter2
						F0(el_len) = F0(el_len) - factor * F0(counter)
					Next elem
				End If
			Next counter
			'back substitution
			For counter = 1 To n - 1
				' Unit diagonals leave F0(n) already solved; each earlier row subtracts at most
				' f-1 band terms to its right, and F0 ends up holding the displacements.
				g = counter
				If counter > f - 1 Then g = f - 1
				For counter2 = 1 To g
					F0(n - counter) = F0(n - counter) - K0(n - counter, counter2 + 1) * F0(n - counter + counter2)
				Next counter2
			Next counter
			'deflections and rotations at each point
			For counter = 1 To nodes
				For counter2 = 1 To 3
					' A restrained dof maps to 0 and so reads F0(0), which is never written and
					' stays zero. Only the y and theta values are kept.
					ival = dof(3 * counter + counter2 - 3)
					If counter2 = 2 Then delta_tot(counter) = F0(ival)
					If counter2 = 3 Then rotation_tot(counter) = F0(ival)
				Next counter2
			Next counter
			For counter = 1 To ec_check
				rest(counter, 3) = 0
				rest(counter, 4) = 0
				rest(counter, 5) = 0
			Next counter
			'element end forces, shear and moment, and reactions
			For elem = 1 To n_elem
				area = EL(elem, 3)
				inertia = EL(elem, 4)
				el_len = EL(elem, 6)
				h = EL(elem, 7)
				sn = EL(elem, 8)
				' Gathers the element's six global displacements: sites 1-3 from the start node,
				' then counter is reset so sites 4-6 read 3*node2-2 to 3*node2.
				counter = 3 * EL(elem, 1) - 3
				For site = 1 To 6
					index = dof(counter + site)
					If index = 0 Then
						endforce(site) = 0
					Else
						endforce(site) = F0(index)
					End If
					If site = 3 Then counter = 3 * EL(elem, 2) - 6
				Next site
				release = EL(elem, 5)
				memRelease(release, R1, R2, R3, R4, R5, R6, R7, R8)
				' Entries 7-9 are the axial, shear and moment at the start, computed from the
				' displacements. Entries 10-12 at the end follow from equilibrium: opposite axial
				' and shear, and end moment -M1 + L·V1.
				endforce(7) = area * E1 * ((endforce(1) - endforce(4)) * h + (endforce(2) - endforce(5)) * sn) / el_len
				endforce(8) = R1 * E1 * inertia * ((endforce(4) - endforce(1)) * sn + (endforce(2) - endforce(5)) * h) / el_len ^ 3
				endforce(8) = endforce(8) + E1 * inertia * (R2 * endforce(3) + R3 * endforce(6)) / el_len ^ 2
				endforce(9) = (-R2 * endforce(1) - R5 * endforce(4)) * sn + (R2 * endforce(2) + R5 * endforce(5)) * h
				endforce(9) = E1 * inertia * (endforce(9) / el_len ^ 2 + (R4 * endforce(3) + R6 * endforce(6)) / el_len)
				endforce(10) = -endforce(7)
				endforce(11) = -endforce(8)
				endforce(12) = -endforce(9) + el_len * endforce(8)
				If memb_load_count <> 0 Then
					For counter = 1 To memb_load_count
						If EL(elem, 1) = MLD(counter, 1) Then
							If EL(elem, 2) = MLD(counter, 2) Then
								' Adds the fixed-end forces of any member load on this element,
								' matched by its two nodes.
								endforce(8) = endforce(8) + MLD(counter, 8)
								endforce(9) = endforce(9) + MLD(counter, 9)
								endforce(11) = endforce(11) + MLD(counter, 10)
								endforce(12) = endforce(12) + MLD(counter, 11)
							End If
						End If
					Next counter
				End If
				' Node elem+1 is written here and then overwritten by the next element's start
				' values. Interior nodes therefore carry the values of the element to their right,
				' and only the last node keeps end values.
				SF_tot(elem) = -endforce(8)
				BM_tot(elem) = endforce(9)
				SF_tot(elem + 1) = endforce(11)
				BM_tot(elem + 1) = -endforce(12)
				For counter = 1 To ec_check
					index = 7
					' Uses the start-end forces if the element starts at the support node, the end
					' forces if it ends there, and otherwise skips this support.
					If EL(elem, 1) <> rest(counter, 1) Then
						index = 10
						If EL(elem, 2) <> rest(counter, 1) Then GoTo 68
					End If
					' Rotates the local axial and shear forces to global x and y, and sums the
					' moment directly.
					rest(counter, 3) = rest(counter, 3) + h * endforce(index) - sn * endforce(index + 1)
					rest(counter, 4) = rest(counter, 4) + sn * endforce(index) + h * endforce(index + 1)
					rest(counter, 5) = rest(counter, 5) + endforce(index + 2)
68:
				Next counter
			Next elem
			'node loads applied directly at the supports
			For counter = 1 To ec_check
				For counter2 = 1 To node_load_count
					' Node loads on restrained dofs never entered F0, so they are subtracted from
					' the reactions here; direction 1..3 maps to columns 3..5 of rest.
					If rest(counter, 1) = NLD(counter2, 1) Then
						ival = NLD(counter2, 2)
						rest(counter, 2 + ival) = rest(counter, 2 + ival) - NLD(counter2, 3)
					End If
				Next counter2
			Next counter
			' Only deflections are scaled; rotations are left unchanged.
			If mUnits = "US" Then
				For counter = 1 To nodes
					delta_tot(counter) = delta_tot(counter) * 12
				Next counter
			End If
		End If

	End Sub

End Class
