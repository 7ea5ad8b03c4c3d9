' Runs a linear direct-stiffness analysis of one straight beam for the form. The span is split
' into i_points equally spaced nodes, each with three degrees of freedom, and the free ones are
' numbered from the end conditions. A banded upper-triangle global stiffness matrix is built from
' 6x6 member matrices whose bending terms come from memRelease. Loads are read from NLD and MLD
' after the calc_ routines have run for each loadcomb row, and are added to the load vector
' sysdis. Banded Gaussian elimination and back substitution give displacements for delta_tot and
' rotation_tot, and member end forces then fill SF_tot, BM_tot and the support reactions in jlo.
Option Strict Off
Option Explicit On
Partial Friend Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form
#Region "Member Variables"
#End Region
#Region "Drawing Variables"
#End Region
    ''' <summary>
    ''' Works on form-level arrays. ND holds node x and y. brel holds, per member, its two nodes,
    ''' area, I, release type, length, cos and sine. membrel maps each node DOF (3*node-3+direction)
    ''' to an equation number, or to 0 when restrained. i_points must be at least 2, because dist
    ''' divides by mnodes-1.
    ''' </summary>
    Private Sub stiff_analysis()
        Dim joint, bar2, k1, k2, k3, k4, k5, k6, k7, k8 As Short
        Dim strnod(,), loaddis(,) As Double
        Dim pp, qq As Double
        Dim area1, Ibending, maxband As Double
        Dim bnd As Short
        Dim cos As Double
        Dim dist As Single
        Dim Youngs_modulus As Double = mYoungsModulus
        Dim vardis(), membrel() As Double
        Dim stfa(,), sysstf(,) As Double
        Dim x, y As Double
        Dim k As Short
        Dim nod1, nod2 As Double
        Dim rescode, bar, temp As Short
        Dim leng As Double
        Dim sysdis() As Double
        Dim error1 As Short
        Dim col As Double
        Dim brel(,) As Double
        Dim lcount As Short
        Dim factor As Double
        Dim row, nlcnt, tempos As Short
        Dim mnodes As Short
        Dim reaction_factor, nodec As Short
        Dim pivot As Double
        Dim jlo(,) As Double
        Dim sine As Double
        Dim reltype As Integer
        Dim memdis() As Double
        Dim alfa, beta, lextrn, dis2, z1 As Double
        Dim lpoint As Double
        mnodes = i_points
        tempos = i_points - 1
        ' Arrays are used from index 1; index 0 matters only for sysdis, further down.
        ReDim ND(mnodes, 2), brel(tempos, 8), membrel(3 * mnodes), stfa(6, 6), vardis(6)
        memdis = New Double(12) {}
        ReDim nodal_load(mnodes)
        ' reaction_factor is the number of supported ends, and it bounds every loop over the rows
        ' of jlo.
        If ec_start = "free" Or ec_end = "free" Then
            reaction_factor = 1
        Else : reaction_factor = 2
        End If
        '.............define node co-ordinates
        dist = mSpan / (mnodes - 1)
        For k = 1 To mnodes
            ND(k, 1) = (k - 1) * dist : ND(k, 2) = 0
        Next
        ' The last node is set to mSpan exactly, so rounding in the Single spacing cannot leave
        ' the beam short or long.
        ND(mnodes, 1) = mSpan
        '...............define member relationships
        area1 = mArea : Ibending = mIbend
        ' Member k joins node k to node k+1. It gets release type 1 (rigid), so memRelease returns
        ' the full bending coefficients for it.
        For k = 1 To tempos
            brel(k, 1) = k : brel(k, 2) = k + 1
            brel(k, 3) = area1
            brel(k, 4) = Ibending : brel(k, 5) = 1
        Next
        'define the number of loads and check
        mNode_loads = 0
        mNode_loadcount = 0
        mMember_loads = 0
        mLoadcount = 0
        count_memb_loads()
        nlcnt = mNode_loads
        lcount = mMember_loads
        nodec = 0
        ' With no loads, the drawings and labels are cleared and SF_tot and BM_tot are
        ' redimensioned to zeros instead of being solved.
        If nlcnt = 0 And lcount = 0 Then
            mLoadsExist = False
            pic_comb.Image = Nothing
            pic_SFD.Image = Nothing
            pic_BMD.Image = Nothing
            lbl_shear.Text = ""
            lbl_moment.Text = ""
            ReDim SF_tot(i_points), BM_tot(i_points)
        Else
            If nlcnt <> 0 Then
                ReDim NLD(nlcnt, 3), strnod(nlcnt, 3)
            End If
            If lcount <> 0 Then ReDim MLD(lcount, 11)
            If nodec <> 0 Then ReDim loaddis(nodec, 3)
            'call subroutines to calculate nodal and member loads
            For k = 1 To array_count
                lpoint = loadcomb(k, 2)
                Select Case lpoint
                    Case 1
                        If loadcomb(k, 4) = 0 Then Exit For
                        Call calc_point(loadcomb(k, 4), loadcomb(k, 5))
                    Case 2
                        If loadcomb(k, 4) = 0 Then Exit For
                        Call calc_mom(-loadcomb(k, 4), loadcomb(k, 5))
                    Case 3
                        If loadcomb(k, 4) = 0 Then Exit For
                        Call calc_UDL(loadcomb(k, 4), loadcomb(k, 5), loadcomb(k, 6))
                    Case 4
                        If loadcomb(k, 3) = 0 And loadcomb(k, 4) = 0 Then Exit For
                        Call calc_trap(loadcomb(k, 3), loadcomb(k, 4), loadcomb(k, 5), loadcomb(k, 6))
                    Case Else
                        MsgBox("Fall through in stiff_an.. calling member load calcs")
                End Select
            Next k
            'look for and combine common nodal loads
            For k = 1 To mNode_loads
                For bar2 = 1 To mNode_loads
                    If k <> bar2 Then
                        If NLD(k, 1) = NLD(bar2, 1) And NLD(k, 2) = NLD(bar2, 2) Then
                            NLD(k, 3) = NLD(k, 3) + NLD(bar2, 3)
                            NLD(bar2, 1) = 0 : NLD(bar2, 2) = 0 : NLD(bar2, 3) = 0
                        End If
                    End If
                Next
            Next
            'generate nodal load list
            nlcnt = 0
            ' Copies NLD aside and counts the surviving entries, since the ReDim that follows
            ' clears NLD.
            For k = 1 To mNode_loads
                strnod(k, 1) = NLD(k, 1)
                strnod(k, 2) = NLD(k, 2)
                strnod(k, 3) = NLD(k, 3)
                If strnod(k, 1) <> 0 Then nlcnt = nlcnt + 1
            Next
            ReDim NLD(nlcnt, 3)
            ' joint starts at 0 and packs the surviving loads to the front of the resized NLD.
            For k = 1 To mNode_loads
                If strnod(k, 1) <> 0 Then
                    joint += 1
                    NLD(joint, 1) = strnod(k, 1)
                    NLD(joint, 2) = strnod(k, 2)
                    NLD(joint, 3) = strnod(k, 3)
                End If
            Next
            'define displacement vector
            ReDim jlo(2, 8)
            ' For a cantilever only the fixed end becomes a support row.
            If reaction_factor = 1 Then
                If ec_start = "fixed" And ec_end = "free" Then
                    jlo(1, 1) = 1 : jlo(1, 2) = 123
                ElseIf ec_start = "free" And ec_end = "fixed" Then
                    jlo(1, 1) = mnodes : jlo(1, 2) = 123
                End If
            Else
                Select Case ec_start
                    Case "pin"
                        jlo(1, 1) = 1 : jlo(1, 2) = 12
                    Case "fixed"
                        jlo(1, 1) = 1 : jlo(1, 2) = 123
                    Case "slide"
                        jlo(1, 1) = 1 : jlo(1, 2) = 13
                    Case "free"
                        '...do nothing
                    Case Else
                        ' End stops the whole application after the message.
                        MsgBox("fallthrough in calc_for.frm/stiff_analysis start")
                        End
                End Select
                Select Case ec_end
                    Case "pin"
                        jlo(2, 1) = mnodes : jlo(2, 2) = 12
                    Case "fixed"
                        jlo(2, 1) = mnodes : jlo(2, 2) = 123
                    Case "slide"
                        jlo(2, 1) = mnodes : jlo(2, 2) = 13
                    Case "free"
                        'do nothing
                    Case Else
                        MsgBox("fallthrough in calc_for.frm/stiff_analysis end")
                        End
                End Select
            End If
            For k = 1 To 3 * mnodes : membrel(k) = 0 : Next
            For k = 1 To reaction_factor
                temp = jlo(k, 2)
' Peels one digit per pass. For a fixed node 1 (123): rescode = 0+3, then temp = 12 gives 2, then
' temp = 1 gives 1, then temp = 0 stops.
DO_AGAIN:       rescode = 3 * jlo(k, 1) - 3 + temp Mod 10
                membrel(rescode) = 1
                temp = temp \ 10
                If temp > 0 Then GoTo DO_AGAIN
            Next
            row = 0
            ' Free DOFs get consecutive equation numbers, and restrained ones get 0. Example: with
            ' 3 nodes, node 1 fixed and node 3 pinned, DOFs 4, 5, 6 and 9 become equations 1 to 4,
            ' so row = 4.
            For k = 1 To 3 * mnodes
                If membrel(k) <> 1 Then
                    row = row + 1
                    membrel(k) = row
                Else : membrel(k) = 0
                End If
            Next
            ' sysdis(0) exists because a nodal load on a restrained DOF is written there
            ' harmlessly.
            ReDim sysstf(row, row), sysdis(row)
            For k = 1 To row
                For bar2 = 1 To row
                    sysstf(k, bar2) = 0
                Next
                sysdis(k) = 0
            Next
            'control parameters for coeff matrix
            maxband = 0
            'calculating the global stiffness matrix
            For bar = 1 To tempos
                nod1 = brel(bar, 1) : nod2 = brel(bar, 2)
                ' These are the length and direction cosines. Every node has y = 0, so here sine
                ' is 0 and cos is 1, but the general plane-frame form is kept.
                brel(bar, 6) = Math.Sqrt((ND(nod2, 1) - ND(nod1, 1)) ^ 2 + (ND(nod2, 2) - ND(nod1, 2)) ^ 2)
                brel(bar, 7) = (ND(nod2, 1) - ND(nod1, 1)) / brel(bar, 6)
                brel(bar, 8) = (ND(nod2, 2) - ND(nod1, 2)) / brel(bar, 6)
                area1 = brel(bar, 3) : Ibending = brel(bar, 4) : leng = brel(bar, 6) : cos = brel(bar, 7) : sine = brel(bar, 8)
                reltype = CInt(brel(bar, 5))
                Call memRelease(reltype, k1, k2, k3, k4, k5, k6, k7, k8)
                ' Only the upper triangle of the symmetric member matrix is filled, since assembly
                ' reads just stfa(k, bar2) with bar2 >= k.
                stfa(1, 1) = Youngs_modulus * area1 * cos ^ 2 / leng + k1 * Youngs_modulus * Ibending * sine ^ 2 / leng ^ 3
                stfa(1, 2) = Youngs_modulus * area1 * sine * cos / leng - k1 * Youngs_modulus * Ibending * sine * cos / leng ^ 3
                stfa(1, 3) = -k2 * Youngs_modulus * Ibending * sine / leng ^ 2 : stfa(1, 4) = -stfa(1, 1)
                stfa(1, 5) = -stfa(1, 2) : stfa(1, 6) = -k3 * Youngs_modulus * Ibending * sine / leng ^ 2
                stfa(2, 2) = Youngs_modulus * area1 * sine ^ 2 / leng + k1 * Youngs_modulus * Ibending * cos ^ 2 / leng ^ 3
                stfa(2, 3) = k2 * Youngs_modulus * Ibending * cos / leng ^ 2 : stfa(2, 4) = -stfa(1, 2)
                stfa(2, 5) = -stfa(2, 2) : stfa(2, 6) = k3 * Youngs_modulus * Ibending * cos / leng ^ 2
                stfa(3, 3) = k4 * Youngs_modulus * Ibending / leng : stfa(3, 4) = -k5 * Youngs_modulus * Ibending * sine / leng ^ 2
                stfa(3, 5) = k5 * Youngs_modulus * Ibending * cos / leng ^ 2 : stfa(3, 6) = k6 * Youngs_modulus * Ibending / leng
                stfa(4, 4) = stfa(1, 1) : stfa(4, 5) = stfa(1, 2)
                stfa(4, 6) = -k7 * Youngs_modulus * Ibending * sine / leng ^ 2
                stfa(5, 5) = stfa(2, 2) : stfa(5, 6) = k7 * Youngs_modulus * Ibending * cos / leng ^ 2
                stfa(6, 6) = k8 * Youngs_modulus * Ibending / leng
                ' vardis holds the six equation numbers of the member's end DOFs, with 0 for
                ' restrained ones.
                vardis(1) = membrel(3 * nod1 - 2) : vardis(2) = membrel(3 * nod1 - 1)
                vardis(3) = membrel(3 * nod1)
                vardis(4) = membrel(3 * nod2 - 2)
                vardis(5) = membrel(3 * nod2 - 1) : vardis(6) = membrel(3 * nod2)
                ' Banded storage puts global entry (i, j), with j >= i, at sysstf(i, j-i+1), so
                ' the diagonal sits in column 1 and leng is reused as the row index. Example:
                ' equations 4 and 6 go to sysstf(4, 3). maxband ends as the half-bandwidth.
                ' Equation numbers rise along a member because nod2 = nod1+1, so col never drops
                ' below 1.
                For k = 1 To 6
                    If vardis(k) = 0 Then GoTo NX_K
                    For bar2 = k To 6
                        If vardis(bar2) = 0 Then GoTo NX_K1
                        leng = vardis(k) : col = vardis(bar2) - leng + 1
                        If col > maxband Then maxband = col
                        sysstf(leng, col) = sysstf(leng, col) + stfa(k, bar2)
NX_K1:              Next
NX_K:           Next
            Next
            If nodec = 0 Then GoTo AB_K
            For k = 1 To nodec
                rescode = 3 * loaddis(k, 1) - 3 + loaddis(k, 2)
                leng = membrel(rescode)
                sysstf(leng, 1) = sysstf(leng, 1) + loaddis(k, 3)
            Next
AB_K:       'added the (stfn) values to the coeff. matrix
            ' Each compacted nodal load is placed at its equation number.
            For k = 1 To nlcnt
                rescode = 3 * NLD(k, 1) - 3 + NLD(k, 2)
                rescode = membrel(rescode) : sysdis(rescode) = NLD(k, 3)
            Next k
            ' Locates the member joining the load's two nodes. bar2 keeps its earlier value if
            ' none matches.
            For k = 1 To lcount
                nod1 = MLD(k, 1) : nod2 = MLD(k, 2)
                For bar = 1 To tempos
                    If brel(bar, 1) = nod1 Then
                        If brel(bar, 2) = nod2 Then bar2 = bar
                    End If
                Next
                ' In MLD, column 3 is the load kind, 4 the start intensity, 5 the end intensity
                ' (beta is the rise), 6 the distance from node 1 to the load start, and 7 the
                ' loaded length. z1 is the gap from the load end to node 2. x and y reach the far
                ' side of the load from node 1 and node 2.
                alfa = MLD(k, 4) : beta = MLD(k, 5) - alfa
                lextrn = MLD(k, 6) : dis2 = MLD(k, 7)
                leng = brel(bar2, 6) : cos = brel(bar2, 7) : sine = brel(bar2, 8)
                z1 = leng - lextrn - dis2 : x = lextrn + dis2 : y = dis2 + z1
                ' Kind 1 enters at the moment formulas and kind 2 at the concentrated-load
                ' formulas. Other non-negative kinds compute pp and qq first. Error 5 raises a
                ' runtime error for negative kinds.
                Select Case Math.Round(MLD(k, 3))
                    Case Is < 0
                        Error 5
                    Case 1
                        GoTo CC_AA
                    Case 2
                        GoTo CC_BB
                End Select
                pp = y ^ 3 * (4 * leng - 3 * y) - z1 ^ 3 * (4 * leng - 3 * z1)
                qq = z1 ^ 3 * (15 * z1 * leng - 20 * y * leng - 12 * z1 ^ 2 + 15 * z1 * y) + y ^ 4 * (5 * leng - 3 * y)
' Columns 8 to 11 receive the fixed-end start shear, start moment, end shear and end moment.
CC_AA:          MLD(k, 9) = -alfa / 12 / leng ^ 2 * pp - beta / 60 / dis2 / leng ^ 2 * qq
                pp = x ^ 3 * (4 * leng - 3 * x) - lextrn ^ 3 * (4 * leng - 3 * lextrn)
                qq = x ^ 3 * (15 * x * leng - 20 * lextrn * leng - 12 * x ^ 2 + _
                15 * lextrn * x) + lextrn ^ 4 * (5 * leng - 3 * lextrn)
                MLD(k, 11) = alfa / 12 / leng ^ 2 * pp + beta / 60 / dis2 / leng ^ 2 * qq
                ' The start shear comes from moments about node 2. The uniform part alfa*dis2 acts
                ' at dis2/2+z1, and the triangular part beta*dis2/2 acts at dis2/3+z1. The end
                ' shear then follows from vertical equilibrium.
                MLD(k, 8) = (-alfa * dis2 * (dis2 / 2 + z1) - beta / 2 * dis2 * (dis2 / 3 + z1) + MLD(k, 9) + MLD(k, 11)) / leng
                MLD(k, 10) = (-2 * alfa - beta) / 2 * dis2 - MLD(k, 8)
                GoTo BB_CC
' These are the concentrated-load fixed-end moments P*a*b^2/L^2 and P*a^2*b/L^2, with a = lextrn
' and b = z1. Example: P=10, L=4, a=1, b=3 gives moments -5.625 and 1.875 and shears -8.4375 and
' -1.5625, which sum to -10.
CC_BB:          MLD(k, 9) = -alfa * lextrn * (z1 / leng) ^ 2
                MLD(k, 11) = alfa * z1 * (lextrn / leng) ^ 2
                MLD(k, 8) = (-alfa * z1 + MLD(k, 9) + MLD(k, 11)) / leng
                MLD(k, 10) = (-alfa * lextrn - MLD(k, 9) - MLD(k, 11)) / leng
' Adjusts the fixed-end forces for releases. Type 1 keeps them. Type 2 frees the end moment, type
' 3 frees the start moment, and type 4 frees both. Other non-negative values fall into TR_BB and
' then NN_BB, like type 4.
BB_CC:          Select Case Math.Round(brel(bar2, 5))
                    Case Is < 0
                        Error 5
                    Case 1
                        GoTo EE_BB
                    Case 2
                        GoTo DD_BB
                    Case 3
                        GoTo TR_BB
                    Case 4
                        GoTo TR_BB
                End Select
' Freeing the start moment M carries half of it to the far end and shifts the shears by 1.5*M/L.
' Example: M = -5.625, L = 4 changes the start shear by +2.109.
TR_BB:          MLD(k, 8) = MLD(k, 8) - 1.5 * MLD(k, 9) / leng
                MLD(k, 10) = MLD(k, 10) + 1.5 * MLD(k, 9) / leng
                MLD(k, 11) = MLD(k, 11) - MLD(k, 9) / 2 : MLD(k, 9) = 0
                If brel(bar2, 5) = 3 Then GoTo EE_BB
                GoTo NN_BB
' This mirrors TR_BB: the end moment is zeroed and half of it is carried to the start.
DD_BB:          MLD(k, 8) = MLD(k, 8) - 1.5 * MLD(k, 11) / leng
                MLD(k, 10) = MLD(k, 10) + 1.5 * MLD(k, 11) / leng
                MLD(k, 9) = MLD(k, 9) - MLD(k, 11) / 2 : MLD(k, 11) = 0
                GoTo EE_BB
' With the start moment already zero, the end moment is moved into the shears as M/L, which leaves
' simply supported values.
NN_BB:          MLD(k, 8) = MLD(k, 8) - MLD(k, 11) / leng
                MLD(k, 10) = MLD(k, 10) + MLD(k, 11) / leng
                MLD(k, 11) = 0
' Adds the fixed-end forces into sysdis as equivalent nodal loads, rotated by sine and cos.
' Restrained DOFs (equation 0) are skipped.
EE_BB:          rescode = membrel(3 * nod1 - 2)
                If rescode <> 0 Then sysdis(rescode) = sysdis(rescode) + MLD(k, 8) * sine
                rescode = membrel(3 * nod1 - 1)
                If rescode <> 0 Then sysdis(rescode) = sysdis(rescode) - MLD(k, 8) * cos
                rescode = membrel(3 * nod1)
                If rescode <> 0 Then sysdis(rescode) = sysdis(rescode) - MLD(k, 9)
                rescode = membrel(3 * nod2 - 2)
                If rescode <> 0 Then sysdis(rescode) = sysdis(rescode) + MLD(k, 10) * sine
                rescode = membrel(3 * nod2 - 1)
                If rescode <> 0 Then sysdis(rescode) = sysdis(rescode) - MLD(k, 10) * cos
                rescode = membrel(3 * nod2)
                If rescode <> 0 Then sysdis(rescode) = sysdis(rescode) - MLD(k, 11)
            Next
            'reduction of global stiffness matrix and system dis vector
            bnd = maxband
            ' Runs banded Gaussian elimination in place. Each row is divided by its pivot, then
            ' removed from the next bnd-1 rows. Near the end bnd shrinks: with row = 10 and
            ' maxband = 4, row 8 uses bnd = 3.
            For k = 1 To row
                If k > row - maxband + 1 Then bnd = row - k + 1
                pivot = sysstf(k, 1)
                For bar2 = 1 To bnd
                    sysstf(k, bar2) = sysstf(k, bar2) / pivot
                Next bar2
                sysdis(k) = sysdis(k) / pivot
                If bnd = 1 Then GoTo NEXTK
                For bar = 2 To bnd
                    leng = k + bar - 1
                    ' Multiplying back by pivot recovers the unnormalised entry, which equals the
                    ' symmetric lower-triangle coefficient that was never stored.
                    factor = sysstf(k, bar) * pivot
                    For bar2 = bar To bnd
                        ' col re-bases the column into row leng's own band, since that row's
                        ' diagonal sits one slot further right.
                        col = bar2 - bar + 1
                        sysstf(leng, col) = sysstf(leng, col) - factor * sysstf(k, bar2)
                    Next
                    sysdis(leng) = sysdis(leng) - factor * sysdis(k)
                Next
NEXTK:      Next
            'back substitution
            For k = 1 To row - 1
                bnd = k
                If k > maxband - 1 Then bnd = maxband - 1
                For bar2 = 1 To bnd
                    sysdis(row - k) = sysdis(row - k) - sysstf(row - k, bar2 + 1) * sysdis(row - k + bar2)
                Next
            Next
            'print displacement array
            sysdis(0) = 0
            For k = 1 To mnodes
                For bar2 = 1 To 3
                    ' Direction 2 is the vertical deflection and direction 3 the rotation of node
                    ' k.
                    temp = membrel(3 * k + bar2 - 3)
                    If bar2 = 2 Then delta_tot(k) = sysdis(temp)
                    If bar2 = 3 Then rotation_tot(k) = sysdis(temp)
                    If temp = 0 Then GoTo DO_AGIN
DO_AGIN:        Next
            Next
            'calculating reactions
            For k = 1 To reaction_factor
                jlo(k, 3) = 0 : jlo(k, 4) = 0 : jlo(k, 5) = 0
            Next
            For bar = 1 To tempos
                area1 = brel(bar, 3) : Ibending = brel(bar, 4) : leng = brel(bar, 6) : cos = brel(bar, 7) : sine = brel(bar, 8)
                ' k is an offset into membrel. After the third DOF it is reset to 3*node2-6, so
                ' error1 = 4 to 6 reach the second node's DOFs.
                k = 3 * brel(bar, 1) - 3
                For error1 = 1 To 6
                    rescode = membrel(k + error1)
                    If rescode = 0 Then
                        memdis(error1) = 0
                    Else : memdis(error1) = sysdis(rescode)
                    End If
                    If error1 = 3 Then k = 3 * brel(bar, 2) - 6
                Next
                reltype = CInt(brel(bar, 5))
                Call memRelease(reltype, k1, k2, k3, k4, k5, k6, k7, k8)
                ' Entries 7 to 9 are the start axial force, shear and moment from the end
                ' displacements. Entries 10 to 12 are the end values, with the end moment taken
                ' from equilibrium as -M1 + L*V1.
                memdis(7) = area1 * Youngs_modulus * ((memdis(1) - memdis(4)) * cos + (memdis(2) - memdis(5)) * sine) / leng
                memdis(8) = k1 * Youngs_modulus * Ibending * ((memdis(4) - memdis(1)) * sine + (memdis(2) - memdis(5)) * cos) / leng ^ 3
                memdis(8) = memdis(8) + Youngs_modulus * Ibending * (k2 * memdis(3) + k3 * memdis(6)) / leng ^ 2

                memdis(9) = (-k2 * memdis(1) - k5 * memdis(4)) * sine + (k2 * memdis(2) + k5 * memdis(5)) * cos
                memdis(9) = Youngs_modulus * Ibending * (memdis(9) / leng ^ 2 + (k4 * memdis(3) + k6 * memdis(6)) / leng)
                memdis(10) = -memdis(7) : memdis(11) = -memdis(8) : memdis(12) = -memdis(9) + leng * memdis(8)
                If lcount = 0 Then
                    GoTo AA_BB
                End If
                ' Adds the fixed-end forces of every member load on this member to the
                ' displacement-based forces.
                For k = 1 To lcount
                    If brel(bar, 1) <> MLD(k, 1) Then
                        GoTo BB_AA
                    End If
                    If brel(bar, 2) <> MLD(k, 2) Then
                        GoTo BB_AA
                    End If
                    memdis(8) = memdis(8) + MLD(k, 8)
                    memdis(9) = memdis(9) + MLD(k, 9)
                    memdis(11) = memdis(11) + MLD(k, 10)
                    memdis(12) = memdis(12) + MLD(k, 11)
BB_AA:          Next
' The next member overwrites SF_tot and BM_tot at its start node, so each interior node keeps the
' value at the start of the member to its right.
AA_BB:          SF_tot(bar) = -memdis(8)
                BM_tot(bar) = memdis(9)
                SF_tot(bar + 1) = memdis(11)
                BM_tot(bar + 1) = -memdis(12)
                ' Adds this member's end forces to the support at that node: rescode 7 for the
                ' start end or 10 for the end end, rotated back to global x, y and moment.
                For k = 1 To reaction_factor
                    rescode = 7
                    If brel(bar, 1) = jlo(k, 1) Then
                    Else
                        rescode = 10
                        If brel(bar, 2) <> jlo(k, 1) Then GoTo DO_AGAIN1
                    End If
                    jlo(k, 3) = jlo(k, 3) + cos * memdis(rescode) - sine * memdis(rescode + 1)
                    jlo(k, 4) = jlo(k, 4) + sine * memdis(rescode) + cos * _
                    memdis(rescode + 1)
                    jlo(k, 5) = jlo(k, 5) + memdis(rescode + 2)
DO_AGAIN1:      Next
            Next
            'adding nodal loads to the reactions
            For k = 1 To reaction_factor
                For bar2 = 1 To nlcnt
                    If jlo(k, 1) <> NLD(bar2, 1) Then GoTo DO_AGAIN2
                    temp = NLD(bar2, 2)
                    jlo(k, 2 + temp) = jlo(k, 2 + temp) - NLD(bar2, 3)
DO_AGAIN2:      Next
            Next
            For k = 1 To reaction_factor
            Next
            'converting displacement from feet to inches
            If mUnits = "US" Then
                For k = 1 To mnodes
                    delta_tot(k) = delta_tot(k) * 12
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the multipliers k1 to k8 that scale the bending terms of stfa and of the member end
    ''' forces. Everything starts at zero, so any type other than 1, 2 or 3 leaves a member with no
    ''' bending stiffness.
    ''' </summary>
    Private Sub memRelease(ByRef t As Short, ByRef k1 As Short, ByRef k2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)
        'decides components of matrix "stfa" to be set to zero in order to incorporte member end releases
        k1 = 0 : k2 = 0 : k3 = 0 : k4 = 0 : k5 = 0 : k6 = 0 : k7 = 0 : k8 = 0
        Select Case t
            Case 1 'rigid
                ' These are the full fixed-fixed coefficients 12EI/L^3, 6EI/L^2, 4EI/L and 2EI/L,
                ' with signs arranged for the rotation columns.
                k1 = 12 : k2 = 6 : k3 = 6 : k4 = 4
                k5 = -6 : k6 = 2 : k7 = -6 : k8 = 4
                Exit Sub
            Case 2 'shear
                ' Type 2 keeps only the node-1 rotation terms with value 3, so no stiffness acts
                ' on the node-2 rotation.
                k1 = 3 : k2 = 3 : k4 = 3 : k5 = -3
            Case 3 'MOMENT
                ' Type 3 keeps only the node-2 rotation terms, again with value 3.
                k1 = 3 : k3 = 3 : k7 = -3 : k8 = 3
        End Select
    End Sub

End Class
