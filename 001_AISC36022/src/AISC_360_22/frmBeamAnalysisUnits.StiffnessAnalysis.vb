' Runs a plane-frame stiffness analysis of one straight beam split into i_points nodes and
' i_points-1 equal members, and writes nodal deflections, rotations, shear and moment into
' form-level arrays. stiff_analysis builds geometry and supports from the span and end conditions,
' and collects loads through count_memb_loads and the calc_* routines, which fill NLD and MLD. It
' then assembles a banded global stiffness matrix, solves it by banded Gaussian elimination, and
' recovers member end forces and support reactions. memRelease supplies the bending coefficients
' for a member's release type and is called both during assembly and during force recovery, so
' both stages use the same stiffness.
Option Explicit On

Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisUnits
	Inherits System.Windows.Forms.Form


	Private Sub stiff_analysis()
		Dim springs(,) As Double
		Dim rk1, rk2, rk3, rk4, rk5, rk6, rk7, rk8 As Short
		Dim i, j, m, n As Short
		Dim nl_count As Short
		Dim nld_temp(,) As Double
		Dim fem_a, fem_b As Double
		' memb columns: 1 start node, 2 end node, 3 area, 4 inertia, 5 release type, 6 length, 7
		' cosine, 8 sine. supp columns: 1 node, 2 restraint code, 3 to 5 reactions in x, y and
		' moment.
		Dim memb(,), supp(,) As Double
		' dof maps direction 3n-2 (x), 3n-1 (y) and 3n (rotation) of node n to an equation number,
		' or to 0 when that direction is restrained.
		Dim dof() As Double
		Dim kmem(,) As Double
		Dim mdof(), mend() As Double
		Dim kglob(,) As Double
		Dim pglob() As Double
		Dim seg_len As Single
		Dim n_memb_loads, n_supports, n_nodes, n_membs, n_node_loads, n_springs, code, idx, n_dof As Short
		Dim node1, band, node2, cosx, inertia, area, elen, sinx As Double
		Dim w1, dw, dist_ab, load_len, dist_a, dist_c, dist_bc As Double
		Dim bw As Short
		Dim pivot, col As Double
		Dim emod As Double = mYoungsModulus
		Dim factor As Double
		Dim rel_type As Integer

		n_nodes = i_points
		n_membs = i_points - 1
		ReDim ND(n_nodes, 2)
		ReDim memb(n_membs, 8)
		ReDim dof(3 * n_nodes)
		ReDim kmem(6, 6)
		ReDim mdof(6)
		ReDim mend(12)
		ReDim nodal_load(n_nodes)
		' A free end gives a cantilever with one support; otherwise both ends are supported.
		If ec_start = "free" Or ec_end = "free" Then
			n_supports = 1
		Else
			n_supports = 2
		End If
		seg_len = mSpan / (n_nodes - 1)
		For i = 1 To n_nodes
			ND(i, 1) = (i - 1) * seg_len
			ND(i, 2) = 0
		Next
		' Sets the last node to the exact span, since (n_nodes-1)*seg_len in Single precision can
		' drift from mSpan.
		ND(n_nodes, 1) = mSpan
		area = mArea
		inertia = mIbend
		For i = 1 To n_membs
			memb(i, 1) = i
			memb(i, 2) = i + 1
			memb(i, 3) = area
			memb(i, 4) = inertia
			memb(i, 5) = 1
		Next
		mNode_loads = 0
		mNode_loadcount = 0
		mMember_loads = 0
		mLoadcount = 0
		' count_memb_loads sets mNode_loads and mMember_loads, which size NLD and MLD before the
		' calc_* routines fill them.
		count_memb_loads()
		n_node_loads = mNode_loads
		n_memb_loads = mMember_loads
		n_springs = 0
		If n_node_loads = 0 And n_memb_loads = 0 Then
			mLoadsExist = False
			pic_comb.Image = Nothing
			pic_SFD.Image = Nothing
			pic_BMD.Image = Nothing
			lbl_shear.Text = ""
			lbl_moment.Text = ""
			ReDim SF_tot(i_points)
			ReDim BM_tot(i_points)
		Else
			If n_node_loads <> 0 Then
				ReDim NLD(n_node_loads, 3)
				ReDim nld_temp(n_node_loads, 3)
			End If
			If n_memb_loads <> 0 Then ReDim MLD(n_memb_loads, 11)
			If n_springs <> 0 Then ReDim springs(n_springs, 3)
			' Each loadcomb row is dispatched by the type in column 2, and the moment value is
			' negated before calc_mom. A row with zero magnitude ends the loop, so no later row is
			' applied.
			For i = 1 To array_count
				Select Case loadcomb(i, 2)
					Case 1
						If loadcomb(i, 4) = 0 Then Exit For
						calc_point(loadcomb(i, 4), loadcomb(i, 5))
					Case 2
						If loadcomb(i, 4) = 0 Then Exit For
						calc_mom(-loadcomb(i, 4), loadcomb(i, 5))
					Case 3
						If loadcomb(i, 4) = 0 Then Exit For
						calc_UDL(loadcomb(i, 4), loadcomb(i, 5), loadcomb(i, 6))
					Case 4
						If loadcomb(i, 3) = 0 And loadcomb(i, 4) = 0 Then Exit For
						calc_trap(loadcomb(i, 3), loadcomb(i, 4), loadcomb(i, 5), loadcomb(i, 6))
					Case Else
						MsgBox("Fall through in stiff_an.. calling member load calcs")
				End Select
			Next
			' Merges nodal loads on the same node and direction into the first entry and zeroes
			' the others, so each (node, direction) pair appears once when written into pglob.
			For i = 1 To mNode_loads
				For j = 1 To mNode_loads
					If i <> j Then
						If NLD(i, 1) = NLD(j, 1) And NLD(i, 2) = NLD(j, 2) Then
							NLD(i, 3) = NLD(i, 3) + NLD(j, 3)
							NLD(j, 1) = 0
							NLD(j, 2) = 0
							NLD(j, 3) = 0
						End If
					End If
				Next
			Next
			n_node_loads = 0
			' Node 0 marks a merged-away entry; only entries with a nonzero node are counted and
			' copied back into the resized NLD.
			For i = 1 To mNode_loads
				nld_temp(i, 1) = NLD(i, 1)
				nld_temp(i, 2) = NLD(i, 2)
				nld_temp(i, 3) = NLD(i, 3)
				If nld_temp(i, 1) <> 0 Then n_node_loads = n_node_loads + 1
			Next
			ReDim NLD(n_node_loads, 3)
			For i = 1 To mNode_loads
				If nld_temp(i, 1) <> 0 Then
					nl_count = nl_count + 1
					NLD(nl_count, 1) = nld_temp(i, 1)
					NLD(nl_count, 2) = nld_temp(i, 2)
					NLD(nl_count, 3) = nld_temp(i, 3)
				End If
			Next
			' Restraint codes list the restrained directions as digits (1 x, 2 y, 3 rotation), so
			' 12 is a pin, 13 a slide holding x and rotation, and 123 fixed.
			ReDim supp(2, 8)
			If n_supports = 1 Then
				If ec_start = "fixed" And ec_end = "free" Then
					supp(1, 1) = 1
					supp(1, 2) = 123
				ElseIf ec_start = "free" And ec_end = "fixed" Then
					supp(1, 1) = n_nodes
					supp(1, 2) = 123
				End If
			Else
				Select Case ec_start
					Case "pin"
						supp(1, 1) = 1
						supp(1, 2) = 12
					Case "fixed"
						supp(1, 1) = 1
						supp(1, 2) = 123
					Case "slide"
						supp(1, 1) = 1
						supp(1, 2) = 13
					Case "free"
					Case Else
						MsgBox("fallthrough in calc_for.frm/stiff_analysis start")
						End
				End Select
				Select Case ec_end
					Case "pin"
						supp(2, 1) = n_nodes
						supp(2, 2) = 12
					Case "fixed"
						supp(2, 1) = n_nodes
						supp(2, 2) = 123
					Case "slide"
						supp(2, 1) = n_nodes
						supp(2, 2) = 13
					Case "free"
					Case Else
						MsgBox("fallthrough in calc_for.frm/stiff_analysis end")
						End
				End Select
			End If
			For i = 1 To 3 * n_nodes
				dof(i) = 0
			Next
			' Peels off one digit per pass with Mod 10 and integer division; code 12 at node 3
			' flags dof(8) and then dof(7).
			For i = 1 To n_supports
				code = CShort(supp(i, 2))
				Do
					idx = CShort(3 * supp(i, 1) - 3 + code Mod 10)
					dof(idx) = 1
					code = code \ 10
				Loop While code > 0
			Next
			' Restrained entries become 0 and free ones get consecutive equation numbers. For 3
			' nodes pinned at both ends, dof becomes 0,0,1,2,3,4,0,0,5 and n_dof is 5.
			n_dof = 0
			For i = 1 To 3 * n_nodes
				If dof(i) = 1 Then
					dof(i) = 0
				Else
					n_dof = n_dof + 1
					dof(i) = n_dof
				End If
			Next
			ReDim kglob(n_dof, n_dof)
			ReDim pglob(n_dof)
			For i = 1 To n_dof
				For j = 1 To n_dof
					kglob(i, j) = 0
				Next
				pglob(i) = 0
			Next
			' kglob uses upper band storage: kglob(r, c) holds global entry (r, r+c-1), so column
			' 1 is the diagonal and band records the widest c used.
			band = 0
			For m = 1 To n_membs
				node1 = memb(m, 1)
				node2 = memb(m, 2)
				memb(m, 6) = Math.Sqrt((ND(node2, 1) - ND(node1, 1)) ^ 2 + (ND(node2, 2) - ND(node1, 2)) ^ 2)
				memb(m, 7) = (ND(node2, 1) - ND(node1, 1)) / memb(m, 6)
				memb(m, 8) = (ND(node2, 2) - ND(node1, 2)) / memb(m, 6)
				area = memb(m, 3)
				inertia = memb(m, 4)
				elen = memb(m, 6)
				cosx = memb(m, 7)
				sinx = memb(m, 8)
				rel_type = CInt(memb(m, 5))
				' With type 1 the rk values give the usual 12EI/L^3, 6EI/L^2, 4EI/L and 2EI/L
				' terms. Only the upper triangle is filled, since the matrix is symmetric.
				memRelease(rel_type, rk1, rk2, rk3, rk4, rk5, rk6, rk7, rk8)
				kmem(1, 1) = emod * area * cosx ^ 2 / elen + rk1 * emod * inertia * sinx ^ 2 / elen ^ 3
				kmem(1, 2) = emod * area * sinx * cosx / elen - rk1 * emod * inertia * sinx * cosx / elen ^ 3
				kmem(1, 3) = -rk2 * emod * inertia * sinx / elen ^ 2
				kmem(1, 4) = -kmem(1, 1)
				kmem(1, 5) = -kmem(1, 2)
				kmem(1, 6) = -rk3 * emod * inertia * sinx / elen ^ 2
				kmem(2, 2) = emod * area * sinx ^ 2 / elen + rk1 * emod * inertia * cosx ^ 2 / elen ^ 3
				kmem(2, 3) = rk2 * emod * inertia * cosx / elen ^ 2
				kmem(2, 4) = -kmem(1, 2)
				kmem(2, 5) = -kmem(2, 2)
				kmem(2, 6) = rk3 * emod * inertia * cosx / elen ^ 2
				kmem(3, 3) = rk4 * emod * inertia / elen
				kmem(3, 4) = -rk5 * emod * inertia * sinx / elen ^ 2
				kmem(3, 5) = rk5 * emod * inertia * cosx / elen ^ 2
				kmem(3, 6) = rk6 * emod * inertia / elen
				kmem(4, 4) = kmem(1, 1)
				kmem(4, 5) = kmem(1, 2)
				kmem(4, 6) = -rk7 * emod * inertia * sinx / elen ^ 2
				kmem(5, 5) = kmem(2, 2)
				kmem(5, 6) = rk7 * emod * inertia * cosx / elen ^ 2
				kmem(6, 6) = rk8 * emod * inertia / elen
				mdof(1) = dof(3 * node1 - 2)
				mdof(2) = dof(3 * node1 - 1)
				mdof(3) = dof(3 * node1)
				mdof(4) = dof(3 * node2 - 2)
				mdof(5) = dof(3 * node2 - 1)
				mdof(6) = dof(3 * node2)
				' Only pairs where both DOFs are free are added, and elen is reused as the row
				' number. Because numbering rises along the beam, col is at least 1; member 1 of
				' the pinned example has mdof 0,0,1,2,3,4 and gives band 4.
				For i = 1 To 6
					If mdof(i) <> 0 Then
						For j = i To 6
							If mdof(j) = 0 Then Continue For
							elen = mdof(i)
							col = mdof(j) - elen + 1
							If col > band Then band = col
							kglob(elen, col) = kglob(elen, col) + kmem(i, j)
						Next
					End If
				Next
			Next
			' A spring adds its stiffness to the diagonal of the equation for its node and
			' direction.
			If n_springs <> 0 Then
				For i = 1 To n_springs
					idx = CShort(3 * springs(i, 1) - 3 + springs(i, 2))
					elen = dof(idx)
					kglob(elen, 1) = kglob(elen, 1) + springs(i, 3)
				Next
			End If
			' Nodal loads are assigned rather than added, which relies on the merge above. Loads
			' on restrained directions go only into the reactions below.
			For i = 1 To n_node_loads
				idx = CShort(3 * NLD(i, 1) - 3 + NLD(i, 2))
				idx = CShort(dof(idx))
				If idx <> 0 Then pglob(idx) = NLD(i, 3)
			Next
			' MLD columns: 1 and 2 member nodes, 3 load type, 4 start intensity or point value, 5
			' end intensity, 6 distance from member start, 7 loaded length. Columns 8 to 11
			' receive the fixed-end start shear, start moment, end shear and end moment.
			For i = 1 To n_memb_loads
				node1 = MLD(i, 1)
				node2 = MLD(i, 2)
				For m = 1 To n_membs
					If memb(m, 1) <> node1 Then Continue For
					If memb(m, 2) = node2 Then j = m
				Next
				w1 = MLD(i, 4)
				dw = MLD(i, 5) - w1
				dist_a = MLD(i, 6)
				load_len = MLD(i, 7)
				elen = memb(j, 6)
				cosx = memb(j, 7)
				sinx = memb(j, 8)
				dist_c = elen - dist_a - load_len
				dist_ab = dist_a + load_len
				dist_bc = load_len + dist_c
				' A negative type raises error 5, and 2 takes the point formulas. Type 1, and any
				' other value, falls into the distributed formulas.
				Select Case Math.Round(MLD(i, 3))
					Case Is < 0
						Error 5
					Case 1
						GoTo fem_dist
					Case 2
						GoTo fem_point
				End Select
' Fixed-end forces for a load varying linearly from w1 by dw over load_len. A full-span uniform
' w=2 on elen=6 gives moments -6 and +6 and both shears -6.
fem_dist:
				fem_a = dist_bc ^ 3 * (4 * elen - 3 * dist_bc) - dist_c ^ 3 * (4 * elen - 3 * dist_c)
				fem_b = dist_c ^ 3 * (15 * dist_c * elen - 20 * dist_bc * elen - 12 * dist_c ^ 2 + 15 * dist_c * dist_bc) + dist_bc ^ 4 * (5 * elen - 3 * dist_bc)
fem_ends:
				MLD(i, 9) = -w1 / 12 / elen ^ 2 * fem_a - dw / 60 / load_len / elen ^ 2 * fem_b
				fem_a = dist_ab ^ 3 * (4 * elen - 3 * dist_ab) - dist_a ^ 3 * (4 * elen - 3 * dist_a)
				fem_b = dist_ab ^ 3 * (15 * dist_ab * elen - 20 * dist_a * elen - 12 * dist_ab ^ 2 + 15 * dist_a * dist_ab) + dist_a ^ 4 * (5 * elen - 3 * dist_a)
				MLD(i, 11) = w1 / 12 / elen ^ 2 * fem_a + dw / 60 / load_len / elen ^ 2 * fem_b
				MLD(i, 8) = (-w1 * load_len * (load_len / 2 + dist_c) - dw / 2 * load_len * (load_len / 3 + dist_c) + MLD(i, 9) + MLD(i, 11)) / elen
				MLD(i, 10) = (-2 * w1 - dw) / 2 * load_len - MLD(i, 8)
				GoTo fem_done
' Point load: start moment -P·a·c²/L², end moment P·c·a²/L², shears by statics. P=10, a=1, c=3,
' L=4 gives -5.625, 1.875, -8.4375 and -1.5625, and the shears sum to -P.
fem_point:
				MLD(i, 9) = -w1 * dist_a * (dist_c / elen) ^ 2
				MLD(i, 11) = w1 * dist_c * (dist_a / elen) ^ 2
				MLD(i, 8) = (-w1 * dist_c + MLD(i, 9) + MLD(i, 11)) / elen
				MLD(i, 10) = (-w1 * dist_a - MLD(i, 9) - MLD(i, 11)) / elen
' Type 1 skips all adjustment and type 2 releases only the end. Types 3 and 4 go through
' release_start, with 3 stopping there; other values also reach release_start and release_both.
fem_done:
				Select Case Math.Round(memb(j, 5))
					Case Is < 0
						Error 5
					Case 1
						GoTo release_done
					Case 2
						GoTo release_end
					Case 3
						GoTo release_start
					Case 4
						GoTo release_start
				End Select
' Releasing the start moment carries half of it to the far end and moves 1.5·M/L between the
' shears; release_end mirrors this for the end moment.
release_start:
				MLD(i, 8) = MLD(i, 8) - 1.5 * MLD(i, 9) / elen
				MLD(i, 10) = MLD(i, 10) + 1.5 * MLD(i, 9) / elen
				MLD(i, 11) = MLD(i, 11) - MLD(i, 9) / 2
				MLD(i, 9) = 0
				If memb(j, 5) = 3 Then GoTo release_done
				GoTo release_both
release_end:
				MLD(i, 8) = MLD(i, 8) - 1.5 * MLD(i, 11) / elen
				MLD(i, 10) = MLD(i, 10) + 1.5 * MLD(i, 11) / elen
				MLD(i, 9) = MLD(i, 9) - MLD(i, 11) / 2
				MLD(i, 11) = 0
				GoTo release_done
' With the start already released, the remaining end moment is removed and M/L moved between the
' shears.
release_both:
				MLD(i, 8) = MLD(i, 8) - MLD(i, 11) / elen
				MLD(i, 10) = MLD(i, 10) + MLD(i, 11) / elen
				MLD(i, 11) = 0
' Fixed-end forces are rotated into global axes and subtracted as equivalent joint loads, on free
' DOFs only.
release_done:
				idx = CShort(dof(3 * node1 - 2))
				If idx <> 0 Then pglob(idx) = pglob(idx) + MLD(i, 8) * sinx
				idx = CShort(dof(3 * node1 - 1))
				If idx <> 0 Then pglob(idx) = pglob(idx) - MLD(i, 8) * cosx
				idx = CShort(dof(3 * node1))
				If idx <> 0 Then pglob(idx) = pglob(idx) - MLD(i, 9)
				idx = CShort(dof(3 * node2 - 2))
				If idx <> 0 Then pglob(idx) = pglob(idx) + MLD(i, 10) * sinx
				idx = CShort(dof(3 * node2 - 1))
				If idx <> 0 Then pglob(idx) = pglob(idx) - MLD(i, 10) * cosx
				idx = CShort(dof(3 * node2))
				If idx <> 0 Then pglob(idx) = pglob(idx) - MLD(i, 11)
			Next
			' Each row is scaled by its pivot, then the rows below it within the band are reduced.
			' factor uses the unscaled entry, equal by symmetry to the lower entry being
			' eliminated, and bw shrinks near the end so no row past n_dof is touched. The
			' supports must make the system non-singular so that no pivot is zero.
			bw = CShort(band)
			For i = 1 To n_dof
				If i > n_dof - band + 1 Then bw = n_dof - i + 1
				pivot = kglob(i, 1)
				For j = 1 To bw
					kglob(i, j) = kglob(i, j) / pivot
				Next
				pglob(i) = pglob(i) / pivot
				If bw = 1 Then Continue For
				For m = 2 To bw
					elen = i + m - 1
					factor = kglob(i, m) * pivot
					For j = m To bw
						col = j - m + 1
						kglob(elen, col) = kglob(elen, col) - factor * kglob(i, j)
					Next
					pglob(elen) = pglob(elen) - factor * pglob(i)
				Next
			Next
			' Back substitution upward from row n_dof-1; pglob then holds the displacements of the
			' free DOFs.
			For i = 1 To n_dof - 1
				bw = i
				If i > band - 1 Then bw = CShort(band - 1)
				For j = 1 To bw
					pglob(n_dof - i) = pglob(n_dof - i) - kglob(n_dof - i, j + 1) * pglob(n_dof - i + j)
				Next
			Next
			' A restrained direction has dof 0 and reads pglob(0), which is never written, so it
			' keeps the 0 from ReDim.
			For i = 1 To n_nodes
				For j = 1 To 3
					code = CShort(dof(3 * i + j - 3))
					If j = 2 Then delta_tot(i) = pglob(code)
					If j = 3 Then rotation_tot(i) = pglob(code)
				Next
			Next
			For i = 1 To n_supports
				supp(i, 3) = 0
				supp(i, 4) = 0
				supp(i, 5) = 0
			Next
			For m = 1 To n_membs
				area = memb(m, 3)
				inertia = memb(m, 4)
				elen = memb(m, 6)
				cosx = memb(m, 7)
				sinx = memb(m, 8)
				' i is the offset before the start node's DOFs. After n=3 it becomes 3*node2-6, so
				' n=4..6 reach node2's DOFs; node2=5 gives 13 to 15.
				i = CShort(3 * memb(m, 1) - 3)
				For n = 1 To 6
					idx = CShort(dof(i + n))
					If idx = 0 Then
						mend(n) = 0
					Else
						mend(n) = pglob(idx)
					End If
					If n = 3 Then i = CShort(3 * memb(m, 2) - 6)
				Next
				rel_type = CInt(memb(m, 5))
				memRelease(rel_type, rk1, rk2, rk3, rk4, rk5, rk6, rk7, rk8)
				' mend 7 to 9 are start axial force, shear and moment, from end displacements and
				' the same rk coefficients. Items 10 to 12 follow by equilibrium, with the end
				' moment gaining elen times the shear.
				mend(7) = area * emod * ((mend(1) - mend(4)) * cosx + (mend(2) - mend(5)) * sinx) / elen
				mend(8) = rk1 * emod * inertia * ((mend(4) - mend(1)) * sinx + (mend(2) - mend(5)) * cosx) / elen ^ 3
				mend(8) = mend(8) + emod * inertia * (rk2 * mend(3) + rk3 * mend(6)) / elen ^ 2
				mend(9) = (-rk2 * mend(1) - rk5 * mend(4)) * sinx + (rk2 * mend(2) + rk5 * mend(5)) * cosx
				mend(9) = emod * inertia * (mend(9) / elen ^ 2 + (rk4 * mend(3) + rk6 * mend(6)) / elen)
				mend(10) = -mend(7)
				mend(11) = -mend(8)
				mend(12) = -mend(9) + elen * mend(8)
				If n_memb_loads <> 0 Then
					For i = 1 To n_memb_loads
						If memb(m, 1) <> MLD(i, 1) Then Continue For
						If memb(m, 2) <> MLD(i, 2) Then Continue For
						mend(8) = mend(8) + MLD(i, 8)
						mend(9) = mend(9) + MLD(i, 9)
						mend(11) = mend(11) + MLD(i, 10)
						mend(12) = mend(12) + MLD(i, 11)
					Next
				End If
				' Node m gets the start values and node m+1 the end values; member m+1 then
				' overwrites node m+1 with its own start values.
				SF_tot(m) = -mend(8)
				BM_tot(m) = mend(9)
				SF_tot(m + 1) = mend(11)
				BM_tot(m + 1) = -mend(12)
				' A support at the member start uses mend 7 to 9 and one at its end uses 10 to 12,
				' rotated to global x and y and summed.
				For i = 1 To n_supports
					idx = 7
					If memb(m, 1) <> supp(i, 1) Then
						idx = 10
						If memb(m, 2) <> supp(i, 1) Then Continue For
					End If
					supp(i, 3) = supp(i, 3) + cosx * mend(idx) - sinx * mend(idx + 1)
					supp(i, 4) = supp(i, 4) + sinx * mend(idx) + cosx * mend(idx + 1)
					supp(i, 5) = supp(i, 5) + mend(idx + 2)
				Next
			Next
			' A nodal load on a support node in direction 1 to 3 maps to columns 3 to 5 and is
			' subtracted from that reaction.
			For i = 1 To n_supports
				For j = 1 To n_node_loads
					If supp(i, 1) <> NLD(j, 1) Then Continue For
					code = CShort(NLD(j, 2))
					supp(i, 2 + code) = supp(i, 2 + code) - NLD(j, 3)
				Next
			Next
			' Only deflections are scaled by 12 for US units; rotations are left as computed.
			If mUnits = "US" Then
				For i = 1 To n_nodes
					delta_tot(i) = delta_tot(i) * 12
				Next
			End If
		End If
	End Sub

	''' <summary>
	''' Type 1 gives the fully fixed set of coefficients, 2 zeroes every term tied to the end
	''' rotation, and 3 zeroes those tied to the start rotation. Any other value leaves all zero, so
	''' the member keeps only axial stiffness.
	''' </summary>
	Private Sub memRelease(ByRef t As Short, ByRef k1 As Short, ByRef k2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)
		k1 = 0
		k2 = 0
		k3 = 0
		k4 = 0
		k5 = 0
		k6 = 0
		k7 = 0
		k8 = 0
		Select Case t
			Case 1
				k1 = 12
				k2 = 6
				k3 = 6
				k4 = 4
				k5 = -6
				k6 = 2
				k7 = -6
				k8 = 4
			Case 2
				k1 = 3
				k2 = 3
				k4 = 3
				k5 = -3
			Case 3
				k1 = 3
				k3 = 3
				k7 = -3
				k8 = 3
		End Select
	End Sub

End Class
End Namespace
