' Solves a plane frame by the direct stiffness method: callers set the counts and modulus, fill
' the node, member, restraint, spring, node-load and member-load tables through the input Pass
' methods, call Solve2D, then copy results out with the output Pass methods. All tables are
' 1-based with row 0 unused. Solve2D writes computed columns back into the member, restraint and
' member-load tables, so those tables hold results after a solve. Solve2D numbers the free degrees
' of freedom and assembles a banded symmetric stiffness matrix. It turns member loads into
' fixed-end forces and equivalent nodal loads, solves by banded elimination, then recovers end
' forces and support and spring reactions. MemRelease supplies the same bending coefficients to
' both assembly and force recovery.
Imports System.Math

Friend Class cStiffnessAnalysis

#Region " Calculation Details and Debugging Information "

    ''' <summary>
    ''' Text log built by AddCalcDetails, one entry per line; Solve2D clears it at the start of
    ''' every run, so it holds only the latest solve.
    ''' </summary>
    Dim mCalcdetails As String

    Private Sub AddCalcDetails(ByVal txt As String)
        mCalcdetails += txt & vbCrLf
    End Sub

    ReadOnly Property CalculationDetails() As String
        Get
            ' An extra line break is added on each read; the stored text itself is not changed.
            Return mCalcdetails & vbCrLf
        End Get
    End Property

#End Region

    Sub New()
        Debug.Print("cStiffnessAnalysis initialized at " & Now())
    End Sub

    'Variables
    Dim mE_Young As Double
    Dim NN As Short 'declare number of nodes
    Dim NM As Short 'declare number of members
    Dim NR As Short      'declare number of restrained degrees of freedom
    Dim NS As Short      'declare number of support springs
    Dim NL As Short      'declare number of node loads
    Dim ML As Short      'declare number of member loads
    Dim ND(,) As Double   'assign x,y geometry to nodes
    ''' <summary>
    ''' Per member: columns 1-2 end nodes n1 and n2, 3 area, 4 second moment of area, 5 release type
    ''' for MemRelease; Solve2D fills 6 length, 7 cosine and 8 sine.
    ''' </summary>
    Dim MB(,) As Double   'assignment of elements to their respective nodes (numbers relate to nodes in ND)
    ''' <summary>
    ''' Column 1 node, column 2 restrained directions as decimal digits (1 x, 2 y, 3 rotation, so 12
    ''' fixes x and y); Solve2D writes Fx, Fy and Mz reactions into columns 3-5.
    ''' </summary>
    Dim RS(,) As Double   'declare support releases or restraints
    ''' <summary>
    ''' Column 1 node, 2 direction 1-3 as for restraints, 3 spring stiffness added to that
    ''' equation's diagonal.
    ''' </summary>
    Dim SP(,) As Double   'declare support springs 
    ''' <summary>
    ''' Column 1 node, 2 direction 1-3, 3 load value in that global direction.
    ''' </summary>
    Dim NLD(,) As Double  'declare node loads and load types
    ''' <summary>
    ''' Columns 1-2 member end nodes in the member's own order, 3 load type, 4-5 intensities w1 and
    ''' w2, 6 start distance c from n1, 7 loaded length d, 14 direction code; Solve2D fills 8-13
    ''' with fixed-end forces.
    ''' </summary>
    Dim MLD(,) As Double  'declare member loads and load types
    ''' <summary>
    ''' Indexed by global dof 3*(node-1)+1 to +3: first holds 1 for restrained, then the equation
    ''' number, or 0 when restrained.
    ''' </summary>
    Dim FR() As Double    'declare degrees of freedom
    Dim EST(,) As Double  'declare element stiffness matrices
    ''' <summary>
    ''' Equation numbers of the current member's six end dofs, 0 where restrained.
    ''' </summary>
    Dim EFR() As Double    'declare individual element nodal degrees of freedom
    ''' <summary>
    ''' Scratch for force recovery: 1-6 end displacements in global axes, 7-12 end forces in member
    ''' axes (axial, transverse, moment at n1, then the same at n2).
    ''' </summary>
    Dim TP() As Double
    ''' <summary>
    ''' Same layout as TP 7-12, one row per member.
    ''' </summary>
    Dim ElemForces(,) As Double 'declare array to store final element end forces in
    ''' <summary>
    ''' Column 0 member number, 1 the n1 end, 2 the n2 end; ShearF and BendM use the same layout.
    ''' </summary>
    Dim Axial(,) As Double
    Dim ShearF(,) As Double
    Dim BendM(,) As Double
    Dim Delta_X() As Double    'displacement array
    Dim Delta_Y() As Double    'displacement array
    Dim Delta_RZ() As Double   'displacement array
    ''' <summary>
    ''' One row per node: x, y and rotation.
    ''' </summary>
    Dim Deflections(,) As Double
    ''' <summary>
    ''' One row per restraint in RS order; column 0 node, columns 1-3 Fx, Fy, Mz after rounding
    ''' through single precision.
    ''' </summary>
    Dim React_2D(,) As Double
    ''' <summary>
    ''' One row per spring, grouped by ascending node number.
    ''' </summary>
    Dim React_spr(,) As Double


    ''' <summary>
    ''' One modulus serves every member in both assembly and force recovery; it must be set before
    ''' Solve2D.
    ''' </summary>
    WriteOnly Property Eyoung() As Double
        Set(ByVal Value As Double)
            mE_Young = Value
        End Set
    End Property


    ''' <summary>
    ''' These counts drive every loop in Solve2D and the sizing of its result arrays, so each must
    ''' match the rows passed through the matching Pass method.
    ''' </summary>
    Property NumberofNodes() As Short
        Get
            Return NN
        End Get
        Set(ByVal Value As Short)
            NN = Value
        End Set
    End Property

    Property NumberofMembers() As Short
        Get
            Return NM
        End Get
        Set(ByVal value As Short)
            NM = value
        End Set
    End Property

    Property NumberofSupportReleases() As Short
        Get
            Return NR
        End Get
        Set(ByVal value As Short)
            NR = value
        End Set
    End Property

    Property NumberofSupportSprings() As Short
        Get
            Return NS
        End Get
        Set(ByVal value As Short)
            NS = value
        End Set
    End Property

    Property NumberofNodeLoads() As Short
        Get
            Return NL
        End Get
        Set(ByVal value As Short)
            NL = value
        End Set
    End Property

    Property NumberofMemberLoads() As Short
        Get
            Return ML
        End Get
        Set(ByVal value As Short)
            ML = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the RS array itself, so after Solve2D callers also see the reactions in columns 3-5.
    ''' </summary>
    ReadOnly Property ReleasesArray() As Array
        Get
            Return RS
        End Get
    End Property

    Private Sub WriteAnalysisArrays()
    End Sub

    Private Sub SetUpLoadArrays()

    End Sub

    ''' <summary>
    ''' K1 scales the EI/L^3 terms, K2, k3, k5 and k7 the EI/L^2 terms, k4, k6 and k8 the EI/L
    ''' terms. Type 1 gives the rigid-jointed values; type 2 zeroes every term tied to the n2
    ''' rotation and type 3 every term tied to the n1 rotation, both leaving 3EI/L^3 transverse
    ''' stiffness. Any other value leaves all coefficients at zero, so the member carries axial
    ''' force only.
    ''' </summary>
    Private Sub MemRelease(ByRef t As Short, ByRef K1 As Short, ByRef K2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)
        'This subroutine sets up the release vector for each of the elements, it takes into account 
        'releases at both ends of the members.
        K1 = 0     '*******Member releases******
        K2 = 0
        k3 = 0
        k4 = 0
        k5 = 0
        k6 = 0
        k7 = 0
        k8 = 0
        Select Case t
            Case 1 'moment each end
                K1 = 12 'E.I/L3
                K2 = 6 'E.I/L2
                k3 = 6
                k4 = 4 'E.I/L
                k5 = -6
                k6 = 2
                k7 = -6
                k8 = 4
            Case 2 'moment at head
                K1 = 3
                K2 = 3
                k4 = 3
                k5 = -3
            Case 3 'moment at tail
                K1 = 3
                k3 = 3
                k7 = -3
                k8 = 3
        End Select
    End Sub

    ''' <summary>
    ''' Results stay in the class arrays for the output Pass methods. A zero pivot during
    ''' elimination jumps to the error label, and the solve ends there.
    ''' </summary>
    Sub Solve2D()

        'local variables
        Dim i As Short
        Dim j As Short
        Dim m As Short
        Dim K1 As Short '*******releases*******
        Dim K2 As Short
        Dim k3 As Short
        Dim k4 As Short
        Dim k5 As Short
        Dim k6 As Short
        Dim k7 As Short
        Dim k8 As Short
        Dim Ar As Double     'member area
        Dim Iz As Double     'member second moment of area
        Dim halfBand As Double
        Dim lim As Short
        Dim Cx As Double
        Dim xbar As Double
        Dim Debugging As Boolean
        Dim GStiff(,) As Double   'global stiffness array
        Dim cPlusD As Double
        Dim dPlusM As Double
        Dim n1 As Double
        Dim n2 As Double
        Dim r As Double
        Dim GForce() As Double    'global force array
        Dim q As Double
        Dim Ft2 As Double
        Dim Fa1 As Double
        Dim Fv1 As Double
        Dim Ft1 As Double
        Dim fac As Double
        Dim nFree As Short
        Dim piv As Double
        Dim Cy As Double
        Dim hl2 As Double
        Dim fl2 As Double
        Dim mh1 As Double
        Dim mh2 As Short
        Dim rel As Short
        Dim msg As String
        Dim w1 As Double
        Dim dw As Double
        Dim c As Double
        Dim d As Double
        Dim m2 As Double 'temp variable for distance from tail to c
        Dim Fa2 As Double
        Dim Fv2 As Double

        ' Debugging is local, and the two logging blocks below run only when it is True.
        Debugging = False
        'initialise arrays, this may have to be moved to the input routine later
        'I have put it here now this routine is being worked on.
        ReDim FR(3 * NN)
        ReDim EST(6, 6)
        ReDim EFR(6)
        ReDim TP(12)
        ReDim ElemForces(NM, 6)
        ReDim Axial(NM, 2)
        ReDim ShearF(NM, 2)
        ReDim BendM(NM, 2)
        ReDim Delta_X(NN)
        ReDim Delta_Y(NN)
        ReDim Delta_RZ(NN)
        ReDim Deflections(NN, 3)
        ReDim React_2D(NR, 3)
        ReDim React_spr(NS, 3)

#Region " Calculation Details "

        mCalcdetails = ""

#End Region

#Region " Write details to File and Print "

        ' Echoes the input tables into the calculation details for checking.
        If Debugging = True Then

            AddCalcDetails("Nodes")
            'Write node geometrical data
            For i = 1 To NN
                AddCalcDetails("node " & i & "  X= " & ND(i, 1) & " Y= " & ND(i, 2))
            Next
            'Write member data
            AddCalcDetails("Members")
            For i = 1 To NM
                AddCalcDetails(" Memb " & i & "   n1= " & MB(i, 1) & " n2= " & MB(i, 2) & "  A= " & MB(i, 3) & _
                "  I= " & MB(i, 4) & " rel=  " & MB(i, 5))
            Next
            AddCalcDetails("E_young = " & mE_Young)
            For i = 1 To ML
                AddCalcDetails("n1 " & MLD(i, 1) & " n2 " & MLD(i, 2) & " type " & MLD(i, 3))
                AddCalcDetails("w1 " & MLD(i, 4) & " w2 " & MLD(i, 5) & "  a " & MLD(i, 6) & "  b " & MLD(i, 7) & _
                "  dir " & MLD(i, 14))
            Next i
            For i = 1 To NL
                AddCalcDetails("node= " & NLD(i, 1) & " dir= " & NLD(i, 2) & "  load= " & NLD(i, 3))
            Next
        End If

#End Region

        'initialise degree of freedom array
        For i = 1 To 3 * NN
            FR(i) = 0      'set original degree of freedom array to everything free
        Next

        'assign restrain to the global degrees of freedom at the releases
        For i = 1 To NR
            m = CShort(RS(i, 2))
            ' Mod binds tighter than + and -, so only the last digit is added. For node 4 with
            ' code 13 the loop fixes dof 3*4-3+3 = 12, then 3*4-3+1 = 10, that is rotation, then
            ' x.
            Do  'find rightmost digit
                j = CShort(3 * RS(i, 1) - 3 + m Mod 10)
                FR(j) = 1 'set degree of freedom j as fixed
                m = m \ 10  'Shift m to the right one digit and repeat until 
            Loop While m > 0 'no more digits to the right of rightmost digit
        Next i

        'renumber the free degrees of freedom
        nFree = 0
        For i = 1 To 3 * NN
            If FR(i) <> 1 Then
                nFree = nFree + 1
                FR(i) = nFree
            Else
                FR(i) = 0
            End If
        Next i

        'initialise global force and global stiffness array
        ReDim GStiff(nFree, nFree)
        ReDim GForce(nFree)
        For i = 1 To nFree
            For j = 1 To nFree
                GStiff(i, j) = 0
            Next j
            GForce(i) = 0
        Next i

        'initialise the half band width
        halfBand = 0

        'build element stiffness array EST, element fixed node degree of freedom array EFR, and transformation array TP
        For m = 1 To NM
            n1 = MB(m, 1)
            n2 = MB(m, 2)
            MB(m, 6) = Sqrt((ND(n2, 1) - ND(n1, 1)) ^ 2 + (ND(n2, 2) - ND(n1, 2)) ^ 2)    'Calculates the length of the members
            MB(m, 7) = (ND(n2, 1) - ND(n1, 1)) / MB(m, 6)   'cosine
            MB(m, 8) = (ND(n2, 2) - ND(n1, 2)) / MB(m, 6)   'sine
            Ar = MB(m, 3)
            Iz = MB(m, 4)
            r = MB(m, 6)
            Cx = MB(m, 7)
            Cy = MB(m, 8)
            ' Assign release flags to element release array
            rel = CShort(MB(m, 5))
            MemRelease(rel, K1, K2, k3, k4, k5, k6, k7, k8)

            ' Only the upper triangle of the 6x6 global-axis matrix is filled, ordered x, y,
            ' rotation at n1, then at n2; assembly reads only j >= i. For type 1 and a horizontal
            ' member (Cx = 1, Cy = 0), EST(1,1) reduces to EA/L and EST(2,2) to 12EI/L^3.
            EST(1, 1) = mE_Young * Ar * Cx ^ 2 / r + K1 * mE_Young * Iz * Cy ^ 2 / r ^ 3
            EST(1, 2) = mE_Young * Ar * Cy * Cx / r - K1 * mE_Young * Iz * Cy * Cx / (r ^ 3)
            EST(1, 3) = -K2 * mE_Young * Iz * Cy / (r ^ 2)
            EST(1, 4) = -EST(1, 1)
            EST(1, 5) = -EST(1, 2)
            EST(1, 6) = -k3 * mE_Young * Iz * Cy / (r ^ 2)
            EST(2, 2) = mE_Young * Ar * Cy ^ 2 / r + K1 * mE_Young * Iz * Cx ^ 2 / (r ^ 3)
            EST(2, 3) = K2 * mE_Young * Iz * Cx / (r ^ 2)
            EST(2, 4) = -EST(1, 2)
            EST(2, 5) = -EST(2, 2)
            EST(2, 6) = k3 * mE_Young * Iz * Cx / (r ^ 2)
            EST(3, 3) = k4 * mE_Young * Iz / r
            EST(3, 4) = -k5 * mE_Young * Iz * Cy / r ^ 2
            EST(3, 5) = k5 * mE_Young * Iz * Cx / (r ^ 2)
            EST(3, 6) = k6 * mE_Young * Iz / r
            EST(4, 4) = EST(1, 1)
            EST(4, 5) = EST(1, 2)
            EST(4, 6) = -k7 * mE_Young * Iz * Cy / (r ^ 2)
            EST(5, 5) = EST(2, 2)
            EST(5, 6) = k7 * mE_Young * Iz * Cx / (r ^ 2)
            EST(6, 6) = k8 * mE_Young * Iz / r

            ' set degree of freedom array for each element

            EFR(1) = FR(3 * n1 - 2)
            EFR(2) = FR(3 * n1 - 1)
            EFR(3) = FR(3 * n1)
            EFR(4) = FR(3 * n2 - 2)
            EFR(5) = FR(3 * n2 - 1)
            EFR(6) = FR(3 * n2)

            ' build global stiffness array

            For i = 1 To 6
                If EFR(i) <> 0 Then
                    For j = i To 6
                        If EFR(j) <> 0 Then
                            r = Math.Min(EFR(i), EFR(j))
                            q = Math.Abs(EFR(j) - EFR(i)) + 1
                            If q > halfBand Then
                                halfBand = q
                            End If
                            GStiff(r, q) = GStiff(r, q) + EST(i, j)
                        End If
                    Next j
                End If
            Next i
        Next m  'loop back for next element

        ' A spring adds its stiffness to the diagonal of its dof's equation; on a restrained dof
        ' FR gives 0, and the value lands in the unused row 0.
        If NS <> 0 Then

            'now add in the spring stiffness to the global stiffness matrix
            For i = 1 To NS
                j = CShort(3 * SP(i, 1) - 3 + SP(i, 2))
                r = FR(j)
                GStiff(r, 1) = GStiff(r, 1) + SP(i, 3)
            Next i
        End If

        'Assign external node loads to global force array
        For i = 1 To NL
            j = CShort(3 * NLD(i, 1) - 3 + NLD(i, 2))
            j = CShort(FR(j))
            GForce(j) = NLD(i, 3)
        Next

        'add element reactions to global load array
        For i = 1 To ML   'check each member load

            'find element connected at the node where the load was applied
            n1 = MLD(i, 1)
            n2 = MLD(i, 2)
            For m = 1 To NM
                If MB(m, 1) = n1 Then
                    If MB(m, 2) = n2 Then
                        j = m
                    End If
                End If
            Next m

            ' set up the local load values
            w1 = MLD(i, 4)       ' w1
            dw = MLD(i, 5) - w1  ' delta w
            c = MLD(i, 6)        ' c
            d = MLD(i, 7)        ' d
            r = MB(j, 6) 'length of beam and cosine and sine of beam
            Cx = MB(j, 7)
            Cy = MB(j, 8)
            m2 = r - c - d
            cPlusD = c + d
            dPlusM = d + m2

            ' PART 1
            Select Case MLD(i, 3)
                Case 1

                    ' The direction code sets projection factors: hl2 scales the transverse force
                    ' and n1 moment, fl2 the n2 moment, mh1 the axial share; code 3 is purely
                    ' axial and higher codes purely transverse.
                    Select Case MLD(i, 14)
                        Case 1
                            If Cy > 0 Then
                                hl2 = Cy ^ 2
                                fl2 = -hl2
                                mh1 = -Cy * Cx
                            Else
                                hl2 = -(Cy ^ 2)
                                fl2 = -hl2
                                mh1 = Cy * Cx
                            End If

                            ' For a member along the x axis Cy*Cx is 0, so mh1 is forced to -1 or
                            ' 1 by the sign of Cx.
                            If Cx = 1 Then
                                mh1 = -1
                            Else
                                If Cx = -1 Then
                                    mh1 = 1
                                End If
                            End If
                        Case 2
                            If Cx > 0 Then
                                hl2 = -(Cx ^ 2)
                                fl2 = -hl2
                                mh1 = -Cy * Cx
                            Else
                                hl2 = Cx ^ 2
                                fl2 = -hl2
                                mh1 = Cy * Cx
                            End If

                            If Cy = 1 Then
                                mh1 = -1
                            Else
                                If Cy = -1 Then
                                    mh1 = 1
                                End If
                            End If
                        Case 3
                            hl2 = 0
                            fl2 = 0
                            mh1 = -1
                        Case Else
                            hl2 = -1
                            fl2 = 1
                            mh1 = 0
                    End Select

                    ' The n1 fixed-end moment has a uniform part from w1 and a linear part from
                    ' dw; d must be non-zero because the linear part divides by it. With w1 = w2 =
                    ' 10 over r = 4 (c = 0, d = 4, m2 = 0), Fa1 = 256 and MLD(i,9) =
                    ' hl2*10/12/16*256 = 13.33*hl2, which is wL^2/12.
                    Fa1 = dPlusM ^ 3 * (4 * r - 3 * dPlusM) - m2 ^ 3 * (4 * r - 3 * m2)
                    Fv1 = 15 * m2 * r - 20 * dPlusM * r - 12 * m2 ^ 2 + 15 * m2 * dPlusM
                    Ft1 = dPlusM ^ 4 * (5 * r - 3 * dPlusM)
                    MLD(i, 9) = hl2 * (w1 / 12 / r ^ 2 * Fa1 + dw / 60 / d / r ^ 2 * _
                                 (m2 ^ 3 * Fv1 + Ft1))
                    Fa2 = cPlusD ^ 3 * (4 * r - 3 * cPlusD) - c ^ 3 * (4 * r - 3 * c)
                    Fv2 = 15 * cPlusD * r - 20 * c * r - 12 * cPlusD ^ 2 + 15 * c * cPlusD
                    Ft2 = c ^ 4 * (5 * r - 3 * c)
                    MLD(i, 11) = fl2 * (w1 / 12 / r ^ 2 * Fa2 + dw / 60 / d / r ^ 2 * _
                                 (cPlusD ^ 3 * Fv2 + Ft2))
                    ' The n1 shear comes from moments about n2: load resultant times lever arm
                    ' plus both end moments, divided by r. In the example fl2 = -hl2, so MLD(i,8)
                    ' = hl2*(80 + 13.33 - 13.33)/4 = 20*hl2 and MLD(i,10) = 40*hl2 - 20*hl2 =
                    ' 20*hl2.
                    MLD(i, 8) = (hl2 * (w1 * d * (d / 2 + m2) + dw / 2 * d * (d / _
                                 3 + m2)) + MLD(i, 9) + MLD(i, 11)) / r
                    MLD(i, 10) = hl2 * (w1 + dw / 2) * d - MLD(i, 8)
                    ' xbar is the resultant's distance from n2 (uniform block at m2 + d/2,
                    ' triangle at m2 + d/3). The lever rule gives W*xbar/r to n1 and W*(r -
                    ' xbar)/r to n2, and xbar must be non-zero for the n2 share.
                    xbar = (w1 * d * (m2 + d / 2) + dw * d / 2 * (m2 + d / 3)) / _
                          (w1 * d + dw * d / 2)
                    MLD(i, 12) = mh1 * (w1 * d + dw * d / 2) * xbar / r
                    MLD(i, 13) = MLD(i, 12) * (r - xbar) / xbar

                ' Here w1 is a single force or moment, with c as its distance from n1 and m2 as
                ' its distance to n2. Fa1 and Fa2 are the fixed-end moments of a force, Ft1 and
                ' Ft2 those of an applied moment, chosen through mh2.
                Case Else ' Additions for general applied distributed loads.

                    Select Case MLD(i, 14)
                        Case 1
                            hl2 = Cy
                            fl2 = -hl2
                            mh1 = -Cx
                            mh2 = 0
                        Case 2
                            hl2 = -Cx
                            fl2 = -hl2
                            mh1 = -Cy
                            mh2 = 0
                        Case 3
                            hl2 = 0
                            fl2 = 0
                            mh1 = -1
                            mh2 = 0
                        Case 4
                            hl2 = -1
                            fl2 = 1
                            mh1 = 0
                            mh2 = 0
                        Case Else ' moment
                            hl2 = 0
                            fl2 = 0
                            mh1 = 0
                            mh2 = 1
                    End Select

                    ' Force w1 = 10 with hl2 = -1, fl2 = 1, r = 4, c = 1, m2 = 3 gives Fa1 = 5.625
                    ' and Fa2 = 1.875. Then MLD(i,9) = -5.625, MLD(i,11) = 1.875, MLD(i,8) = (-30
                    ' - 5.625 + 1.875)/4 = -8.4375 and MLD(i,10) = -10 + 8.4375 = -1.5625.
                    Fa1 = w1 * c * (m2 / r) ^ 2
                    Fv1 = 4 * c * r - r ^ 2 - 3 * c ^ 2
                    Ft1 = w1 / r ^ 2 * Fv1
                    MLD(i, 9) = hl2 * Fa1 + mh2 * Ft1
                    Fa2 = w1 * m2 * (c / r) ^ 2
                    Fv2 = 2 * c * r - 3 * c ^ 2
                    Ft2 = w1 / r ^ 2 * Fv2
                    MLD(i, 11) = fl2 * Fa2 + mh2 * Ft2
                    MLD(i, 8) = (hl2 * (w1 * m2) + MLD(i, 9) + MLD(i, 11) _
                                  + mh2 * w1) / r
                    MLD(i, 10) = hl2 * w1 - MLD(i, 8)
                    MLD(i, 12) = mh1 * (w1 * m2 / r)
                    MLD(i, 13) = mh1 * (w1 * c / r)
            End Select

            ' PART 2 - Distribute Partial Loads to allow for Fixed Ends
            Select Case MB(j, 5)
                Case 1
                    ' Both ends fixed
                Case 2
                    ' Tail released
                    MLD(i, 8) = MLD(i, 8) - 1.5 * MLD(i, 11) / r
                    MLD(i, 10) = MLD(i, 10) + 1.5 * MLD(i, 11) / r
                    MLD(i, 9) = MLD(i, 9) - MLD(i, 11) / 2
                    MLD(i, 11) = 0
                Case Else

                    ' Head released
                    MLD(i, 8) = MLD(i, 8) - 1.5 * MLD(i, 9) / r
                    MLD(i, 10) = MLD(i, 10) + 1.5 * MLD(i, 9) / r
                    MLD(i, 11) = MLD(i, 11) - MLD(i, 9) / 2
                    MLD(i, 9) = 0

                    Select Case MB(j, 5)

                        Case 3
                            ' Do nothing

                        Case Else
                            ' Tail released as well
                            MLD(i, 8) = MLD(i, 8) - MLD(i, 11) / r
                            MLD(i, 10) = MLD(i, 10) + MLD(i, 11) / r
                            MLD(i, 11) = 0
                    End Select
            End Select

            ' PART 3 Assign the resulting reactions to the global forces.
            j = CShort(FR(3 * n1 - 2))
            If j <> 0 Then
                GForce(j) = GForce(j) + MLD(i, 8) * Cy - MLD(i, 12) * Cx
            End If

            j = CShort(FR(3 * n1 - 1))
            If j <> 0 Then
                GForce(j) = GForce(j) - MLD(i, 8) * Cx - MLD(i, 12) * Cy
            End If

            j = CShort(FR(3 * n1))
            If j <> 0 Then
                GForce(j) = GForce(j) - MLD(i, 9)
            End If

            j = CShort(FR(3 * n2 - 2))
            If j <> 0 Then
                GForce(j) = GForce(j) + MLD(i, 10) * Cy - MLD(i, 13) * Cx
            End If

            j = CShort(FR(3 * n2 - 1))
            If j <> 0 Then
                GForce(j) = GForce(j) - MLD(i, 10) * Cx - MLD(i, 13) * Cy
            End If

            j = CShort(FR(3 * n2))
            If j <> 0 Then
                GForce(j) = GForce(j) - MLD(i, 11)
            End If
            ' End loop for next member load
        Next

        'halfBand represents the half bandwidth
        lim = CShort(halfBand)
        For i = 1 To nFree
            If i > nFree - halfBand + 1 Then
                lim = CShort(nFree - i + 1)
            End If
            piv = GStiff(i, 1)
            ' Only an exact zero is caught here; small pivots carry on.
            If piv = 0 Then GoTo 7740
            On Error GoTo 7740
            For j = 1 To lim
                GStiff(i, j) = GStiff(i, j) / piv
            Next j
            On Error GoTo 0
            GForce(i) = GForce(i) / piv
            If lim <> 1 Then
                For m = 2 To lim
                    ' fac multiplies piv back in to recover the original coupling, which by
                    ' symmetry is also row r's entry for equation i; row r's entry for equation
                    ' i+j-1 sits in band column j-m+1.
                    r = i + m - 1
                    fac = GStiff(i, m) * piv
                    For j = m To lim
                        q = j - m + 1
                        GStiff(r, q) = GStiff(r, q) - _
                        fac * GStiff(i, j)
                    Next
                    GForce(r) = GForce(r) - fac * GForce(i)
                Next
            End If
        Next
        ' Back substitution from the last equation upward; with diagonals already 1, each row only
        ' subtracts its band terms times the values solved below it, leaving each equation's
        ' displacement in GForce.
        For i = 1 To nFree - 1
            lim = i
            If i > halfBand - 1 Then
                lim = CShort(halfBand - 1)
            End If

            For j = 1 To lim
                GForce(nFree - i) = GForce(nFree - i) - GStiff(nFree - i, j + 1) * GForce(nFree - i + j)
            Next
        Next

        '------------------------------------------------------------------------
        ' Calculate deflections from the solved global force array.  Substitute
        ' these deflections to calculate reactions at restraints.  Then calculate
        ' member end forces.
        '------------------------------------------------------------------------
        For i = 1 To NN
            For j = 1 To 3
                m = CShort(FR(3 * i + j - 3))
                If m = 0 Then
                    If j = 1 Then
                        Delta_X(i) = 0
                    End If
                    If j = 2 Then
                        Delta_Y(i) = 0
                    End If
                    If j = 3 Then
                        Delta_RZ(i) = 0
                    End If
                Else
                    If j = 1 Then
                        Delta_X(i) = GForce(m)
                    End If
                    If j = 2 Then
                        Delta_Y(i) = GForce(m)
                    End If
                    If j = 3 Then
                        Delta_RZ(i) = GForce(m)
                    End If
                End If
            Next
            Deflections(i, 1) = Delta_X(i)
            Deflections(i, 2) = Delta_Y(i)
            Deflections(i, 3) = Delta_RZ(i)
        Next i

        'initialise reaction array
        For i = 1 To NR
            RS(i, 3) = 0
            RS(i, 4) = 0
            RS(i, 5) = 0
        Next

        'calculate reactions
        For m = 1 To NM
            Ar = MB(m, 3)
            Iz = MB(m, 4)
            r = MB(m, 6)
            Cx = MB(m, 7)
            Cy = MB(m, 8)
            'obtain the end deflections and forces for the member
            i = CShort(3 * MB(m, 1) - 3)
            q = 1
            Do
                j = CShort(FR(i + q))
                If j = 0 Then
                    TP(q) = 0
                Else
                    TP(q) = GForce(j)
                End If
                If q = 3 Then
                    i = CShort(3 * MB(m, 2) - 6)
                End If
                q = q + 1
            Loop While q <= 6

            'Calculate end forces for the current member:
            rel = CShort(MB(m, 5))
            MemRelease(rel, K1, K2, k3, k4, k5, k6, k7, k8)
            TP(7) = Ar * mE_Young * ((TP(1) - TP(4)) * Cx + (TP(2) - TP(5)) * Cy) / r
            TP(8) = K1 * mE_Young * Iz * ((TP(4) - TP(1)) * Cy + (TP(2) - TP(5)) * Cx) / r ^ 3
            TP(8) = TP(8) + mE_Young * Iz * (K2 * TP(3) + _
                    k3 * TP(6)) / r ^ 2
            TP(9) = (-K2 * TP(1) - k5 * TP(4)) * Cy + (K2 * TP(2) + k5 * TP(5)) * Cx
            TP(9) = mE_Young * Iz * (TP(9) / r ^ 2 + (k4 * TP(3) + k6 * TP(6)) / r)
            TP(10) = -TP(7)
            TP(11) = -TP(8)
            TP(12) = -TP(9) + r * TP(8)
            'Add member load forces to end forces
            If ML <> 0 Then
                For i = 1 To ML
                    'If of the same element
                    If MB(m, 1) = MLD(i, 1) Then
                        'if the same start node
                        If MB(m, 2) = MLD(i, 2) Then
                            TP(7) = TP(7) + MLD(i, 12)
                            TP(8) = TP(8) + MLD(i, 8)
                            TP(9) = TP(9) + MLD(i, 9)
                            TP(10) = TP(10) + MLD(i, 13)
                            TP(11) = TP(11) + MLD(i, 10)
                            TP(12) = TP(12) + MLD(i, 11)
                        End If
                    End If
                Next
            End If
            ' Values below 1e-10 are treated as round-off and set to zero.
            If Abs(TP(9)) < 0.0000000001 Then
                TP(9) = 0
            End If
            If Abs(TP(12)) < 0.0000000001 Then
                TP(12) = 0
            End If
            Axial(m, 0) = m
            ShearF(m, 0) = m
            BendM(m, 0) = m
            Axial(m, 1) = TP(7)
            ShearF(m, 1) = TP(8)
            BendM(m, 1) = TP(9)
            Axial(m, 2) = TP(10)
            ShearF(m, 2) = TP(11)
            BendM(m, 2) = TP(12)
            ElemForces(m, 1) = TP(7)
            ElemForces(m, 2) = TP(8)
            ElemForces(m, 3) = TP(9)
            ElemForces(m, 4) = TP(10)
            ElemForces(m, 5) = TP(11)
            ElemForces(m, 6) = TP(12)

            ' Each restraint collects the end forces of every member meeting its node. It uses the
            ' n1 end (TP 7-9) when the member starts there and the n2 end (TP 10-12) otherwise,
            ' rotating axial and transverse back to global x and y.
            For i = 1 To NR
                j = 7 'Change was required here 
                If MB(m, 1) <> RS(i, 1) Then
                    j = 10
                End If
                If MB(m, 1) = RS(i, 1) OrElse MB(m, 2) = RS(i, 1) Then
                    RS(i, 3) = RS(i, 3) + Cx * TP(j) - Cy * TP(j + 1)
                    RS(i, 4) = RS(i, 4) + Cy * TP(j) + Cx * TP(j + 1)
                    RS(i, 5) = RS(i, 5) + TP(j + 2)
                End If
            Next
        Next m    'loop back for next member in system

        ' subtract applied forces of restrained nodes
        For i = 1 To NR
            For j = 1 To NL
                If RS(i, 1) = NLD(j, 1) Then
                    m = CShort(NLD(j, 2))
                    RS(i, 2 + m) = RS(i, 2 + m) - NLD(j, 3)
                End If
            Next
        Next
        ' Eliminate numerical error
        For i = 1 To NR
            If Abs(RS(i, 3)) < 0.0000000001 Then
                RS(i, 3) = 0
            End If
            If Abs(RS(i, 4)) < 0.0000000001 Then
                RS(i, 4) = 0
            End If
            If Abs(RS(i, 5)) < 0.0000000001 Then
                RS(i, 5) = 0
            End If
            ' Values pass through CSng, so React_2D keeps only single precision.
            React_2D(i, 0) = RS(i, 1)
            React_2D(i, 1) = CSng(RS(i, 3))
            React_2D(i, 2) = CSng(RS(i, 4))
            React_2D(i, 3) = CSng(RS(i, 5))
        Next

        'Calculate reactions at spring supports

        If NS > 0 Then
            Cx = 0
            For i = 1 To NN
                For j = 1 To NS
                    If SP(j, 1) = i Then
                        Cx = Cx + 1
                        Select Case SP(j, 2)
                            Case 1
                                React_spr(Cx, 0) = i
                                React_spr(Cx, 1) = SP(j, 3) * Delta_X(i)
                                React_spr(Cx, 2) = 0
                                React_spr(Cx, 3) = 0
                            Case 2
                                React_spr(Cx, 0) = i
                                React_spr(Cx, 1) = 0
                                React_spr(Cx, 2) = SP(j, 3) * Delta_Y(i)
                                React_spr(Cx, 3) = 0
                            Case 3
                                React_spr(Cx, 0) = i
                                React_spr(Cx, 1) = 0
                                React_spr(Cx, 2) = 0
                                React_spr(Cx, 3) = SP(j, 3) * Delta_RZ(i)
                        End Select
                    End If
                Next
            Next
        End If

#Region " Write details to File "

        ' Appends reactions, member end forces and deflections to the calculation details.
        If Debugging = True Then

            ' Print Reactions

            For i = 1 To NR
                AddCalcDetails(" Reaction" & i & "  node=" & RS(i, 1) & " Fx=" & _
                            RS(i, 3) & " Fy=" & RS(i, 4) & " Mz=" & RS(i, 5))
            Next

            For i = 1 To NM
                'print real values at all elements
                AddCalcDetails("Memb   " & i & "S   Fax=" & ElemForces(i, 1) & "  Fv=" & ElemForces(i, 2) & _
                            "  Mx=" & ElemForces(i, 3))
                AddCalcDetails("                E   Fax=" & ElemForces(i, 4) & "  Fv=" & ElemForces(i, 5) & _
                            "  Mx=" & ElemForces(i, 6))
            Next

            For i = 1 To NN
                AddCalcDetails(" Deflections Node" & i & "  X=" & Deflections(i, 1) & " Y=" & Deflections(i, 2) & " RZ=" & Deflections(i, 3))
            Next
        End If

#End Region

        Exit Sub
7740:
        ' Reached from the zero-pivot check or an error while a row is divided; the deflection,
        ' force and reaction result arrays keep the zeros from ReDim.
        msg = "An error has occurred." & vbLf
        msg &= "Have you over released a node ?" & vbLf
        msg &= "eg. if you pin ALL the incoming member ends" & vbLf
        msg &= "on a node or a pinned support"
        MsgBox(msg, MsgBoxStyle.Exclamation, "Error")

    End Sub

    ''' <summary>
    ''' Each input copy sizes rows from the caller's upper bound and starts at row 1, so callers
    ''' fill rows from 1; spare columns hold values Solve2D computes.
    ''' </summary>
    Public Sub PassNodeArray(ByRef PassingArray(,) As Double)
        ReDim ND(UBound(PassingArray, 1), 2)
        For Er0 As Short = 1 To UBound(PassingArray, 1)
            ND(Er0, 1) = PassingArray(Er0, 1)
            ND(Er0, 2) = PassingArray(Er0, 2)
        Next Er0
    End Sub

    Public Sub PassMemberArray(ByRef PassingArray(,) As Double)
        ' Columns 6-8 are left for length, cosine and sine.
        ReDim MB(UBound(PassingArray, 1), 8)
        For Er0 As Short = 1 To UBound(PassingArray, 1)
            MB(Er0, 1) = PassingArray(Er0, 1)
            MB(Er0, 2) = PassingArray(Er0, 2)
            MB(Er0, 3) = PassingArray(Er0, 3)
            MB(Er0, 4) = PassingArray(Er0, 4)
            MB(Er0, 5) = PassingArray(Er0, 5)
        Next Er0
    End Sub

    Public Sub PassSupportReleaseArray(ByRef PassingArray(,) As Double)
        ' Only node and digit code are copied; columns 3-5 later receive the reactions.
        ReDim RS(UBound(PassingArray, 1), 8)
        For Er0 As Short = 1 To UBound(PassingArray, 1)
            RS(Er0, 1) = PassingArray(Er0, 1)
            RS(Er0, 2) = PassingArray(Er0, 2)
        Next Er0
    End Sub

    Public Sub PassSupportSpringArray(ByRef PassingArray(,) As Double)
        ReDim SP(UBound(PassingArray, 1), 3)
        For Er0 As Short = 1 To UBound(PassingArray, 1)
            SP(Er0, 1) = PassingArray(Er0, 1)
            SP(Er0, 2) = PassingArray(Er0, 2)
            SP(Er0, 3) = PassingArray(Er0, 3)
        Next Er0
    End Sub

    Public Sub PassNodeLoadArray(ByRef PassingArray(,) As Double)
        ReDim NLD(UBound(PassingArray, 1), 3)
        For Er0 As Short = 1 To UBound(PassingArray, 1)
            NLD(Er0, 1) = PassingArray(Er0, 1)
            NLD(Er0, 2) = PassingArray(Er0, 2)
            NLD(Er0, 3) = PassingArray(Er0, 3)
        Next Er0
    End Sub

    Public Sub PassMemberLoadArray(ByRef PassingArray(,) As Double)
        ' Columns 8-13 stay zero until Solve2D writes the fixed-end forces.
        ReDim MLD(UBound(PassingArray, 1), 14)
        For Er0 As Short = 1 To UBound(PassingArray, 1)
            MLD(Er0, 1) = PassingArray(Er0, 1)
            MLD(Er0, 2) = PassingArray(Er0, 2)
            MLD(Er0, 3) = PassingArray(Er0, 3)
            MLD(Er0, 4) = PassingArray(Er0, 4)
            MLD(Er0, 5) = PassingArray(Er0, 5)
            MLD(Er0, 6) = PassingArray(Er0, 6)
            MLD(Er0, 7) = PassingArray(Er0, 7)
            MLD(Er0, 14) = PassingArray(Er0, 14)
        Next Er0
    End Sub

    ''' <summary>
    ''' Output copies need a prior Solve2D, which allocates the arrays they read; each resizes the
    ''' caller's array and copies from row 1, leaving row 0 and column 0 at zero.
    ''' </summary>
    Public Sub PassElementForces(ByRef OutArray(,) As Double)
        ReDim OutArray(UBound(ElemForces, 1), 6)
        For Er0 As Short = 1 To UBound(ElemForces, 1)
            OutArray(Er0, 1) = ElemForces(Er0, 1)
            OutArray(Er0, 2) = ElemForces(Er0, 2)
            OutArray(Er0, 3) = ElemForces(Er0, 3)
            OutArray(Er0, 4) = ElemForces(Er0, 4)
            OutArray(Er0, 5) = ElemForces(Er0, 5)
            OutArray(Er0, 6) = ElemForces(Er0, 6)
        Next Er0
    End Sub

    Public Sub PassDeflections(ByRef OutArray(,) As Double)
        ReDim OutArray(UBound(Deflections, 1), 3)
        For Er0 As Short = 1 To UBound(Deflections, 1)
            OutArray(Er0, 1) = Deflections(Er0, 1)
            OutArray(Er0, 2) = Deflections(Er0, 2)
            OutArray(Er0, 3) = Deflections(Er0, 3)
        Next Er0
    End Sub

    Public Sub PassBendingMoment(ByRef OutArray(,) As Double)
        ReDim OutArray(UBound(BendM, 1), 2)
        For Er0 As Short = 1 To UBound(BendM, 1)
            OutArray(Er0, 1) = BendM(Er0, 1)
            OutArray(Er0, 2) = BendM(Er0, 2)
        Next Er0
    End Sub

    Public Sub PassShearForce(ByRef OutArray(,) As Double)
        ReDim OutArray(UBound(ShearF, 1), 2)
        For Er0 As Short = 1 To UBound(ShearF, 1)
            OutArray(Er0, 1) = ShearF(Er0, 1)
            OutArray(Er0, 2) = ShearF(Er0, 2)
        Next Er0
    End Sub

    ''' <summary>
    ''' Rows follow the restraint input order, since the node number in column 0 is not copied.
    ''' </summary>
    Public Sub PassReactions(ByRef OutArray(,) As Double)
        ReDim OutArray(UBound(React_2D, 1), 3)
        For Er0 As Short = 1 To UBound(React_2D, 1)
            OutArray(Er0, 1) = React_2D(Er0, 1)
            OutArray(Er0, 2) = React_2D(Er0, 2)
            OutArray(Er0, 3) = React_2D(Er0, 3)
        Next Er0
    End Sub

    ''' <summary>
    ''' Rows are ordered by node number, not by the order the springs were passed in.
    ''' </summary>
    Public Sub PassSpringReactions(ByRef OutArray(,) As Double)
        ReDim OutArray(UBound(React_spr, 1), 3)
        For Er0 As Short = 1 To UBound(React_spr, 1)
            OutArray(Er0, 1) = React_spr(Er0, 1)
            OutArray(Er0, 2) = React_spr(Er0, 2)
            OutArray(Er0, 3) = React_spr(Er0, 3)
        Next Er0
    End Sub

End Class
