' Runs a plane-frame stiffness analysis of the beam. The span is split into i_points equally
' spaced nodes joined by i_points-1 elements, and each node has x, y and rotation degrees of
' freedom. stiff_analysis calls the calc_ helpers for each loadcomb row and then reads the loads
' back from NLD and MLD. It restrains the end nodes from ec_start and ec_end, assembles a banded
' global stiffness matrix, adds equivalent nodal loads from member fixed-end forces, and solves by
' Gaussian elimination and back substitution. From the displacements it recovers SF_tot, BM_tot,
' delta_tot, rotation_tot and the support reactions in afs, using memRelease's coefficients both
' when assembling and when recovering forces.
#Region "Imports"

#End Region
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    ' The fields and controls this piece uses are declared once, in 008's frmBeamAnalysisUnits.vb and designer files.

    Private Sub stiff_analysis()

        '****************************************************************************
        'This procedure calculates S.F. & B.M along the span
        'It adds together the influences of the individual spans
        'and it then calculates the deflections at the user requested points
        'Mostly concerned with stresses so ignore slope & deflection, but
        'calc it anyway
        '****************************************************************************
        'Local variables
        Dim j, ij, k1, k2, k3, k4, k5, k6, k7, k8 As Short
        Dim NLD_store(,), pls(,) As Double
        Dim ks, kt As Double
        Dim a, c, no_of_displacements As Double
        Dim g As Short
        Dim cs, sn, w As Double
        Dim ECC As Single
        Dim E As Double = mYoungsModulus
        Dim ES() As Double
        Dim EO(,) As Double
        Dim disp() As Double
        Dim BC(,) As Double
        Dim bp() As Double
        Dim DR(,) As Double
        Dim c2, a1, a2 As Double
        Dim plg, pss, App, Bpp As Double
        Dim K, jk, n1, n3, r As Short
        Dim node1, node2 As Double
        Dim row, col As Double
        Dim jr, l As Double
        Dim nzst, NLPL, NMLD As Short
        Dim afs(,) As Double
        Dim member_type As Integer
        Dim maxb As Short
        Dim no_of_stiff_members, nlp As Short

        '********************************************************************************************************************
        'get the array ranges
        Dim member_capacity As Short = i_points
        ' maxb is the element count, one fewer than the node count, so i_points = 11 gives
        ' elements 1 to 10.
        maxb = i_points - 1

        'Declare array of element definitions ie member/node relationships (j, node 1, node 2), j=1 to no of elements
        ReDim ND(member_capacity, 2)
        ' DR columns: 1 and 2 end nodes, 3 area, 4 second moment, 5 release type, 6 length, 7
        ' cosine, 8 sine; columns 6 to 8 are filled during assembly.
        ReDim DR(maxb, 8)
        ' disp holds three entries per node (x, y and rotation at 3n-2, 3n-1 and 3n); it first
        ' flags restraints and later holds each free dof's equation number, with 0 meaning
        ' restrained.
        ReDim disp(3 * member_capacity)
        ReDim EO(6, 6)
        ReDim ES(6)
        ' point_load 1 to 6 hold an element's end displacements; 7 to 12 hold its axial force,
        ' shear and moment at node 1 and then at node 2.
        Dim point_load(12) As Double
        ReDim nodal_load(member_capacity)

        ' One support row is used when either end is free (cantilever), two otherwise; this count
        ' bounds every later loop over afs.
        If ec_start = "free" Or ec_end = "free" Then
            no_of_stiff_members = 1
        Else
            no_of_stiff_members = 2
        End If
        ' Example: mSpan = 10 and i_points = 11 give ECC = 1, so the nodes lie at x = 0, 1, ...,
        ' 10 on the y = 0 axis.
        ECC = mSpan / (member_capacity - 1) 'spacing between mid ordinates on curve
        'Now generate data for the node array (i, x coord,y coord)
        For K = 1 To member_capacity
            ND(K, 1) = (K - 1) * ECC
            ND(K, 2) = 0
        Next K
        ' The last node is set to mSpan exactly so that rounding in the Single spacing cannot
        ' shorten the beam.
        ND(member_capacity, 1) = mSpan

        '************************************************************************************************************************
        'construct the element array (j, inode 1,node 2,area, I bend, member type)
        a = mArea
        c = mIbend
        For K = 1 To maxb
            ' Element K runs from node K to node K+1, all with the same section, and release type
            ' 1 gives every element moment-resisting ends.
            DR(K, 1) = K
            DR(K, 2) = K + 1
            DR(K, 3) = a
            DR(K, 4) = c
            DR(K, 5) = 1
        Next K
        ' The load counters are cleared so the counts read just after count_memb_loads start from
        ' zero.
        mNode_loads = 0
        mNode_loadcount = 0
        mMember_loads = 0
        mLoadcount = 0

        '******************************************************************************************************************
        count_memb_loads()
        NLPL = mNode_loads
        NMLD = mMember_loads
        nlp = 0
        ' With no node or member loads the solve is skipped: the plots and labels are cleared and
        ' SF_tot and BM_tot are reset to zeros.
        If NLPL = 0 And NMLD = 0 Then

            mLoadsExist = False
            pic_comb.Image = Nothing
            pic_SFD.Image = Nothing
            pic_BMD.Image = Nothing
            lbl_shear.Text = ""
            lbl_moment.Text = ""
            ReDim SF_tot(i_points)
            ReDim BM_tot(i_points)
        Else
            'there is no need for all this stuff if we arent going to do the calcs

            '******************************************************************************************************************
            If NLPL <> 0 Then
                ' NLD columns are node, direction (1 x, 2 y, 3 rotation) and value; NLD_store is a
                ' copy used while compacting; MLD columns 8 to 11 later hold fixed-end forces.
                ReDim NLD(NLPL, 3)
                ReDim NLD_store(NLPL, 3)
            End If
            If NMLD <> 0 Then
                ReDim MLD(NMLD, 11)
            End If
            If nlp <> 0 Then
                ReDim pls(nlp, 3)
            End If

            '*****************************************************************************************************
            'MasterLoadCases loop start

            For K = 1 To array_count
                ' loadcomb column 2 selects the load kind; the loop stops at the first row whose
                ' magnitude (column 4, or columns 3 and 4 for a trapezoid) is zero, so later rows
                ' are not read.
                Select Case loadcomb(K, 2)
                    Case 1
                        If loadcomb(K, 4) = 0 Then
                            Exit For
                        Else
                            calc_point(loadcomb(K, 4), loadcomb(K, 5))
                        End If
                    Case 2
                        If loadcomb(K, 4) = 0 Then
                            Exit For
                        Else
                            ' The moment magnitude is passed with its sign reversed.
                            calc_mom(-loadcomb(K, 4), loadcomb(K, 5))
                        End If
                    Case 3
                        If loadcomb(K, 4) = 0 Then
                            Exit For
                        Else

                            calc_UDL(loadcomb(K, 4), loadcomb(K, 5), loadcomb(K, 6))
                        End If
                    Case 4
                        If loadcomb(K, 3) = 0 And loadcomb(K, 4) = 0 Then
                            Exit For
                        Else

                            calc_trap(loadcomb(K, 3), loadcomb(K, 4), loadcomb(K, 5), loadcomb(K, 6))
                        End If
                    Case Else
                        MsgBox("Fall through in stiff_an.. calling member load calcs")
                End Select
            Next K
            'combine node loads acting at the same node and direction
            For K = 1 To mNode_loads
                For ij = 1 To mNode_loads
                    If K <> ij Then
                        ' Duplicates are folded into the first matching entry and the others
                        ' zeroed; since nodes are numbered from 1, a zero node marks a removed
                        ' entry. Example: loads 5 and -2 at node 3, direction 2 become one load of
                        ' 3.
                        If NLD(K, 1) = NLD(ij, 1) And NLD(K, 2) = NLD(ij, 2) Then
                            NLD(K, 3) = NLD(K, 3) + NLD(ij, 3)
                            NLD(ij, 1) = 0
                            NLD(ij, 2) = 0
                            NLD(ij, 3) = 0
                        End If
                    End If
                Next ij
            Next K
            ' NLPL is recounted as the surviving entries so that NLD can be shrunk to just those.
            NLPL = 0
            For K = 1 To mNode_loads
                NLD_store(K, 1) = NLD(K, 1)
                NLD_store(K, 2) = NLD(K, 2)
                NLD_store(K, 3) = NLD(K, 3)
                If NLD_store(K, 1) <> 0 Then
                    NLPL = NLPL + 1
                End If
            Next K
            ReDim NLD(NLPL, 3)

            For K = 1 To mNode_loads
                If NLD_store(K, 1) <> 0 Then
                    ' j starts at zero as a fresh local, so the surviving loads are packed into
                    ' NLD rows 1 to NLPL in their original order.
                    j = j + 1
                    NLD(j, 1) = NLD_store(K, 1)
                    NLD(j, 2) = NLD_store(K, 2)
                    NLD(j, 3) = NLD_store(K, 3)
                End If
            Next K

            '*********************************************************************************************************

            ' That's all the data read.  Now construct the support condition array
            ReDim afs(2, 8)
            'Do both ends of the beam first

            If no_of_stiff_members = 1 Then 'ie a cantilever
                ' afs columns: 1 node, 2 restraint code whose decimal digits name the restrained
                ' directions, and 3 to 5 the x, y and moment reactions accumulated later.
                If ec_start = "fixed" And ec_end = "free" Then
                    afs(1, 1) = 1
                    afs(1, 2) = 123
                ElseIf ec_start = "free" And ec_end = "fixed" Then
                    afs(1, 1) = member_capacity
                    afs(1, 2) = 123
                End If

            Else
                Select Case ec_start
                    Case "pin"
                        afs(1, 1) = 1
                        afs(1, 2) = 12 'restrain directions 1 & 2
                    Case "fixed"
                        afs(1, 1) = 1
                        afs(1, 2) = 123 'restrain directions 1 & 2 & 3
                    Case "slide"
                        afs(1, 1) = 1
                        afs(1, 2) = 13 'restrain direction 1 and 3 only
                    Case "free"

                    Case Else
                        MsgBox("fallthrough in calc_for.frm/stiff_analysis start")
                        End
                End Select
                Select Case ec_end
                    Case "pin"
                        afs(2, 1) = member_capacity
                        afs(2, 2) = 12
                    Case "fixed"
                        afs(2, 1) = member_capacity
                        afs(2, 2) = 123
                    Case "slide"
                        afs(2, 1) = member_capacity
                        afs(2, 2) = 13
                    Case "free"

                    Case Else
                        MsgBox("fallthrough in calc_for.frm/stiff_analysis end")
                        End
                End Select
            End If

            '*************************************************************************************************
            'clear the columns that we are going to be using - ready to accumulate displacement AND REACTIONS
            For K = 1 To 3 * member_capacity
                disp(K) = 0  ' node displacement dim reduced
            Next K
            'mark the restrained degrees of freedom
            For K = 1 To no_of_stiff_members
                ' Each digit of the restraint code is peeled off with Mod 10 and integer division.
                ' Example: code 123 at node 1 flags disp(3), then disp(2), then disp(1).
                r = afs(K, 2)
                Do
                    n1 = 3 * afs(K, 1) - 3 + r Mod 10
                    disp(n1) = 1
                    r = r \ 10
                Loop While r > 0
            Next K
            'number the free degrees of freedom
            nzst = 0
            ' Free entries are numbered 1, 2, ... in dof order and restrained ones become 0.
            ' Example: three nodes pinned at nodes 1 and 3 give disp = 0,0,1,2,3,4,0,0,5 and nzst
            ' = 5.
            For K = 1 To 3 * member_capacity
                If disp(K) = 1 Then
                Else
                    nzst = nzst + 1
                    disp(K) = nzst
                    GoTo line1277
                End If
                disp(K) = 0
line1277:
            Next K
            ' BC is stored banded: BC(row, 1) is the diagonal and BC(row, c) the coupling to
            ' equation row + c - 1, so only the upper half is kept.
            ReDim BC(nzst, nzst)
            ReDim bp(nzst)

            For K = 1 To nzst
                For ij = 1 To nzst
                    BC(K, ij) = 0
                Next ij
                bp(K) = 0
            Next K
            no_of_displacements = 0
            'loop for each member
            For jk = 1 To maxb
                node1 = DR(jk, 1)
                node2 = DR(jk, 2)
                ' Length and direction cosines come from the node coordinates; every node has y =
                ' 0 here, so sn is 0 and cs is 1, but the formulas keep the general plane-frame
                ' form.
                DR(jk, 6) = System.Math.Sqrt((ND(node2, 1) - ND(node1, 1)) ^ 2 + (ND(node2, 2) - ND(node1, 2)) ^ 2)
                DR(jk, 7) = (ND(node2, 1) - ND(node1, 1)) / DR(jk, 6)
                DR(jk, 8) = (ND(node2, 2) - ND(node1, 2)) / DR(jk, 6)
                'GET THE MEMBER PROPERTIES
                a = DR(jk, 3)
                c = DR(jk, 4)
                w = DR(jk, 6)
                cs = DR(jk, 7)
                sn = DR(jk, 8)
                member_type = DR(jk, 5)
                ' memRelease sets k1 to k8 by reference from the element's release type before the
                ' stiffness terms are built.
                memRelease(member_type, k1, k2, k3, k4, k5, k6, k7, k8)

                ' EO is the upper triangle of the 6 by 6 element stiffness in global axes, ordered
                ' x, y, rotation at node 1 then at node 2; the lower half is never filled because
                ' assembly reads only ij >= K.
                EO(1, 1) = E * a * cs ^ 2 / w + k1 * E * c * sn ^ 2 / w ^ 3
                EO(1, 2) = E * a * sn * cs / w - k1 * E * c * sn * cs / w ^ 3
                EO(1, 3) = -k2 * E * c * sn / w ^ 2
                EO(1, 4) = -EO(1, 1)
                EO(1, 5) = -EO(1, 2)
                EO(1, 6) = -k3 * E * c * sn / w ^ 2
                EO(2, 2) = E * a * sn ^ 2 / w + k1 * E * c * cs ^ 2 / w ^ 3
                EO(2, 3) = k2 * E * c * cs / w ^ 2
                EO(2, 4) = -EO(1, 2)
                EO(2, 5) = -EO(2, 2)
                EO(2, 6) = k3 * E * c * cs / w ^ 2
                EO(3, 3) = k4 * E * c / w
                EO(3, 4) = -k5 * E * c * sn / w ^ 2
                EO(3, 5) = k5 * E * c * cs / w ^ 2
                EO(3, 6) = k6 * E * c / w
                EO(4, 4) = EO(1, 1)
                EO(4, 5) = EO(1, 2)
                EO(4, 6) = -k7 * E * c * sn / w ^ 2
                EO(5, 5) = EO(2, 2)
                EO(5, 6) = k7 * E * c * cs / w ^ 2
                EO(6, 6) = k8 * E * c / w
                'degree of freedom numbers at each end of the member
                ES(1) = disp(3 * node1 - 2)
                ES(2) = disp(3 * node1 - 1)
                ES(3) = disp(3 * node1)
                ES(4) = disp(3 * node2 - 2)
                ES(5) = disp(3 * node2 - 1)
                ES(6) = disp(3 * node2)
                For K = 1 To 6
                    If ES(K) <> 0 Then
                        For ij = K To 6
                            If ES(ij) <> 0 Then
                                row = ES(K)
                                ' col turns the global column into its band position, and the
                                ' largest col seen becomes the half-bandwidth used by the solver.
                                ' Example: ES = 1 to 6 gives col up to 6.
                                col = ES(ij) - row + 1
                                If col > no_of_displacements Then
                                    no_of_displacements = col
                                End If
                                BC(row, col) = BC(row, col) + EO(K, ij)
                            End If
                        Next ij
                    End If
                Next K
                '*******************************
            Next jk
            'add any support point loads into the stiffness matrix
            If nlp = 0 Then
            Else
                For K = 1 To nlp
                    n1 = 3 * pls(K, 1) - 3 + pls(K, 2)
                    row = disp(n1)
                    BC(row, 1) = BC(row, 1) + pls(K, 3)
                Next K
            End If
            'the RHS of the equation is set from the externally applied node loads
            For K = 1 To NLPL
                n1 = 3 * NLD(K, 1) - 3 + NLD(K, 2)
                n1 = disp(n1)
                ' Loads at the same node and direction were merged earlier, so plain assignment is
                ' used here. A load on a restrained dof goes straight to the support.
                If n1 <> 0 Then
                    bp(n1) = NLD(K, 3)
                End If
            Next K

            For K = 1 To NMLD
                'find which node is node1 and which is node2
                node1 = MLD(K, 1)
                node2 = MLD(K, 2)
                For jk = 1 To maxb
                    ' The element carrying this member load is found by matching both end nodes;
                    ' ij keeps the last match.
                    If DR(jk, 1) = node1 Then
                        If DR(jk, 2) = node2 Then
                            ij = jk
                        End If
                    End If
                Next jk

                'load type and sign
                plg = MLD(K, 4)
                pss = MLD(K, 5) - plg
                App = MLD(K, 6)
                Bpp = MLD(K, 7)
                w = DR(ij, 6)
                cs = DR(ij, 7)
                sn = DR(ij, 8)

                ' App is the distance from node 1 to the start of the load and Bpp its loaded
                ' length, so a1 is the unloaded length to node 2, a2 the distance from the load
                ' start to node 2, and c2 the distance from node 1 to the load end; pss is the
                ' rise from start to end intensity.
                a1 = w - App - Bpp
                c2 = App + Bpp
                a2 = Bpp + a1
                ' MLD column 3 is the load kind: 2 jumps to the point-load formulas, other kinds
                ' use the distributed formulas, and a negative kind raises run-time error 5.
                Select Case System.Math.Round(MLD(K, 3))
                    Case Is < 0
                        Error 5
                    Case 1
                    Case 2
                        GoTo point_fem
                    Case Else
                        ks = a2 ^ 3 * (4 * w - 3 * a2) - a1 ^ 3 * (4 * w - 3 * a1)
                        kt = a1 ^ 3 * (15 * a1 * w - 20 * a2 * w - 12 * a1 ^ 2 + 15 * a1 * a2) + a2 ^ 4 * (5 * w - 3 * a2)
                End Select

                'solve the FEM for UDL / trapezoidal load
                MLD(K, 9) = -plg / 12 / w ^ 2 * ks - pss / 60 / Bpp / w ^ 2 * kt
                ks = c2 ^ 3 * (4 * w - 3 * c2) - App ^ 3 * (4 * w - 3 * App)
                kt = c2 ^ 3 * (15 * c2 * w - 20 * App * w - 12 * c2 ^ 2 + 15 * App * c2) + App ^ 4 * (5 * w - 3 * App)
                MLD(K, 11) = plg / 12 / w ^ 2 * ks + pss / 60 / Bpp / w ^ 2 * kt
                ' The node 1 shear comes from moment equilibrium about node 2 including both end
                ' moments, and the node 2 shear from vertical equilibrium with the total load.
                MLD(K, 8) = (-plg * Bpp * (Bpp / 2 + a1) - pss / 2 * Bpp * (Bpp / 3 + a1) + MLD(K, 9) + MLD(K, 11)) / w
                MLD(K, 10) = (-2 * plg - pss) / 2 * Bpp - MLD(K, 8)
                GoTo fem_done

point_fem:
                'solve the FEM for concentrated load
                MLD(K, 9) = -plg * App * (a1 / w) ^ 2
                MLD(K, 11) = plg * a1 * (App / w) ^ 2
                MLD(K, 8) = (-plg * a1 + MLD(K, 9) + MLD(K, 11)) / w
                MLD(K, 10) = (-plg * App - MLD(K, 9) - MLD(K, 11)) / w
fem_done:

                'apply the member end releases
                Select Case System.Math.Round(DR(ij, 5))
                    Case Is < 0
                        Error 5
                    Case 1

                    Case 2

                        ' The released node 2 moment is removed by adding half of it, sign
                        ' reversed, to node 1 and balancing the shears by 1.5 M / w, as for a
                        ' propped end.
                        MLD(K, 8) = MLD(K, 8) - (1.5 * MLD(K, 11) / w)
                        MLD(K, 10) = MLD(K, 10) + (1.5 * MLD(K, 11) / w)
                        MLD(K, 9) = MLD(K, 9) - (MLD(K, 11) / 2)
                        MLD(K, 11) = 0

                    Case Else

                        ' The same treatment for a released node 1 moment, carried to node 2.
                        MLD(K, 8) = MLD(K, 8) - (1.5 * MLD(K, 9) / w)
                        MLD(K, 10) = MLD(K, 10) + (1.5 * MLD(K, 9) / w)
                        MLD(K, 11) = MLD(K, 11) - (MLD(K, 9) / 2)
                        MLD(K, 9) = 0
                        ' For types other than 3 the remaining node 2 moment is also removed,
                        ' leaving a simply supported element whose shears change by M / w.
                        If DR(ij, 5) <> 3 Then
                            MLD(K, 8) = MLD(K, 8) - (MLD(K, 11) / w)
                            MLD(K, 10) = MLD(K, 10) + (MLD(K, 11) / w)
                            MLD(K, 11) = 0
                        End If

                End Select

                'add the initial reaction forces into the RHS of the B(ij)[u]=P(i) equation
                'Assume that the node_load entries to the right have been placed into RHS allready
                'Subtract the rotation and displacement values from the BM-S array
                n1 = disp(3 * node1 - 2)
                Select Case n1
                    Case 0
                    Case Else
                        bp(n1) = bp(n1) + MLD(K, 8) * sn
                End Select
                n1 = disp(3 * node1 - 1)
                Select Case n1
                    Case 0
                    Case Else
                        bp(n1) = bp(n1) - MLD(K, 8) * cs
                End Select
                n1 = disp(3 * node1)
                Select Case n1
                    Case 0
                    Case Else
                        bp(n1) = bp(n1) - MLD(K, 9)
                End Select
                n1 = disp(3 * node2 - 2)
                Select Case n1
                    Case 0
                    Case Else
                        bp(n1) = bp(n1) + MLD(K, 10) * sn
                End Select
                n1 = disp(3 * node2 - 1)
                Select Case n1
                    Case 0
                    Case Else
                        bp(n1) = bp(n1) - MLD(K, 10) * cs
                End Select
                n1 = disp(3 * node2)
                Select Case n1
                    Case 0
                    Case Else
                        bp(n1) = bp(n1) - MLD(K, 11)
                End Select
            Next K

            'solve the banded equations
            g = no_of_displacements
            ' Banded Gaussian elimination without pivoting: each row is divided by its diagonal
            ' and then subtracted from the rows below it inside the band. Near the end g shrinks
            ' so the band stops at nzst; for example, with nzst = 10 and a band of 6, row 6 uses g
            ' = 5 and row 10 uses g = 1 and is only normalized.
            For K = 1 To nzst
                If K > nzst - no_of_displacements + 1 Then
                    g = (nzst - K) + 1
                End If
                ' Every pivot l must be nonzero, which needs enough restraint to stop the beam
                ' moving as a rigid body.
                l = BC(K, 1)
                For ij = 1 To g
                    BC(K, ij) = BC(K, ij) / l
                Next ij
                bp(K) = bp(K) / l
                If g = 1 Then
                    Continue For
                End If
                For jk = 2 To g
                    row = (K + jk) - 1
                    ' Multiplying by l restores the row's coefficient as it was before
                    ' normalizing, which by symmetry is the entry of equation row being
                    ' eliminated.
                    jr = BC(K, jk) * l
                    For ij = jk To g
                        col = (ij - jk) + 1
                        BC(row, col) = BC(row, col) - jr * BC(K, ij)
                    Next ij
                    bp(row) = bp(row) - jr * bp(K)
                Next jk
            Next K

            'back substitution
            For K = 1 To nzst - 1
                ' Rows already have a unit diagonal, so bp(nzst) is final and each earlier row
                ' subtracts its band entries times values already solved; g caps the reach at the
                ' half-bandwidth minus one.
                g = K
                If K > no_of_displacements - 1 Then g = no_of_displacements - 1
                For ij = 1 To g
                    bp(nzst - K) = bp(nzst - K) - BC(nzst - K, ij + 1) * bp(nzst - K + ij)
                Next ij
            Next K
            For K = 1 To member_capacity
                For ij = 1 To 3
                    ' For a restrained dof r is 0, and bp(0), which the solver never writes, stays
                    ' zero, so supports show no movement.
                    r = disp(3 * K + ij - 3)
                    If ij = 2 Then
                        delta_tot(K) = bp(r)
                    End If
                    If ij = 3 Then
                        rotation_tot(K) = bp(r)
                    End If
                Next ij
            Next K

            For K = 1 To no_of_stiff_members
                afs(K, 3) = 0
                afs(K, 4) = 0
                afs(K, 5) = 0
            Next K

            For jk = 1 To maxb

                'initialisations
                a = DR(jk, 3)
                c = DR(jk, 4)
                w = DR(jk, 6)
                cs = DR(jk, 7)
                sn = DR(jk, 8)
                ' K is offset so that K + n3 reaches the node 1 dofs for n3 = 1 to 3; the reset
                ' after n3 = 3 makes n3 = 4 to 6 reach the node 2 dofs.
                K = 3 * DR(jk, 1) - 3
                For n3 = 1 To 6
                    n1 = disp(K + n3)
                    If n1 = 0 Then
                        point_load(n3) = 0
                    Else
                        point_load(n3) = bp(n1)
                    End If
                    If n3 = 3 Then K = 3 * DR(jk, 2) - 6
                Next n3

                '*********************************************************
                member_type = DR(jk, 5)
                memRelease(member_type, k1, k2, k3, k4, k5, k6, k7, k8)

                ' point_load 7 to 9 are the axial force, shear and moment at node 1, found from k1
                ' to k8 and the end displacements.
                point_load(7) = a * E * ((point_load(1) - point_load(4)) * cs + (point_load(2) - point_load(5)) * sn) / w
                point_load(8) = k1 * E * c * ((point_load(4) - point_load(1)) * sn + (point_load(2) - point_load(5)) * cs) / w ^ 3
                point_load(8) = point_load(8) + E * c * (k2 * point_load(3) + k3 * point_load(6)) / w ^ 2
                point_load(9) = (-k2 * point_load(1) - k5 * point_load(4)) * sn + (k2 * point_load(2) + k5 * point_load(5)) * cs
                point_load(9) = E * c * (point_load(9) / w ^ 2 + (k4 * point_load(3) + k6 * point_load(6)) / w)

                point_load(10) = -point_load(7)
                point_load(11) = -point_load(8)
                ' The far-end values follow from element equilibrium: equal and opposite axial
                ' force and shear, and a moment of -M1 + w * V1.
                point_load(12) = -point_load(9) + w * point_load(8)

                If NMLD = 0 Then

                Else

                    'Add in the Member Load's reaction forces
                    For K = 1 To NMLD
                        'find the load coefficients
                        If DR(jk, 1) = MLD(K, 1) Then
                            If DR(jk, 2) = MLD(K, 2) Then
                                ' The fixed-end forces of every member load on this element are
                                ' added so the end forces include the load carried between its
                                ' nodes.
                                point_load(8) = point_load(8) + MLD(K, 8)
                                point_load(9) = point_load(9) + MLD(K, 9)
                                point_load(11) = point_load(11) + MLD(K, 10)
                                point_load(12) = point_load(12) + MLD(K, 11)
                            End If
                        End If
                    Next K
                End If
                ' Node jk takes this element's start values and node jk+1 its end values; the next
                ' element overwrites node jk+1, so an interior node keeps the values from the
                ' element to its right and only the last node keeps end values.
                SF_tot(jk) = -point_load(8)
                BM_tot(jk) = point_load(9)
                SF_tot(jk + 1) = point_load(11)
                BM_tot(jk + 1) = -point_load(12)

                For K = 1 To no_of_stiff_members
                    n1 = 7
                    ' Only elements touching a support node contribute: n1 picks the node 1 forces
                    ' (7 to 9) or node 2 forces (10 to 12), which are turned back to global x and
                    ' y with cs and sn and summed into afs columns 3 to 5.
                    If DR(jk, 1) = afs(K, 1) Then
                    ElseIf DR(jk, 2) = afs(K, 1) Then
                        n1 = 10
                    Else
                        GoTo line1258x
                    End If

                    'found the element so update the force/moment
                    'reaction at that node
                    afs(K, 3) = afs(K, 3) + cs * point_load(n1) - sn * point_load(n1 + 1)
                    afs(K, 4) = afs(K, 4) + sn * point_load(n1) + cs * point_load(n1 + 1)
                    afs(K, 5) = afs(K, 5) + point_load(n1 + 2)
line1258x:
                Next K
            Next jk

            'Now scan all the initial loads and add to the stored values
            For K = 1 To no_of_stiff_members
                For ij = 1 To NLPL
                    ' Node loads applied straight at a support node are subtracted from that
                    ' support's reaction in the column for their direction, 2 + r, giving columns
                    ' 3 to 5.
                    If afs(K, 1) = NLD(ij, 1) Then
                        r = NLD(ij, 2)
                        afs(K, 2 + r) = afs(K, 2 + r) - NLD(ij, 3)
                    End If
                Next ij
            Next K

            'scale the deflections when US units are selected
            If mUnits = "US" Then
                ' Only the deflections are scaled, by 12; rotations, shears and moments are left
                ' as computed.
                For K = 1 To member_capacity
                    delta_tot(K) = delta_tot(K) * 12
                Next K
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns by reference the stiffness coefficients for a release type: type 1 gives the
    ''' fixed-fixed set 12, 6, 6, 4, -6, 2, -6, 4; type 2 leaves k8 zero, so node 2 has no
    ''' rotational stiffness; type 3 leaves k4 zero, so node 1 has none; any other type leaves all
    ''' eight at zero, keeping only axial stiffness.
    ''' </summary>
    Private Sub memRelease(ByRef t As Short, ByRef k1 As Short, ByRef k2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)
        ' All coefficients start at zero so that each case sets only the ones it needs.
        k1 = 0
        k2 = 0
        k3 = 0
        k4 = 0
        k5 = 0
        k6 = 0
        k7 = 0
        k8 = 0
        'Set up the release conditions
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
