' Runs a linear stiffness analysis of a plane frame and writes the results to the open file
' numbered liFile. The routine numbers the unrestrained degrees of freedom through FR and
' assembles member and spring stiffness into the banded upper-triangle array STIFM. It builds the
' load vector FLOAD from nodal loads and member fixed-end actions, then solves by Gaussian
' elimination and back substitution, so FLOAD ends up holding displacements. Those displacements
' give member end forces, support reactions and spring forces, which are printed and copied into
' shared arrays such as gDelta_X, gElemForces and gReact_2D. The input arrays ND, MB, Rs, SP, NLD
' and MLD and the counts NN, NM, NR, Ns, NL and ML must be filled before the call; MB columns 6-8,
' MLD columns 8-13 and Rs columns 3-5 are overwritten here.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileSystem
Imports Microsoft.VisualBasic.MsgBoxResult
Imports Microsoft.VisualBasic.MsgBoxStyle
Imports VB6 = Microsoft.VisualBasic
Imports SecureOnCloudClient

Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

#Region "2D Frame Module"
    ''' <summary>
    ''' A zero pivot during elimination jumps to ErrorHandler, which shows a message and returns
    ''' before anything has been printed by this routine.
    ''' </summary>
    Private Sub stiffnessAnalysis(ByVal liFile As Short)
        Dim llTraceOn As Boolean
        Dim liNRij As Integer

        ' Set True here, so the node-index column and its header are printed with the
        ' displacements.
        llTraceOn = True

        liNRij = 1   'This is here so that it is easy to change to other starting values

        Dim EsinA, EL, SL, CL, AX, IZ As Double
        Dim i, j As Short
        Dim Epoint, Ipoint, Jpoint As Short
        Dim NLT, JLVL, LVL, NNR, NW As Short
        Dim NNL As Double
        Dim XXN, IFN, WFN, CTh, WoLB, XW, WI As Double
        Dim DOF As Short
        Dim NE, SN, DN, MTYPE As Short
        Dim C1, C2, Q1, Q2, Q3, Q4, Q5, Q6 As Short
        ' FR first flags each structure degree of freedom (three per node: X, Y, rotation) and is
        ' then rewritten into equation numbers.
        For i = 1 To 3 * NN
            FR(i) = 0
        Next i
        'Flag restrained degrees of freedom with 1:
        For i = 1 To NR
            Epoint = Rs(i, 2)
6:          LVL = 3 * Rs(i, 1) - 3 + Epoint Mod 10
            FR(LVL) = 1
            Epoint = Epoint \ 10
            If Epoint > 0 Then GoTo 6
        Next i

        'Number the free degrees of freedom consecutively:

        DOF = 0
        ' Free entries are numbered 1, 2, 3... in node order and restrained ones become 0, which
        ' later marks them to be skipped; e.g. node 1 fully fixed and node 2 free gives FR =
        ' 0,0,0,1,2,3 and DOF = 3.
        For i = 1 To 3 * NN
            If FR(i) = 1 Then GoTo 17
            DOF = DOF + 1
            FR(i) = DOF
            GoTo 18
17:         FR(i) = 0
18:     Next i
        ' Both arrays are used from index 1. STIFM holds only the upper band: STIFM(r, k) is the
        ' coefficient in row r, column r+k-1, so column 1 is the diagonal.
        Dim STIFM(DOF, DOF), FLOAD(DOF) As Double
        For i = 1 To DOF
            For j = 1 To DOF
                STIFM(i, j) = 0
            Next j
            FLOAD(i) = 0
        Next i

        ' NW tracks the widest band seen (largest column offset plus one) and bounds every loop of
        ' the solver.
        NW = 0
        Dim JLD As Double
        'Elastic stiffness matrices for each member
        'are developed in global coordinates.

        For NE = 1 To NM
            ' Extract element property data

            JLVL = MB(NE, 1)
            NLT = MB(NE, 2)

            'Find the chord length for member
            MB(NE, 6) = Sqrt((ND(NLT, 1) - ND(JLVL, 1)) ^ 2 + (ND(NLT, 2) - ND(JLVL, 2)) ^ 2)
            ' CL and SL are the cosine and sine of the member angle, measured from the start node
            ' to the end node.
            MB(NE, 7) = (ND(NLT, 1) - ND(JLVL, 1)) / MB(NE, 6)
            MB(NE, 8) = (ND(NLT, 2) - ND(JLVL, 2)) / MB(NE, 6)

            AX = MB(NE, 3)
            IZ = MB(NE, 4)
            EL = MB(NE, 6)
            CL = MB(NE, 7)
            SL = MB(NE, 8)

            MTYPE = MB(NE, 5)

            ' memRelease returns the coefficients C1..Q6 for this member type, and they scale each
            ' bending term below; the axial terms do not depend on them.
            memRelease(MTYPE, C1, C2, Q1, Q2, Q3, Q4, Q5, Q6)

            'EST is the elastic stiffness matrix in global coordinates:
            EST(1, 1) = gE_Young * AX * CL ^ 2 / EL + C1 * gE_Young * IZ * SL ^ 2 / EL ^ 3
            ' Only the upper triangle of the 6x6 matrix is filled, in the order start X, Y,
            ' rotation, end X, Y, rotation; the assembly loop reads only Jpoint >= Ipoint.
            EST(1, 2) = gE_Young * AX * SL * CL / EL - C1 * gE_Young * IZ * SL * CL / EL ^ 3
            EST(1, 3) = -C2 * gE_Young * IZ * SL / EL ^ 2
            EST(1, 4) = -EST(1, 1)
            EST(1, 5) = -EST(1, 2)
            EST(1, 6) = -Q1 * gE_Young * IZ * SL / EL ^ 2
            EST(2, 2) = gE_Young * AX * SL ^ 2 / EL + C1 * gE_Young * IZ * CL ^ 2 / EL ^ 3
            EST(2, 3) = C2 * gE_Young * IZ * CL / EL ^ 2
            EST(2, 4) = -EST(1, 2)
            EST(2, 5) = -EST(2, 2)
            EST(2, 6) = Q1 * gE_Young * IZ * CL / EL ^ 2
            EST(3, 3) = Q2 * gE_Young * IZ / EL
            EST(3, 4) = -Q3 * gE_Young * IZ * SL / EL ^ 2
            EST(3, 5) = Q3 * gE_Young * IZ * CL / EL ^ 2
            EST(3, 6) = Q4 * gE_Young * IZ / EL
            EST(4, 4) = EST(1, 1)
            EST(4, 5) = EST(1, 2)
            EST(4, 6) = -Q5 * gE_Young * IZ * SL / EL ^ 2
            EST(5, 5) = EST(2, 2)
            EST(5, 6) = Q5 * gE_Young * IZ * CL / EL ^ 2
            EST(6, 6) = Q6 * gE_Young * IZ / EL
            'End of elastic stiffness matrix

            EFR(1) = FR(3 * JLVL - 2)
            ' EFR maps the six element freedoms to equation numbers, with 0 where restrained.
            EFR(2) = FR(3 * JLVL - 1)
            EFR(3) = FR(3 * JLVL)
            EFR(4) = FR(3 * NLT - 2)
            EFR(5) = FR(3 * NLT - 1)
            EFR(6) = FR(3 * NLT)

            For Ipoint = 1 To 6
                If EFR(Ipoint) = 0 Then GoTo 21
                For Jpoint = Ipoint To 6
                    If EFR(Jpoint) = 0 Then GoTo 22
                    JLD = EFR(Ipoint)
                    ' Global entry (row, col) goes to STIFM(row, col-row+1); e.g. equation 4
                    ' paired with equation 6 lands in STIFM(4,3), and NW grows to at least 3.
                    ' Restrained freedoms are skipped in both loops.
                    LVL = EFR(Jpoint) - JLD + 1
                    If LVL > NW Then
                        NW = LVL
                    End If
                    STIFM(JLD, LVL) = STIFM(JLD, LVL) + EST(Ipoint, Jpoint)
22:             Next Jpoint
21:         Next Ipoint
        Next NE
        'End of member element stiffness formulation.

        If Ns = 0 Then GoTo 34

        For SN = 1 To Ns
            'Locate free degree of freedom
            LVL = 3 * SP(SN, 1) - 3 + SP(SN, 2)
            JLD = FR(LVL)

            ' A spring adds its stiffness SP(SN,3) to the diagonal of the freedom given by node
            ' SP(SN,1) and direction SP(SN,2).
            STIFM(JLD, 1) = STIFM(JLD, 1) + SP(SN, 3)
        Next SN

34:     'First assemble the nodal loading vector

        For NE = 1 To NL
            ' NLD holds node, direction 1-3 and value; the direction picks the freedom and FR
            ' turns it into an equation number.
            NNR = 3 * NLD(NE, 1) - 3 + NLD(NE, 2)
            NNR = FR(NNR)
            ' Loads are added, so two loads on one direction are both kept.
            FLOAD(NNR) = FLOAD(NNR) + NLD(NE, 3)
        Next NE

        Dim DELx As Double
        For Lcl As Short = 1 To ML
            JLVL = MLD(Lcl, 1)
            NLT = MLD(Lcl, 2)
            ' Finds the member whose start and end nodes match the load's; if several match, the
            ' last one in MB is used.
            For NE1 As Short = 1 To NM
                If MB(NE1, 1) = JLVL Then
                    If MB(NE1, 2) = NLT Then NE = NE1
                End If
            Next NE1
            ' WoLB is the intensity at the load start and DELx its rise to MLD(Lcl,5). XXN is the
            ' distance from the member start to the load, WFN the loaded length, and IFN the
            ' unloaded length left to the member end.
            WoLB = MLD(Lcl, 4)
            DELx = MLD(Lcl, 5) - MLD(Lcl, 4)
            XXN = MLD(Lcl, 6)
            WFN = MLD(Lcl, 7)
            EL = MB(NE, 6)
            CL = MB(NE, 7)
            SL = MB(NE, 8)
            IFN = EL - XXN - WFN
            ' XW runs from the member start to the far end of the load; WI runs from the member
            ' end back to the load's near end.
            XW = XXN + WFN
            WI = WFN + IFN
            'Find Fixed End Moments (Force and Moment for Approach Spans)
            Dim alpha, beta, gamma As Double
            ' Output columns are 8 start shear, 9 start moment, 10 end shear, 11 end moment, 12
            ' start axial, 13 end axial.
            If MLD(Lcl, 3) = 1 Then
                ' case of global moment M
                Dim dblLoadType As Double = MLD(Lcl, 14)
                If dblLoadType = 1 Then
                    ' global X direction
                    If SL > 0 Then 'Find type of loading
                        ' alpha scales the transverse share of the load, beta is its opposite for
                        ' the end moment and gamma scales the axial share; the signs follow the
                        ' sign of SL.
                        alpha = SL ^ 2 : beta = -alpha : gamma = -CL * SL
                    Else
                        alpha = -(SL ^ 2) : beta = -alpha : gamma = CL * SL
                    End If
                    ' For a member along X the transverse share vanishes and the load becomes
                    ' purely axial: CL=1, SL=0 gives alpha=0, beta=0, gamma=-1.
                    If CL = 1 Then gamma = -1.0
                    If CL = -1.0 Then gamma = 1.0
                ElseIf dblLoadType = 2 Then
                    'global y direction
                    If CL > 0 Then
                        alpha = -(CL ^ 2) : beta = -alpha : gamma = -CL * SL
                    Else
                        alpha = CL ^ 2
                        beta = -alpha
                        gamma = CL * SL
                    End If

                    ' Same override for vertical members, where a global Y load is purely axial.
                    If SL = 1 Then gamma = -1.0
                    If SL = -1 Then gamma = 1.0
                ElseIf dblLoadType = 3 Then
                    ' global z rotation
                    alpha = 0 : beta = 0 : gamma = -1.0
                Else
                    ' Any other load type is purely transverse, with no axial share.
                    alpha = -1.0 : beta = 1.0 : gamma = 0
                End If
                ' Start fixed-end moment for a trapezoidal load: the WoLB term covers the uniform
                ' part over the loaded length and the DELx/60/WFN term the linear rise, so WFN
                ' must be nonzero.
                MLD(Lcl, 9) = WoLB / 12 / EL ^ 2 * (WI ^ 3 * (4 * EL - 3 * WI) - IFN ^ 3 * (4 * EL - 3 * IFN)) + DELx / 60 / WFN / EL ^ 2 * (IFN ^ 3 * (15 * IFN * EL - 20 * WI * EL - 12 * IFN ^ 2 + 15 * IFN * WI) + WI ^ 4 * (5 * EL - 3 * WI))
                MLD(Lcl, 9) = alpha * MLD(Lcl, 9)
                ' The same expressions measured from the other end, with XW and XXN in place of WI
                ' and IFN, give the end moment.
                MLD(Lcl, 11) = WoLB / 12 / EL ^ 2 * (XW ^ 3 * (4 * EL - 3 * XW) - XXN ^ 3 * (4 * EL - 3 * XXN)) + DELx / 60 / WFN / EL ^ 2 * (XW ^ 3 * (15 * XW * EL - 20 * XXN * EL - 12 * XW ^ 2 + 15 * XXN * XW) + XXN ^ 4 * (5 * EL - 3 * XXN))
                MLD(Lcl, 11) = beta * MLD(Lcl, 11)
                '   Find Fixed End Reactions (Shear Force for Approach Spans)
                MLD(Lcl, 8) = (alpha * ((WoLB * WFN * (WFN / 2 + IFN)) + ((DELx / 2) * WFN * (WFN / 3 + IFN))) + MLD(Lcl, 9) + MLD(Lcl, 11)) / EL
                MLD(Lcl, 10) = alpha * (WoLB + (DELx / 2)) * WFN - MLD(Lcl, 8)
                ' CTh is the distance from the member end to the trapezoid's centroid. The axial
                ' load is split in inverse proportion to the distances, e.g. EL=4 and CTh=3 puts
                ' 3/4 at the start and 1/4 at the end.
                CTh = ((WoLB * WFN * (IFN + (WFN / 2))) + ((DELx * WFN / 2) * (IFN + (WFN / 3)))) / ((WoLB * WFN) + ((DELx * WFN) / 2))
                MLD(Lcl, 12) = gamma * ((WoLB * WFN) + ((DELx * WFN) / 2)) * CTh / EL   'Axial reactions at each end
                MLD(Lcl, 13) = MLD(Lcl, 12) * (EL - CTh) / CTh

            Else
                'case of non-global moment M
                Dim dblLoadType As Double = MLD(Lcl, 14)
                ' Types 1 and 2 split a global X or Y action into transverse (alpha) and axial
                ' (gamma) parts; type 3 is purely axial and type 4 purely transverse. Any other
                ' type sets CTh to 1, which here only switches on the applied-couple terms below.
                If dblLoadType = 1 Then
                    alpha = SL : beta = -alpha : gamma = -CL : CTh = 0.0
                ElseIf dblLoadType = 2 Then
                    alpha = -CL : beta = -alpha : gamma = -SL : CTh = 0.0
                ElseIf dblLoadType = 3 Then
                    alpha = 0.0 : beta = 0.0 : gamma = -1.0 : CTh = 0.0
                ElseIf dblLoadType = 4 Then
                    alpha = -1.0 : beta = 1.0 : gamma = 0.0 : CTh = 0.0
                Else
                    alpha = 0.0 : beta = 0.0 : gamma = 0.0 : CTh = 1.0
                End If
                ' The alpha and beta terms have the P·a·b²/L² and P·a²·b/L² form of fixed-end
                ' moments for a point load WoLB at XXN with IFN to the end. The CTh terms are
                ' those for a couple WoLB at XXN.
                MLD(Lcl, 9) = alpha * (WoLB * XXN * (IFN / EL) ^ 2) + CTh * ((WoLB / (EL ^ 2)) * ((4 * XXN * EL) - (EL ^ 2) - (3 * (XXN ^ 2))))
                MLD(Lcl, 11) = beta * WoLB * IFN * (XXN / EL) ^ 2 + CTh * ((WoLB / (EL ^ 2)) * ((2 * XXN * EL) - (3 * (XXN ^ 2))))
                ' Find fixed-end reactions (shear forces)
                MLD(Lcl, 8) = (alpha * (WoLB * IFN) + MLD(Lcl, 9) + MLD(Lcl, 11) + (CTh * WoLB)) / EL
                MLD(Lcl, 10) = (alpha * WoLB) - MLD(Lcl, 8)
                ' The axial share is split by the lever rule: the start takes IFN/EL of it and the
                ' end XXN/EL.
                MLD(Lcl, 12) = gamma * (WoLB * IFN / EL)
                MLD(Lcl, 13) = gamma * (WoLB * XXN / EL)
            End If
            'Find Fixed end reactions (Moment for all Spans)
            Select Case MB(NE, 5)
                ' Member type 1 keeps both fixed-end moments.
                Case 1
                Case 2 'if Joint at end then the moment is zero
                    ' Type 2 releases the end: half its moment carries to the start and the shears
                    ' shift by 1.5·M/L. E.g. EL=3 and end moment 6 moves 3 from start shear to end
                    ' shear, lowers the start moment by 3 and zeroes the end moment.
                    MLD(Lcl, 8) = MLD(Lcl, 8) - 1.5 * MLD(Lcl, 11) / EL
                    MLD(Lcl, 10) = MLD(Lcl, 10) + 1.5 * MLD(Lcl, 11) / EL
                    MLD(Lcl, 9) = MLD(Lcl, 9) - (MLD(Lcl, 11) / 2)
                    MLD(Lcl, 11) = 0.0
                ' Other types release the start the same way, carrying half its moment to the end.
                ' Type 3 stops there, while the rest also release the end, moving M/L between the
                ' shears, so both moments end at zero.
                Case Else
                    ' z = 0 for Normal Members
                    ' z = 0 for Thickened Flange Members
                    MLD(Lcl, 8) = MLD(Lcl, 8) - 1.5 * MLD(Lcl, 9) / EL
                    MLD(Lcl, 10) = MLD(Lcl, 10) + 1.5 * MLD(Lcl, 9) / EL
                    MLD(Lcl, 11) = MLD(Lcl, 11) - (MLD(Lcl, 9) / 2)
                    MLD(Lcl, 9) = 0.0
                    Select Case MB(NE, 5)
                        Case 3 ' z = 0 Thickened Flange
                        Case Else
                            MLD(Lcl, 8) = MLD(Lcl, 8) - MLD(Lcl, 11) / EL
                            MLD(Lcl, 10) = MLD(Lcl, 10) + MLD(Lcl, 11) / EL
                            MLD(Lcl, 11) = 0.0
                    End Select
            End Select

            'Modify nodal loading vector with fixed-end reactions:
            LVL = FR(3 * JLVL - 2)
            ' Fixed-end actions are rotated from member axes to global X and Y and subtracted as
            ' equivalent nodal loads; restrained freedoms (FR=0) receive nothing.
            If LVL <> 0 Then FLOAD(LVL) = FLOAD(LVL) + MLD(Lcl, 8) * SL - MLD(Lcl, 12) * CL
            LVL = FR(3 * JLVL - 1)
            If LVL <> 0 Then FLOAD(LVL) = FLOAD(LVL) - MLD(Lcl, 8) * CL - MLD(Lcl, 12) * SL
            LVL = FR(3 * JLVL)
            If LVL <> 0 Then FLOAD(LVL) = FLOAD(LVL) - MLD(Lcl, 9)
            LVL = FR(3 * NLT - 2)
            If LVL <> 0 Then FLOAD(LVL) = FLOAD(LVL) + MLD(Lcl, 10) * SL - MLD(Lcl, 13) * CL
            LVL = FR(3 * NLT - 1)
            If LVL <> 0 Then FLOAD(LVL) = FLOAD(LVL) - MLD(Lcl, 10) * CL - MLD(Lcl, 13) * SL
            LVL = FR(3 * NLT)
            If LVL <> 0 Then FLOAD(LVL) = FLOAD(LVL) - MLD(Lcl, 11)
        Next Lcl
        'the matrix of coefficients and stiffness is assembled
        'Operations are performed (in place) to reduce the stiffness matrix
        'to triangular form.
        NNL = NW
        ' Gaussian elimination on the band: NNL is the number of stored entries in the pivot row,
        ' cut short near the last rows. E.g. DOF=10, NW=4 gives NNL=3 at row 8 and 1 at row 10.
        For Ipoint = 1 To DOF
            If Ipoint > DOF - NW + 1 Then NNL = DOF - Ipoint + 1
            ' EL is reused as the pivot. A zero pivot is treated as an unstable structure, such as
            ' a node with every member end released, and goes to ErrorHandler.
            EL = STIFM(Ipoint, 1)
            If EL = 0 Then GoTo ErrorHandler
            On Error GoTo ErrorHandler
            For JLVL = 1 To NNL
                STIFM(Ipoint, JLVL) = STIFM(Ipoint, JLVL) / EL  'Divide pivot row by pivot element
            Next JLVL
            On Error GoTo 0
            FLOAD(Ipoint) = FLOAD(Ipoint) / EL  'Divide pivot load by pivot element

            If NNL = 1 Then GoTo 103
            For Jpoint = 2 To NNL
                LVL = Ipoint + Jpoint - 1
                ' The row was just divided by the pivot, so multiplying by EL restores the
                ' original coefficient. By symmetry it equals the entry below the pivot, so it is
                ' the factor that clears that entry from row LVL.
                EsinA = STIFM(Ipoint, Jpoint) * EL
                For JLVL = Jpoint To NNL
                    NNR = JLVL - Jpoint + 1
                    STIFM(LVL, NNR) = STIFM(LVL, NNR) - EsinA * STIFM(Ipoint, JLVL)
                Next JLVL
                ' The same factor reduces the load entry, keeping FLOAD matched to the reduced
                ' rows.
                FLOAD(LVL) = FLOAD(LVL) - EsinA * FLOAD(Ipoint)
            Next Jpoint
103:    Next Ipoint

        'Now perform back substitution to obtain translational and rotational deflections

        For Ipoint = 1 To DOF - 1
            ' Back substitution runs upward from the last equation; after elimination the diagonal
            ' is 1, so FLOAD(DOF) is already a displacement. LVL limits each row to its NW-1
            ' off-diagonal entries, and FLOAD ends holding displacements in equation order.
            LVL = Ipoint

            If Ipoint > NW - 1 Then LVL = NW - 1
            For JLVL = 1 To LVL
                FLOAD(DOF - Ipoint) = FLOAD(DOF - Ipoint) - STIFM(DOF - Ipoint, JLVL + 1) * FLOAD(DOF - Ipoint + JLVL)
            Next JLVL
        Next Ipoint
        'The global translational and rotational deflections are reordered:

        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "RESULTS")
        PrintLine(liFile)
        Dim liCol2X As Integer
        Dim liCol2Y As Integer
        Dim liCol2Z As Integer
        If (llTraceOn) Then
            liCol2X = 20 : liCol2Y = liCol2X + 15 : liCol2Z = liCol2Y + 15
        Else
            liCol2X = 20 : liCol2Y = liCol2X + 15 : liCol2Z = liCol2Y + 15
        End If
        ' The headers use fixed tabs 20, 35 and 50, the same columns held in liCol2X, liCol2Y and
        ' liCol2Z.
        PrintLine(liFile, TAB(3), "DISPLACEMENTS", TAB(20), "X-DEFL", TAB(35), "Y-DEFL", TAB(50), "Z-ROTN")

        If llTraceOn Then PrintLine(liFile, TAB(3), "Node", TAB(10), "(User)")

        For SN = 1 To NN
            If llTraceOn Then
                Print(liFile, TAB(3), SN, TAB(10), gcolNodes.Item(SN).ID, TAB(19))
            Else
                Print(liFile, TAB(10), gcolNodes.Item(SN).ID, TAB(19))
            End If
            For Epoint = 1 To 3
                ' FR maps node SN and direction Epoint back to an equation number; 0 means
                ' restrained, so the displacement stored is 0.
                NLT = FR(3 * SN + Epoint - 3)   'Flag the restrained structure degrees of freedom
                If NLT = 0 Then
                    If Epoint = 1 Then gDelta_X(SN) = 0.0
                    If Epoint = 2 Then gDelta_Y(SN) = 0.0
                    If Epoint = 3 Then gDelta_RZ(SN) = 0.0
                Else
                    If Epoint = 1 Then gDelta_X(SN) = FLOAD(NLT)
                    If Epoint = 2 Then gDelta_Y(SN) = FLOAD(NLT)
                    If Epoint = 3 Then gDelta_RZ(SN) = FLOAD(NLT)
                End If
                Select Case Epoint
                    Case 1
                        Print(liFile, TAB(liCol2X), Strings.Format(gDelta_X(SN), "0.000"))
                    Case 2
                        Print(liFile, TAB(liCol2Y), Strings.Format(gDelta_Y(SN), "0.000"))
                    Case 3
                        ' PrintLine on the rotation ends the node's row.
                        PrintLine(liFile, TAB(liCol2Z), Strings.Format(gDelta_RZ(SN), "0.000"))
                End Select
            Next Epoint
        Next SN

        ' Reaction sums start from zero because member end forces are added to them below.
        For SN = 1 To NR
            Rs(SN, 3) = 0.0
            Rs(SN, 4) = 0.0
            Rs(SN, 5) = 0.0
        Next SN

        'Now use equations of equilibrium to find member forces and reactions

        'CC FORCES will now be calculated in each of the members in turn.
        'cc            following Logan pp 338- 339
        PrintLine(liFile)
        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "FORCES", TAB(30), "Fx", TAB(45), "Fy", TAB(60), "Mz")
        PrintLine(liFile)

        For NE = 1 To NM
            AX = MB(NE, 3)
            IZ = MB(NE, 4)
            EL = MB(NE, 6)
            CL = MB(NE, 7)
            SL = MB(NE, 8)

            ' SN points just before the start node's three freedoms; after i=3 it is moved so
            ' i=4..6 reach the end node's. E.g. end node 4 gives SN=6 and freedoms 10, 11, 12.
            SN = 3 * MB(NE, 1) - 3
            For i = 1 To 6
                LVL = FR(SN + i)
                If LVL = 0 Then TP(i) = 0.0 Else TP(i) = FLOAD(LVL)
                If i = 3 Then SN = 3 * MB(NE, 2) - 6
            Next i

            MTYPE = MB(NE, 5)
            memRelease(MTYPE, C1, C2, Q1, Q2, Q3, Q4, Q5, Q6)

            'TP contains member end forces and moments at the start and end
            'of the member respectively. 'TP' is referenced to global axes:
            TP(7) = AX * gE_Young * ((TP(1) - TP(4)) * CL + (TP(2) - TP(5)) * SL) / EL
            ' Start shear comes from the transverse relative displacement and the end rotations,
            ' scaled by the release coefficients.
            TP(8) = C1 * gE_Young * IZ * ((TP(4) - TP(1)) * SL + (TP(2) - TP(5)) * CL) / EL ^ 3
            TP(8) = TP(8) + gE_Young * IZ * (C2 * TP(3) + Q1 * TP(6)) / EL ^ 2
            TP(9) = (-C2 * TP(1) - Q3 * TP(4)) * SL + (C2 * TP(2) + Q3 * TP(5)) * CL
            TP(9) = gE_Young * IZ * (TP(9) / EL ^ 2 + (Q2 * TP(3) + Q4 * TP(6)) / EL)
            ' End forces follow from equilibrium of the unloaded member: equal and opposite axial
            ' force and shear, and an end moment of -M1 + L·V1.
            TP(10) = -TP(7)
            TP(11) = -TP(8)
            TP(12) = -TP(9) + EL * TP(8)

            If ML <> 0 Then
                'Modify member end forces to allow for member distributed
                'loading effects
                For Lcl As Short = 1 To ML
                    ' Only loads whose node pair matches this member add their fixed-end actions,
                    ' column for column: 12 and 13 axial, 8 and 10 shear, 9 and 11 moment.
                    If MB(NE, 1) <> MLD(Lcl, 1) Then GoTo 151
                    If MB(NE, 2) <> MLD(Lcl, 2) Then GoTo 151
                    TP(7) = TP(7) + MLD(Lcl, 12)
                    TP(8) = TP(8) + MLD(Lcl, 8)
                    TP(9) = TP(9) + MLD(Lcl, 9)
                    TP(10) = TP(10) + MLD(Lcl, 13)
                    TP(11) = TP(11) + MLD(Lcl, 10)
                    TP(12) = TP(12) + MLD(Lcl, 11)
151:            Next Lcl
            End If
            ' Values below 1e-10 are set to 0 so released ends print as exact zeros.
            If Abs(TP(9)) < 0.0000000001 Then TP(9) = 0.0   'zero moment at hinged end
            If Abs(TP(12)) < 0.0000000001 Then TP(12) = 0.0 'zero moment at hinged end

            'Print member end moments and forces naked+user start node
            Print(liFile, TAB(3), "MEMBER" & NE & "- NODE" & MB(NE, 1), TAB(29))
            ' CSng narrows each value to single precision before scientific formatting.
            Print(liFile, Strings.Format(CSng(TP(7)), "0.00e+00"), TAB(45))
            Print(liFile, Strings.Format(CSng(TP(8)), "0.00e+00"), TAB(60))
            Print(liFile, Strings.Format(CSng(TP(9)), "0.00e+00"))
            PrintLine(liFile, TAB(3), "(User)" & gcolMembers.Item(NE).Number & "- node" & gcolMembers.Item(NE).startN)
            'Print member end moments and forces naked+user end node
            Print(liFile, TAB(3), "MEMBER" & NE & "- NODE" & MB(NE, 2), TAB(29))
            Print(liFile, Strings.Format(CSng(TP(10)), "0.00e+00"), TAB(45))
            Print(liFile, Strings.Format(CSng(TP(11)), "0.00e+00"), TAB(60))
            Print(liFile, Strings.Format(CSng(TP(12)), "0.00e+00"))
            PrintLine(liFile, TAB(10), "- node" & gcolMembers.Item(NE).endN)
            PrintLine(liFile)

            ' Column 0 of each result array holds the member index; columns 1 and 2 hold the start
            ' and end values.
            gAxial(NE, 0) = NE : gShearF(NE, 0) = NE : gBendM(NE, 0) = NE
            gAxial(NE, 1) = TP(7) : gShearF(NE, 1) = TP(8) : gBendM(NE, 1) = TP(9)
            gAxial(NE, 2) = TP(10) : gShearF(NE, 2) = TP(11) : gBendM(NE, 2) = TP(12)
            gElemForces(NE, 1) = TP(7) : gElemForces(NE, 2) = TP(8) : gElemForces(NE, 3) = TP(9)
            gElemForces(NE, 4) = TP(10) : gElemForces(NE, 5) = TP(11) : gElemForces(NE, 6) = TP(12)

            'and add them to the nodal reactions:
            For SN = 1 To NR
                ' DOF is reused as the first index into TP (7 for the start node, 10 for the end),
                ' since the equation count is no longer needed. Supports not on this member are
                ' skipped via label 163.
                DOF = 7
                If MB(NE, 1) <> Rs(SN, 1) Then
                    DOF = 10
                    If MB(NE, 2) <> Rs(SN, 1) Then GoTo 163
                End If
                ' Member-axis forces are rotated to global: FX = CL·N - SL·V, FY = SL·N + CL·V,
                ' with the moment unchanged.
                Rs(SN, 3) = Rs(SN, 3) + CL * TP(DOF) - SL * TP(DOF + 1)
                Rs(SN, 4) = Rs(SN, 4) + SL * TP(DOF) + CL * TP(DOF + 1)
                Rs(SN, 5) = Rs(SN, 5) + TP(DOF + 2)
163:        Next SN
        Next NE

        'REACTIONS in structure-global system are printed:

        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "REACTIONS", TAB(20), "FX             FY             MZ")
        PrintLine(liFile)
        'here is where we check and apply the dependent reactions if needed
        'So change the value of Rs
        For SN = 1 To NR
            ' A nodal load at a support node is subtracted from that support's reaction in its
            ' direction; NE is reused as that direction, so direction 2 reduces Rs(SN,4), the FY
            ' sum.
            For DN = 1 To NL
                If Rs(SN, 1) = NLD(DN, 1) Then
                    NE = NLD(DN, 2)
                    Rs(SN, 2 + NE) = Rs(SN, 2 + NE) - NLD(DN, 3)
                End If
            Next DN
        Next SN
        'print reactions
        For SN = 1 To NR
            If Abs(Rs(SN, 3)) < 0.0000000001 Then Rs(SN, 3) = 0.0
            If Abs(Rs(SN, 4)) < 0.0000000001 Then Rs(SN, 4) = 0.0
            If Abs(Rs(SN, 5)) < 0.0000000001 Then Rs(SN, 5) = 0.0
            ' gReact_2D keeps the internal node number in column 0, FX, FY and MZ in columns 1-3,
            ' and the node's user ID in column 4.
            gReact_2D(SN, 0) = Rs(SN, 1)
            gReact_2D(SN, 1) = CSng(Rs(SN, 3))
            gReact_2D(SN, 2) = CSng(Rs(SN, 4))
            gReact_2D(SN, 3) = CSng(Rs(SN, 5))
            gReact_2D(SN, 4) = CDbl(gcolNodes.Item(Rs(SN, 1)).ID)

            Print(liFile, TAB(3), "NODE" & Rs(SN, 1) & "   " & gReact_2D(SN, 4), TAB(19))
            Print(liFile, CSng(Rs(SN, 3)), TAB(35))
            Print(liFile, CSng(Rs(SN, 4)), TAB(50))
            PrintLine(liFile, CSng(Rs(SN, 5)))
        Next SN

        If Ns = 0 Then Exit Sub
        ' gReact_Spr gets one row per spring, filled from index 1.
        ReDim gReact_Spr(Ns, 4)
        Dim JIP, Spring As Double
        Dim gNS, MS As Short
        '
        JIP = 0.0
        For gNS = 1 To Ns
            ' A row is filled only when the spring's node number lies in 1..Count; JIP counts the
            ' rows filled and sets how many are printed.
            For MS = 1 To gcolNodes.Count
                If SP(gNS, 1) = MS Then
                    JIP = JIP + 1
                    Spring = SP(gNS, 2) 'should be either 1,2,3 representing the X,Y,RZ spring
                    Select Case Spring
                        Case 1
                            gReact_Spr(JIP, 0) = MS
                            ' Spring force is stiffness times the node's displacement in the
                            ' spring's direction, e.g. stiffness 200 and X deflection 0.01 gives
                            ' FX = 2.
                            gReact_Spr(JIP, 1) = SP(gNS, 3) * gDelta_X(MS)
                            gReact_Spr(JIP, 2) = 0.0
                            gReact_Spr(JIP, 3) = 0.0
                        Case 2
                            gReact_Spr(JIP, 0) = MS
                            gReact_Spr(JIP, 1) = 0.0
                            gReact_Spr(JIP, 2) = SP(gNS, 3) * gDelta_Y(MS)
                            gReact_Spr(JIP, 3) = 0.0
                        Case 3
                            gReact_Spr(JIP, 0) = MS
                            gReact_Spr(JIP, 1) = 0.0
                            gReact_Spr(JIP, 2) = 0.0
                            gReact_Spr(JIP, 3) = SP(gNS, 3) * gDelta_RZ(MS)
                    End Select
                    gReact_Spr(JIP, 4) = CDbl(gcolNodes.Item(MS).ID)
                End If
            Next MS
        Next gNS
        'Print NOdal forces in Spring here
        PrintLine(liFile)
        PrintLine(liFile)
        PrintLine(liFile, TAB(3), "SPRINGS", TAB(20), "FX             FY             MZ")
        PrintLine(liFile)

        ' Rows 1 to JIP are printed with both the internal node number and the user ID.
        For NE = 1 To JIP
            Print(liFile, TAB(3), "NODE" & gReact_Spr(NE, 0) & "   " & gReact_Spr(NE, 4), TAB(19))
            Print(liFile, CSng(gReact_Spr(NE, 1)), TAB(35))
            Print(liFile, CSng(gReact_Spr(NE, 2)), TAB(50))
            PrintLine(liFile, CSng(gReact_Spr(NE, 3)))
        Next NE
        Exit Sub
' Reached from the elimination loop, before any output; the message suggests over-released nodes
' as a cause of the zero pivot.
ErrorHandler:
        Dim strMsg As String = "An error has occurred." & vbLf
        strMsg &= "Have you over released a node ?" & vbLf
        strMsg &= "eg. if you pin ALL the incoming member ends" & vbLf
        strMsg &= "on a node or a pinned support"

        MsgBox(strMsg, MsgBoxStyle.Exclamation, "Error")
    End Sub

#End Region
End Class
