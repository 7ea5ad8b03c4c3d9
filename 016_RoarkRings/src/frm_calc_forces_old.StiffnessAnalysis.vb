' Runs a linear plane-frame stiffness analysis of a closed ring of members built from ROARK1's
' node and member arrays, then writes nodal deflections, member end forces and support reactions
' back into ROARK1 and the debug text box. stiff_analysis builds node and member tables and
' gathers loads through count_memb_loads and the calc_* helpers, which fill the shared NLD and MLD
' arrays and their counters. It then merges coincident nodal loads and numbers the free degrees of
' freedom from the support codes. Next it assembles a banded upper-half stiffness matrix, adds
' nodal loads and equivalent fixed-end member loads, and solves by banded elimination and back
' substitution. End forces are recovered from displacements plus fixed-end forces and summed at
' supported nodes to give reactions; a zero pivot jumps to L4.
Partial Public Class frm_calc_forces
    Inherits System.Windows.Forms.Form

    Private Sub stiff_analysis()

        ' One elastic modulus is used for every member, both in assembly and in recovering end
        ' forces.
        Dim E As Double = 2.05 * 10 ^ 8 ' E_mod membs
        ' The member count equals the node count because the nodes form a closed ring: each node
        ' starts one member and the last member closes the loop.
        Dim nPoints As Int16 = ROARK1.no_points
        Dim nMembers As Int16 = ROARK1.no_points
        Dim nod(nPoints, 2) As Double 'node coordinates
        ' Memb columns: 1 and 2 end nodes, 3 area, 4 second moment, 5 release code, 6 length, 7
        ' and 8 x and y direction cosines.
        Dim Memb(nMembers, 8) As Double 'member table
        ' Three degrees of freedom per node, x, y and rotation, at positions 3n-2, 3n-1 and 3n;
        ' first used as restraint flags, then as the free-dof numbering.
        Dim vds(3 * nPoints) As Double 'dof vector
        ' Member stiffness in global axes; only the upper triangle is filled because assembly
        ' reads s(j, k) with k >= j.
        Dim s(6, 6) As Double
        Dim vd(6) As Double
        ' Entries 1 to 6 hold the member's end displacements, entries 7 to 12 the end forces
        ' (axial, shear, moment at start, then at end).
        Dim local_stiff(12) As Double

        Dim i1, j1, k1, k2, k3 As Int16
        Dim node_c As Int16
        Dim nLoads, mLoads, sLoads As Int16
        Dim Q As Int16
        Dim n1, n2 As Double
        Dim max_band_width, a_i As Double
        Dim Ae, Ie, Le As Double
        Dim ax, ay As Double
        Dim rls(,) As Double
        Dim vfs() As Double
        Dim stiff(,) As Double
        Dim temp_no_loads(,) As Double 'store for node conc loads as the original but original values needed
        Dim SLD(,) As Double
        Dim L_no As Int16
        Dim mem_release_code As Int16
        Dim rc12, rc6a, rc6b, rc4a, rc6c, rc2, rc6d, rc4b As Int16 'release coefficients
        Dim i1clc, k1clc As Double
        Dim jj As Int16
        Dim w_i, c, a1, b1, c1, aa, bb As Double
        Dim b, icc, icc1 As Double
        Dim dir_m1, dir_m2, dir_ax, dir_mom As Double
        Dim temp_node As Int16
        Dim temp_val As Int16

        For i1 = 1 To nPoints
            ' Coordinates are scaled by 1/1000, and areas and second moments below by 1000^2 and
            ' 1000^4, so every length shares one scaled unit.
            nod(i1, 1) = ROARK1.gNode_Array(i1, conNODE_X) / 1000
            nod(i1, 2) = ROARK1.gNode_Array(i1, conNODE_Y) / 1000
        Next

        For i1 = 1 To nMembers
            ' Member i joins node i to i+1, but the last one runs from node 1 to node nMembers, so
            ' its first node always has the lower number; with 4 nodes the members are 1-2, 2-3,
            ' 3-4 and 1-4.
            If i1 = nMembers Then
                Memb(i1, 1) = 1
                Memb(i1, 2) = nMembers
            Else
                Memb(i1, 1) = i1
                Memb(i1, 2) = i1 + 1
            End If
            Memb(i1, 3) = ROARK1.gMember_Array(i1, 1) / (1000 ^ 2)
            Memb(i1, 4) = ROARK1.gMember_Array(i1, 2) / (1000 ^ 4)
            ' Every member gets release code 1, so the release branches below only see that value
            ' as the table is built here.
            Memb(i1, 5) = 1
        Next

        ' The counters are shared with count_memb_loads and the load helpers, which add to them,
        ' so they must be zeroed before those calls.
        mNodeLoads = 0
        mNodeLoadCount = 0
        mMemberLoads = 0
        mLoadCount = 0
        count_memb_loads()
        nLoads = mNodeLoads
        mLoads = mMemberLoads
        ' With sLoads fixed at 0 the SLD array and the spring step further down are never used.
        sLoads = 0

        If nLoads <> 0 Then
            ReDim NLD(nLoads, 3)
            ReDim temp_no_loads(nLoads, 3) 'store for node conc loads as the original but original values needed
        End If
        If mLoads <> 0 Then
            ReDim MLD(mLoads, 14)
        End If
        If sLoads <> 0 Then
            ReDim SLD(sLoads, 3)
        End If

        ' Each combination row with a nonzero load is dispatched by its case code to a helper that
        ' appends nodal loads to NLD or member loads to MLD; an unknown code shows a message and
        ' leaves before any result is written.
        For i1 = 1 To ROARK1.array_count
            If ROARK1.comb_(i1, conCOMBLOAD) = 0 Then
            Else
                Select Case ROARK1.comb_(i1, conCOMBCASE)
                    Case 90
                        calc_point_x(ROARK1.comb_(i1, conCOMBLOAD), ROARK1.comb_(i1, conCOMBTHETA))
                    Case 91
                        calc_point_y(ROARK1.comb_(i1, conCOMBLOAD), ROARK1.comb_(i1, conCOMBTHETA))
                    Case 92
                        calc_point_92(ROARK1.comb_(i1, conCOMBLOAD), ROARK1.comb_(i1, conCOMBPHASE))
                    Case 95
                        calc_mom(ROARK1.comb_(i1, conCOMBLOAD), ROARK1.comb_(i1, conCOMBPHASE))
                    Case 93
                        calc_UDL_loc(ROARK1.comb_(i1, conCOMBLOAD), ROARK1.comb_(i1, conCOMBTHETA), ROARK1.comb_(i1, conCOMBPHASE), nod)
                    Case 94
                        calc_UDL_94(ROARK1.comb_(i1, conCOMBLOAD), ROARK1.comb_(i1, conCOMBTHETA), ROARK1.comb_(i1, conCOMBPHASE), nod)
                        ' The member-load count is reread after this helper, since it can add
                        ' member loads to MLD.
                        mLoads = mMemberLoads
                    Case Else
                        MsgBox("Fall through in stiff_an.. calling member load calcs")
                        Exit Sub
                End Select
            End If
        Next


        ' NLD columns are node, direction (1 to 3) and magnitude; a later entry at the same node
        ' and direction is added into the earlier one and zeroed, e.g. loads 5 and 3 on node 2 in
        ' y become 8 and 0.
        For i1 = 1 To mNodeLoads
            For k1 = 1 To mNodeLoads    ' add points together if at same place
                If i1 = k1 Then
                Else
                    If NLD(i1, 1) = NLD(k1, 1) And NLD(i1, 2) = NLD(k1, 2) Then
                        NLD(i1, 3) = NLD(i1, 3) + NLD(k1, 3)
                        NLD(k1, 1) = 0
                        NLD(k1, 2) = 0
                        NLD(k1, 3) = 0
                    End If
                End If
            Next
        Next

        ' Rows whose node is 0 were merged away; only the rest are counted.
        nLoads = 0
        For i1 = 1 To mNodeLoads
            temp_no_loads(i1, 1) = NLD(i1, 1)
            temp_no_loads(i1, 2) = NLD(i1, 2)
            temp_no_loads(i1, 3) = NLD(i1, 3)
            If temp_no_loads(i1, 1) = 0 Then
                'do nothing
            Else
                nLoads = nLoads + 1
            End If
        Next
        ' ReDim without Preserve clears NLD, which is why the rows were copied to temp_no_loads
        ' first; the survivors are then packed into rows 1 to nLoads.
        ReDim NLD(nLoads, 3)
        For i1 = 1 To mNodeLoads
            If temp_no_loads(i1, 1) <> 0 Then
                k2 = k2 + 1
                NLD(k2, 1) = temp_no_loads(i1, 1)
                NLD(k2, 2) = temp_no_loads(i1, 2)
                NLD(k2, 3) = temp_no_loads(i1, 3)
            End If
        Next


        '*****************
        ReDim rls(ROARK1.gNumbReleases, 8)
        ' rls columns: 1 node, 2 restraint code, 3 to 5 the reaction Fx, Fy and Mz accumulated
        ' later.
        For i1 = 1 To ROARK1.gNumbReleases
            rls(i1, 1) = ROARK1.gRS_supp_node(i1)
            rls(i1, 2) = ROARK1.gRS_supp_cond(i1)
        Next

        ' The input tables are echoed into the calculation text before solving.
        mCalcdetails = ""
        AddCalcDetails("Nodes")
        For i1 = 1 To nPoints
            AddCalcDetails("node " & i1 & "  X " & nod(i1, 1) & " Y " & nod(i1, 2))
        Next i1
        AddCalcDetails("Members")
        For i1 = 1 To nMembers
            AddCalcDetails(" Memb " & i1 & "   n1= " & Memb(i1, 1) & " n2= " & Memb(i1, 2) & "  A= " & Memb(i1, 3) & "  I= " & Memb(i1, 4) & " rel=  " & Memb(i1, 5))
        Next i1
        AddCalcDetails("E_young = " & E)

        AddCalcDetails("Member loads")
        For i1 = 1 To mLoads
            AddCalcDetails("n1 " & MLD(i1, 1) & " n2 " & MLD(i1, 2) & " type " & MLD(i1, 3))
            AddCalcDetails("w1 " & MLD(i1, 4) & " w2 " & MLD(i1, 5) & "  a " & MLD(i1, 6) & "  b " & MLD(i1, 7) & "  dir " & MLD(i1, 14))
        Next i1
        For i1 = 1 To nLoads
            AddCalcDetails("node=" & NLD(i1, 1) & "   dir= " & NLD(i1, 2) & "   Load= " & NLD(i1, 3))
        Next i1

        Debug.Print(mCalcdetails)
        '******************
        For i1 = 1 To 3 * nPoints
            vds(i1) = 0
        Next i1 ' calculate vector of dofs
        ' Each decimal digit of a restraint code names one fixed dof of the node, e.g. node 4 with
        ' code 12 marks dof 3*4-3+2 = 11, then dof 10.
        For i1 = 1 To ROARK1.gNumbReleases
            node_c = rls(i1, 2)
            Do
                k1 = 3 * rls(i1, 1) - 3 + node_c Mod 10
                vds(k1) = 1
                node_c = node_c \ 10
            Loop While node_c > 0
        Next i1
        'the above translates nodal restraints into dofs and marks the entries in the vector with ones
        Q = 0
        ' Free dofs get consecutive numbers and fixed ones become 0; with two nodes and node 1
        ' fully fixed, vds reads 0,0,0,1,2,3 and Q = 3.
        For i1 = 1 To 3 * nPoints
            If vds(i1) = 1 Then 'belongs to is deleted node in band
                vds(i1) = 0
            Else
                Q = Q + 1
                vds(i1) = Q
            End If
        Next i1 'renumbers the dofs ignoring the deleted ones

        ' The stiffness matrix is stored by band: stiff(i, jj) is the term between dof i and dof
        ' i+jj-1, so column 1 is the diagonal.
        ReDim stiff(Q, Q)
        ReDim vfs(Q)

        For i1 = 1 To Q
            For j1 = 1 To Q
                stiff(i1, j1) = 0 ' zero the global stiffness matrix
            Next j1
            vfs(i1) = 0
        Next i1 ' zero the specified force vector

        max_band_width = 0
        For i1 = 1 To nMembers 'calculate the local stiffness matrices
            n1 = Memb(i1, 1) ' assign node nos to n1 n2
            n2 = Memb(i1, 2)
            ' Length and direction cosines are stored on the member for reuse in load handling and
            ' force recovery.
            Memb(i1, 6) = Math.Sqrt((nod(n2, 1) - nod(n1, 1)) ^ 2 + (nod(n2, 2) - nod(n1, 2)) ^ 2) ' get the member lengths
            Memb(i1, 7) = (nod(n2, 1) - nod(n1, 1)) / Memb(i1, 6) ' get x direction cosine
            Memb(i1, 8) = (nod(n2, 2) - nod(n1, 2)) / Memb(i1, 6) ' get y direction cosine
            'create local stiffness and transform to global

            Ae = Memb(i1, 3)
            Ie = Memb(i1, 4)
            Le = Memb(i1, 6)
            ax = Memb(i1, 7)
            ay = Memb(i1, 8)
            mem_release_code = Memb(i1, 5)
            ' memRelease returns coefficients that scale each bending term, so end releases change
            ' the matrix without separate formulas.
            Call memRelease(mem_release_code, rc12, rc6a, rc6b, rc4a, rc6c, rc2, rc6d, rc4b)

            ' The standard plane-frame element stiffness is written directly in global axes: axial
            ' EA/L along the cosines plus flexural 12EI/L^3 across them, with the 6EI/L^2 and
            ' 4EI/L, 2EI/L rotational terms.
            s(1, 1) = E * Ae * ax ^ 2 / Le + rc12 * E * Ie * ay ^ 2 / Le ^ 3
            s(1, 2) = E * Ae * ay * ax / Le - rc12 * E * Ie * ay * ax / Le ^ 3
            s(1, 3) = -rc6a * E * Ie * ay / Le ^ 2
            s(1, 4) = -s(1, 1)
            s(1, 5) = -s(1, 2)
            s(1, 6) = -rc6b * E * Ie * ay / Le ^ 2

            s(2, 2) = E * Ae * ay ^ 2 / Le + rc12 * E * Ie * ax ^ 2 / Le ^ 3
            s(2, 3) = rc6a * E * Ie * ax / Le ^ 2
            s(2, 4) = -s(1, 2)
            s(2, 5) = -s(2, 2)
            s(2, 6) = rc6b * E * Ie * ax / Le ^ 2
            s(3, 3) = rc4a * E * Ie / Le
            s(3, 4) = -rc6c * E * Ie * ay / Le ^ 2
            s(3, 5) = rc6c * E * Ie * ax / Le ^ 2
            s(3, 6) = rc2 * E * Ie / Le
            s(4, 4) = s(1, 1)
            s(4, 5) = s(1, 2)
            s(4, 6) = -rc6d * E * Ie * ay / Le ^ 2
            s(5, 5) = s(2, 2)
            s(5, 6) = rc6d * E * Ie * ax / Le ^ 2
            s(6, 6) = rc4b * E * Ie / Le
            ' vd maps the six element dofs to the global free numbering, with 0 for a fixed dof.
            vd(1) = vds(3 * n1 - 2)
            vd(2) = vds(3 * n1 - 1)
            vd(3) = vds(3 * n1)
            vd(4) = vds(3 * n2 - 2)
            vd(5) = vds(3 * n2 - 1)
            vd(6) = vds(3 * n2)

            'add to the global stiffness entries toothers there not to deleted nodes
            For j1 = 1 To 6
                ' Only pairs with k >= j are added; because the first node has the lower number,
                ' vd(k) >= vd(j), so the band offset jj is at least 1. E.g. vd(j) = 4, vd(k) = 6
                ' adds to stiff(4, 3).
                If vd(j1) = 0 Then 'ignore if belong to deleted node
                Else
                    For k1 = j1 To 6
                        If vd(k1) = 0 Then 'belongs to del node
                        Else

                            i1clc = vd(j1)
                            jj = vd(k1) - i1clc + 1
                            ' The widest offset seen fixes how many band entries the solver
                            ' processes per row.
                            If jj > max_band_width Then
                                max_band_width = jj
                            End If
                            stiff(i1clc, jj) = stiff(i1clc, jj) + s(j1, k1)
                        End If
                    Next
                End If
            Next j1

        Next i1

        ' Support springs would be added to the diagonal entry of their renumbered dof.
        If sLoads = 0 Then
            'don't do anything
        Else
            For i1 = 1 To sLoads
                k1 = 3 * SLD(i1, 1) - 3 + SLD(i1, 2)
                k1clc = vds(k1) 'renumbered band dof
                stiff(k1clc, 1) = stiff(k1clc, 1) + SLD(i1, 3)
            Next i1
        End If
        ' A load on a fixed dof maps to index 0, a slot the solver never reads, so it only enters
        ' the reactions subtracted further down.
        For i1 = 1 To nLoads
            k1 = 3 * NLD(i1, 1) - 3 + NLD(i1, 2)
            k1 = vds(k1)
            vfs(k1) = NLD(i1, 3)
        Next i1


        'add in member load

        For i1 = 1 To mLoads
            ' The loaded member is found by matching both end nodes in the same order as Memb; the
            ' last match wins.
            n1 = MLD(i1, 1)
            n2 = MLD(i1, 2)
            For k2 = 1 To nMembers
                If Memb(k2, 1) = n1 Then
                    If Memb(k2, 2) = n2 Then
                        L_no = k2
                    End If
                End If
            Next
            ' w_i is the start intensity, c the rise to the end intensity, a1 the distance to the
            ' load start, b1 the loaded length and c1 the unloaded remainder; aa and bb are
            ' distances from the start to the load end and from the load start to the far end.
            w_i = MLD(i1, 4) ' uiload1
            c = MLD(i1, 5) - w_i ' load range
            a1 = MLD(i1, 6)
            b1 = MLD(i1, 7)
            Le = Memb(L_no, 6)
            ax = Memb(L_no, 7)
            ay = Memb(L_no, 8)
            c1 = Le - a1 - b1
            aa = a1 + b1
            bb = b1 + c1
            ' force fixed end moments
            Select Case MLD(i1, 3) ' 1 = distributed load, otherwise point load or moment
                Case 1
                    'udl
                    Select Case MLD(i1, 14)
                        Case 1
                            ' get fy m
                            If ay > 0 Then
                                dir_m1 = ay ^ 2
                                dir_m2 = -dir_m1
                                dir_ax = -ay * ax
                            Else
                                dir_m1 = -ay ^ 2
                                dir_m2 = -dir_m1
                                dir_ax = ay * ax
                            End If
                            If ax = 1 Then
                                dir_ax = -1
                            Else
                                If ax = -1 Then
                                    dir_ax = 1
                                End If
                            End If
                        Case 2
                            ' get fx m
                            If ax > 0 Then
                                dir_m1 = -ax ^ 2
                                dir_m2 = -dir_m1
                                dir_ax = -ay * ax
                            Else
                                dir_m1 = ax ^ 2
                                dir_m2 = -dir_m1
                                dir_ax = ay * ax
                            End If
                            If ay = 1 Then
                                dir_ax = -1
                            Else
                                If ay = -1 Then
                                    dir_ax = 1
                                End If
                            End If
                        Case 3
                            ' local gfy
                            dir_m1 = 0
                            dir_m2 = 0
                            dir_ax = -1
                        Case Else
                            ' local gfx
                            dir_m1 = -1
                            dir_m2 = 1
                            dir_ax = 0
                    End Select
                    ' Start fixed-end moment for a partial trapezoidal load: icc is the uniform
                    ' part, icc1 the triangular part. For a full-length uniform load (a1 = 0, b1 =
                    ' Le, c = 0) icc = w*Le^2/12.
                    icc = w_i / 12 / Le ^ 2 * (bb ^ 3 * (4 * Le - 3 * bb) - c1 ^ 3 * (4 * Le - 3 * c1))
                    icc1 = c / 60 / b1 / Le ^ 2 * (c1 ^ 3 * (15 * c1 * Le - 20 * bb * Le - 12 * c1 ^ 2 + 15 * c1 * bb) _
                             + bb ^ 4 * (5 * Le - 3 * bb))
                    MLD(i1, 9) = dir_m1 * (icc + icc1)

                    ' End fixed-end moment in the same form; the full-length uniform case again
                    ' gives w*Le^2/12 before its sign factor.
                    icc = w_i / 12 / Le ^ 2 * (aa ^ 3 * (4 * Le - 3 * aa) - a1 ^ 3 * (4 * Le - 3 * a1))
                    icc1 = c / 60 / b1 / Le ^ 2 * (aa ^ 3 * (15 * aa * Le - 20 * a1 * Le - 12 * aa ^ 2 + 15 * a1 * aa) _
                             + a1 ^ 4 * (5 * Le - 3 * a1))
                    MLD(i1, 11) = dir_m2 * (icc + icc1)

                    ' Start shear from moments about the far end. Full-length uniform load with
                    ' dir_m1 = 1: (w*Le*Le/2 + wLe^2/12 - wLe^2/12)/Le = w*Le/2; the end shear is
                    ' the total w*Le minus that, also w*Le/2.
                    MLD(i1, 8) = (dir_m1 * (w_i * b1 * (b1 / 2 + c1) + c / 2 * b1 * (b1 / 3 + c1)) + MLD(i1, 9) + MLD(i1, 11)) / Le
                    MLD(i1, 10) = dir_m1 * (w_i + c / 2) * b1 - MLD(i1, 8)

                    ' axial load
                    icc = (w_i * b1 * (c1 + b1 / 2) + c * b1 / 2 * (c1 + b1 / 3)) / (w_i * b1 + c * b1 / 2)
                    ' The axial resultant is shared between the ends by the lever rule about that
                    ' centroid, giving halves for a centroid at midspan.
                    MLD(i1, 12) = dir_ax * (w_i * b1 + c * b1 / 2) * icc / Le
                    MLD(i1, 13) = MLD(i1, 12) * (Le - icc) / icc

                Case Else
                    'point load
                    Select Case MLD(i1, 14)
                        Case 1
                            dir_m1 = ay
                            dir_m2 = -dir_m1
                            dir_ax = -ax
                            dir_mom = 0
                        Case 2
                            dir_m1 = -ax
                            dir_m2 = -dir_m1
                            dir_ax = -ay
                            dir_mom = 0
                        Case 3
                            ' local gfy
                            dir_m1 = 0
                            dir_m2 = 0
                            dir_ax = -1
                            dir_mom = 0
                        Case 4
                            ' local gfx
                            dir_m1 = -1
                            dir_m2 = 1
                            dir_ax = 0
                            dir_mom = 0
                        Case Else
                            dir_m1 = 0
                            dir_m2 = 0
                            dir_ax = 0
                            dir_mom = 1
                    End Select

                    ' Point-load fixed-end moments P*a*b^2/L^2 with a1 and c1 as the distances to
                    ' the ends, plus applied-couple terms when dir_mom = 1; a midspan load gives
                    ' P*Le/8.
                    MLD(i1, 9) = dir_m1 * (w_i * a1 * (c1 / Le) ^ 2) + dir_mom * (w_i / Le ^ 2 *
                        (4 * a1 * Le - Le ^ 2 - 3 * a1 ^ 2))
                    MLD(i1, 11) = dir_m2 * w_i * c1 * (a1 / Le) ^ 2 +
                                  dir_mom * (w_i / Le ^ 2 * (2 * a1 * Le - 3 * a1 ^ 2))
                    ' Shears again come from moments about the far end; at midspan with opposite
                    ' end moments they are P/2 each, and the axial share is split as P*c1/Le and
                    ' P*a1/Le.
                    MLD(i1, 8) = (dir_m1 * (w_i * c1) + MLD(i1, 9) + MLD(i1, 11) + dir_mom * w_i) / Le
                    MLD(i1, 10) = dir_m1 * w_i - MLD(i1, 8)
                    MLD(i1, 12) = dir_ax * (w_i * c1 / Le)
                    MLD(i1, 13) = dir_ax * (w_i * a1 / Le)
            End Select
            ' simplify logic by swapping ends for release reqts.
            Select Case Memb(L_no, 5)
                Case 1
                Case 2 'swap from. to.
                    MLD(i1, 8) = MLD(i1, 8) - 3 / 2 * MLD(i1, 11) / Le
                    MLD(i1, 10) = MLD(i1, 10) + 3 / 2 * MLD(i1, 11) / Le
                    MLD(i1, 9) = MLD(i1, 9) - MLD(i1, 11) / 2
                    MLD(i1, 11) = 0
                Case Else
                    MLD(i1, 8) = MLD(i1, 8) - 3 / 2 * MLD(i1, 9) / Le
                    MLD(i1, 10) = MLD(i1, 10) + 3 / 2 * MLD(i1, 9) / Le
                    MLD(i1, 11) = MLD(i1, 11) - MLD(i1, 9) / 2
                    MLD(i1, 9) = 0
                    ' Code 3 frees only the start; any other code frees both ends, so the
                    ' remaining end moment is also moved into the shears as M/Le.
                    Select Case Memb(L_no, 5)
                        Case 3
                        Case Else
                            MLD(i1, 8) = MLD(i1, 8) - MLD(i1, 11) / Le
                            MLD(i1, 10) = MLD(i1, 10) + MLD(i1, 11) / Le
                            MLD(i1, 11) = 0
                    End Select
            End Select
            ' Fixed-end forces are rotated from member axes into global x and y and subtracted,
            ' since the nodes carry their negatives; fixed dofs (number 0) are skipped.
            k1 = vds(3 * n1 - 2)
            If k1 = 0 Then
            Else
                vfs(k1) = vfs(k1) + MLD(i1, 8) * ay - MLD(i1, 12) * ax
            End If
            k1 = vds(3 * n1 - 1)
            If k1 = 0 Then
            Else
                vfs(k1) = vfs(k1) - MLD(i1, 8) * ax - MLD(i1, 12) * ay
            End If
            k1 = vds(3 * n1)
            If k1 = 0 Then
            Else
                vfs(k1) = vfs(k1) - MLD(i1, 9)
            End If
            k1 = vds(3 * n2 - 2)
            If k1 = 0 Then
            Else
                vfs(k1) = vfs(k1) + MLD(i1, 10) * ay - MLD(i1, 13) * ax
            End If
            k1 = vds(3 * n2 - 1)
            If k1 = 0 Then
            Else
                vfs(k1) = vfs(k1) - MLD(i1, 10) * ax - MLD(i1, 13) * ay
            End If

            k1 = vds(3 * n2)
            If k1 = 0 Then
            Else
                vfs(k1) = vfs(k1) - MLD(i1, 11)
            End If

        Next i1

        ' a_i is the count of band entries used in the current row, shortened near the bottom
        ' where fewer than max_band_width dofs remain.
        a_i = max_band_width

        ' Banded forward elimination: each row is divided by its pivot, then its upper entries,
        ' which by symmetry equal the column below, are subtracted from the next rows inside the
        ' band.
        For i1 = 1 To Q
            If i1 > Q - max_band_width + 1 Then
                a_i = Q - i1 + 1
            End If
            b = stiff(i1, 1)
            ' A zero pivot means the structure can move without resistance, which is reported
            ' through L4.
            If b = 0 Then GoTo L4

            On Error GoTo L4
            For j1 = 1 To a_i
                stiff(i1, j1) = stiff(i1, j1) / b
            Next j1
            On Error GoTo 0
            vfs(i1) = vfs(i1) / b
            If a_i = 1 Then
            Else
                For j1 = 2 To a_i
                    k1 = i1 + j1 - 1
                    ' Multiplying back by b restores the unscaled coupling term after the row was
                    ' normalized.
                    icc = stiff(i1, j1) * b
                    For k2 = j1 To a_i
                        k3 = k2 - j1 + 1
                        stiff(k1, k3) = stiff(k1, k3) - icc * stiff(i1, k2)
                    Next k2
                    vfs(k1) = vfs(k1) - icc * vfs(i1)
                Next j1
            End If
        Next i1
        ' Back substitution from the last dof upward over the unit-diagonal band, using at most
        ' max_band_width - 1 later values; afterwards vfs holds displacements.
        For i1 = 1 To Q - 1
            a_i = i1
            If i1 > max_band_width - 1 Then
                a_i = max_band_width - 1
            End If
            For j1 = 1 To a_i
                vfs(Q - i1) = vfs(Q - i1) - stiff(Q - i1, j1 + 1) * vfs(Q - i1 + j1)
            Next j1
        Next i1
        ' Fixed dofs report 0; translations are multiplied by 1000 to undo the input scaling,
        ' rotations are not.
        For i1 = 1 To nPoints
            For j1 = 1 To 3
                k2 = vds(3 * i1 + j1 - 3)
                If k2 = 0 Then
                    If j1 = 1 Then ROARK1.delta_x(i1) = 0
                    If j1 = 2 Then ROARK1.delta_y(i1) = 0
                    If j1 = 3 Then ROARK1.delta_z(i1) = 0
                Else
                    If j1 = 1 Then ROARK1.delta_x(i1) = CSng(vfs(k2)) * 1000
                    If j1 = 2 Then ROARK1.delta_y(i1) = CSng(vfs(k2)) * 1000
                    If j1 = 3 Then ROARK1.delta_z(i1) = CSng(vfs(k2))
                End If
            Next j1
        Next
        ' Reaction accumulators are cleared before end forces are summed into them.
        For i1 = 1 To ROARK1.gNumbReleases
            rls(i1, 3) = 0
            rls(i1, 4) = 0
            rls(i1, 5) = 0
        Next
        For i1 = 1 To nMembers
            'trasnform les to global

            Ae = Memb(i1, 3)
            Ie = Memb(i1, 4)
            Le = Memb(i1, 6)
            ax = Memb(i1, 7)
            ay = Memb(i1, 8)

            ' Offsets gather the six end displacements: 3*n1-3 gives positions 1 to 3, and after
            ' j1 = 3 the offset 3*n2-6 makes j1 = 4 to 6 hit 3*n2-2 to 3*n2, e.g. n2 = 5 gives 9,
            ' then 13.
            L_no = 3 * Memb(i1, 1) - 3 'leaves first node dofs as 1 less than this
            For j1 = 1 To 6 'extend to all six member dofs
                k1 = vds(L_no + j1) 'renumbered band dof
                If k1 = 0 Then
                    local_stiff(j1) = 0
                Else
                    local_stiff(j1) = vfs(k1)
                End If
                If j1 = 3 Then
                    L_no = 3 * Memb(i1, 2) - 6 '3 less than above
                End If
            Next

            mem_release_code = Memb(i1, 5)
            Call memRelease(mem_release_code, rc12, rc6a, rc6b, rc4a, rc6c, rc2, rc6d, rc4b)

            ' Start end forces in member axes from displacements: axial from the elongation along
            ' the cosines, shear and moment from the transverse and rotational terms scaled by the
            ' release coefficients.
            local_stiff(7) = Ae * E * ((local_stiff(1) - local_stiff(4)) * ax + (local_stiff(2) - local_stiff(5)) * ay) / Le

            local_stiff(8) = rc12 * E * Ie * ((local_stiff(4) - local_stiff(1)) * ay + (local_stiff(2) - local_stiff(5)) * ax) / Le ^ 3
            local_stiff(8) = local_stiff(8) + E * Ie * (rc6a * local_stiff(3) + rc6b * local_stiff(6)) / Le ^ 2

            local_stiff(9) = (-rc6a * local_stiff(1) - rc6c * local_stiff(4)) * ay + (rc6a * local_stiff(2) + rc6c * local_stiff(5)) * ax
            local_stiff(9) = E * Ie * (local_stiff(9) / Le ^ 2 + (rc4a * local_stiff(3) + rc2 * local_stiff(6)) / Le)

            ' End forces of the member without span load follow from equilibrium: equal and
            ' opposite axial and shear, and end moment -M1 + Le*V1.
            local_stiff(10) = -local_stiff(7) ' this should safisfy 10 and 11 for overall equilibrium
            local_stiff(11) = -local_stiff(8) ' this should safisfy 10 and 11 for overall equilibrium
            local_stiff(12) = -local_stiff(9) + Le * local_stiff(8)
            ' Fixed-end forces of every load on this member are added on top of the displacement
            ' forces.
            If mLoads = 0 Then
            Else
                For j1 = 1 To mLoads
                    If Memb(i1, 1) = MLD(j1, 1) Then
                        If Memb(i1, 2) = MLD(j1, 2) Then


                            local_stiff(7) = local_stiff(7) + MLD(j1, 12)
                            local_stiff(8) = local_stiff(8) + MLD(j1, 8)
                            local_stiff(9) = local_stiff(9) + MLD(j1, 9)
                            local_stiff(10) = local_stiff(10) + MLD(j1, 13)
                            local_stiff(11) = local_stiff(11) + MLD(j1, 10)
                            local_stiff(12) = local_stiff(12) + MLD(j1, 11)
                        End If
                    End If
                Next
            End If

            ' The last member runs from node 1 to node nMembers, against the ring order of the
            ' others, so its reported start values come from its node-nMembers end and its end
            ' values from node 1, with the sign conventions adjusted.
            If i1 = nMembers Then
                ROARK1.axial_tot(i1) = local_stiff(10)
                ROARK1.shear_tot(i1) = -local_stiff(11)
                ROARK1.moment_tot(i1) = local_stiff(12)
                ROARK1.axial_tot_e(i1) = local_stiff(7)
                ROARK1.shear_tot_e(i1) = -local_stiff(8)
                ROARK1.moment_tot_e(i1) = local_stiff(9)
            Else
                ROARK1.axial_tot(i1) = -local_stiff(7)
                ROARK1.shear_tot(i1) = local_stiff(8)
                ROARK1.moment_tot(i1) = local_stiff(9)
                ROARK1.axial_tot_e(i1) = -local_stiff(10)
                ROARK1.shear_tot_e(i1) = local_stiff(11)
                ROARK1.moment_tot_e(i1) = local_stiff(12)
            End If
            ' For a support at either end of the member, the matching end forces (from position 7
            ' or 10) are rotated into global x and y and added to that support's reaction.
            For j1 = 1 To ROARK1.gNumbReleases  'supports
                temp_val = 7
                If Memb(i1, 1) = rls(j1, 1) Then
                Else
                    temp_val = 10
                    If Memb(i1, 2) = rls(j1, 1) Then
                    Else
                        Continue For
                    End If
                End If
                rls(j1, 3) = rls(j1, 3) + ax * local_stiff(temp_val) - ay * local_stiff(temp_val + 1)
                rls(j1, 4) = rls(j1, 4) + ay * local_stiff(temp_val) + ax * local_stiff(temp_val + 1)
                rls(j1, 5) = rls(j1, 5) + local_stiff(temp_val + 2)
            Next

        Next

        ' Nodal loads applied directly at a supported node are subtracted from that node's
        ' reaction column, direction d going to column 2 + d.
        For i1 = 1 To ROARK1.gNumbReleases
            For j1 = 1 To nLoads
                If rls(i1, 1) = NLD(j1, 1) Then
                    temp_node = NLD(j1, 2)
                    rls(i1, 2 + temp_node) = rls(i1, 2 + temp_node) - NLD(j1, 3)
                End If
            Next
        Next
        For i1 = 1 To ROARK1.gNumbReleases
            ' Values below 1e-10 are set to exactly 0 so round-off does not show as tiny
            ' reactions.
            If Math.Abs(rls(i1, 3)) < 10 ^ -10 Then rls(i1, 3) = 0
            If Math.Abs(rls(i1, 4)) < 10 ^ -10 Then rls(i1, 4) = 0
            If Math.Abs(rls(i1, 5)) < 10 ^ -10 Then rls(i1, 5) = 0
            ROARK1.g2Dreactions(i1, 0) = rls(i1, 1)
            ROARK1.g2Dreactions(i1, 1) = CSng(rls(i1, 3))
            ROARK1.g2Dreactions(i1, 2) = CSng(rls(i1, 4))
            ROARK1.g2Dreactions(i1, 3) = CSng(rls(i1, 5))

        Next

        For i1 = 1 To ROARK1.gNumbReleases
            AddCalcDetails(" Reaction" & i1 & "  node=" & rls(i1, 1) & " Fx=" & rls(i1, 3) & " Fy=" & rls(i1, 4) & " Mz=" & rls(i1, 5))
        Next
        For j1 = 1 To nMembers
            AddCalcDetails("Memb " & j1 & "S   Fax=" & ROARK1.axial_tot(j1) & "  Fv=" & ROARK1.shear_tot(j1) & "  Mx=" & ROARK1.moment_tot(j1))
            AddCalcDetails("              E   Fax=" & ROARK1.axial_tot_e(j1) & "  Fv=" & ROARK1.shear_tot_e(j1) & "  Mx=" & ROARK1.moment_tot_e(j1))
        Next j1
        For i1 = 1 To nPoints
            AddCalcDetails(" Deflections Node" & i1 & "  X=" & ROARK1.delta_x(i1) & " Y=" & ROARK1.delta_y(i1) & " RZ=" & ROARK1.delta_z(i1))
        Next
        txt2Ddebug.Text = mCalcdetails

        ' Leaving here keeps the normal path from running into the error message.
        Exit Sub
' Reached on a zero pivot or any error while normalizing a row, typically when a node has no
' rotational or translational restraint left.
L4:
        Dim msg As String
        msg = "An error has occurred." & vbLf
        msg = msg & "Have you over released a node ?" & vbLf
        msg = msg & "eg. if you pin ALL the incoming member ends" & vbLf
        msg = msg & "on a node or a pinned support"
        MsgBox(msg, MsgBoxStyle.Exclamation, "Error")

    End Sub

End Class
