Option Strict Off
Option Explicit On

Partial Friend Class frm2DLoading
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Builds the banded stiffness system from members, supports, springs and loads, solves it, and
    ''' writes displacements, member end forces, reactions and spring forces to liFile while keeping
    ''' them in the global arrays. NN, NM, NR, NS, NL, ML and their arrays must be filled first. It
    ''' rewrites FR, MB columns 6 to 8, MLD columns 8 to 13 and Rs columns 3 to 5.
    ''' </summary>
    Private Sub StiffnessAnalysis(ByVal liFile As Short)
        Dim i, ndx, ye, nf, p, m, no As Short
        Dim EA1, EA2, EA3, EA4, EA5, EA6, EA7, EA8 As Short
        Dim IN_Renamed, INER, EI, L, chi, CHj, c, STIF(,) As Double
        Dim r, RC, a, b, av, bv, RL() As Double
        Dim wid, wid2, ct, cb, cr, f, cut, div, k As Double
        Dim bandlimit As Short
        Dim i2, Dx1 As New Short
        Dim MEMB, j As Short
        Dim miNoticeOrdinary As Boolean = False

        For i = 1 To (NN * 3)
            FR(i) = 0
        Next i

        For i = 1 To NR
            ye = Rs(i, 2)
            Do
                ' Rs(i,2) packs the restrained local dofs as decimal digits: 1 for x, 2 for y, 3
                ' for rotation. A code of 13 at node 4 marks FR(12) and then FR(10). The loop body
                ' always runs at least once.
                ndx = (3 * Rs(i, 1)) - 3 + (ye Mod 10)
                FR(ndx) = 1
                ye = ye \ 10
            Loop Until ye <= 0
        Next i

        Dx1 = 0
        ' This second pass turns FR into the equation map. Free dofs get 1 to Dx1 in order and
        ' restrained dofs get 0. With two nodes and node 1 fully fixed, FR becomes 0,0,0,1,2,3.
        For i = 1 To (NN * 3)
            If FR(i) = 1 Then GoTo label1
            Dx1 = Dx1 + 1
            FR(i) = Dx1
            GoTo label2
            ' else
label1:     FR(i) = 0
label2:
        Next i

        ReDim STIF(Dx1, Dx1)
        ReDim RL(Dx1)

        For i = 1 To Dx1
            For ndx = 1 To Dx1
                STIF(i, ndx) = 0
            Next ndx
            RL(i) = 0
        Next i

        'find bandwidth of matrix
        bandlimit = 0
        For MEMB = 1 To NM
            p = MB(MEMB, 1)
            ndx = MB(MEMB, 2)
            ' Length and direction cosines are kept in MB columns 6 to 8 for the load and force
            ' passes below.
            MB(MEMB, 6) = Math.Sqrt(((ND(ndx, 1) - ND(p, 1)) ^ 2) + ((ND(ndx, 2) - ND(p, 2)) ^ 2))
            MB(MEMB, 7) = (ND(ndx, 1) - ND(p, 1)) / MB(MEMB, 6)
            MB(MEMB, 8) = (ND(ndx, 2) - ND(p, 2)) / MB(MEMB, 6)
            IN_Renamed = MB(MEMB, 3)
            EI = MB(MEMB, 4)
            L = MB(MEMB, 6)
            chi = MB(MEMB, 7)
            CHj = MB(MEMB, 8)
            nf = MB(MEMB, 5)
            'Release codes conversion
            memRelease(nf, EA1, EA2, EA3, EA4, EA5, EA6, EA7, EA8)

            'Member Stiffness Array for 2D Stress....
            EST(1, 1) = (gE_Young * IN_Renamed * chi ^ 2 / L) + (EA1 * gE_Young * EI * (CHj ^ 2) / (L ^ 3))
            EST(1, 2) = (gE_Young * IN_Renamed * CHj * chi / L) - (EA1 * gE_Young * EI * CHj * chi / (L ^ 3))
            EST(1, 3) = -EA2 * gE_Young * EI * CHj / (L ^ 2)
            EST(1, 4) = -EST(1, 1)
            EST(1, 5) = -EST(1, 2)
            EST(1, 6) = -EA3 * gE_Young * EI * CHj / (L ^ 2)
            EST(2, 2) = (gE_Young * IN_Renamed * (CHj ^ 2) / L) + (EA1 * gE_Young * EI * chi ^ 2 / (L ^ 3))
            EST(2, 3) = EA2 * gE_Young * EI * chi / (L ^ 2)
            EST(2, 4) = -EST(1, 2)
            EST(2, 5) = -EST(2, 2)
            EST(2, 6) = EA3 * gE_Young * EI * chi / (L ^ 2)
            EST(3, 3) = EA4 * gE_Young * EI / L
            EST(3, 4) = -EA5 * gE_Young * EI * CHj / (L ^ 2)
            EST(3, 5) = EA5 * gE_Young * EI * chi / (L ^ 2)
            EST(3, 6) = EA6 * gE_Young * EI / L
            EST(4, 4) = EST(1, 1)
            EST(4, 5) = EST(1, 2)
            EST(4, 6) = -EA7 * gE_Young * EI * CHj / (L ^ 2)
            EST(5, 5) = EST(2, 2)
            EST(5, 6) = EA7 * gE_Young * EI * chi / (L ^ 2)
            EST(6, 6) = EA8 * gE_Young * EI / L
            'storing the top corner (eg.1,1) integer value of each call of a member stiffness
            'array in the right hand corner of zero (0) of an global array but with both
            'decimal values.  This is achived simply by summing 1,1, & (1,1) so that the
            'decimal values appear and the 0 represents the original placement position - not
            'that it matters.  This information has to be stored because I am using a variably
            'sized band in the assembling of the global stiffness matrix.
            'nb: Symmetry used .....max # form variable......#<> 0
            'EFR( ) represents ELEMENT freedoms and is later used to find the H & V fixed ends
            EFR(1) = FR(((3 * p) - 2))
            EFR(2) = FR(((3 * p) - 1))
            EFR(3) = FR((3 * p))
            EFR(4) = FR(((3 * ndx) - 2))
            EFR(5) = FR(((3 * ndx) - 1))
            EFR(6) = FR((3 * ndx))

            ' EST is filled only for no >= m, which is all this loop reads.
            For m = 1 To 6
                If EFR(m) = 0 Then GoTo LABEL9
                For no = m To 6
                    If EFR(no) = 0 Then GoTo LABEL7
                    r = EFR(m)
                    RC = EFR(no) - r + 1
                    If RC > bandlimit Then
                        bandlimit = RC
                    End If
                    ' STIF holds only the upper half, in band form. Row r is the lower equation
                    ' number, and column RC is the offset from the diagonal plus one, so column 1
                    ' is the diagonal. For EFR(m)=4 and EFR(no)=9, RC=6 and bandlimit grows to at
                    ' least 6.
                    STIF(r, RC) = STIF(r, RC) + EST(m, no)
LABEL7:
                Next no
LABEL9:
            Next m
        Next MEMB

        '...now Assemble the RL array that corresponds to loads/torque at the joints
        If NS <> 0 Then
            For i = 1 To NS
                ndx = (3 * SP(i, 1)) - 3 + SP(i, 2)
                r = FR(ndx)
                ' Springs add to the diagonal, column 1. A spring on a restrained dof lands in row
                ' 0, outside the solved rows.
                STIF(r, 1) = STIF(r, 1) + SP(i, 3)
            Next i
        End If
        'LOADS AT JOINTS (RL1 ARRAY)...also does torque array
        For i = 1 To NL
            ndx = (3 * NLD(i, 1)) - 3 + NLD(i, 2)
            ndx = FR(ndx)
            ' This sets RL rather than adding to it, so a later load on the same dof replaces an
            ' earlier one. It must run before the member loads, which add to RL. A load on a
            ' restrained dof goes to RL(0), which the solver never reads.
            RL(ndx) = NLD(i, 3)
        Next i
        'MEMBER LOAD arays & ASSIGN POINT loads too!!! and add to RL() array
        For i = 1 To ML
            p = MLD(i, 1)
            no = MLD(i, 2)
            ' A load matches a member only by start node and then end node; a reversed pair does
            ' not match.
            For MEMB = 1 To NM
                If MB(MEMB, 1) = p Then
                    If MB(MEMB, 2) = no Then
                        m = MEMB
                    End If
                End If
            Next MEMB
            ' wid is the intensity at the start of the loaded stretch and wid2 its rise to the
            ' end. av is the unloaded length before it, bv the loaded length and c the rest. With
            ' L=10, av=2 and bv=5: c=3, a=7, b=8. For a distributed load bv must be non-zero,
            ' since it divides the trapezoid terms and cut.
            wid = MLD(i, 4)
            wid2 = MLD(i, 5) - wid
            av = MLD(i, 6)
            bv = MLD(i, 7)
            L = MB(m, 6)
            chi = MB(m, 7)
            CHj = MB(m, 8)
            c = L - av - bv
            a = av + bv
            b = bv + c
            'for uniform load across the member....
            If (MLD(i, 3) <> 1) Then GoTo LABEL11
            Select Case MLD(i, 14)
                ' ct and cb set the signs of the start and far-end moments. cr scales the part
                ' along the member that goes to MLD(i,12) and MLD(i,13), which are later added to
                ' the axial forces.
                Case 1
                    If CHj > 0 Then
                        ct = CHj ^ 2
                        cb = -ct
                        cr = -CHj * chi
                    Else
                        ct = -CHj ^ 2
                        cb = -ct
                        cr = CHj * chi
                    End If
                    'added
                    If (chi = 1) Then
                        cr = -1
                    ElseIf (chi = -1) Then
                        cr = 1
                    End If
                    'end of added
                Case 2
                    If chi > 0 Then
                        ct = -chi ^ 2
                        cb = -ct
                        cr = -CHj * chi
                    Else
                        ct = chi ^ 2
                        cb = -ct
                        cr = CHj * chi
                    End If
                    'added
                    If (CHj = 1) Then
                        cr = -1
                    ElseIf (CHj = -1) Then
                        cr = 1
                    End If
                    'end of added

                Case 3
                    ct = 0
                    cb = 0
                    cr = -1
                Case Else
                    ct = -1
                    cb = 1
                    cr = 0
            End Select
            'top joint reaction
            MLD(i, 9) = ((wid / (12 * (L ^ 2))) * ((b ^ 3 * ((4 * L) - (3 * b))) - (c ^ 3 * ((4 * L) - (3 * c))))) + ((wid2 / (60 * bv * (L ^ 2))) * (((c ^ 3) * ((15 * c * L) - (20 * b * L) - (12 * c ^ 2) + 15 * c * b)) + (b ^ 4 * ((5 * L) - (3 * b)))))
            MLD(i, 9) = ct * MLD(i, 9)
            'bot joint reaction
            MLD(i, 11) = ((wid / (12 * (L ^ 2))) * ((a ^ 3 * ((4 * L) - (3 * a))) - (av ^ 3 * ((4 * L) - (3 * av))))) + ((wid2 / (60 * bv * (L ^ 2))) * (((a ^ 3) * ((15 * a * L) - (20 * av * L) - (12 * a ^ 2) + 15 * av * a)) + (av ^ 4 * ((5 * L) - (3 * av)))))
            MLD(i, 11) = cb * MLD(i, 11)
            'unknown bit -top & bot joint end force
            MLD(i, 8) = ((ct * ((wid * bv) * ((bv / 2) + c) + ((wid2 / 2) * bv * ((bv / 3) + c)))) + MLD(i, 9) + MLD(i, 11)) / L
            MLD(i, 10) = (ct * (wid + (wid2 / 2)) * bv) - MLD(i, 8)
            '........
            'now find location of u/d load...
            cut = (((wid * bv) * ((c + (bv / 2)))) + ((wid2 / 2) * bv * ((c + (bv / 3))))) / ((wid * bv) + (wid2 / 2 * bv))
            ' A load of zero total has no centroid, and adds nothing along the member.
            If Double.IsNaN(cut) Then cut = L / 2
            'final x & z components (due to a u/d load)
            MLD(i, 12) = (cr * (((wid * bv) + ((wid2 / 2) * bv)) * cut)) / L
            'moment due to torque generated
            MLD(i, 13) = MLD(i, 12) * (L - cut) / cut
            GoTo LABEL13
LABEL11:
            Select Case MLD(i, 14)
                Case 1
                    ct = CHj
                    cb = -ct
                    cr = -chi
                    f = 0
                    '------------
                Case 2
                    ct = -chi
                    cb = -ct
                    cr = -CHj
                    f = 0
                    '------------
                Case 3
                    ct = 0
                    cb = 0
                    cr = -1
                    f = 0
                    '------------
                Case 4
                    ct = -1
                    cb = 1
                    cr = 0
                    f = 0
                    '------------
                Case Else
                    ' Codes above 4 zero ct, cb and cr, leaving only the f terms.
                    ct = 0
                    cb = 0
                    cr = 0
                    f = 1 'subject to tension
            End Select
            'top joint reaction
            MLD(i, 9) = (ct * ((wid * av) * (c / L) ^ 2)) + (f * (((wid / (L ^ 2)) * (4 * av * L - L ^ 2 - 3 * av ^ 2))))
            'bot joint reaction
            MLD(i, 11) = ((cb * ((wid * c) * (av / L) ^ 2)) + f * ((wid / L ^ 2) * ((2 * av * L) - (3 * av ^ 2))))
            'unknown bit -top & bot joint end force
            MLD(i, 8) = ((ct * (wid * c)) + MLD(i, 9) + MLD(i, 11) + (f * (wid))) / L
            ' The point-load moments above follow P*a*b²/L² and P*b*a²/L². With wid=10, av=4, c=6
            ' and L=10 they are 14.4 and 9.6 before sign. This shear is the load less the start
            ' shear.
            MLD(i, 10) = (ct * (wid)) - MLD(i, 8)
            'final x & z components (due to a u/d load)
            MLD(i, 12) = (cr * ((wid * c) / L))
            MLD(i, 13) = (cr * ((wid * av) / L))
LABEL13:
            'assign a shear equal to the joint reaction (SYMMETRY)
            Select Case MB(m, 5)
                Case 1 'no release
                    'Do nothing
                    GoTo LABEL23
                ' Releasing the far-end moment carries half of it to the start and shifts 1.5*M/L
                ' of shear between the ends. With MLD(i,11)=9.6 and L=10, 1.44 moves and MLD(i,9)
                ' drops by 4.8.
                Case 2 'restraint has been removed from the bottom of the member
                    MLD(i, 8) = MLD(i, 8) - ((1.5 * MLD(i, 11)) / L)
                    MLD(i, 10) = MLD(i, 10) + ((1.5 * MLD(i, 11)) / L)
                    MLD(i, 9) = MLD(i, 9) - (MLD(i, 11) / 2)
                    MLD(i, 11) = 0
                    GoTo LABEL23
                ' Any code other than 1 and 2 releases the start first. Only code 3 stops there;
                ' the others also release the far end below.
                Case Else 'restraint has been removed from the top of the member
                    MLD(i, 8) = MLD(i, 8) - ((1.5 * MLD(i, 9)) / L)
                    MLD(i, 10) = MLD(i, 10) + ((1.5 * MLD(i, 9)) / L)
                    MLD(i, 11) = MLD(i, 11) - (MLD(i, 9) / 2)
                    MLD(i, 9) = 0
                    If MB(m, 5) = 3 Then GoTo LABEL23
            End Select

            ' With both ends released, the remaining far-end moment becomes an end-shear couple of
            ' M/L.
            MLD(i, 8) = MLD(i, 8) - (MLD(i, 11) / L)
            MLD(i, 10) = MLD(i, 10) + (MLD(i, 11) / L)
            MLD(i, 11) = 0
LABEL23:
            ' Fixed-end forces enter RL rotated from member to global axes with chi and CHj.
            ' Restrained dofs, with index 0, are skipped.
            ndx = FR(((3 * p) - 2))

            If ndx <> 0 Then
                RL(ndx) = RL(ndx) + (MLD(i, 8) * CHj) - (MLD(i, 12) * chi)
            End If

            ndx = FR(((3 * p) - 1))

            If ndx <> 0 Then
                RL(ndx) = RL(ndx) - (MLD(i, 8) * chi) - (MLD(i, 12) * CHj)
            End If

            ndx = FR((3 * p))

            If ndx <> 0 Then
                RL(ndx) = RL(ndx) - MLD(i, 9)
            End If

            ndx = FR(((3 * no) - 2))

            If ndx <> 0 Then
                RL(ndx) = RL(ndx) + (MLD(i, 10) * CHj) - (MLD(i, 13) * chi)
            End If

            ndx = FR(((3 * no) - 1))

            If ndx <> 0 Then
                RL(ndx) = RL(ndx) - (MLD(i, 10) * chi) - (MLD(i, 13) * CHj)
            End If

            ndx = FR((3 * no))

            If ndx <> 0 Then
                RL(ndx) = RL(ndx) - MLD(i, 11)
            End If

        Next i
        '...make STIF triangular for use in the Cholesky method
        cut = bandlimit
        For i = 1 To Dx1
            ' cut keeps the full half-bandwidth. Near the bottom the band is cut short so that r
            ' never passes Dx1. With Dx1=10 and cut=4, rows 1 to 7 use 4, row 8 uses 3 and row 10
            ' uses 1.
            If i <= (Dx1 - cut) + 1 Then
                bandlimit = cut
            Else
                bandlimit = (Dx1 - i) + 1
            End If

            ' Each row is scaled by its own diagonal, so the stored upper entries become
            ' multipliers. RL(i) is scaled to match.
            div = STIF(i, 1)
            If div = 0 Then GoTo theend
            ' The error handler is active only while the row is scaled. The message at theend
            ' links this to a free dof with no stiffness, as when every member end at a node is
            ' pinned.
            On Error GoTo theend

            For ndx = 1 To bandlimit
                STIF(i, ndx) = STIF(i, ndx) / div
            Next ndx

            On Error GoTo 0
            RL(i) = RL(i) / div
            If bandlimit = 1 Then GoTo LABEL38

            For ye = 2 To bandlimit
                r = (i + ye) - 1
                ' The row was already divided by div, so multiplying back restores the unscaled
                ' coupling term. By symmetry it stands for column i below the diagonal.
                a = STIF(i, ye) * div

                For ndx = ye To bandlimit
                    ' Column i+ndx-1 of row r sits at band offset ndx-ye+1 in that row.
                    RC = (ndx - ye) + 1
                    STIF(r, RC) = STIF(r, RC) - (a * STIF(i, ndx))
                Next ndx

                RL(r) = RL(r) - (a * RL(i))
            Next ye
LABEL38:
        Next i
        'find displacements from Gauss method
        For i = 1 To (Dx1 - 1)
            ' Back substitution starts from the bottom. RL(Dx1) is already final after the
            ' scaling, and each earlier row subtracts at most cut-1 off-diagonal terms. Afterwards
            ' RL holds the displacements by equation number.
            bandlimit = i

            If i > (cut - 1) Then
                bandlimit = (cut - 1)
            End If

            For ndx = 1 To bandlimit
                RL(Dx1 - i) = RL(Dx1 - i) - (STIF(Dx1 - i, ndx + 1) * RL(((Dx1 - i) + ndx)))
            Next ndx
        Next i

        '...Save TO FILE nodal displacements
        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "RESULTS")
        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "DISPLACEMENTS", TAB(20), "X-DEFL", TAB(35), "Y-DEFL", TAB(50), "Z-ROTN")
        If miNoticeOrdinary = True Then
            PrintLine(liFile, TAB(3), "Node", TAB(10), "(User)")
        End If
        For i = 1 To NN
            If miNoticeOrdinary = True Then
                Print(liFile, TAB(3), i, TAB(10), gcolNodes.Item(i).ID, TAB(19))

            Else
                Print(liFile, gcolNodes.Item(i).ID)
            End If

            For j = 1 To 3
                'initialise
                i2 = FR(((3 * i) + j) - 3)

                If i2 = 0 Then
                    Select Case j
                        Case 1
                            gDelta_X((i)) = 0
                        Case 2
                            gDelta_Y((i)) = 0
                        Case 3
                            gDelta_RZ((i)) = 0
                    End Select
                Else
                    Select Case j
                        Case 1
                            gDelta_X((i)) = RL(i2)
                        Case 2
                            gDelta_Y((i)) = RL(i2)
                        Case 3
                            gDelta_RZ((i)) = RL(i2)
                    End Select
                End If

                Select Case j
                    Case 1
                        Print(liFile, TAB(20), Format(gDelta_X((i)), "0.000"))
                    Case 2
                        Print(liFile, TAB(35), Format(gDelta_Y((i)), "0.000"))
                    Case 3
                        PrintLine(liFile, TAB(50), Format(gDelta_RZ((i)), "0.000"))
                End Select

            Next j
        Next i

        For i = 1 To NR
            'Initialise reaction array so that we can sum (-=) spring reactions
            Rs(i, 3) = 0
            Rs(i, 4) = 0
            Rs(i, 5) = 0
        Next i

        '...Save TO FILE FORCES in members
        PrintLine(liFile)

        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "FORCES", TAB(30), "Fx", TAB(45), "Fy", TAB(60), "Mz")

        PrintLine(liFile)
        'FIND THE END FORCES OF EACH MEMBER FROM NODAL DISPLACEMENTS

        For i = 1 To NM
            INER = MB(i, 3)
            EI = MB(i, 4)
            L = MB(i, 6)
            chi = MB(i, 7)
            CHj = MB(i, 8)
            p = (3 * MB(i, 1)) - 3
            For ndx = 1 To 6
                m = FR(p + ndx)
                If m = 0 Then
                    '....No Displacement at this dof for this member - it is equal to zero
                    TP(ndx) = 0
                Else
                    '....Wahoooo.... current displlacement value
                    TP(ndx) = RL(m)
                End If
                If ndx = 3 Then
                    ' This switches the offset to the end node so that ndx 4 to 6 reach its three
                    ' dofs. For end node 5, p=9, and ndx=4 gives 13, that is 3*5-2.
                    p = (3 * MB(i, 2)) - 6
                End If
            Next ndx
            ' store release code
            nf = MB(i, 5)

            'Member force Array for 2D Stress....
            'Find the axial load in member...

            ' Release codes conversion 2: determins eA1,eA2, etc.
            memRelease(nf, EA1, EA2, EA3, EA4, EA5, EA6, EA7, EA8)


            ' MB(i,3) enters the axial term as it does in the assembly. The axial force comes from
            ' the end displacement difference along the member.
            TP(7) = INER * gE_Young * ((TP(1) - TP(4)) * chi + (TP(2) - TP(5)) * CHj) / L

            'SHEAR (STIFF)
            TP(8) = EA1 * gE_Young * EI * ((TP(4) - TP(1)) * CHj + (TP(2) - TP(5)) * chi) / L ^ 3
            ' MOMENT
            TP(8) = TP(8) + (gE_Young * EI * (EA2 * TP(3) + EA3 * TP(6))) / L ^ 2
            'SHEAR (12 dof)
            TP(9) = (-EA2 * TP(1) - EA5 * TP(4)) * CHj + (EA2 * TP(2) + EA5 * TP(5)) * chi
            TP(9) = gE_Young * EI * ((TP(9)) / L ^ 2 + (EA4 * TP(3) + EA6 * TP(6)) / L)
            TP(10) = -TP(7)
            TP(11) = -TP(8)
            ' The far-end moment comes from member equilibrium: -M1 plus the start shear times L.
            TP(12) = -TP(9) + L * TP(8)

            'Add any point load effects???????
            If ML <> 0 Then
                ' Every member load on this node pair adds its fixed-end forces to the ends.
                For m = 1 To ML
                    If MB(i, 1) = MLD(m, 1) Then
                        If MB(i, 2) = MLD(m, 2) Then
                            TP(7) = TP(7) + MLD(m, 12)
                            TP(8) = TP(8) + MLD(m, 8)
                            TP(9) = TP(9) + MLD(m, 9)
                            TP(10) = TP(10) + MLD(m, 13)
                            TP(11) = TP(11) + MLD(m, 10)
                            TP(12) = TP(12) + MLD(m, 11)
                        End If
                    End If
                Next m
            End If

            'dont show small shear&moment values
            If Math.Abs(TP(9)) < 0.0000000001 Then TP(9) = 0
            If Math.Abs(TP(12)) < 0.0000000001 Then TP(12) = 0

            'save member forces to file - display on screen smily
            Print(liFile, TAB(3), "MEMBER" & CStr(i) & "- NODE" & CStr(MB(i, 1)), TAB(29))
            Print(liFile, Format(CSng(TP(7)), "0.00e+00"), TAB(45))
            Print(liFile, Format(CSng(TP(8)), "0.00e+00"), TAB(60))
            Print(liFile, Format(CSng(TP(9)), "0.00e+00"))

            PrintLine(liFile, TAB(3), "(User)" & gcolMembers.Item(i).Number() & "- node" & gcolMembers.Item(i).startN())
            Print(liFile, TAB(3), "MEMBER" & CStr(i) & "- NODE" & CStr(MB(i, 2)), TAB(29))
            Print(liFile, Format(CSng(TP(10)), "0.00e+00"), TAB(45))
            Print(liFile, Format(CSng(TP(11)), "0.00e+00"), TAB(60))
            Print(liFile, Format(CSng(TP(12)), "0.00e+00"))

            'remember the (user) member #...
            PrintLine(liFile, TAB(10), "- node" & gcolMembers.Item(i).endN())
            'and spacing too
            PrintLine(liFile)

            'NOW I KNOW THE MEMBER REACTIONS (since TP() array stores them
            'I will use them to find the reaction components because they are worth something....
            gAxial((i), 0) = i : gShearF((i), 0) = i : gBendM((i), 0) = i 'member #
            gAxial((i), 1) = TP(7) : gShearF((i), 1) = TP(8) : gBendM((i), 1) = TP(9)
            gAxial((i), 2) = TP(10) : gShearF((i), 2) = TP(11) : gBendM((i), 2) = TP(12)

            gElemForces((i), 1) = TP(7)
            gElemForces((i), 2) = TP(8)
            gElemForces((i), 3) = TP(9)
            gElemForces((i), 4) = TP(10)
            gElemForces((i), 5) = TP(11)
            gElemForces((i), 6) = TP(12)

            For j = 1 To NR
                ' m=7 picks the start-end forces and m=10 the far end. They are rotated back to
                ' global x and y before being summed into the support.
                m = 7
                ' sum in reaction at Rs(j,2)
                If MB(i, 1) = Rs(j, 1) Then GoTo LABEL39
                m = 10
                If MB(i, 2) <> Rs(j, 1) Then GoTo LABEL40
LABEL39:
                Rs(j, 3) += ((chi * TP(m)) - (CHj * TP(m + 1)))
                Rs(j, 4) += ((CHj * TP(m)) + (chi * TP(m + 1)))
                Rs(j, 5) += (TP(m + 2))
LABEL40:
            Next j
        Next i


        '...Save TO FILE Reactions
        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "REACTIONS", TAB(20), "FX             FY             MZ")


        'Dont show small reactions - Due to member local release of end moment.
        PrintLine(liFile)
        'Sum in reactions from any Loads at joints
        '....I assume that the user entered reactant is negative to that of the structure


        For i = 1 To NR
            For j = 1 To NL
                If Rs(i, 1) <> NLD(j, 1) Then GoTo LABEL52
                m = NLD(j, 2)
                ' NLD(j,2) of 1 to 3 lands in columns 3 to 5. A joint load at a support is taken
                ' off its reaction.
                Rs(i, 2 + m) = Rs(i, 2 + m) - NLD(j, 3)
LABEL52:
            Next j
        Next i
        'correct reactant values required for user
        For i = 1 To NR
            If Math.Abs((Rs(i, 3))) < 0.0000000001 Then Rs(i, 3) = 0
            If Math.Abs((Rs(i, 4))) < 0.0000000001 Then Rs(i, 4) = 0
            If Math.Abs((Rs(i, 5))) < 0.0000000001 Then Rs(i, 5) = 0

            'Now save results to External TXT file
            gReact_2D((i), 0) = Rs(i, 1)
            gReact_2D((i), 1) = CSng(Rs(i, 3))
            gReact_2D((i), 2) = CSng(Rs(i, 4))
            gReact_2D((i), 3) = CSng(Rs(i, 5))
            gReact_2D((i), 4) = gcolNodes.Item(Rs(i, 1)).ID
            Print(liFile, TAB(3), "NODE" & CStr(Rs(i, 1)) & "   " & CStr(gReact_2D((i), 4)), TAB(19))
            Print(liFile, CSng(Rs(i, 3)), TAB(35))
            Print(liFile, CSng(Rs(i, 4)), TAB(50))
            PrintLine(liFile, CSng(Rs(i, 5)))

        Next i

        ' With no springs the sub returns here, and gReact_Spr keeps its earlier contents.
        If NS = 0 Then Exit Sub
        'Reassign Force/Torque spring values to shell variable for DISK Reporting Capability.
        ReDim gReact_Spr(NS, 4)
        k = 0
        For i = 1 To NS
            For ndx = 1 To gcolNodes.Count()
                ' k counts only springs whose node index lies in 1 to gcolNodes.Count.
                If SP(i, 1) = ndx Then
                    k = k + 1
                    ' Spring force is stiffness times the node displacement. On a restrained dof
                    ' that displacement is 0.
                    Select Case SP(i, 2)
                        Case 1
                            gReact_Spr((k), 0) = ndx
                            gReact_Spr((k), 1) = SP(i, 3) * gDelta_X((ndx))
                            gReact_Spr((k), 2) = 0
                            gReact_Spr((k), 3) = 0
                        Case 2
                            gReact_Spr((k), 0) = ndx
                            gReact_Spr((k), 1) = 0
                            gReact_Spr((k), 2) = SP(i, 3) * gDelta_Y((ndx))
                            gReact_Spr((k), 3) = 0
                        Case 3
                            gReact_Spr((k), 0) = ndx
                            gReact_Spr((k), 1) = 0
                            gReact_Spr((k), 2) = 0
                            gReact_Spr((k), 3) = SP(i, 3) * gDelta_RZ((ndx))
                    End Select
                    gReact_Spr((k), 4) = gcolNodes.Item(ndx).ID()
                End If
            Next ndx
        Next i

        PrintLine(liFile)

        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "SPRINGS", TAB(20), "FX             FY             MZ")

        PrintLine(liFile)

        For i = 1 To k
            'Now save results to External TXT file
            Print(liFile, TAB(3), "NODE" & CStr(gReact_Spr((i), 0)) & "   " & CStr(gReact_Spr((i), 4)), TAB(19))
            Print(liFile, CSng(gReact_Spr((i), 1)), TAB(35))
            Print(liFile, CSng(gReact_Spr((i), 2)), TAB(50))
            PrintLine(liFile, CSng(gReact_Spr((i), 3)))
        Next i

        ' This keeps normal flow away from the error message.
        Exit Sub
theend:
        Dim message As String = "An error has occurred." & vbLf
        message &= "Have you over released a node ?" & vbLf
        message &= "eg. if you pin ALL the incoming member ends" & vbLf & "on a node or a pinned support"
        MsgBox(message, vbExclamation, "Error")

    End Sub

End Class
