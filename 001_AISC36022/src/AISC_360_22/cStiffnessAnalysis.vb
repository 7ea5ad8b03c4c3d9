Namespace AISC_360_22
''' <summary>
''' cStiffnessAnalysis: Finite element analysis solver for 2D beam/truss structures
'''
''' This class solves the global stiffness equations K·U = F for moment frame
''' analysis using the direct stiffness method.
'''
''' Analysis approach:
''' 1. Assemble global stiffness matrix K from member stiffness matrices
''' 2. Apply support restraints (boundary conditions)
''' 3. Solve for unknown displacements using Gaussian elimination
''' 4. Calculate member end forces and reactions
''' </summary>
''' <remarks>
''' Degrees of freedom: 3 per node (X, Y, rotation)
''' </remarks>
Friend Class cStiffnessAnalysis ' FEA solver for structural analysis

    Private mE_Young As Double ' Young's modulus

    Private NN As Short ' Number of nodes
    Private NM As Short ' Number of members
    Private NR As Short ' Number of support release points
    Private NS As Short ' Number of support springs
    Private NL As Short ' Number of concentrated node loads
    Private ML As Short ' Number of distributed member loads

    Private ND(,) As Double   ' Node data array (NN+1 x 3)
    Private MB(,) As Double   ' Member data array (NM+1 x 9)
    Private RS(,) As Double   ' Support release array (NR+1 x 9)
    Private SP(,) As Double   ' Spring support array (NS+1 x 4)
    Private NLD(,) As Double  ' Node load data array (NL+1 x 4)
    Private MLD(,) As Double  ' Member load data array (ML+1 x 15)
    Private FR() As Double    ' Free restraint mapping (DOF to equation number)
    Private EST(,) As Double  ' Member element stiffness matrix (6x6)
    Private EFR() As Double   ' Member end free restraint mapping
    Private TP() As Double    ' Temporary storage for element forces
    Private ElemForces(,) As Double ' Member end forces array (NM+1 x 7)
    Private Axial(,) As Double ' Axial force array (NM+1 x 3)
    Private ShearF(,) As Double ' Shear force array (NM+1 x 3)
    Private BendM(,) As Double  ' Bending moment array (NM+1 x 3)
    Private Delta_X(), Delta_Y(), Delta_RZ() As Double ' Nodal displacements and rotations
    Private Deflections(,) As Double ' Deflection array (NN+1 x 4)
    Private React_2D(,) As Double ' 2D reaction forces array (NR+1 x 4)
    Private React_spr(,) As Double ' Spring reaction array (NS+1 x 4)

    Private mCalcdetails As String ' Calculation log

    Private Sub AddCalcDetails(ByVal txt As String) ' Append to calculation log
        mCalcdetails += txt + vbNewLine
    End Sub

    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcdetails + vbNewLine
        End Get
    End Property ' Get calculation log

    Public Sub New() ' Constructor
        Debug.Print("cStiffnessAnalysis initialized at " & Now)
    End Sub

    ''' <summary>
    ''' If this is never set, E stays 0 and every stiffness term is zero.
    ''' </summary>
    Public WriteOnly Property Eyoung() As Double
        Set(value As Double)
            mE_Young = value
        End Set
    End Property ' Young's modulus

    Public Property NumberofNodes() As Short
        Get
            Return NN
        End Get
        Set(value As Short)
            NN = value
        End Set
    End Property ' Set number of nodes

    Public Property NumberofMembers() As Short
        Get
            Return NM
        End Get
        Set(value As Short)
            NM = value
        End Set
    End Property ' Set number of members

    Public Property NumberofSupportReleases() As Short
        Get
            Return NR
        End Get
        Set(value As Short)
            NR = value
        End Set
    End Property ' Set number of supports

    Public Property NumberofSupportSprings() As Short
        Get
            Return NS
        End Get
        Set(value As Short)
            NS = value
        End Set
    End Property ' Set number of support springs

    Public Property NumberofNodeLoads() As Short
        Get
            Return NL
        End Get
        Set(value As Short)
            NL = value
        End Set
    End Property ' Set Number of LOADS at nodes

    Public Property NumberofMemberLoads() As Short
        Get
            Return ML
        End Get
        Set(value As Short)
            ML = value
        End Set
    End Property ' Set Number of LINE LOADS or distributed load on members

    ''' <summary>
    ''' Returns RS itself, so the reactions Solve2D writes in columns 3 to 5 show through it.
    ''' </summary>
    Public ReadOnly Property ReleasesArray() As Array
        Get
            Return RS
        End Get
    End Property ' Get supports array

    Private Sub WriteAnalysisArrays()

    End Sub

    Private Sub SetUpLoadArrays()
    End Sub

    ''' <summary>
    ''' Returns the integer factors that multiply E·I/L³, E·I/L² and E·I/L in EST. Type 1 gives the
    ''' rigid set 12, 6, 4, 2. Type 2 leaves no rotational stiffness at the second-node end
    ''' (EST(6,6) = 0), and type 3 leaves none at the first-node end (EST(3,3) = 0). Any other type
    ''' leaves every factor at zero, so the member carries axial force only.
    ''' </summary>
    Private Sub MemRelease(ByRef t As Short, ByRef K1 As Short, ByRef K2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short,
                           ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short) '....This rotuine releases the ends of the member where there is a hinge
        K1 = 0 : K2 = 0 : k3 = 0 : k4 = 0 : k5 = 0 : k6 = 0 : k7 = 0 : k8 = 0

        Select Case t
            Case 1 '....Member no release
                K1 = 12 : K2 = 6 : k3 = 6 : k4 = 4 : k5 = -6 : k6 = 2 : k7 = -6 : k8 = 4
            Case 2 '....Start release
                K1 = 3 : K2 = 3 : k4 = 3 : k5 = -3
            Case 3 '....End Release
                K1 = 3 : k3 = 3 : k7 = -3 : k8 = 3
        End Select

    End Sub ' Apply member end release modifications

    ''' <summary>
    ''' Overwrites part of its inputs: MB columns 6 to 8, MLD columns 8 to 13 (end shears, moments
    ''' and axial shares) and RS columns 3 to 5 (reactions). The counts and all Pass... arrays must
    ''' be set first, and rows are 1-based.
    ''' </summary>
    Public Sub Solve2D() '....This is the MAIN ROUTINE for the solving of the members
        Dim J As Short, K As Short, M As Short, jk1 As Short, NDOF As Short
        Dim k1 As Short
        Dim KK As Short, jk2 As Short
        Dim A As Double, B As Double, w As Double, x As Double, z As Double, DD As Double, DW As Double, JY As Double
        Dim KM1 As Double, KM2 As Double, KM3 As Short
        Dim CX As Double, CW As Double, CY As Double
        Dim KM4 As Double, K4 As Short, K5 As Short
        Dim K6 As Short, D1r As Short, iDebug As Boolean = False
        Dim n1 As Double, N2 As Double, u As Double, wd As Double, a1 As Double, DF As Double
        Dim DT As Double, DD2 As Double, DW2 As Double, DT2 As Double
        Dim NZ As Double, ntc As Double, direction As Double

        ReDim FR(3 * NN) : ReDim EST(6, 6) : ReDim EFR(6) : ReDim TP(12) ' Allocate all arrays
        ReDim ElemForces(NM, 6) : ReDim Axial(NM, 2) : ReDim ShearF(NM, 2) : ReDim BendM(NM, 2)
        ReDim Delta_X(NN) : ReDim Delta_Y(NN) : ReDim Delta_RZ(NN)
        ReDim Deflections(NN, 3) : ReDim React_2D(NR, 3) : ReDim React_spr(NS, 3)

        mCalcdetails = "" ' Solve2D routine!

        If iDebug Then
            '....These things are used for debugging.
            AddCalcDetails("Nodes")
            For J = 1 To NN
                AddCalcDetails("node " & J & "  X= " & ND(J, 1) & " Y= " & ND(J, 2))
            Next
            AddCalcDetails("Members")
            For J = 1 To NM
                AddCalcDetails(" Memb " & J & "   n1= " & MB(J, 1) & " n2= " & MB(J, 2) & "  A= " & MB(J, 3) & "  I= " & MB(J, 4) & " rel=  " & MB(J, 5))
            Next
            AddCalcDetails("E_young = " & mE_Young)
            For J = 1 To ML
                AddCalcDetails("n1 " & MLD(J, 1) & " n2 " & MLD(J, 2) & " type " & MLD(J, 3))
                AddCalcDetails("w1 " & MLD(J, 4) & " w2 " & MLD(J, 5) & "  a " & MLD(J, 6) & "  b " & MLD(J, 7) & "  dir " & MLD(J, 14))
            Next
            For J = 1 To NL
                AddCalcDetails("node= " & NLD(J, 1) & " dir= " & NLD(J, 2) & "  load= " & NLD(J, 3))
            Next

        End If

        For J = 1 To (3 * NN)
            FR(J) = 0.0 ' Set the free to zero
        Next
        For J = 1 To NR
            M = RS(J, 2)
            Do
                ' RS(J,2) packs the restrained directions as decimal digits 1 to 3 (X, Y,
                ' rotation), and each pass peels off one digit. Example: node 4 with code 21 marks
                ' FR(10) and then FR(11), and rotation FR(12) stays free.
                K = 3 * RS(J, 1) - 3 + (M Mod 10) ' find equation no.
                FR(K) = 1.0 : M = M \ 10
            Loop While M > 0
        Next

        NDOF = 0
        ' Free DOFs are numbered 1 to NDOF in node order and restrained ones become 0. From here
        ' on FR maps a global DOF to its row in GSM, or to 0.
        For J = 1 To (3 * NN)
            If FR(J) <> 1.0 Then ' Number the equation if no restraint at that point
                NDOF += 1 : FR(J) = NDOF
            Else
                FR(J) = 0.0
            End If
        Next
        ' GSM is used as a band: GSM(row, 1) is the diagonal and GSM(row, c) is the entry c-1
        ' places to its right. Only columns up to JY are ever read.
        Dim GSM(NDOF, NDOF) As Double, LV(NDOF) As Double
        For J = 1 To NDOF
            For K = 1 To NDOF
                GSM(J, K) = 0.0
            Next K
            LV(J) = 0.0
        Next J

        JY = 0.0
        For K = 1 To NM ' want to see all the elements.
            n1 = MB(K, 1) : N2 = MB(K, 2)
            ' MB(K,6) is the member length, and columns 7 and 8 are the cosine and sine of the
            ' direction from the first node to the second.
            MB(K, 6) = Math.Sqrt(((ND(N2, 1) - ND(n1, 1)) ^ 2) + ((ND(N2, 2) - ND(n1, 2)) ^ 2))
            MB(K, 7) = (ND(N2, 1) - ND(n1, 1)) / MB(K, 6)
            MB(K, 8) = (ND(N2, 2) - ND(n1, 2)) / MB(K, 6)
            A = MB(K, 3) : DD = MB(K, 4) : z = MB(K, 6) : CX = MB(K, 7) : CY = MB(K, 8) : jk1 = MB(K, 5) ' Formation of member stiffness
            ' Arguments bind in order: K2 to jk2, k3 to KM1, k4 to KM2, k5 to KM3, k6 to K4, k7 to
            ' K5, k8 to K6.
            MemRelease(jk1, K1, jk2, KM1, KM2, KM3, K4, K5, K6)
            ' Only the upper triangle of EST is filled. Assembly reads EST(J, M) with M >= J only
            ' and relies on symmetry.
            EST(1, 1) = (mE_Young * A * (CX ^ 2) / z) + (K1 * mE_Young * DD * (CY ^ 2) / (z ^ 3)) ' includes releases
            EST(1, 2) = (mE_Young * A * CY * CX / z) - (K1 * mE_Young * DD * CY * CX / (z ^ 3))
            EST(1, 3) = -jk2 * mE_Young * DD * CY / (z ^ 2)
            EST(1, 4) = -EST(1, 1) : EST(1, 5) = -EST(1, 2) : EST(1, 6) = -KM1 * mE_Young * DD * CY / (z ^ 2)
            EST(2, 2) = (mE_Young * A * (CY ^ 2) / z) + (K1 * mE_Young * DD * (CX ^ 2) / (z ^ 3))
            EST(2, 3) = jk2 * mE_Young * DD * CX / (z ^ 2)
            EST(2, 4) = -EST(1, 2) : EST(2, 5) = -EST(2, 2) : EST(2, 6) = KM1 * mE_Young * DD * CX / (z ^ 2)
            EST(3, 3) = KM2 * mE_Young * DD / z : EST(3, 4) = -KM3 * mE_Young * DD * CY / (z ^ 2)
            EST(3, 5) = KM3 * mE_Young * DD * CX / (z ^ 2) : EST(3, 6) = K4 * mE_Young * DD / z
            EST(4, 4) = EST(1, 1) : EST(4, 5) = EST(1, 2) : EST(4, 6) = -K5 * mE_Young * DD * CY / (z ^ 2)
            EST(5, 5) = EST(2, 2) : EST(5, 6) = K5 * mE_Young * DD * CX / (z ^ 2)
            EST(6, 6) = K6 * mE_Young * DD / z

            EFR(1) = FR(3 * n1 - 2) : EFR(2) = FR(3 * n1 - 1) : EFR(3) = FR(3 * n1) ' free for each element
            EFR(4) = FR(3 * N2 - 2) : EFR(5) = FR(3 * N2 - 1) : EFR(6) = FR(3 * N2)

            For J = 1 To 6
                If EFR(J) = 0 Then Continue For ' Go no further if no constraint
                z = EFR(J)
                For M = J To 6
                    If EFR(M) = 0 Then Continue For
                    ' This is the band column of entry (J, M), taken in the row of the lower
                    ' equation number so that a member numbered either way round fits the band.
                    ' Example: nodes 1 to 5 all free, a member from node 2 to 5 (or 5 to 2) gives
                    ' 15 - 4 + 1 = 12.
                    DD = Math.Abs(EFR(M) - z) + 1
                    ' JY ends as the widest band over all members and sets the elimination width.
                    If DD > JY Then JY = DD
                    GSM(Math.Min(z, EFR(M)), DD) += EST(J, M) ' assemble global stiffness matrix
                Next
            Next

        Next

        If NS = 0 Then GoTo 1000
        For J = 1 To NS
            M = 3 * SP(J, 1) - 3 + SP(J, 2) : DD = FR(M)
            ' Spring stiffness goes onto the diagonal. A spring on a restrained DOF maps to row 0,
            ' which the solver never reads.
            GSM(DD, 1) = GSM(DD, 1) + SP(J, 3)
        Next
1000:
        For J = 1 To NL
            ' Node loads are stored with = rather than +=, so of two loads on the same DOF only
            ' the last one counts. This loop must run before the member loads, which add into LV.
            M = 3 * NLD(J, 1) - 3 + NLD(J, 2) : M = FR(M) : LV(M) = NLD(J, 3)
        Next
        For J = 1 To ML
            n1 = MLD(J, 1) : N2 = MLD(J, 2)
            For K = 1 To NM
                ' Only a member whose first and second nodes match the load's n1 and n2 in that
                ' order is taken.
                If MB(K, 1) <> n1 Then Continue For
                If MB(K, 2) = N2 Then M = K
            Next
            w = MLD(J, 4) : wd = MLD(J, 5) - w : a1 = MLD(J, 6) : x = MLD(J, 7) : z = MB(M, 6) : CX = MB(M, 7) : CY = MB(M, 8) ' assemble loads
            ' B is the unloaded length beyond the load, u is the distance from the first node to
            ' the load's far end, and CW is the distance from the load's start to the second node.
            B = z - a1 - x
            u = a1 + x
            CW = x + B

            If MLD(J, 3) <> 1 Then GoTo 1600 ' load type
            direction = MLD(J, 14) ' direction of loading
            If direction = 1 Then ' consider shear for a TOP FLANGE line load
                If CY > 0 Then
                    KM1 = CY ^ 2 : KM2 = -KM1 : KM4 = -CY * CX
                Else
                    KM1 = -(CY ^ 2) : KM2 = -KM1 : KM4 = CY * CX
                End If
                If CX = 1 Then KM4 = -1
                If CX = -1 Then KM4 = 1 ' 45 resolve forces
            Else
                If direction = 2 Then ' consider shear for a BOTTOM FLANGE line load
                    If CX > 0 Then
                        KM1 = -(CX ^ 2) : KM2 = -KM1 : KM4 = -CY * CX
                    Else
                        KM1 = (CX ^ 2) : KM2 = -KM1 : KM4 = CY * CX
                    End If
                    If CY = 1 Then KM4 = -1
                    If CY = -1 Then KM4 = 1 ' 45 resolve forces
                Else
                    If direction = 3 Then
                        KM1 = 0 : KM2 = 0 : KM4 = -1 ' consider no shear for an AXIAL load
                    Else
                        KM1 = -1 : KM2 = 1 : KM4 = 0 ' consider no AXIAL for a SHEAR load
                    End If
                End If
            End If

            ' Worked case: a uniform w over the full span (a1 = 0, x = z, B = 0, wd = 0) gives DD
            ' = z^4 and MLD(J,9) = KM1·w·z²/12. x must be non-zero here because wd is divided by
            ' x.
            DD = (CW ^ 3) * (4 * z - 3 * CW) - (B ^ 3) * (4 * z - 3 * B) ' work out equations
            DW = 15 * B * z - 20 * CW * z - 12 * (B ^ 2) + 15 * B * CW
            DT = (CW ^ 4) * (5 * z - 3 * CW)
            MLD(J, 9) = KM1 * (w / 12 / (z ^ 2) * DD + wd / 60 / x / (z ^ 2) * ((B ^ 3) * DW + DT)) ' fixed end moment
            DD2 = (u ^ 3) * (4 * z - 3 * u) - (a1 ^ 3) * (4 * z - 3 * a1)
            DW2 = 15 * u * z - 20 * a1 * z - 12 * (u ^ 2) + 15 * a1 * u
            DT2 = (a1 ^ 4) * (5 * z - 3 * a1)
            MLD(J, 11) = KM2 * (w / 12 / (z ^ 2) * DD2 + wd / 60 / x / (z ^ 2) * ((u ^ 3) * DW2 + DT2))
            MLD(J, 8) = (KM1 * (w * x * ((x / 2) + B) + (wd / 2) * x * ((x / 3) + B)) + MLD(J, 9) + MLD(J, 11)) / z ' shear
            MLD(J, 10) = KM1 * (w + (wd / 2)) * x - MLD(J, 8)
            ' CW is reused as the distance from the load resultant to the second node. The first
            ' node takes total·CW/z of the axial share and the second node takes the rest.
            ' Example: a full-span uniform load gives CW = z/2, so each end takes half.
            CW = (w * x * (B + (x / 2)) + wd * x / 2 * (B + (x / 3))) / (w * x + wd * x / 2)
            MLD(J, 12) = KM4 * (w * x + wd * x / 2) * CW / z : MLD(J, 13) = MLD(J, 12) * (z - CW) / CW
            GoTo 1700

1600:
            direction = MLD(J, 14)
            If direction = 1 Then
                KM1 = CY : KM2 = -KM1 : KM4 = -CX : KM3 = 0 ' a bottom flange point load
            Else
                If direction = 2 Then ' a top flange point load
                    KM1 = -CX : KM2 = -KM1 : KM4 = -CY : KM3 = 0
                Else
                    If direction = 3 Then
                        KM1 = 0 : KM2 = 0 : KM4 = -1 : KM3 = 0
                    Else
                        If direction = 4 Then
                            KM1 = -1 : KM2 = 1 : KM4 = 0 : KM3 = 0
                        Else
                            ' Any direction code above 4 takes only the KM3 path, so w acts as an
                            ' applied moment.
                            KM1 = 0 : KM2 = 0 : KM4 = 0 : KM3 = 1
                        End If
                    End If
                End If
            End If

            ' Set up shear moment etc... for concentrated load case
            DD = w * a1 * ((B / z) ^ 2)
            ' DD is P·a·b²/L² for a point load w at a1, and DD2 is P·b·a²/L². B is the distance to
            ' the second node only when MLD(J,7) is 0. Example: w = 10, z = 4, a1 = 1 gives DD =
            ' 5.625 and DD2 = 1.875.
            DW = 4 * a1 * z - (z ^ 2) - 3 * (a1 ^ 2)
            DT = (w / (z ^ 2)) * DW
            ' The KM3 terms treat w as a concentrated moment at a1. DW/z² is b(2a - b)/L² with b =
            ' z - a1, and DW2/z² is a(2b - a)/L².
            MLD(J, 9) = KM1 * DD + KM3 * DT
            DD2 = w * B * ((a1 / z) ^ 2)
            DW2 = 2 * a1 * z - 3 * (a1 ^ 2)
            DT2 = (w / (z ^ 2)) * DW2
            MLD(J, 11) = KM2 * DD2 + KM3 * DT2
            MLD(J, 8) = (KM1 * (w * B) + MLD(J, 9) + MLD(J, 11) + KM3 * w) / z
            MLD(J, 10) = KM1 * w - MLD(J, 8)
            MLD(J, 12) = KM4 * (w * B / z) : MLD(J, 13) = KM4 * (w * a1 / z)
1700:
            ' Type 1 keeps the fixed-end values. Type 2 zeroes the second-end moment, carries half
            ' of it to the first end and shifts the shears by 1.5·M/z. Type 3 does the same from
            ' the first end. Any other type then also drops the remaining moment at 2100, which
            ' leaves simple-span shears.
            NZ = MB(M, 5)
            If NZ = 1 Then
            Else
                If NZ = 2 Then

                Else
                    MLD(J, 8) = MLD(J, 8) - 1.5 * MLD(J, 9) / z ' This is to correct the distribution of forces for the propped cantilever cases
                    MLD(J, 10) = MLD(J, 10) + 1.5 * MLD(J, 9) / z
                    MLD(J, 11) = MLD(J, 11) - MLD(J, 9) / 2
                    MLD(J, 9) = 0.0
                    ntc = MB(M, 5)
                    If ntc = 3 Then GoTo 1800
                    GoTo 2100
                End If
                ' Worked case: for a uniform load, end moments of wz²/12 become wz²/8 at the first
                ' end and 0 at the second, and the shears move from wz/2 to 5wz/8 and 3wz/8.
                MLD(J, 8) = MLD(J, 8) - 1.5 * MLD(J, 11) / z
                MLD(J, 10) = MLD(J, 10) + 1.5 * MLD(J, 11) / z
                MLD(J, 9) = MLD(J, 9) - MLD(J, 11) / 2
                MLD(J, 11) = 0.0
                GoTo 1800
2100:
                MLD(J, 8) = MLD(J, 8) - MLD(J, 11) / z ' for a fixed ended member
                MLD(J, 10) = MLD(J, 10) + MLD(J, 11) / z
                MLD(J, 11) = 0.0
            End If
1800:
            ' Fixed-end actions enter LV with the opposite sign and are rotated to global axes by
            ' CX and CY. Ends on restrained DOFs are skipped here and come back through the member
            ' end forces.
            M = FR(3 * n1 - 2)
            If M <> 0 Then LV(M) = LV(M) + (MLD(J, 8) * CY) - (MLD(J, 12) * CX) ' shear
            M = FR(3 * n1 - 1)
            If M <> 0 Then LV(M) = LV(M) - (MLD(J, 8) * CX) - (MLD(J, 12) * CY) ' axial forces
            M = FR(3 * n1)
            If M <> 0 Then LV(M) = LV(M) - MLD(J, 9)
            M = FR(3 * N2 - 2)
            If M <> 0 Then LV(M) = LV(M) + (MLD(J, 10) * CY) - (MLD(J, 13) * CX)
            M = FR(3 * N2 - 1)
            If M <> 0 Then LV(M) = LV(M) - (MLD(J, 10) * CX) - (MLD(J, 13) * CY)
            M = FR(3 * N2)
            If M <> 0 Then LV(M) = LV(M) - MLD(J, 11) ' moments
        Next

        ' Banded Gaussian elimination over the upper band. Each row is scaled by its pivot, so GSM
        ' ends with a unit diagonal and LV holds the forward-solved loads.
        K1 = CShort(JY) ' Now triangularize the stiffness matrix by elimination
        For J = 1 To NDOF
            ' K1 shrinks near the last rows so the band never runs past NDOF. Example: with NDOF =
            ' 10 and JY = 4, rows 8, 9 and 10 use 3, 2 and 1 columns.
            If J > NDOF - JY + 1 Then K1 = NDOF - J + 1
            DD = GSM(J, 1)
            If DD = 0 Then GoTo 3000
            ' This handler covers only the pivot scaling loop. Label 3000 shows a message, and the
            ' result arrays keep the zeros from the ReDim at the start.
            On Error GoTo 3000
            For K = 1 To K1
                GSM(J, K) = GSM(J, K) / DD
            Next K
            On Error GoTo 0
            LV(J) = LV(J) / DD
            If K1 = 1 Then Continue For
            For K = 2 To K1
                ' DW restores the unscaled entry (J, M), which by symmetry is the multiplier for
                ' row M.
                M = J + K - 1 : DW = GSM(J, K) * DD
                For KK = K To K1
                    ' N1 is the same variable as n1 because names ignore case. It is free to reuse
                    ' here since the load loop has finished.
                    N1 = KK - K + 1 : GSM(M, N1) -= DW * GSM(J, KK)
                Next
                LV(M) -= DW * LV(J)
            Next
        Next

        ' Now back substitute the value of the displacement, for Gaussian elimination.
        For J = 1 To NDOF - 1
            ' Back substitution runs from the bottom up. The last row is already solved, and each
            ' row uses at most JY - 1 values below it.
            K1 = J : If J > JY - 1 Then K1 = JY - 1
            For K = 1 To K1
                LV(NDOF - J) -= GSM(NDOF - J, K + 1) * LV(NDOF - J + K)
            Next
        Next

        ' Now solve for displacements
        For J = 1 To NN
            For K = 1 To 3
                M = FR(3 * J + K - 3) ' check to see if at a restrained point
                If M = 0 Then
                    If K = 1 Then Delta_X(J) = 0.0
                    If K = 2 Then Delta_Y(J) = 0.0
                    If K = 3 Then Delta_RZ(J) = 0.0
                Else
                    If K = 1 Then Delta_X(J) = LV(M)
                    If K = 2 Then Delta_Y(J) = LV(M)
                    If K = 3 Then Delta_RZ(J) = LV(M)
                End If
                Select Case K
                    Case 1

                    Case 2

                    Case 3

                End Select
            Next
            Deflections(J, 1) = Delta_X(J) : Deflections(J, 2) = Delta_Y(J) : Deflections(J, 3) = Delta_RZ(J)
        Next

        For J = 1 To NR
            ' Reaction columns are cleared here because the member loop adds into them, and a
            ' second solve would otherwise stack on the first. The restraint code in RS(J,2) is
            ' kept.
            RS(J, 3) = 0.0 : RS(J, 4) = 0.0 : RS(J, 5) = 0.0
        Next

        For M = 1 To NM
            A = MB(M, 3) : DD = MB(M, 4) : z = MB(M, 6) : CX = MB(M, 7) : CY = MB(M, 8)
            ' J is the offset of the first node's DOFs. After DF = 3 it is rebased so that J + 4
            ' to J + 6 land on 3·n2 - 2 to 3·n2.
            J = 3 * MB(M, 1) - 3 ' Find the reactions at the beginning and end
            For DF = 1 To 6 ' for each member in the beginning and end of each member
                K = FR(J + DF)
                If K = 0 Then
                    TP(DF) = 0.0
                Else
                    TP(DF) = LV(K)
                End If
                If DF = 3 Then J = 3 * MB(M, 2) - 6
            Next
            jk1 = MB(M, 5)
            MemRelease(jk1, K1, jk2, KM1, KM2, KM3, K4, K5, K6)
            TP(7) = A * mE_Young * ((TP(1) - TP(4)) * CX + (TP(2) - TP(5)) * CY) / z
            TP(8) = (K1 * mE_Young * DD * ((TP(4) - TP(1)) * CY + (TP(2) - TP(5)) * CX)) / (z ^ 3)
            TP(8) = TP(8) + mE_Young * DD * (jk2 * TP(3) + KM1 * TP(6)) / (z ^ 2)
            TP(9) = (-jk2 * TP(1) - KM3 * TP(4)) * CY + (jk2 * TP(2) + KM3 * TP(5)) * CX
            TP(9) = mE_Young * DD * ((TP(9) / (z ^ 2)) + (KM2 * TP(3) + K4 * TP(6)) / z)
            ' The end moment comes from equilibrium of the unloaded member, M2 = V1·z - M1.
            ' Member-load actions are added after this.
            TP(10) = -TP(7) : TP(11) = -TP(8) : TP(12) = -TP(9) + z * TP(8)
            If ML = 0 Then GoTo 3100
            For k = 1 To ML
                If MB(M, 1) <> MLD(k, 1) Then Continue For
                If MB(M, 2) <> MLD(k, 2) Then Continue For
                TP(7) = TP(7) + MLD(k, 12) : TP(8) = TP(8) + MLD(k, 8) : TP(9) = TP(9) + MLD(k, 9)
                TP(10) = TP(10) + MLD(k, 13) : TP(11) = TP(11) + MLD(k, 10) : TP(12) = TP(12) + MLD(k, 11)
            Next
3100:
            ' Residue below 1e-10 is reported as an exact zero.
            If Math.Abs(TP(9)) < 0.0000000001 Then TP(9) = 0.0
            If Math.Abs(TP(12)) < 0.0000000001 Then TP(12) = 0.0
            Axial(M, 0) = M : ShearF(M, 0) = M : BendM(M, 0) = M
            Axial(M, 1) = TP(7) : ShearF(M, 1) = TP(8) : BendM(M, 1) = TP(9)
            Axial(M, 2) = TP(10) : ShearF(M, 2) = TP(11) : BendM(M, 2) = TP(12)

            ElemForces(M, 1) = TP(7) : ElemForces(M, 2) = TP(8) : ElemForces(M, 3) = TP(9)
            ElemForces(M, 4) = TP(10) : ElemForces(M, 5) = TP(11) : ElemForces(M, 6) = TP(12)

            For k = 1 To NR
                D1r = 7
                If MB(M, 1) = RS(k, 1) Then GoTo 2000
                D1r = 10
                If MB(M, 2) <> RS(k, 1) Then Continue For
2000:           RS(k, 3) += CX * TP(D1r) - CY * TP(D1r + 1) ' Add reactions
                RS(k, 4) += CY * TP(D1r) + CX * TP(D1r + 1)
                RS(k, 5) += TP(D1r + 2)
            Next
        Next

        For J = 1 To NR ' Sort the loads to be at each restraint point
            For K = 1 To NL
                If RS(J, 1) <> NLD(K, 1) Then Continue For
                M = NLD(K, 2)
                ' Direction 1 to 3 maps to reaction columns 3 to 5, so a node load applied at a
                ' support is taken off that support's reaction.
                RS(J, 2 + M) -= NLD(K, 3)
            Next
        Next

        For J = 1 To NR
            If Math.Abs(RS(J, 3)) < 0.0000000001 Then RS(J, 3) = 0.0
            If Math.Abs(RS(J, 4)) < 0.0000000001 Then RS(J, 4) = 0.0
            If Math.Abs(RS(J, 5)) < 0.0000000001 Then RS(J, 5) = 0.0
            React_2D(J, 0) = RS(J, 1)
            ' CSng reduces the stored reactions to single precision, about 7 significant digits.
            React_2D(J, 1) = CSng(RS(J, 3))
            React_2D(J, 2) = CSng(RS(J, 4))
            React_2D(J, 3) = CSng(RS(J, 5))
        Next


        '.... Get spring reactions.
        If NS > 0 Then
            K = 0.0
            ' Rows are filled in node order rather than SP order, so row K pairs with React_spr(K,
            ' 0), not with SP(K, ...). A spring on a restrained DOF reports 0.
            For J = 1 To NN
                For M = 1 To NS
                    If SP(M, 1) = J Then
                        K += 1
                        Select Case SP(M, 2)
                            Case 1
                                React_spr(K, 0) = J : React_spr(K, 1) = SP(M, 3) * Delta_X(J) : React_spr(K, 2) = 0 : React_spr(K, 3) = 0
                            Case 2
                                React_spr(K, 0) = J : React_spr(K, 1) = 0 : React_spr(K, 2) = SP(M, 3) * Delta_Y(J) : React_spr(K, 3) = 0
                            Case 3
                                React_spr(K, 0) = J : React_spr(K, 1) = 0 : React_spr(K, 2) = 0 : React_spr(K, 3) = SP(M, 3) * Delta_RZ(J)
                        End Select
                    End If
                Next
            Next
        End If

        If NS > 0 Then
            For J = 1 To NS
            Next
        End If

        If iDebug Then
            For J = 1 To NR
                AddCalcDetails(" Reaction" & J & "  node=" & RS(J, 1) & " Fx=" & RS(J, 3) & " Fy=" & RS(J, 4) & " Mz=" & RS(J, 5))
            Next
            For J = 1 To NM
                AddCalcDetails("Memb   " & J & "S   Fax=" & ElemForces(J, 1) & "  Fv=" & ElemForces(J, 2) & "  Mx=" & ElemForces(J, 3))
                AddCalcDetails("                E   Fax=" & ElemForces(J, 4) & "  Fv=" & ElemForces(J, 5) & "  Mx=" & ElemForces(J, 6))
            Next
            For J = 1 To NN
                AddCalcDetails(" Deflections Node" & J & "  X=" & Deflections(J, 1) & " Y=" & Deflections(J, 2) & " RZ=" & Deflections(J, 3))
            Next
        End If

        Exit Sub
3000:
        Dim strmsg As String = "An error has occurred." & vbLf
        strmsg += "Have you over released a node ?" & vbLf
        strmsg += "eg. if you pin ALL the incoming member ends" & vbLf
        strmsg += "on a node or a pinned support"
        MsgBox(strmsg, MsgBoxStyle.Exclamation, "Error")
    End Sub ' Main FEA solver using direct stiffness method

    Public Sub PassNodeArray(ByRef PassingArray(,) As Double) ' Store node coordinate array
        ReDim ND(UBound(PassingArray, 1), 2)
        For J As Short = 1 To UBound(PassingArray, 1)
            ND(J, 1) = PassingArray(J, 1) : ND(J, 2) = PassingArray(J, 2)
        Next
    End Sub

    Public Sub PassMemberArray(ByRef PassingArray(,) As Double) ' Store member connectivity and properties array
        ' Columns 6 to 8 are filled by Solve2D.
        ReDim MB(UBound(PassingArray, 1), 8) ' NOTE the member array is re-dimensioned to 8 not 2!
        For J As Short = 1 To UBound(PassingArray, 1)
            MB(J, 1) = PassingArray(J, 1) : MB(J, 2) = PassingArray(J, 2)
            MB(J, 3) = PassingArray(J, 3) : MB(J, 4) = PassingArray(J, 4) : MB(J, 5) = PassingArray(J, 5)
        Next

    End Sub

    Public Sub PassSupportReleaseArray(ByRef PassingArray(,) As Double) ' Store support release points array
        ' Columns 3 to 5 receive Fx, Fy and Mz from Solve2D.
        ReDim RS(UBound(PassingArray, 1), 8)
        For J As Short = 1 To UBound(PassingArray, 1)
            RS(J, 1) = PassingArray(J, 1) : RS(J, 2) = PassingArray(J, 2)
        Next

    End Sub

    Public Sub PassSupportSpringArray(ByRef PassingArray(,) As Double) ' Store spring supports array
        ReDim SP(UBound(PassingArray, 1), 3)
        For J As Short = 1 To UBound(PassingArray, 1)
            SP(J, 1) = PassingArray(J, 1) : SP(J, 2) = PassingArray(J, 2) : SP(J, 3) = PassingArray(J, 3)
        Next

    End Sub

    Public Sub PassNodeLoadArray(ByRef PassingArray(,) As Double) ' Store nodal load array
        ReDim NLD(UBound(PassingArray, 1), 3)
        For J As Short = 1 To UBound(PassingArray, 1)
            NLD(J, 1) = PassingArray(J, 1) : NLD(J, 2) = PassingArray(J, 2) : NLD(J, 3) = PassingArray(J, 3)
        Next

    End Sub

    Public Sub PassMemberLoadArray(ByRef PassingArray(,) As Double) ' Store member load array
        ' Columns 8 to 13 are filled by Solve2D, and column 14 is the load direction code.
        ReDim MLD(UBound(PassingArray, 1), 14)
        For J As Short = 1 To UBound(PassingArray, 1)
            MLD(J, 1) = PassingArray(J, 1) : MLD(J, 2) = PassingArray(J, 2) : MLD(J, 3) = PassingArray(J, 3) : MLD(J, 4) = PassingArray(J, 4)
            MLD(J, 5) = PassingArray(J, 5) : MLD(J, 6) = PassingArray(J, 6) : MLD(J, 7) = PassingArray(J, 7) : MLD(J, 14) = PassingArray(J, 14)
        Next
    End Sub

    Public Sub PassElementForces(ByRef OutArray(,) As Double) ' Get member end forces array
        ReDim OutArray(UBound(ElemForces, 1), 6)
        For J As Short = 1 To UBound(ElemForces, 1)
            OutArray(J, 1) = ElemForces(J, 1) : OutArray(J, 2) = ElemForces(J, 2) : OutArray(J, 3) = ElemForces(J, 3)
            OutArray(J, 4) = ElemForces(J, 4) : OutArray(J, 5) = ElemForces(J, 5) : OutArray(J, 6) = ElemForces(J, 6)
        Next
    End Sub

    Public Sub PassDeflections(ByRef OutArray(,) As Double) ' Get nodal deflections array
        ReDim OutArray(UBound(Deflections, 1), 3)
        For J As Short = 1 To UBound(Deflections, 1)
            OutArray(J, 1) = Deflections(J, 1) : OutArray(J, 2) = Deflections(J, 2) : OutArray(J, 3) = Deflections(J, 3)
        Next
    End Sub

    Public Sub PassBendingMoment(ByRef OutArray(,) As Double) ' Get bending moments array
        ReDim OutArray(UBound(BendM, 1), 2)
        For J As Short = 1 To UBound(BendM, 1)
            OutArray(J, 1) = BendM(J, 1) : OutArray(J, 2) = BendM(J, 2)
        Next
    End Sub

    Public Sub PassShearForce(ByRef OutArray(,) As Double) ' Get shear forces array
        ReDim OutArray(UBound(ShearF, 1), 2)
        For J As Short = 1 To UBound(ShearF, 1)
            OutArray(J, 1) = ShearF(J, 1) : OutArray(J, 2) = ShearF(J, 2)
        Next
    End Sub

    Public Sub PassReactions(ByRef OutArray(,) As Double) ' Get support reactions array
        ' Column 0, the support node number, is not copied, and rows follow the support order in
        ' RS.
        ReDim OutArray(UBound(React_2D, 1), 3)
        For J As Short = 1 To UBound(React_2D, 1)
            OutArray(J, 1) = React_2D(J, 1) : OutArray(J, 2) = React_2D(J, 2) : OutArray(J, 3) = React_2D(J, 3)
        Next
    End Sub

    Public Sub PassSpringReactions(ByRef OutArray(,) As Double) ' Get spring reactions array
        ' Rows follow node order, not the spring input order, and column 0 is not copied.
        ReDim OutArray(UBound(React_spr, 1), 3)
        For J As Short = 1 To UBound(React_spr, 1)
            OutArray(J, 1) = React_spr(J, 1) : OutArray(J, 2) = React_spr(J, 2) : OutArray(J, 3) = React_spr(J, 3)
        Next
    End Sub

End Class
End Namespace
