''' <summary>
''' Solves a plane frame by the direct stiffness method: nodal displacements, member end actions,
''' restraint reactions and spring reactions. A caller sets Eyoung and the six counts, hands in
''' 1-based input tables through the Pass…Array methods, calls Solve2D, and then copies results out
''' through the other Pass methods. Solve2D shares all state through the private arrays. It fills
''' columns of MB, MLD and RS that the input methods leave empty, so inputs must be passed before it
''' runs and outputs read only after it.
''' </summary>
Friend Class cStiffnessAnalysis

    ''' <summary>
    ''' Elastic modulus that multiplies every stiffness and end-action term; it can only be set
    ''' through Eyoung.
    ''' </summary>
    Private mE_Young As Double

    Private NN As Short 'no. of nodes
    Private NM As Short 'no. of members
    ''' <summary>
    ''' Counts rows of RS; one row can restrain several directions of its node through the digits of
    ''' its direction code.
    ''' </summary>
    Private NR As Short 'no. of restraint releases
    Private NS As Short 'no. of spring supports
    Private NL As Short 'no. of node loads
    Private ML As Short 'no. of member loads

    ''' <summary>
    ''' Row n holds node n, with column 1 as x and column 2 as y; row 0 is not used.
    ''' </summary>
    Private ND As Double(,) 'Array of node data
    ''' <summary>
    ''' Columns 1–5 come from the caller. Solve2D writes member length to column 6 and the direction
    ''' cosine and sine to columns 7 and 8.
    ''' </summary>
    Private MB As Double(,) 'Array of member data
    ''' <summary>
    ''' Columns 1–2 are node and packed direction digits; Solve2D accumulates the Fx, Fy and Mz
    ''' reactions into columns 3–5.
    ''' </summary>
    Private RS As Double(,) 'Array of restraint data
    ''' <summary>
    ''' Columns are node, direction (1 = x, 2 = y, 3 = rotation) and stiffness.
    ''' </summary>
    Private SP As Double(,) 'Array of support spring data
    Private NLD As Double(,) 'Array of data for node loads
    ''' <summary>
    ''' Columns 1–7 and 14 are inputs. Solve2D fills 8–13 with fixed-end actions: start shear, start
    ''' moment, end shear, end moment, start axial, end axial.
    ''' </summary>
    Private MLD As Double(,) 'Array of data for member loads
    ''' <summary>
    ''' Indexed by 3*node−3+direction; holds the global equation number of that freedom, or 0 when
    ''' it is restrained.
    ''' </summary>
    Private FR As Double() 'Array of degree of freedom for each 'node
    ''' <summary>
    ''' 6×6 member stiffness in global axes; only the upper triangle is filled, and assembly relies
    ''' on symmetry.
    ''' </summary>
    Private EST As Double(,) 'Array of member stiffness coefficients
    ''' <summary>
    ''' Equation numbers of the current member's six end freedoms, with 0 for restrained ones.
    ''' </summary>
    Private EFR As Double() 'Array of member degree freedom
    ''' <summary>
    ''' Entries 1–6 hold member end displacements in global axes. Entries 7–12 hold axial, shear and
    ''' moment at the first node, then the same at the second node.
    ''' </summary>
    Private TP As Double() 'Array of member theoretical end actions solution 'into the Gauss elimination soln
    Private ElemForces As Double(,) 'Array of member end actions solutions
    ''' <summary>
    ''' Column 0 holds the member number, column 1 the value at the first node and column 2 the
    ''' value at the second.
    ''' </summary>
    Private Axial As Double(,) 'Array of member end axial forces
    Private ShearF As Double(,) 'Array of member end shear forces
    Private BendM As Double(,) 'Array of member end bending moments
    Private Delta_X As Double() 'Array of x direction node dispacements
    Private Delta_Y As Double() 'Array of y direction node dispacements
    Private Delta_RZ As Double() 'Array of rotations of nodes about z axis
    Private Deflections As Double(,) 'Array of x,y,rotation node dispacements
    ''' <summary>
    ''' Column 0 is the restrained node; columns 1–3 are Fx, Fy and Mz after rounding through
    ''' Single.
    ''' </summary>
    Private React_2D As Double(,) 'Array of x,y reaction restraint forces
    ''' <summary>
    ''' Rows are filled in ascending node order, not in SP row order.
    ''' </summary>
    Private React_spr As Double(,) 'array of reactions at spring supports

    ''' <summary>
    ''' Log text that Solve2D clears on each run and AddCalcDetails extends.
    ''' </summary>
    Private mCalcdetails As String


    Private Sub AddCalcDetails(ByVal txt As String)
        mCalcdetails = mCalcdetails & txt & ControlChars.CrLf
    End Sub

    Public ReadOnly Property CalculationDetails() As String

        Get
            ' Appends one extra line break after the accumulated log.
            Return mCalcdetails & ControlChars.CrLf

        End Get

    End Property

    ''' <summary>
    ''' Only writes a debug trace; no array is allocated until the Pass methods or Solve2D run.
    ''' </summary>
    Public Sub New()
        Debug.Print("cStiffnessAnalysis initialized at " & Now())
    End Sub

    ''' <summary>
    ''' Must be set before Solve2D. With the default of zero every stiffness term is zero, and the
    ''' first pivot check sends Solve2D to the error message.
    ''' </summary>
    Public WriteOnly Property Eyoung() As Double
        Set(ByVal value As Double)
            mE_Young = value
        End Set
    End Property

    ''' <summary>
    ''' This and the following counts drive every 1-to-count loop in Solve2D, so each one must not
    ''' exceed the rows of the matching array that was passed in.
    ''' </summary>
    Public Property NumberofNodes() As Short

        Get
            Return NN
        End Get
        Set(ByVal value As Short)
            NN = value
        End Set
    End Property
    Public Property NumberofMembers() As Short

        Get
            Return NM

        End Get
        Set(ByVal value As Short)
            NM = value
        End Set
    End Property
    Public Property NumberofSupportReleases() As Short

        Get
            Return NR

        End Get
        Set(ByVal value As Short)
            NR = value
        End Set
    End Property
    Public Property NumberofSupportSprings() As Short

        Get
            Return NS

        End Get
        Set(ByVal value As Short)
            NS = value
        End Set
    End Property
    Public Property NumberofNodeLoads() As Short

        Get
            Return NL

        End Get
        Set(ByVal value As Short)
            NL = value
        End Set
    End Property
    Public Property NumberofMemberLoads() As Short

        Get
            Return ML

        End Get
        Set(ByVal value As Short)
            ML = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the RS array object itself, not a copy, so after Solve2D its columns 3–5 already
    ''' hold the reactions.
    ''' </summary>
    Public ReadOnly Property ReleasesArray() As Array

        Get
            Return RS
        End Get

    End Property

    Private Sub WriteAnalysisArrays()

    End Sub

    Private Sub SetUpLoadArrays()



    End Sub


    ''' <summary>
    ''' Turns a member release code t into multipliers for the flexural stiffness terms; t is only
    ''' read and the other arguments are outputs. Code 1 gives the full beam set (12, 6, 4, 2 and
    ''' ±6). Code 2 keeps only terms tied to the first node's rotation, so the second end carries no
    ''' moment. Code 3 keeps only the second node's terms. Any other code leaves every multiplier at
    ''' 0, so the member keeps only axial stiffness.
    ''' </summary>
    Private Sub MemRelease(ByRef t As Short, ByRef K1 As Short, ByRef K2 As Short, ByRef k3 As Short, ByRef k4 As Short, ByRef k5 As Short, ByRef k6 As Short, ByRef k7 As Short, ByRef k8 As Short)
        Dim INT1 As Short
        K1 = 0
        K2 = 0
        k3 = 0
        k4 = 0
        k5 = 0
        k6 = 0
        k7 = 0 : k8 = 0
        INT1 = t
        Select Case INT1
            Case 1
                K1 = 12
                K2 = 6
                k3 = 6
                k4 = 4
                k5 = -6
                k6 = 2

                k7 = -6
                k8 = 4

            Case 2
                K1 = 3 'for pinned left end of member
                K2 = 3
                k4 = 3
                k5 = -3
            Case 3
                K1 = 3 'for pinned right end of member
                k3 = 3
                k7 = -3

                k8 = 3

        End Select

    End Sub
    ''' <summary>
    ''' Runs the whole analysis in a fixed order. It numbers free freedoms, assembles the banded
    ''' stiffness and load vector, and adds springs, node loads and member-load equivalents. It then
    ''' eliminates and back-substitutes, and recovers end actions and reactions. A zero pivot, such
    ''' as a free rotation with every attached member end released, jumps to GaussError instead of
    ''' finishing.
    ''' </summary>
    Public Sub Solve2D()

        'NOTES
        'NM = No. of members,NN = No. of Nodes,NL = No. node loads, NR = No. of releases, NS = No. of springs
        'ND(i,j) = (x,y) node array where i = node no. J  1 for x, 2 for y    values.
        'MB(i,j) = member array where i = member no. J = 1 for loaded end Node No. = 2 for unloaded end node no.
        'J = 3 for member cross-sectional Area = 4 for  I = 5 for member end release code
        'NLD(i,j) =node load data where i = node no. j = 1 for node No. = 2 for load direction, j = 3 for load value
        'FR(i) = node i's freedom  i = local degree of freedom
        'RS(i,j) = restraint array where i = restraint no. j = 1 for node no, j = 2 for restraint direction
        'SP (i,j) = support  array where i = spring no. j = 1 for node no, j = 2 for spring direction, j = 3 for spring
        'stiffness
        'MLD(i,j)  =  i = Load no //release no, j=1 for loaded node, j=2 unloaded node,
        'j=3 load type  j=4 end load at i1, j=5 at i2, J=6 start of load a, j=7 end of load b
        Dim DEBUGSOLVE As Boolean = False

        ' All arrays are 1-based; index 0 of each dimension is left unused.
        ReDim FR(3 * Me.NN)
        ReDim EST(6, 6)
        ReDim EFR(6)
        ReDim TP(12)
        ReDim ElemForces(NM, 6)
        ReDim Axial(NM, 2)
        ReDim ShearF(NM, 2)
        ReDim BendM(NM, 2)
        ReDim Delta_X(Me.NN)
        ReDim Delta_Y(Me.NN)
        ReDim Delta_RZ(Me.NN)
        ReDim Deflections(Me.NN, 3)
        ReDim React_2D(NR, 3)
        ReDim React_spr(NS, 3)
        mCalcdetails = "" 'reset summary output for members etc.
        Dim u(,) As Double
        Dim x, y As Double
        Dim m, n, i As Short
        Dim m1 As Double
        Dim p, mspr As Double
        Dim v, w As Double
        Dim mV As Double
        Dim SS() As Double
        Dim SP4, rest, WW, YY, ip As Double

        Dim x1, x2, XX2, XX3, XX4, ra1, ra2, ra3, ra4 As Double
        Dim n1, n2, nn11, nn12, nn13, n31, n32, n33 As Short
        Dim nn As Short
        Dim NT, NP As Double

        If DEBUGSOLVE Then
            AddCalcDetails("Nodes")

            For n = 1 To Me.NN
                AddCalcDetails("node " & n & "  X= " & ND(n, 1) & " Y= " & ND(n, 2))
            Next

            AddCalcDetails("Members")


            For n = 1 To NM
                AddCalcDetails(" Memb " & n & "   n1= " & MB(n, 1) & " n2= " & MB(n, 2) & _
                "  A= " & MB(n, 3) & "  I= " & MB(n, 4) & " rel=  " & MB(n, 5))
            Next

            AddCalcDetails("E_young = " & mE_Young)


            For n = 1 To ML
                AddCalcDetails("n1 " & MLD(n, 1) & " n2 " & MLD(n, 2) & " type " & MLD(n, 3))
                AddCalcDetails("w1 " & MLD(n, 4) & " w2 " & MLD(n, 5) & "  a " & MLD(n, 6) & _
                           "  b " & MLD(n, 7) & "  dir " & MLD(n, 14))

            Next

            For n = 1 To NL
                AddCalcDetails("node= " & NLD(n, 1) & " dir= " & NLD(n, 2) & "  load= " & NLD(n, 3))
            Next
        End If

        For n = 1 To 3 * Me.NN
            FR(n) = 0.0
        Next n

        ' assign degree of freedom numbers to each node's degree of freedom taking into account restrained dof
        For n = 1 To NR
            ' The restraint direction is packed as decimal digits; the loop peels them from the
            ' right. For example, 12 marks y, then x, and 123 marks all three freedoms. Digits are
            ' expected to be 1–3.
            mV = RS(n, 2)
            Do
                ' For example, node 4 with digit 2 marks FR index 3*4−3+2 = 11.
                m1 = 3 * RS(n, 1) - 3 + (mV Mod 10)
                FR(m1) = 1
                mV = mV \ 10
            Loop While mV > 0
        Next n

        ' Renumbers in one pass: marked freedoms become 0 and free ones get 1, 2, 3… in order, so
        ' m ends as the number of unknowns. For 2 nodes with node 1 restrained by 12, FR becomes
        ' 0, 0, 1, 2, 3, 4.
        m = 0
        For n = 1 To 3 * Me.NN
            If FR(n) = 1 Then
                FR(n) = 0
            Else
                m = m + 1
                FR(n) = m
            End If

        Next n

        '************************************************************
        ReDim u(m, m)
        ' u is banded: u(r, c) holds the global coefficient at row r, column r+c−1, above or on
        ' the diagonal. SS starts as the load vector and ends holding the displacements.
        ReDim SS(m)
        ' zero stiffness matrix and force array
        For n = 1 To m
            For v = 1 To m
                u(n, v) = 0.0
            Next v
            SS(n) = 0.0
        Next n

        'find maximum nodal dof difference for each member
        mspr = 0
        ' Also tracks in mspr the widest band any member produces, which bounds the elimination
        ' loops.
        For n = 1 To NM
            x1 = MB(n, 1) : x2 = MB(n, 2)
            ' Coincident end nodes give zero length, and the two cosine divisions then yield NaN.
            MB(n, 6) = Math.Sqrt((ND(x2, 1) - ND(x1, 1)) ^ 2 + (ND(x2, 2) - ND(x1, 2)) ^ 2)
            ' Nodes (0,0) to (3,4) give length 5, cosine 0.6 and sine 0.8.
            MB(n, 7) = (ND(x2, 1) - ND(x1, 1)) / MB(n, 6)
            MB(n, 8) = (ND(x2, 2) - ND(x1, 2)) / MB(n, 6)

            x = MB(n, 3) : y = MB(n, 4) : v = MB(n, 6) : p = MB(n, 7)
            w = MB(n, 8) : m1 = MB(n, 5)

            MemRelease(m1, n1, n2, nn11, nn12, nn13, n31, n32, n33)
            ' x = cross-section area
            ' v = mem length
            'm1 = release code
            EST(1, 1) = mE_Young * x * p ^ 2 / v + n1 * mE_Young * y * w ^ 2 / v ^ 3
            EST(1, 2) = mE_Young * x * w * p / v - n1 * mE_Young * y * w * p / v ^ 3
            EST(1, 3) = -n2 * mE_Young * y * w / v ^ 2
            EST(1, 4) = -EST(1, 1)
            EST(1, 5) = -EST(1, 2)
            EST(1, 6) = -nn11 * mE_Young * y * w / v ^ 2
            EST(2, 2) = mE_Young * x * w ^ 2 / v + n1 * mE_Young * y * p ^ 2 / v ^ 3
            EST(2, 3) = n2 * mE_Young * y * p / v ^ 2
            EST(2, 4) = -EST(1, 2)
            EST(2, 5) = -EST(2, 2)
            EST(2, 6) = nn11 * mE_Young * y * p / v ^ 2
            EST(3, 3) = nn12 * mE_Young * y / v
            EST(3, 4) = -nn13 * mE_Young * y * w / v ^ 2
            EST(3, 5) = nn13 * mE_Young * y * p / v ^ 2
            EST(3, 6) = n31 * mE_Young * y / v
            EST(4, 4) = EST(1, 1)
            EST(4, 5) = EST(1, 2)
            EST(4, 6) = -n32 * mE_Young * y * w / v ^ 2
            EST(5, 5) = EST(2, 2)
            EST(5, 6) = n32 * mE_Young * y * p / v ^ 2
            EST(6, 6) = n33 * mE_Young * y / v

            ' x, v and x2 are reused below as scratch once EST and EFR no longer need the area,
            ' length and end node.
            EFR(1) = FR(3 * x1 - 2)
            EFR(2) = FR(3 * x1 - 1)
            EFR(3) = FR(3 * x1)
            EFR(4) = FR(3 * x2 - 2)
            EFR(5) = FR(3 * x2 - 1)
            EFR(6) = FR(3 * x2)
            ' Adds each upper-triangle term whose two freedoms are both free. The row is the
            ' smaller equation number and the band column is their difference plus 1, so equations
            ' 3 and 5 land in u(3, 3). Terms on restrained freedoms are dropped because those
            ' displacements are zero.
            For i = 1 To 6
                If EFR(i) = 0 Then GoTo Nextm
                For v = i To 6
                    If EFR(v) = 0 Then GoTo NextV
                    x = Math.Min(EFR(i), EFR(v))
                    x2 = Math.Abs(EFR(v) - EFR(i)) + 1
                    If x2 > mspr Then mspr = x2
                    u(x, x2) = u(x, x2) + EST(i, v)

NextV:          Next v
Nextm:      Next i
        Next n
        If NS = 0 Then GoTo NextNodeLoad
        For n = 1 To NS
            ' Adds spring stiffness to the diagonal of its freedom; that freedom must be
            ' unrestrained, since a restrained one has FR = 0.
            i = 3 * SP(n, 1) - 3 + SP(n, 2)
            x = FR(i)
            u(x, 1) = u(x, 1) + SP(n, 3)
        Next n
NextNodeLoad:
        For n = 1 To NL
            ' Node loads go straight into the load vector. As with springs, the loaded freedom
            ' must be free for its equation number to be nonzero.
            i = 3 * NLD(n, 1) - 3 + NLD(n, 2)
            i = FR(i)
            SS(i) = SS(i) + NLD(n, 3)
        Next n

        'Do member load calculations here
        For n = 1 To ML
            ' Picks the member whose first and second nodes match the load's, in that order; with
            ' several matches, nn keeps the last.
            x1 = MLD(n, 1) : x2 = MLD(n, 2)
            For i = 1 To NM
                If MB(i, 1) <> x1 Then GoTo NextMSearch
                If MB(i, 2) = x2 Then nn = i
NextMSearch: Next i
            ' ra1 is the starting intensity or point value, ra2 is the rise to the final
            ' intensity, ra3 is the distance a from the first node, and ra4 is the loaded length
            ' b.
            ra1 = MLD(n, 4)
            ra2 = MLD(n, 5) - ra1
            ra3 = MLD(n, 6)
            ra4 = MLD(n, 7)
            x = MB(nn, 6)
            p = MB(nn, 7)
            w = MB(nn, 8)

            ' XX2 is L−a−b, the distance from the far edge of the load to the second node. XX3 is
            ' a+b, and XX4 is the distance from the load's start to the second node.
            XX2 = x - ra3 - ra4
            XX3 = ra3 + ra4
            XX4 = ra4 + XX2

            ' Type 1 is a linearly varying load over length b. All other types use the
            ' concentrated-load formulas below.
            Select Case MLD(n, 3)
                Case 1
                    ' mV and m1 scale the start and end moment terms and NT scales the axial
                    ' share. Codes 1 and 2 use the squared sine or cosine, with a sign set by
                    ' orientation, and override NT to ±1 for a member lying along the load axis.
                    ' Code 3 is axial only, and any other code is transverse only.
                    Select Case MLD(n, 14)

                        Case 1
                            If w > 0.0 Then
                                mV = w ^ 2
                                m1 = -mV
                                NT = -w * p
                            Else
                                mV = -w ^ 2
                                m1 = -mV
                                NT = w * p
                            End If
                            If p = 1 Then
                                NT = -1
                            Else
                                If p = -1 Then NT = 1
                            End If

                        Case 2
                            If p > 0.0 Then
                                mV = -p ^ 2
                                m1 = -mV
                                NT = -w * p
                            Else
                                mV = p ^ 2
                                m1 = -mV
                                NT = w * p
                            End If
                            If w = 1 Then
                                NT = -1
                            Else
                                If w = -1 Then NT = 1
                            End If

                        Case 3
                            mV = 0
                            m1 = 0
                            NT = -1
                        Case Else
                            mV = -1
                            m1 = 1
                            NT = 0

                    End Select

                    '*****************************************************************************************************
                    rest = XX4 ^ 3 * (4 * x - 3 * XX4) - XX2 ^ 3 * (4 * x - 3 * XX2)
                    SP4 = 15 * XX2 * x - 20 * XX4 * x - 12 * XX2 ^ 2 + 15 * XX2 * XX4
                    WW = XX4 ^ 4 * (5 * x - 3 * XX4)

                    ' Uniform check: ra1 = 2, ra2 = 0, a = 0, b = L = 6 with mV = −1 gives rest =
                    ' 1296 and MLD(n, 9) = −2/12/36·1296 = −6, which is −wL²/12. The ra2 term
                    ' divides by ra4, so type 1 needs b > 0.
                    MLD(n, 9) = mV * (ra1 / 12 / x ^ 2 * rest + ra2 / 60 / ra4 / x ^ 2 * _
                        (XX2 ^ 3 * SP4 + WW))

                    rest = XX3 ^ 3 * (4 * x - 3 * XX3) - ra3 ^ 3 * (4 * x - 3 * ra3)
                    SP4 = 15 * XX3 * x - 20 * ra3 * x - 12 * XX3 ^ 2 + 15 * ra3 * XX3
                    WW = ra3 ^ 4 * (5 * x - 3 * ra3)

                    MLD(n, 11) = m1 * (ra1 / 12 / x ^ 2 * rest + ra2 / 60 / ra4 / x ^ 2 * _
                                      (XX3 ^ 3 * SP4 + WW))

                    ' The start shear comes from moments about the second node, and the end shear
                    ' is the total load (ra1 + ra2/2)·b minus it. In the uniform case this gives
                    ' −6 at both ends.
                    MLD(n, 8) = (mV * (ra1 * ra4 * (ra4 / 2 + XX2) + ra2 / 2 * ra4 * (ra4 / 3 + XX2)) _
                        + MLD(n, 9) + MLD(n, 11)) / x
                    MLD(n, 10) = mV * (ra1 + ra2 / 2) * ra4 - MLD(n, 8)
                    'vertical shears here
                    YY = (ra1 * ra4 * (XX2 + ra4 / 2) + ra2 * ra4 / 2 * (XX2 + ra4 / 3)) /
                        (ra1 * ra4 + ra2 * ra4 / 2)
                    MLD(n, 12) = NT * (ra1 * ra4 + ra2 * ra4 / 2) * YY / x
                    MLD(n, 13) = MLD(n, 12) * (x - YY) / YY

                Case Else

                    'find coeffs

                    Select Case MLD(n, 14)

                        ' Code 4 is transverse only and code 3 is axial only. Codes above 4 set NP
                        ' = 1, treating ra1 as a point couple.
                        Case 1
                            mV = w
                            m1 = -mV
                            NT = -p
                            NP = 0
                        Case 2
                            mV = -p
                            m1 = -mV
                            NT = -w
                            NP = 0
                        Case 3
                            mV = 0
                            m1 = 0
                            NT = -1
                            NP = 0
                        Case 4
                            mV = -1
                            m1 = 1
                            NT = 0
                            NP = 0
                        Case Else
                            mV = 0
                            m1 = 0
                            NT = 0
                            NP = 1

                    End Select
                    '*****************************************************************************************************

                    rest = ra1 * ra3 * (XX2 / x) ^ 2
                    ' The NP terms give the fixed-end moments of a couple M at distance a,
                    ' M(4aL−L²−3a²)/L² and M(2aL−3a²)/L², and shifts the shears by M/L.
                    SP4 = 4 * ra3 * x - x ^ 2 - 3 * ra3 ^ 2
                    WW = ra1 / x ^ 2 * SP4

                    MLD(n, 9) = mV * rest + NP * WW

                    rest = ra1 * XX2 * (ra3 / x) ^ 2
                    SP4 = 2 * ra3 * x - 3 * ra3 ^ 2
                    WW = ra1 / x ^ 2 * SP4

                    MLD(n, 11) = m1 * rest + NP * WW

                    MLD(n, 8) = (mV * (ra1 * XX2) + MLD(n, 9) + MLD(n, 11) _
                        + NP * ra1) / x

                    MLD(n, 10) = mV * ra1 - MLD(n, 8)

                    MLD(n, 12) = NT * (ra1 * XX2 / x)
                    MLD(n, 13) = NT * (ra1 * ra3 / x)

            End Select

            ' Moves the released fixed-end moment to the other end with half carry-over and
            ' corrects both shears by 1.5·M/L. In the uniform example, code 2 gives moments −9 and
            ' 0 and shears −7.5 and −4.5. The fallback releases both ends.
            Select Case MB(nn, 5)
                Case 1 'both ends fixed
                Case 2 'one end pinned
                    MLD(n, 8) = MLD(n, 8) - (1.5 * MLD(n, 11) / x)
                    MLD(n, 10) = MLD(n, 10) + (1.5 * MLD(n, 11) / x)
                    MLD(n, 9) = MLD(n, 9) - (MLD(n, 11) / 2)
                    MLD(n, 11) = 0.0
                Case Else
                    MLD(n, 8) = MLD(n, 8) - (1.5 * MLD(n, 9) / x)
                    MLD(n, 10) = MLD(n, 10) + (1.5 * MLD(n, 9) / x)
                    MLD(n, 11) = MLD(n, 11) - (MLD(n, 9) / 2)
                    MLD(n, 9) = 0.0
                    Select Case MB(nn, 5)
                        Case 3 'one end pinned
                        Case Else ' both ends pinned
                            MLD(n, 8) = MLD(n, 8) - (MLD(n, 11) / x)
                            MLD(n, 10) = MLD(n, 10) + (MLD(n, 11) / x)
                            MLD(n, 11) = 0.0
                    End Select
            End Select

            ' Rotates the local fixed-end actions into global x and y with negative sign to form
            ' equivalent nodal loads. Restrained freedoms are skipped here; their share reaches
            ' the reactions through TP later.
            mV = FR(3 * x1 - 2)
            If mV <> 0 Then SS(mV) = SS(mV) + MLD(n, 8) * w - MLD(n, 12) * p
            mV = FR(3 * x1 - 1)
            If mV <> 0 Then SS(mV) = SS(mV) - MLD(n, 8) * p - MLD(n, 12) * w
            mV = FR(3 * x1)
            If mV <> 0 Then SS(mV) = SS(mV) - MLD(n, 9)
            mV = FR(3 * x2 - 2)
            If mV <> 0 Then SS(mV) = SS(mV) + MLD(n, 10) * w - MLD(n, 13) * p
            mV = FR(3 * x2 - 1)
            If mV <> 0 Then SS(mV) = SS(mV) - MLD(n, 10) * p - MLD(n, 13) * w
            mV = FR(3 * x2)
            If mV <> 0 Then SS(mV) = SS(mV) - MLD(n, 11)

        Next n

        mV = mspr

        'Gauss elimination for triangular matrix starts here
        For n = 1 To m
            ' Near the bottom of the matrix, row n has only m−n+1 band entries, so the working
            ' width shrinks.
            If n > m - mspr + 1 Then mV = m - n + 1

            ' No pivoting: the diagonal band entry is the pivot, and a zero ends the solution
            ' through GaussError.
            v = u(n, 1)
            If v = 0 Then GoTo GaussError
            ' leading coefficent in matrix must == unity

            On Error GoTo GaussError
            For x1 = 1 To mV
                u(n, x1) = u(n, x1) / v

            Next x1
            On Error GoTo 0

            SS(n) = SS(n) / v

            If mV = 1 Then GoTo NextEliminationPass


            ' Eliminates each later row w within the band. u(n, x1)·v restores the coefficient
            ' before normalisation, and by symmetry it is also row w's entry below the diagonal.
            ' Column nn of row n maps to band column nn−x1+1 of row w.
            For x1 = 2 To mV
                w = (n + x1) - 1
                ip = u(n, x1) * v
                For nn = x1 To mV
                    nn11 = nn - x1 + 1
                    u(w, nn11) = u(w, nn11) - ip * u(n, nn)
                Next nn
                SS(w) = SS(w) - ip * SS(n)
            Next x1
NextEliminationPass: Next n


        ' Back-substitution from row m−1 upward, using at most mspr−1 later unknowns per row.
        ' Afterwards SS(k) is the displacement for equation k.
        For n = 1 To m - 1
            v = n
            If n > mspr - 1 Then v = mspr - 1

            For w = 1 To v
                SS(m - n) = SS(m - n) - u(m - n, w + 1) * SS(m - n + w)
            Next w

        Next n


        '*************************************************************************
        'gauss  ends
        'save deflections in each node number array.

        For n = 1 To Me.NN
            ' m is reused here as the direction counter, so the count of unknowns is no longer
            ' held after this point.
            m = 1
            Do
                nn = FR(3 * n + m - 3)

                If nn = 0 Then
                    If m = 1 Then Delta_X(n) = 0.0
                    If m = 2 Then Delta_Y(n) = 0.0
                    If m = 3 Then Delta_RZ(n) = 0.0
                Else

                    If m = 1 Then Delta_X(n) = SS(nn)
                    If m = 2 Then Delta_Y(n) = SS(nn)
                    If m = 3 Then Delta_RZ(n) = SS(nn)
                End If
                m = m + 1
            Loop While m <= 3

            Deflections(n, 1) = Delta_X(n)
            Deflections(n, 2) = Delta_Y(n)
            Deflections(n, 3) = Delta_RZ(n)
        Next n

        'zero reactions for fixed dof at the restraint supports
        For n = 1 To NR

            ' Clears the reaction accumulators in RS before member and node-load contributions are
            ' added.
            RS(n, 3) = 0.0
            RS(n, 4) = 0.0
            RS(n, 5) = 0.0
        Next n

        For n = 1 To NM
            x = MB(n, 3)
            y = MB(n, 4)
            v = MB(n, 6)
            p = MB(n, 7)
            w = MB(n, 8)
            ' m+x2 addresses FR for the first node when x2 is 1–3. After the switch at x2 = 3 it
            ' gives 3*node2−2 to 3*node2 for x2 = 4–6.
            m = 3 * MB(n, 1) - 3 'First 3 u  code numbers of the current member
            x2 = 1.0
            Do
                nn = FR(m + x2)
                If nn = 0 Then
                    TP(x2) = 0.0
                Else

                    TP(x2) = SS(nn)
                End If
                If x2 = 3 Then m = 3 * MB(n, 2) - 6 'last 3 u code numbers of member
                x2 = x2 + 1
            Loop While x2 <= 6

            m1 = MB(n, 5)

            MemRelease(m1, n1, n2, nn11, nn12, nn13, n31, n32, n33)

            ' EA/L times the projection of start-minus-end displacement onto the member axis. A
            ' horizontal member with EA/L = 1000 whose second node moves +0.001 in x gives −1.
            TP(7) = x * mE_Young * ((TP(1) - TP(4)) * p + (TP(2) - TP(5)) * w) / v
            ' Shear and, below, the start moment come from relative transverse movement and end
            ' rotations, weighted by the same release multipliers as the stiffness.
            TP(8) = n1 * mE_Young * y * ((TP(4) - TP(1)) * w + (TP(2) - TP(5)) * p) / v ^ 3
            TP(8) = TP(8) + mE_Young * y * (n2 * TP(3) + nn11 * TP(6)) / v ^ 2
            TP(9) = (-n2 * TP(1) - nn13 * TP(4)) * w + (n2 * TP(2) + nn13 * TP(5)) * p
            TP(9) = mE_Young * y * (TP(9) / v ^ 2 + (nn12 * TP(3) + n31 * TP(6)) / v)
            'end of theoretical end actions for member n
            TP(10) = -TP(7)
            TP(11) = -TP(8)
            TP(12) = -TP(9) + v * TP(8)

            If ML = 0 Then GoTo NextMemNo
            For m1 = 1 To ML
                If MB(n, 1) <> MLD(m1, 1) Then GoTo NextLoad
                If MB(n, 2) <> MLD(m1, 2) Then GoTo NextLoad

                TP(7) = TP(7) + MLD(m1, 12)
                TP(8) = TP(8) + MLD(m1, 8)
                TP(9) = TP(9) + MLD(m1, 9)
                TP(10) = TP(10) + MLD(m1, 13)
                TP(11) = TP(11) + MLD(m1, 10)
                TP(12) = TP(12) + MLD(m1, 11)

                'now theoretical end actions for member n due to member loads
NextLoad: Next m1

NextMemNo:
            'the next 2 lines are to remove terms that were
            'effectively zero but have a component of rounding error.
            If Math.Abs(TP(9)) < 0.0000000001 Then TP(9) = 0.0
            If Math.Abs(TP(12)) < 0.0000000001 Then TP(12) = 0.0

            'save the x, y shear and bending moments for member n
            Axial(n, 0) = n
            ShearF(n, 0) = n
            BendM(n, 0) = n
            Axial(n, 1) = TP(7)
            ShearF(n, 1) = TP(8)
            BendM(n, 1) = TP(9)
            Axial(n, 2) = TP(10)
            ShearF(n, 2) = TP(11)
            BendM(n, 2) = TP(12)

            'NOW calculate reactions at supports with releases
            ElemForces(n, 1) = TP(7)
            ElemForces(n, 2) = TP(8)
            ElemForces(n, 3) = TP(9)
            ElemForces(n, 4) = TP(10)
            ElemForces(n, 5) = TP(11)
            ElemForces(n, 6) = TP(12)
            ' For each restraint row at either end of the member, nn selects the first-node
            ' actions (7) or the second-node actions (10). The local axial and shear are rotated
            ' to global Fx and Fy; for a horizontal member, Fx gains the axial and Fy gains the
            ' shear.
            For m = 1 To NR
                nn = 7
                If MB(n, 1) = RS(m, 1) Then GoTo Calc_RS
                nn = 10
                If MB(n, 2) <> RS(m, 1) Then GoTo NextM_RS
Calc_RS:        RS(m, 3) = RS(m, 3) + p * TP(nn) - w * TP(nn + 1)
                RS(m, 4) = RS(m, 4) + w * TP(nn) + p * TP(nn + 1)
                RS(m, 5) = RS(m, 5) + TP(nn + 2)

NextM_RS: Next m
NextMemNo_RS: Next n

        ' Node loads applied directly at a restrained node are subtracted in their own direction,
        ' since ip of 1–3 selects RS columns 3–5.
        For m = 1 To NR
            For n = 1 To NL
                If RS(m, 1) <> NLD(n, 1) Then GoTo NextLoad_RS

                ip = NLD(n, 2)
                RS(m, 2 + ip) = RS(m, 2 + ip) - NLD(n, 3)

NextLoad_RS: Next n
        Next m

        For n = 1 To NR
            If Math.Abs(RS(n, 3)) < 1.0E-10 Then RS(n, 3) = 0.0
            If Math.Abs(RS(n, 4)) < 1.0E-10 Then RS(n, 4) = 0.0
            If Math.Abs(RS(n, 5)) < 1.0E-10 Then RS(n, 5) = 0.0
            React_2D(n, 0) = RS(n, 1)
            React_2D(n, 1) = CSng(RS(n, 3))
            React_2D(n, 2) = CSng(RS(n, 4))
            React_2D(n, 3) = CSng(RS(n, 5))
        Next n

        'find reactions for supports with spring stiffnesses
        If NS > 0 Then

            ' p is reused as the output row counter. Each row holds stiffness times displacement
            ' in its spring direction and zero in the other two columns; a direction outside 1–3
            ' still consumes a row.
            p = 0
            For m = 1 To Me.NN
                For n = 1 To NS
                    If SP(n, 1) <> m Then GoTo NextNS
                    p = p + 1
                    ra1 = SP(n, 2)
                    If ra1 = 1 Then
                        React_spr(p, 0) = m

                        React_spr(p, 1) = SP(n, 3) * Delta_X(m)
                        React_spr(p, 2) = 0
                        React_spr(p, 3) = 0
                        GoTo NextNS

                    End If
                    If ra1 = 2 Then
                        React_spr(p, 0) = m
                        React_spr(p, 1) = 0
                        React_spr(p, 2) = SP(n, 3) * Delta_Y(m)
                        React_spr(p, 3) = 0
                        GoTo NextNS

                    End If
                    If ra1 = 3 Then
                        React_spr(p, 0) = m
                        React_spr(p, 1) = 0
                        React_spr(p, 2) = 0
                        React_spr(p, 3) = SP(n, 3) * Delta_RZ(m)

                    End If

NextNS: Next n
            Next m
        End If

        If DEBUGSOLVE Then
            For n = 1 To NR
                AddCalcDetails(" Reaction" & n & "  node=" & RS(n, 1) & " Fx=" & RS(n, 3) & " Fy=" & RS(n, 4) & " Mz=" & RS(n, 5))
            Next


            For n = 1 To NM
                AddCalcDetails("Memb   " & n & "S   Fax=" & ElemForces(n, 1) & "  Fv=" & ElemForces(n, 2) & "  Mx=" & ElemForces(n, 3))
                AddCalcDetails("                E   Fax=" & ElemForces(n, 4) & "  Fv=" & ElemForces(n, 5) & "  Mx=" & ElemForces(n, 6))
            Next

            For n = 1 To Me.NN
                AddCalcDetails(" Deflections Node" & n & "  X=" & Deflections(n, 1) & " Y=" & Deflections(n, 2) & " RZ=" & Deflections(n, 3))
            Next
        End If
        ' Keeps the normal path from falling into the error handler below.
        Exit Sub

        'message for error in solving linear equations by Gauss solution
GaussError:
        ' Reached on a zero pivot or an error while normalising a row. Result arrays keep whatever
        ' was written before the failure, and zeros elsewhere from their reallocation at the top.
        Dim Emsg As String
        Emsg = "An error has occurred." & ControlChars.Lf
        Emsg = Emsg & "Have you over released a node ?" & ControlChars.Lf
        Emsg = Emsg & "eg. if you pin ALL the incoming member ends" & ControlChars.Lf
        Emsg = Emsg & "on a node or a pinned support"
        MsgBox(Emsg, MsgBoxStyle.Exclamation, "Error")


    End Sub
    ''' <summary>
    ''' Copies columns 1–2 of rows 1 to UBound into a fresh array, so later changes to the caller's
    ''' array do not reach the solver.
    ''' </summary>
    Public Sub PassNodeArray(ByRef PassingArray As Double(,))
        Dim m As Short
        ReDim ND(UBound(PassingArray), 2)
        For m = 1 To UBound(PassingArray)
            ND(m, 1) = PassingArray(m, 1)
            ND(m, 2) = PassingArray(m, 2)
        Next m
    End Sub
    Public Sub PassMemberArray(ByRef PassingArray As Double(,))
        Dim m As Short
        ' Sized to 8 columns so Solve2D can store length and cosines in columns 6–8.
        ReDim MB(UBound(PassingArray), 8)
        For m = 1 To UBound(PassingArray)
            MB(m, 1) = PassingArray(m, 1)
            MB(m, 2) = PassingArray(m, 2)
            MB(m, 3) = PassingArray(m, 3)
            MB(m, 4) = PassingArray(m, 4)
            MB(m, 5) = PassingArray(m, 5)
        Next m
    End Sub
    Public Sub PassSupportReleaseArray(ByRef PassingArray As Double(,))
        Dim m As Short
        ' Sized to 8 columns so columns 3–5 can receive reactions; only node and direction are
        ' copied in.
        ReDim RS(UBound(PassingArray), 8)
        For m = 1 To UBound(PassingArray)
            RS(m, 1) = PassingArray(m, 1)
            RS(m, 2) = PassingArray(m, 2)
        Next m
    End Sub

    Public Sub PassSupportSpringArray(ByRef PassingArray As Double(,))
        Dim m As Short
        ReDim SP(UBound(PassingArray), 3)
        For m = 1 To UBound(PassingArray)
            SP(m, 1) = PassingArray(m, 1)
            SP(m, 2) = PassingArray(m, 2)
            SP(m, 3) = PassingArray(m, 3)
        Next m
    End Sub

    Public Sub PassNodeLoadArray(ByRef PassingArray As Double(,))
        Dim m As Short
        ReDim NLD(UBound(PassingArray), 3)
        For m = 1 To UBound(PassingArray)
            NLD(m, 1) = PassingArray(m, 1)
            NLD(m, 2) = PassingArray(m, 2)
            NLD(m, 3) = PassingArray(m, 3)
        Next m
    End Sub
    Public Sub PassMemberLoadArray(ByRef PassingArray As Double(,))
        Dim m As Short
        ' Columns 8–13 are left empty for Solve2D's fixed-end actions; column 14 carries the load
        ' direction code.
        ReDim MLD(UBound(PassingArray), 14)
        For m = 1 To UBound(PassingArray)
            MLD(m, 1) = PassingArray(m, 1)
            MLD(m, 2) = PassingArray(m, 2)
            MLD(m, 3) = PassingArray(m, 3)
            MLD(m, 4) = PassingArray(m, 4)
            MLD(m, 5) = PassingArray(m, 5)
            MLD(m, 6) = PassingArray(m, 6)
            MLD(m, 7) = PassingArray(m, 7)
            MLD(m, 14) = PassingArray(m, 14)
        Next m
    End Sub
    ''' <summary>
    ''' ByRef is needed because ReDim replaces the caller's array. ElemForces exists only after
    ''' Solve2D has run, so this must be called afterwards.
    ''' </summary>
    Public Sub PassElementForces(ByRef OutArray As Double(,))
        Dim n As Short
        ReDim OutArray(UBound(ElemForces), 6)
        For n = 1 To UBound(ElemForces)
            OutArray(n, 1) = ElemForces(n, 1)
            OutArray(n, 2) = ElemForces(n, 2)
            OutArray(n, 3) = ElemForces(n, 3)
            OutArray(n, 4) = ElemForces(n, 4)
            OutArray(n, 5) = ElemForces(n, 5)
            OutArray(n, 6) = ElemForces(n, 6)
        Next n
    End Sub
    Public Sub PassDeflections(ByRef OutArray As Double(,))
        Dim n As Short
        ReDim OutArray(UBound(Deflections), 3)
        For n = 1 To UBound(Deflections)
            OutArray(n, 1) = Deflections(n, 1)
            OutArray(n, 2) = Deflections(n, 2)
            OutArray(n, 3) = Deflections(n, 3)
        Next n
    End Sub
    ''' <summary>
    ''' Copies only the two end values; the member number in column 0 is not passed on.
    ''' </summary>
    Public Sub PassBendingMoment(ByRef OutArray As Double(,))
        Dim n As Short
        ReDim OutArray(UBound(BendM), 2)
        For n = 1 To UBound(BendM)
            OutArray(n, 1) = BendM(n, 1)
            OutArray(n, 2) = BendM(n, 2)

        Next n
    End Sub
    Public Sub PassShearForce(ByRef OutArray As Double(,))
        Dim n As Short
        ReDim OutArray(UBound(ShearF), 2)
        For n = 1 To UBound(ShearF)
            OutArray(n, 1) = ShearF(n, 1)
            OutArray(n, 2) = ShearF(n, 2)

        Next n
    End Sub
    ''' <summary>
    ''' The restrained node number in column 0 is not copied, so rows follow RS order.
    ''' </summary>
    Public Sub PassReactions(ByRef OutArray As Double(,))
        Dim n As Short
        ReDim OutArray(UBound(React_2D), 3)
        For n = 1 To UBound(React_2D)
            OutArray(n, 1) = React_2D(n, 1)
            OutArray(n, 2) = React_2D(n, 2)
            OutArray(n, 3) = React_2D(n, 3)
        Next n
    End Sub
    ''' <summary>
    ''' Rows follow React_spr's ascending node order, and the node number in column 0 is not copied.
    ''' </summary>
    Public Sub PassSpringReactions(ByRef OutArray As Double(,))
        Dim n As Short
        ReDim OutArray(UBound(React_spr), 3)
        For n = 1 To UBound(React_spr)
            OutArray(n, 1) = React_spr(n, 1)
            OutArray(n, 2) = React_spr(n, 2)
            OutArray(n, 3) = React_spr(n, 3)
        Next n
    End Sub


End Class
