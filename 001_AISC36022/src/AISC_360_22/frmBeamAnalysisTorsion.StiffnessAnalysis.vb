' Solves a straight beam by the direct stiffness method, modelling it as a row of equally spaced
' plane-frame elements with three degrees of freedom per node (x, y, rotation). stiff_analysis
' builds nodes and elements from the span and section fields and collects node and member loads
' through the load routines. It then numbers the free degrees of freedom from the end conditions,
' assembles a banded global stiffness matrix and solves it by Gaussian elimination. From the
' solution it recovers member end forces, fills the shared SF_tot, BM_tot, delta_tot and
' rotation_tot arrays, and sums support reactions into fix_data. memRelease supplies the
' end-release coefficients, and both assembly and force recovery call it, so the two steps use the
' same factors.
Imports System.Math
Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisTorsion
        Inherits System.Windows.Forms.Form



        'NEW STIFF PROGRAM 2015

    Private Sub stiff_analysis()
        Dim E_t As Double = mYoungsModulus 'Young's modulus of the beam material
        Dim nnode, nelem As Short
        Dim nsec As Short
        Dim en2 As Short 'count of the node loads in the current load case
        Dim i_tot As Short
        Dim count, count_nnx, nel, nk As Short
        Dim help_count As Short
        Dim no_input As Short
        Dim nc_fix As Short 'value of 1 implies a cantilever, otherwise 2 supports
        Dim d_no As Short
        Dim pin_location As Short
        Dim band As Short
        Dim number_countsI As Integer
        Dim k_1, k_2, k_3, k_4, k_5, k_6, k_7, k_8 As Short   'MEMBER RELEASE CONDITIONS
        Dim l_step As Single 'distance between stations
        Dim sx As Double 'start node number for current member
        Dim fx As Double 'finishing node number for current member
        Dim l_t As Double 'temporary variable for length
        Dim a_t As Double 'temporary variable for X-section area
        Dim i_t As Double 'temporary variable for moment of inertia
        Dim c_t As Double 'temporary variable for cosX
        Dim s_t As Double 'temporary variable for sinX
        Dim w_start, w_diff, load_start, load_len, load_rest, load_end, load_right As Double
        Dim IlluMCalc, UMCalc As Double
        Dim BW As Double 'half bandwidth of the global stiffness matrix
        Dim pivot_value As Double
        Dim factor As Double
        Dim matrix_column As Double
        Dim temp(,) As Double 'element data
        Dim fix_data(,) As Double 'boundary conditions and reactions
        Dim NLD_temp(,) As Double
        Dim imom(,) As Double
        Dim gstiff(,) As Double 'global stiffness matrix in band storage
        Dim MATvector() As Double 'degree of freedom numbering
        Dim K(,) As Double 'member stiffness matrix
        Dim point() As Double
        Dim member_force() As Double
        Dim rvec() As Double 'load vector, replaced by the displacements

        ' There is one element between each pair of neighbouring nodes, so i_points nodes give
        ' i_points - 1 elements.
        nnode = i_points
        nelem = i_points - 1

        ' ND holds each node's x in column 1 and y in column 2. For each element, temp holds start
        ' node, end node, area, inertia and release type, and assembly later adds length, cos and
        ' sin.
        ReDim ND(nnode, 2)
        ReDim temp(nelem, 8)
        ' MATvector has one slot per degree of freedom: index 3*node-2 for x, 3*node-1 for y and
        ' 3*node for rotation.
        ReDim MATvector(3 * nnode)
        ReDim K(6, 6)
        ReDim point(6)
        ReDim member_force(12)
        ReDim nodal_load(nnode)

        ' Any free end makes a cantilever with a single support row; otherwise both ends are
        ' treated as supports.
        If ec_start = "free" Or ec_end = "free" Then
            'this condition applies if a cantilever is specified
            nc_fix = 1
        Else
            nc_fix = 2
        End If

        ' Stations are equally spaced; for example, a span of 10 with 11 nodes gives l_step 1.
        l_step = mSpan / (nnode - 1)

        For count = 1 To nnode

            ' Every node lies on y = 0, so every element later gets cos 1 and sin 0.
            ND(count, 1) = (count - 1) * l_step
            ND(count, 2) = 0.0

        Next

        'Changes to allow user defined single length of the beam
        ND(nnode, 1) = mSpan

        a_t = mArea
        i_t = mIbend

        For count = 1 To nelem
            'loop for each element
            temp(count, 1) = count
            temp(count, 2) = count + 1
            temp(count, 3) = a_t
            temp(count, 4) = i_t
            ' Release type 1 is fixed/fixed in memRelease, so every element is built fully
            ' continuous.
            temp(count, 5) = 1.0
        Next

        'find out if there are any loads on the beam
        mNode_loads = 0
        mNode_loadcount = 0
        mMember_loads = 0
        mLoadcount = 0
        ' count_memb_loads sets the node and member load counts, and en2 and nsec then size NLD
        ' and MLD below.
        count_memb_loads()
        en2 = mNode_loads
        nsec = mMember_loads

        i_tot = 0

        ' *************** if no loading ***************
        If en2 = 0 And nsec = 0 Then
            ' With no loads, the diagrams are cleared, SF_tot and BM_tot are reset to zero-filled
            ' arrays, and nothing is solved.
            mLoadsExist = False
            pic_comb.Image = Nothing
            pic_SFD.Image = Nothing
            pic_BMD.Image = Nothing
            lbl_shear.Text = ""
            lbl_moment.Text = ""
            ReDim SF_tot(i_points)

            ReDim BM_tot(i_points)
        Else

            'initialise the loading arrays
            If (en2 <> 0) Then
                ReDim NLD(en2, 3)
                ReDim NLD_temp(en2, 3)
            End If
            If (nsec <> 0) Then ReDim MLD(nsec, 11)

            If i_tot <> 0 Then ReDim imom(i_tot, 3)

            ' Each loadcomb row is dispatched by its type in column 2. A zero in the checked
            ' magnitude column exits the loop, so no later rows are processed.
            For count = 1 To array_count

                Select Case loadcomb(count, 2)
                    Case 1  'it's a point load
                        If loadcomb(count, 4) = 0 Then Exit For
                        calc_point((loadcomb(count, 4)), (loadcomb(count, 5)))
                    Case 2  'it's a fixed end moment input with clockwise moment from left start taken as positive
                        If loadcomb(count, 4) = 0 Then Exit For
                        ' The sign is flipped so that the clockwise-positive input reaches
                        ' calc_mom with the opposite sign.
                        calc_mom(-(loadcomb(count, 4)), loadcomb(count, 5))
                    Case 3 'the load due to a UDL is calculated here
                        If loadcomb(count, 4) = 0 Then Exit For
                        calc_UDL((loadcomb(count, 4)), loadcomb(count, 5), loadcomb(count, 6))
                    Case 4
                        'CASE (DATA 4) UNIFORM LOAD (start)W1, (end)W2, distance start load W1,W2, distance end load W1,W2
                        If loadcomb(count, 3) = 0 And loadcomb(count, 4) = 0 Then Exit For
                        calc_trap(loadcomb(count, 3), loadcomb(count, 4), loadcomb(count, 5), loadcomb(count, 6))
                    Case Else
                        MsgBox("Fall through in stiff_an.. calling member load calcs")
                End Select
            Next

            ' *************** BLOCK START (code sum the node loads in NLD) *********************
            For count = 1 To mNode_loads

                ' Entries with the same node and direction are merged into the first of them, and
                ' the later entry is zeroed, with node 0 marking it for removal. For example, two
                ' 5-unit y loads at node 3 become one load of 10 at node 3 plus one empty row.
                For count_nnx = 1 To mNode_loads

                    If count <> count_nnx Then

                        'Both node and direction must be equal before summing occurs
                        If NLD(count, 1) = NLD(count_nnx, 1) And NLD(count, 2) = NLD(count_nnx, 2) Then

                            NLD(count, 3) = NLD(count, 3) + NLD(count_nnx, 3)

                            NLD(count_nnx, 1) = 0
                            NLD(count_nnx, 2) = 0
                            NLD(count_nnx, 3) = 0

                        End If 'equality

                    End If 'matching condition to avoid self-matching
                Next count_nnx

            Next count
            ' *************** BLOCK END (end of code to sum the node loads in NLD *********************

            '********** BLOCK START (Trimming NLD of existing zeroes *********************
            en2 = 0

            'Increment the number of non-zero entries
            For count = 1 To mNode_loads

                NLD_temp(count, 1) = NLD(count, 1)
                NLD_temp(count, 2) = NLD(count, 2)
                NLD_temp(count, 3) = NLD(count, 3)

                ' A node number of 0 marks a merged entry, so only rows with a real node are
                ' counted.
                If NLD_temp(count, 1) <> 0 Then en2 = en2 + 1

            Next

            'Remove the existing zeroed entries.
            ReDim NLD(en2, 3)

            For count = 1 To mNode_loads
                If NLD_temp(count, 1) <> 0 Then
                    ' help_count starts at zero from its Dim and packs the surviving rows to the
                    ' front of the resized NLD.
                    help_count = help_count + 1
                    NLD(help_count, 1) = NLD_temp(count, 1)
                    NLD(help_count, 2) = NLD_temp(count, 2)
                    NLD(help_count, 3) = NLD_temp(count, 3)
                End If

            Next

            ' *************** BLOCK START (enforcing the boundary conditions) ***
            ReDim fix_data(2, 8)

            ' Each fix_data row holds the support node in column 1 and a restraint code in column
            ' 2 whose digits name the restrained directions: 1 for x, 2 for y, 3 for rotation.
            ' Columns 3 to 5 later receive the x, y and moment reactions.
            If nc_fix = 1 Then
                If ec_start = "fixed" And ec_end = "free" Then
                    fix_data(1, 1) = 1
                    fix_data(1, 2) = 123
                ElseIf ec_start = "free" And ec_end = "fixed" Then
                    fix_data(1, 1) = nnode
                    fix_data(1, 2) = 123
                End If
            Else
                Select Case ec_start
                    Case "pin"
                        fix_data(1, 1) = 1
                        fix_data(1, 2) = 12
                    Case "fixed"
                        fix_data(1, 1) = 1
                        fix_data(1, 2) = 123
                    Case "slide"
                        fix_data(1, 1) = 1
                        fix_data(1, 2) = 13
                    Case "free"
                    Case Else
                        ' End stops the whole application when the end condition is not
                        ' recognised.
                        MsgBox("fallthrough in calc_for.frm/stiff_analysis start")
                        End
                End Select

                Select Case ec_end
                    Case "pin"
                        fix_data(2, 1) = nnode
                        fix_data(2, 2) = 12
                    Case "fixed"
                        fix_data(2, 1) = nnode
                        fix_data(2, 2) = 123
                    Case "slide"
                        fix_data(2, 1) = nnode
                        fix_data(2, 2) = 13
                    Case "free"
                    Case Else
                        MsgBox("fallthrough in calc_for.frm/stiff_analysis end")
                        End
                End Select

            End If


            For count = 1 To 3 * nnode
                MATvector(count) = 0
            Next

            For count = 1 To nc_fix
                d_no = fix_data(count, 2)
                Do

                    ' Digits are taken from the right, and Mod binds before + and -. For node 4
                    ' with code 123, the loop marks DOFs 12, 11 and 10.
                    pin_location = 3 * fix_data(count, 1) - 3 + d_no Mod 10
                    MATvector(pin_location) = 1
                    d_no = d_no \ 10

                Loop Until d_no <= 0

            Next

            no_input = 0

            'number the free degrees of freedom, restrained ones get zero
            For count = 1 To 3 * nnode
                ' Restrained slots (marked 1) become 0, and free slots get consecutive equation
                ' numbers in DOF order. For example, three nodes pinned at both ends (code 12)
                ' leave DOFs 3, 4, 5, 6 and 9 free, numbered 1 to 5, so no_input is 5.
                If MATvector(count) = 1 Then
                Else
                    no_input = no_input + 1
                    MATvector(count) = no_input
                    Continue For
                End If

                MATvector(count) = 0

            Next

            ' gstiff stores only the upper band: row i, column j holds the global entry (i,
            ' i+j-1), so column 1 is the diagonal. rvec index 0 is never written and stays 0.
            ReDim gstiff(no_input, no_input)
            ReDim rvec(no_input)


            For count = 1 To no_input
                For count_nnx = 1 To no_input
                    gstiff(count, count_nnx) = 0
                Next

                rvec(count) = 0
            Next

            ' BW tracks the widest band column used, which is the half-bandwidth including the
            ' diagonal.
            BW = 0


            For nel = 1 To nelem
                sx = temp(nel, 1)
                fx = temp(nel, 2)

                ' Length, cos and sin are stored in temp columns 6 to 8 for reuse when handling
                ' member loads and recovering forces.
                temp(nel, 6) = Sqrt((ND(fx, 1) - ND(sx, 1)) ^ 2 + (ND(fx, 2) - ND(sx, 2)) ^ 2)
                temp(nel, 7) = (ND(fx, 1) - ND(sx, 1)) / temp(nel, 6)
                temp(nel, 8) = (ND(fx, 2) - ND(sx, 2)) / temp(nel, 6)

                a_t = temp(nel, 3)
                i_t = temp(nel, 4)
                l_t = temp(nel, 6)
                c_t = temp(nel, 7)
                s_t = temp(nel, 8)
                number_countsI = temp(nel, 5)

                ' The k factors scale each bending term. For a horizontal fixed/fixed member,
                ' K(2,2) is 12EI/L^3, and it drops to 3EI/L^3 when one end is released.
                memRelease(number_countsI, k_1, k_2, k_3, k_4, k_5, k_6, k_7, k_8)

                ' Only the upper triangle of the 6x6 member matrix is filled, and the assembly
                ' loop below reads nothing else.
                K(1, 1) = E_t * a_t * c_t ^ 2 / l_t + k_1 * E_t * i_t * s_t ^ 2 / l_t ^ 3
                K(1, 2) = E_t * a_t * s_t * c_t / l_t - k_1 * E_t * i_t * s_t * c_t / l_t ^ 3
                K(1, 3) = -k_2 * E_t * i_t * s_t / l_t ^ 2
                K(1, 4) = -K(1, 1)
                K(1, 5) = -K(1, 2)
                K(1, 6) = -k_3 * E_t * i_t * s_t / l_t ^ 2
                K(2, 2) = E_t * a_t * s_t ^ 2 / l_t + k_1 * E_t * i_t * c_t ^ 2 / l_t ^ 3
                K(2, 3) = k_2 * E_t * i_t * c_t / l_t ^ 2
                K(2, 4) = -K(1, 2)
                K(2, 5) = -K(2, 2)
                K(2, 6) = k_3 * E_t * i_t * c_t / l_t ^ 2
                K(3, 3) = k_4 * E_t * i_t / l_t
                K(3, 4) = -k_5 * E_t * i_t * s_t / l_t ^ 2
                K(3, 5) = k_5 * E_t * i_t * c_t / l_t ^ 2
                K(3, 6) = k_6 * E_t * i_t / l_t
                K(4, 4) = K(1, 1)
                K(4, 5) = K(1, 2)
                K(4, 6) = -k_7 * E_t * i_t * s_t / l_t ^ 2
                K(5, 5) = K(2, 2)
                K(5, 6) = k_7 * E_t * i_t * c_t / l_t ^ 2
                K(6, 6) = k_8 * E_t * i_t / l_t

                ' point maps the member's six local DOFs to global equation numbers, with 0 for a
                ' restrained DOF that is left out.
                point(1) = MATvector(3 * sx - 2)
                point(2) = MATvector(3 * sx - 1)
                point(3) = MATvector(3 * sx)
                point(4) = MATvector(3 * fx - 2)
                point(5) = MATvector(3 * fx - 1)
                point(6) = MATvector(3 * fx)

                'Code to add the K() member stiffness matrix into the global stiffness matrix
                For count = 1 To 6

                    If point(count) <> 0 Then

                        For count_nnx = count To 6

                            If point(count_nnx) <> 0 Then
                                ' l_t is reused here as the row number. Equation numbers grow with
                                ' node and direction, and the start node precedes the end node, so
                                ' point(count_nnx) is never below point(count) and the band column
                                ' is at least 1.
                                l_t = point(count)
                                matrix_column = point(count_nnx) - l_t + 1

                                If matrix_column > BW Then BW = matrix_column

                                gstiff(l_t, matrix_column) = gstiff(l_t, matrix_column) + K(count, count_nnx)
                            End If

                        Next
                    End If
                Next

            Next

            If i_tot = 0 Then
            Else
                For count = 1 To i_tot
                    pin_location = 3 * imom(count, 1) - 3 + imom(count, 2)
                    l_t = MATvector(pin_location)
                    gstiff(l_t, 1) = gstiff(l_t, 1) + imom(count, 3)
                Next
            End If

            For count = 1 To en2

                pin_location = 3 * NLD(count, 1) - 3 + NLD(count, 2)
                pin_location = MATvector(pin_location)
                ' Node loads are assigned rather than added, which relies on the merge above
                ' leaving one entry per node and direction. Loads on restrained DOFs are skipped
                ' here and handled in the reactions.
                If pin_location <> 0 Then rvec(pin_location) = NLD(count, 3)
            Next

            For count = 1 To nsec

                ' MLD columns are: 1 and 2 the member's nodes, 3 the load type (1 distributed, 2
                ' point), 4 and 5 the start and end intensity, 6 the distance to the load start, 7
                ' the load length. Columns 8 to 11 receive start shear, start moment, end shear
                ' and end moment.
                sx = MLD(count, 1)
                fx = MLD(count, 2)

                'locate the element that carries the current member load
                For nel = 1 To nelem
                    If temp(nel, 1) = sx Then
                        ' count_nnx keeps the last element whose start and end nodes match the
                        ' load's nodes.
                        If temp(nel, 2) = fx Then count_nnx = nel
                    End If
                Next

                w_start = MLD(count, 4)
                w_diff = MLD(count, 5) - w_start 'Linear variation in load
                load_start = MLD(count, 6)
                load_len = MLD(count, 7)
                l_t = temp(count_nnx, 6)
                c_t = temp(count_nnx, 7)
                s_t = temp(count_nnx, 8)

                ' load_rest is the gap from the load's end to the member end, and load_right is
                ' the distance from the load's start to the member end.
                load_rest = l_t - load_start - load_len
                load_end = load_start + load_len
                load_right = load_len + load_rest

                Select Case MLD(count, 3)
                    Case 1
                        GoTo trap_fem
                    Case 2
                        GoTo point_fem
                End Select
trap_fem:
                ' These are closed-form fixed-end moments for a linearly varying load over part of
                ' the member. For a full-span uniform load w = 2 on L = 6, they give MLD 9 = -6
                ' and MLD 11 = 6 with both shears -6, i.e. -wL^2/12, +wL^2/12 and -wL/2.
                IlluMCalc = load_right ^ 3 * (4 * l_t - 3 * load_right) - load_rest ^ 3 * (4 * l_t - 3 * load_rest)
                UMCalc = load_rest ^ 3 * (15 * load_rest * l_t - 20 * load_right * l_t - 12 * load_rest ^ 2 + 15 * load_rest * load_right) + load_right ^ 4 * (5 * l_t - 3 * load_right)
                MLD(count, 9) = -w_start / 12 / l_t ^ 2 * IlluMCalc - w_diff / 60 / load_len / l_t ^ 2 * UMCalc 'fixed end moment at the start
                IlluMCalc = load_end ^ 3 * (4 * l_t - 3 * load_end) - load_start ^ 3 * (4 * l_t - 3 * load_start)
                UMCalc = load_end ^ 3 * (15 * load_end * l_t - 20 * load_start * l_t - 12 * load_end ^ 2 + 15 * load_start * load_end) + load_start ^ 4 * (5 * l_t - 3 * load_start)
                MLD(count, 11) = w_start / 12 / l_t ^ 2 * IlluMCalc + w_diff / 60 / load_len / l_t ^ 2 * UMCalc 'fixed end moment at the end
                ' The start shear comes from moment equilibrium about the member end, and the end
                ' shear is the rest of the total load, so the two shears sum to minus the load
                ' resultant.
                MLD(count, 8) = (-w_start * load_len * (load_len / 2 + load_rest) - w_diff / 2 * load_len * (load_len / 3 + load_rest) + MLD(count, 9) + MLD(count, 11)) / l_t
                MLD(count, 10) = (-2 * w_start - w_diff) / 2 * load_len - MLD(count, 8) 'remainder of balance of forces for the end
                GoTo fem_done
point_fem:
                ' This is a point load w_start at a = load_start with b = load_rest. For example,
                ' 10 at a = 1 on L = 4 with load length 0 (b = 3) gives moments -5.625 and 1.875
                ' and shears -8.4375 and -1.5625, which sum to -10.
                MLD(count, 9) = -w_start * load_start * (load_rest / l_t) ^ 2
                MLD(count, 11) = w_start * load_rest * (load_start / l_t) ^ 2
                MLD(count, 8) = (-w_start * load_rest + MLD(count, 9) + MLD(count, 11)) / l_t
                MLD(count, 10) = (-w_start * load_start - MLD(count, 9) - MLD(count, 11)) / l_t
fem_done:

                'adjust the fixed end forces for the member release conditions
                Select Case temp(count_nnx, 5)
                    Case 1
                        GoTo release_done
                    Case 2
                        GoTo release_end
                    Case 3, 4
                        GoTo release_start
                End Select
release_start:
                MLD(count, 8) = MLD(count, 8) - 1.5 * MLD(count, 9) / l_t
                MLD(count, 10) = MLD(count, 10) + 1.5 * MLD(count, 9) / l_t
                MLD(count, 11) = MLD(count, 11) - MLD(count, 9) / 2
                MLD(count, 9) = 0
                If temp(count_nnx, 5) = 3 Then GoTo release_done
                GoTo release_both
release_end:
                MLD(count, 8) = MLD(count, 8) - 1.5 * MLD(count, 11) / l_t
                MLD(count, 10) = MLD(count, 10) + 1.5 * MLD(count, 11) / l_t
                MLD(count, 9) = MLD(count, 9) - MLD(count, 11) / 2
                MLD(count, 11) = 0
                GoTo release_done
release_both:
                MLD(count, 8) = MLD(count, 8) - MLD(count, 11) / l_t
                MLD(count, 10) = MLD(count, 10) + MLD(count, 11) / l_t
                MLD(count, 11) = 0
release_done:

                'Add the fixed end forces to the load vector
                pin_location = MATvector(3 * sx - 2)
                If pin_location <> 0 Then rvec(pin_location) = rvec(pin_location) + MLD(count, 8) * s_t
                pin_location = MATvector(3 * sx - 1)
                If pin_location <> 0 Then rvec(pin_location) = rvec(pin_location) - MLD(count, 8) * c_t
                pin_location = MATvector(3 * sx)
                If pin_location <> 0 Then rvec(pin_location) = rvec(pin_location) - MLD(count, 9)
                pin_location = MATvector(3 * fx - 2)
                If pin_location <> 0 Then rvec(pin_location) = rvec(pin_location) + MLD(count, 10) * s_t
                pin_location = MATvector(3 * fx - 1)
                If pin_location <> 0 Then rvec(pin_location) = rvec(pin_location) - MLD(count, 10) * c_t
                pin_location = MATvector(3 * fx)
                If pin_location <> 0 Then rvec(pin_location) = rvec(pin_location) - MLD(count, 11)
            Next

            'Solve the banded equations: forward elimination
            band = BW
            For count = 1 To no_input
                ' Near the last equations the band is cut so that no column runs past equation
                ' no_input. For example, with 5 equations and BW 3, row 4 uses 2 columns and row 5
                ' uses one.
                If count > no_input - BW + 1 Then band = no_input - count + 1
                pivot_value = gstiff(count, 1)
                For count_nnx = 1 To band
                    gstiff(count, count_nnx) = gstiff(count, count_nnx) / pivot_value
                Next
                rvec(count) = rvec(count) / pivot_value
                If band = 1 Then Continue For
                For nel = 2 To band
                    l_t = count + nel - 1
                    factor = gstiff(count, nel) * pivot_value
                    For count_nnx = nel To band
                        ' matrix_column shifts the column into row l_t's own band, where that
                        ' row's diagonal sits in column 1.
                        matrix_column = count_nnx - nel + 1
                        gstiff(l_t, matrix_column) = gstiff(l_t, matrix_column) - factor * gstiff(count, count_nnx)
                    Next
                    rvec(l_t) = rvec(l_t) - factor * rvec(count)
                Next
            Next

            'back substitution
            For count = 1 To no_input - 1
                ' Every row now has a unit diagonal, so the last unknown is already solved. Each
                ' earlier row subtracts at most BW - 1 later unknowns to the right of its
                ' diagonal.
                band = count
                If count > BW - 1 Then band = BW - 1
                For count_nnx = 1 To band
                    rvec(no_input - count) = rvec(no_input - count) - gstiff(no_input - count, count_nnx + 1) * rvec(no_input - count + count_nnx)
                Next
            Next

            'deflection and rotation at each node
            For count = 1 To nnode
                For count_nnx = 1 To 3
                    ' Restrained DOFs map to equation 0, whose rvec entry stays 0, so supports
                    ' read zero deflection and rotation.
                    d_no = MATvector(3 * count + count_nnx - 3)
                    If count_nnx = 2 Then delta_tot(count) = rvec(d_no)
                    If count_nnx = 3 Then rotation_tot(count) = rvec(d_no)
                Next
            Next

            ' Reaction columns are zeroed before element end forces are summed into them.
            For count = 1 To nc_fix
                fix_data(count, 3) = 0
                fix_data(count, 4) = 0
                fix_data(count, 5) = 0
            Next

            'member end forces
            For nel = 1 To nelem
                a_t = temp(nel, 3)
                i_t = temp(nel, 4)
                l_t = temp(nel, 6)
                c_t = temp(nel, 7)
                s_t = temp(nel, 8)
                count = 3 * temp(nel, 1) - 3
                For nk = 1 To 6
                    pin_location = MATvector(count + nk)
                    If pin_location = 0 Then
                        member_force(nk) = 0
                    Else
                        member_force(nk) = rvec(pin_location)
                    End If
                    ' count indexes the start node's DOFs for nk 1 to 3, then is reset at nk = 3
                    ' so that count + nk for nk 4 to 6 gives 3*end-2 to 3*end.
                    If nk = 3 Then count = 3 * temp(nel, 2) - 6
                Next
                number_countsI = temp(nel, 5)

                memRelease(number_countsI, k_1, k_2, k_3, k_4, k_5, k_6, k_7, k_8)

                ' member_force 7 to 9 are the start axial force, shear and moment from the end
                ' displacements, and 10 to 12 are the end values. The end moment follows from
                ' equilibrium of the unloaded member: -M_start + L*V_start.
                member_force(7) = a_t * E_t * ((member_force(1) - member_force(4)) * c_t + (member_force(2) - member_force(5)) * s_t) / l_t
                member_force(8) = k_1 * E_t * i_t * ((member_force(4) - member_force(1)) * s_t + (member_force(2) - member_force(5)) * c_t) / l_t ^ 3
                member_force(8) = member_force(8) + E_t * i_t * (k_2 * member_force(3) + k_3 * member_force(6)) / l_t ^ 2
                member_force(9) = (-k_2 * member_force(1) - k_5 * member_force(4)) * s_t + (k_2 * member_force(2) + k_5 * member_force(5)) * c_t
                member_force(9) = E_t * i_t * (member_force(9) / l_t ^ 2 + (k_4 * member_force(3) + k_6 * member_force(6)) / l_t)
                member_force(10) = -member_force(7)
                member_force(11) = -member_force(8)
                member_force(12) = -member_force(9) + l_t * member_force(8)

                ' The fixed-end forces of member loads are added back so that the end forces
                ' include loads acting between the nodes.
                If nsec <> 0 Then
                    For count = 1 To nsec
                        If temp(nel, 1) = MLD(count, 1) Then
                            If temp(nel, 2) = MLD(count, 2) Then
                                member_force(8) = member_force(8) + MLD(count, 8)
                                member_force(9) = member_force(9) + MLD(count, 9)
                                member_force(11) = member_force(11) + MLD(count, 10)
                                member_force(12) = member_force(12) + MLD(count, 11)
                            End If
                        End If
                    Next
                End If

                ' Each element writes its start and end node, and the next element overwrites the
                ' shared node. Interior nodes therefore keep the values from the element to their
                ' right, and only the last node keeps an end value.
                SF_tot(nel) = -member_force(8)
                BM_tot(nel) = member_force(9)
                SF_tot(nel + 1) = member_force(11)
                BM_tot(nel + 1) = -member_force(12)

                'support reactions
                For count = 1 To nc_fix
                    ' 7 selects the start-end forces when the support is the element's start node,
                    ' and 10 selects the end-end forces when it is the end node; otherwise this
                    ' support is skipped.
                    pin_location = 7
                    If temp(nel, 1) = fix_data(count, 1) Then
                    Else
                        pin_location = 10
                        If temp(nel, 2) <> fix_data(count, 1) Then Continue For
                    End If
                    ' End forces are rotated from member axes back to global x and y and summed
                    ' over each element that meets the support.
                    fix_data(count, 3) = fix_data(count, 3) + c_t * member_force(pin_location) - s_t * member_force(pin_location + 1)
                    fix_data(count, 4) = fix_data(count, 4) + s_t * member_force(pin_location) + c_t * member_force(pin_location + 1)
                    fix_data(count, 5) = fix_data(count, 5) + member_force(pin_location + 2)
                Next
            Next

            'node loads applied directly at the supports
            For count = 1 To nc_fix
                For count_nnx = 1 To en2
                    If fix_data(count, 1) = NLD(count_nnx, 1) Then
                        d_no = NLD(count_nnx, 2)
                        ' A node load applied at a support is subtracted from the reaction in its
                        ' own direction, since direction d maps to fix_data column 2 + d.
                        fix_data(count, 2 + d_no) = fix_data(count, 2 + d_no) - NLD(count_nnx, 3)
                    End If
                Next
            Next

            ' In US units only deflections are scaled by 12; rotations and forces stay as solved.
            If mUnits = "US" Then
                For count = 1 To nnode
                    delta_tot(count) = delta_tot(count) * 12
                Next
            End If
        End If

    End Sub
        ''' <summary>
        ''' Returns by reference the coefficients that multiply each EI term of the member
        ''' stiffness: k1 scales the EI/L^3 terms, k2, k3, k5 and k7 the EI/L^2 terms, and k4, k6
        ''' and k8 the EI/L terms.
        ''' </summary>
        Private Sub memRelease(ByRef t As Short, ByRef k1 As Short, ByRef k2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)

            'This subroutine supplies the front-end factor that go in front of each stiffness member to make it release or not
            k1 = 0
            k2 = 0
            k3 = 0
            k4 = 0
            k5 = 0
            k6 = 0
            k7 = 0
            k8 = 0
            Select Case t
                Case 1 '1=FIXED/FIXED
                    ' The values 12, 6, 4 and 2 give the full fixed/fixed beam stiffness terms.
                    k1 = 12
                    k2 = 6
                    k3 = 6
                    k4 = 4
                    k5 = -6
                    k6 = 2
                    k7 = -6
                    k8 = 4
                Case 2 '2=FIXED/PINNED
                    ' Type 2 keeps only the start-rotation terms (k2, k4, k5), with 3 in place of
                    ' 6 and 4, and every term involving the end rotation is zero.
                    k1 = 3
                    k2 = 3
                    k4 = 3
                    k5 = -3
                Case 3 '3=PINNED/FIXED
                    ' Type 3 mirrors type 2 for a released start, keeping only the end-rotation
                    ' terms.
                    k1 = 3
                    k3 = 3
                    k7 = -3
                    k8 = 3
            End Select

        End Sub


End Class
End Namespace
