Option Strict Off
Option Explicit On

Imports SecureOnCloudClient

Partial Friend Class frm_struct
    Inherits System.Windows.Forms.Form

    Public WriteOnly Property Client() As SOCClient
        Set(ByVal value As SOCClient)
            mClient = value
        End Set
    End Property

    Public WriteOnly Property LicenceDataFile() As String
        Set(ByVal value As String)
            mLicenceDataFileName = value
        End Set
    End Property

#Region " MAIN PROGRAM TITLE BLOCK "
    'PROGRAM NAME:  FORM_struct.frm
    'DESCRIPTION OF MODULE:
    'This main program file is primarily used to capture the input
    'data for the structural analysis.  This data is used to calculate
    'the margin of safety to buckling and the frequency as a check
    'on resonance.
#End Region

    ''' <summary>
    ''' Reads delta_x/y/z and the unit-load moments May_x_1, Max_y_1 and May_z_1 from modAnode, so
    ''' kleinlogel or Run_2D_analysis must run first. Writes c_mass, a_mass, a_mass_x/y/z and
    ''' w_x/y/z.
    ''' </summary>
    Private Sub calc_frequency()
        'calculate anode natural frequency and ensure it is[orders of magnitude] higher than the dominant pile or storm freqyencies

        Dim armsects_m2, core_m2 As Double
        Dim arm_mass, added_mass As Double
        Dim op_delta As Double 'anode mid span deflection due to gravity load (not unit load)
        Dim ip_delta As Double 'anode tip deflection due to gravity load (not unit load)
        Dim oop_delta As Double 'anode tip deflection due to gravity load (not unit load)

        'calc anode masses
        'assume arm are like any 3 planes of orthongonal beams. cantileverede
        'delta = 1/3EI * w*L^3, in terms of cantilever load w/unit length
        'calc cantilever tip defleciton given point load;  3EI dsplce = wL^3 but w=load /L
        '.: W = delta*L^3/3EI.
        'but we know the load!
        'so delta = =W * 3EI /L^3 
        ' where I = section properties (average)

        core_m2 = modAnode.a_h * Math.PI / 4 * (modAnode.a_D1 ^ 2 - (modAnode.a_D1 - 2 * modAnode.a_T1) ^ 2)
        armsects_m2 = modAnode.a_L * Math.PI / 4 * (modAnode.a_D2 ^ 2 - (modAnode.a_D2 - 2 * modAnode.a_t2) ^ 2)

        ' core_m2 and armsects_m2 hold volumes in mm^3 (length times annular area), and 0.00000785
        ' turns them into kg. The core volume is doubled because the frame has two legs of height
        ' a_h and one arm of length a_L.
        modAnode.c_mass = 0.00000785 * (2 * core_m2 + armsects_m2)

        If modAnode.a_shape = 0 Then
            ' Same kg-per-mm^3 pattern for the anode volume between a_dia and the core a_D2 over
            ' a_La. The rejection of a_dia <= a_D2 keeps this volume positive.
            arm_mass = 0.00000275 * modAnode.a_La * Math.PI / 4 * (modAnode.a_dia ^ 2 - modAnode.a_D2 ^ 2)
            added_mass = 0.000001025 * modAnode.a_La * Math.PI / 4 * (modAnode.a_dia ^ 2)
        Else
            ' Rectangular anode: the square a_dia by a_dia less the circular core area.
            arm_mass = 0.00000275 * modAnode.a_La * (modAnode.a_dia ^ 2 - Math.PI / 4 * modAnode.a_D2 ^ 2)
            added_mass = 0.000001025 * 1.5 * modAnode.a_La * (modAnode.a_dia ^ 2)
        End If

        modAnode.a_mass = arm_mass

        ' The axial x mass carries no added mass; only the transverse y and z masses include it.
        modAnode.a_mass_x = arm_mass + modAnode.c_mass
        modAnode.a_mass_y = arm_mass + added_mass + modAnode.c_mass
        modAnode.a_mass_z = arm_mass + added_mass + modAnode.c_mass

        'calc anode displacement dur to gravity load = mass*UNIT gravity
        'using delta = WL^3/ 3EI should be same as PL^3/3EI (same displs)
        ip_delta = 9.807 * modAnode.a_mass_x * modAnode.delta_x / 1000
        op_delta = 9.807 * modAnode.a_mass_y * modAnode.delta_y / 1000
        oop_delta = 9.807 * modAnode.a_mass_z * modAnode.delta_z / 1000

        ' delta_x/y/z are mm per 1 N. Times the weight in N they give mm, and /1000 gives m, so
        ' sqrt(9.807/delta) is in rad/s. Worked example: 100 kg with delta_x = 1e-4 mm/N gives
        ' 9.807e-5 m and w_x = sqrt(1e5), about 316 rad/s. A zero delta gives Infinity and a
        ' negative one NaN, not an exception.
        modAnode.w_x = Math.Sqrt(9.807 / ip_delta)
        modAnode.w_y = Math.Sqrt(9.807 / op_delta)
        modAnode.w_z = Math.Sqrt(9.807 / oop_delta)

        AddCalcDetails("frmStructure.calc_frequency, masses=kg, d_x,y,z=mm, freq=rad/s")
        AddCalcDetails("anode mass in air kg = " & Format$(arm_mass, "0.00"))
        If modAnode.a_shape = 0 Then
            AddCalcDetails("anode shape is circular.   hydro added mass kg = " & Format$(added_mass, "0.00") & "    Total anode mass = " & (arm_mass + added_mass).ToString("0.00"))
        Else
            AddCalcDetails("anode shape is rectangular.   hydro added mass kg = " & Format$(added_mass, "0.00") & "    Total anode mass = " & (arm_mass + added_mass).ToString("0.00"))
        End If

        AddCalcDetails("core mass in air kg = " & Format$(modAnode.c_mass, "0.00"))
        AddCalcDetails("Masses kg")
        AddCalcDetails("x = along anode. y = OP, normal to anode, z = IP normal to anode")
        AddCalcDetails("Anode.   mass x= " & Format$(modAnode.a_mass_x, "0.00") & "    mass y= " & Format$(modAnode.a_mass_y, "0.00") & "    mass z= " & Format$(modAnode.a_mass_z, "0.00"))
        AddCalcDetails("Displacements delta for mass*unit gravity load, mm")
        ' The *1000 brings the deltas back to mm for the record.
        AddCalcDetails("dx = " & Format$(ip_delta * 1000, "0.00e+00") & "  dy = " & Format$(op_delta * 1000, "0.00e+00") & " dz = " & Format$(oop_delta * 1000, "0.00e+00"))
        AddCalcDetails("Natural frequency w = sqrt(gravity/displacement delta)  rad/sec")
        AddCalcDetails("w x= " & Format$(modAnode.w_x, "0.00") & "  w y= " & Format$(modAnode.w_y, "0.00") & " w z= " & Format$(modAnode.w_z, "0.00"))
        AddCalcDetails("Moments at base of core about x,y for mass*gravity load in _x,y,z dir  N.mm")
        ' Unit-load moments (per 1 N) times mass*9.807 give the base moment in N.mm for gravity
        ' load in that direction.
        AddCalcDetails("x direction loading    May_x = " & Format$(modAnode.May_x_1 * 9.807 * modAnode.a_mass_x, "0.000"))
        AddCalcDetails("y direction loading    Max_y = " & Format$(modAnode.Max_y_1 * 9.807 * modAnode.a_mass_y, "0.000")) 'sb=0
        AddCalcDetails("z direction loading    Mby_z = " & Format$(modAnode.May_z_1 * 9.807 * modAnode.a_mass_z, "0.000"))

    End Sub

    Private Sub frm_struct_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Unregister runs only when the licence data file exists and a client was set through the
        ' write-only property. On failure the message shows and End stops the process at once, so
        ' the form does not finish closing normally.
        If System.IO.File.Exists(mLicenceDataFileName) Then
            ' Unregister the licence
            Try

                If Not (mClient Is Nothing) Then mClient.Unregister()

            Catch ex As Exception
                MessageBox.Show("FormClosing event. Exception: " & ex.Message, "Licence Client", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End
            End Try
        End If

    End Sub


    Private Sub frm_struct_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' gAnalysis is set before Main runs. a_shape and a_orient are set after Main, so they
        ' override whatever Main leaves.
        modAnode.gAnalysis = "pile"
        Main() 'load inmcludes global data init.
        Dim msg As String

        General1.RecordUse("Anode", modAnode.gRegisteredUser)

        SetUpFatigueGrid()

        tabLoading.SelectedTab = TabPagePile
        modAnode.a_shape = 0
        modAnode.a_orient = 90
        ' Chr maps through the system ANSI code page, so the glyph shown depends on the locale.
        msg = "diameter          " + Chr(216) + " 1"
        lbl_general_3.Text = msg
        msg = "diameter          " + Chr(216) + " 2"
        lbl_general_5.Text = msg

    End Sub
   
    Private Sub Run_2D_analysis()
        Dim Deflections(,) As Double
        Dim L2D As New cStiffnessAnalysis
        Dim L2D2 As New cStiffnessAnalysis
        Dim nloads, NMloads As Integer
        Dim EForces(,) As Double
        Dim I1, I2 As Double
        Dim nGLoads(1, 3) As Double 'start at 1 for vb
        Dim nmGLoads(2, 14) As Double

        ' Both models come from this routine; the second call writes the same I1 and I2 again.
        Write2DStructureArrays(L2D, I1, I2)

        'LOAD DATA   x dir is IP of anode, y is OP
        nGLoads(1, 1) = 2 'applied at node 2
        ' Unit 1 N load on node 2, the top of the first leg, in x.
        nGLoads(1, 2) = 1 'dof x
        nGLoads(1, 3) = 1 'unit load

        nloads = 0
        NMloads = 1

        With L2D
            .NumberofNodeLoads = 1 'nodal loads
            .NumberofMemberLoads = 0 'member loads
            ' nloads gates the member-load array and NMloads the node-load array.
            If nloads > 0 Then .PassMemberLoadArray(nmGLoads)
            If NMloads > 0 Then .PassNodeLoadArray(nGLoads)

        End With

        Me.Cursor = Cursors.WaitCursor
        Try
            L2D.Solve2D()
        Catch ex As System.Exception
            Dim msg As String
            msg = "An error has occurred in the 2D analysis - x load; " + vbCrLf + vbCrLf
            Me.Cursor = Cursors.Arrow
            MsgBox(msg & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ERROR")
            Exit Sub
        End Try

        L2D.PassElementForces(EForces)
        L2D.PassDeflections(Deflections)

        Me.Cursor = Cursors.Arrow

        'rely on anode develops 0 running load at arm/boss
        modAnode.May_x_1 = EForces(1, 3)
        modAnode.Mby_x_1 = EForces(2, 3)

        modAnode.delta_x = Deflections(2, 1)

        'repeat assuming unit load in y dir
        Write2DStructureArrays(L2D2, I1, I2)

        'LOAD DATA   x dir is IP of anode, y is OP
        nmGLoads(1, 1) = 2  'member number
        ' Loads go on members 2 and 3, the arm halves. Each is a_L/2 long, so 0 to a_L/2 covers
        ' its whole length.
        nmGLoads(1, 2) = 3  'load type  x y
        nmGLoads(1, 3) = 1 'load magnitude N or Nm
        nmGLoads(1, 4) = 1 / modAnode.a_L 'dist to uniformly distr. load kN/m
        nmGLoads(1, 5) = 1 / modAnode.a_L 'dist to uniformly distr. load kN/m
        nmGLoads(1, 6) = 0 'load start  f distance along line
        nmGLoads(1, 7) = modAnode.a_L / 2 ' dist along beam of end of uniformly dist load
        nmGLoads(1, 14) = 2

        nmGLoads(2, 1) = 3  'member number i.e. fb1
        nmGLoads(2, 2) = 4  'load type   ip local coords
        nmGLoads(2, 3) = 1 'load magnitude N
        nmGLoads(2, 4) = 1 / modAnode.a_L 'dist to uniformly distr. load kN/m
        nmGLoads(2, 5) = 1 / modAnode.a_L 'dist to uniformly distr. load kN/m
        nmGLoads(2, 6) = 0 'load start  f distance along line
        nmGLoads(2, 7) = modAnode.a_L / 2 ' dist along beam of end of uniformly dist load
        nmGLoads(2, 14) = 2

        nloads = 2
        NMloads = 0

        With L2D2
            .NumberofNodeLoads = 0 'nodal loads
            .NumberofMemberLoads = 2 'member loads
            If nloads > 0 Then .PassMemberLoadArray(nmGLoads)
            If NMloads > 0 Then .PassNodeLoadArray(nGLoads)
        End With

        Me.Cursor = Cursors.WaitCursor
        Try
            L2D2.Solve2D()
        Catch ex As System.Exception
            Dim msg As String
            msg = "An error has occurred in the 2D analysis - y load; " + vbCrLf + vbCrLf
            Me.Cursor = Cursors.Arrow
            MsgBox(msg & ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ERROR")
            Exit Sub
        End Try

        L2D2.PassElementForces(EForces)
        L2D2.PassDeflections(Deflections)

        Me.Cursor = Cursors.Arrow

        'apply accurate kl analysis
        modAnode.May_z_1 = EForces(1, 3)

        ' Node 3 is the arm midspan, so this is the midspan deflection.
        modAnode.delta_z = Deflections(3, 2)

        'recalc deflection of leg (UDL on half leg) using beam theory
        modAnode.Max_y_1 = 1 * modAnode.a_h / 2

        ' The two legs share the unit load, so each is a cantilever of height a_h under 0.5 N.
        modAnode.delta_y = 0.5 * (1 * 1) * modAnode.a_h ^ 3 / (3 * 210000 * I1) 'leg UDL along leg/junction
        ' A total of 1 N over a_L (w = 1/a_L) turns wL^4/(384EI) into a_L^3/(384EI).
        modAnode.delta_y = modAnode.delta_y + 1 * modAnode.a_L ^ 3 / (384 * 210000 * I2) 'UDL along anode arm 

        'moments dlt to unit 1N load applied in x direction (anode y direction at knee)
        AddCalcDetails("2D analysis using 1N load in 2D x direction (= x in anode axes)  and a unit UDL in 2D y direction (= z in anode axes")
        AddCalcDetails("N,mm  Delta is for unit load")
        AddCalcDetails("Geomtry. I1 leg = " & Format$(I1, "0.00e+0") & "      I2= " & Format$(I2, "0.00e+00"))
        AddCalcDetails("Moments about 2D z axis (Anode y axis) at anode/leg connection (May) and knee (Mby) due to unit 2D x load of 1N at knee  N.mm")
        AddCalcDetails("May_x_1 = " & Format$(modAnode.May_x_1, "0.00") & "     Mby_x_1= " & Format$(modAnode.Mby_x_1, "0.00"))
        AddCalcDetails("Moments (cantilever) at anode/leg connection due to out of plane (= Anode y load)   N.mm")
        AddCalcDetails("Max_y_1= " & Format$(modAnode.Max_y_1, "0.00"))
        AddCalcDetails("Moments about 2D z at anode/leg connection May due to unit 2D y load (anode z load) of 1N/mm   N.mm")
        AddCalcDetails("May_z_1= " & Format$(modAnode.May_z_1, "0.00"))

        AddCalcDetails("Deflections due to unit loading mm")
        AddCalcDetails("delta_x_1 (IP load at knee) = " & Format$(modAnode.delta_x, "0.00e+00"))
        AddCalcDetails("delta_y_1 (OP unit UDL along anode at mid span) = " & Format$(modAnode.delta_y, "0.00e+00"))
        AddCalcDetails("delta_z_1 (IP unit UDL along anode at mid span) = " & Format$(modAnode.delta_z, "0.00e+00") & vbCrLf)

    End Sub

    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis, ByRef I1 As Double, ByRef I2 As Double)
        'Set up 2D arrays for stiffmatrix routine
        ' nodedata, nodenumber, x dim, ydim   (static use x as disp (mm) y as rot rad

        Dim area_leg As Double
        Dim area_arm As Double
        Dim I_transverse As Double
        Dim A_leg, A_arm As cSectionProperties
        Dim i, nmembers, nnodes, nsprings, nreleases As Integer
        Dim pAxialStiff As Double
        Dim rot_spring(,) As Double 'member number forces
        Dim spring_vals(,) As Double

        Dim nMdata(5, 5) As Double 'node number, x displ, Ry
        Dim nmdata2(,) As Double 'member end nodes, section data


        A_leg = New cSectionProperties
        A_arm = New cSectionProperties

        'NB 2 sections on 1 member to allow different I.
        'beam 1 is the leg
        'beam 2 is the arm

        nnodes = 5
        nmembers = 4

        ' Node 1 is the base of the first leg (0,0), 2 its top, 3 the arm midspan, 4 the top of
        ' the second leg and 5 its base (a_L,0). Splitting the arm at node 3 makes midspan
        ' deflection a nodal result. Index 0 rows and columns are unused.
        nMdata(1, 1) = 0
        nMdata(1, 2) = 0
        nMdata(2, 1) = 0
        nMdata(2, 2) = modAnode.a_h
        nMdata(3, 1) = modAnode.a_L / 2
        nMdata(3, 2) = modAnode.a_h
        nMdata(4, 1) = modAnode.a_L
        nMdata(4, 2) = modAnode.a_h
        nMdata(5, 1) = modAnode.a_L
        nMdata(5, 2) = 0

        ReDim nmdata2(nmembers, 8)

        A_leg.SetDimensionsByShape("O", modAnode.a_D1, 0, 0, 0, 0, modAnode.a_T1)
        A_arm.SetDimensionsByShape("O", modAnode.a_D2, 0, 0, 0, 0, modAnode.a_t2)

        area_leg = A_leg.Area
        modAnode.area_core = area_leg
        I1 = A_leg.Imajor
        modAnode.z_core = I1 / (modAnode.a_D1 / 2)

        area_arm = A_arm.Area

        If modAnode.a_shape = 0 Then
            ' Math.PI/4/16 is pi/64, the circle second moment, here for the annulus between a_dia
            ' and a_D2.
            I_transverse = Math.PI / 4 / 16 * (modAnode.a_dia ^ 4 - modAnode.a_D2 ^ 4) 'Needs work; should be down 1 leg not arm (anyway - doesnt matter where connection takes place aprt from individ out of plane leg stiffness
        Else
            ' Square a_dia^4/12 less the circular core pi*a_D2^4/64.
            I_transverse = modAnode.a_dia ^ 4 / 12 - Math.PI / 4 / 16 * modAnode.a_D2 ^ 4
        End If

        If modAnode.a_included Then
            ' 70000/210000 = 1/3, and 210000 matches the Eyoung of the frame. Worked example:
            ' circular, a_dia = 200 and a_D2 = 100 give I_transverse = pi/64*(1.6e9 - 1e8), about
            ' 7.36e7 mm^4, adding about 2.45e7 mm^4 to I2.
            pAxialStiff = I_transverse * 70000 / 210000
        Else
            pAxialStiff = 0
        End If

        I2 = A_arm.Imajor  'arms only
        'if there is a pwr pkieg in line with arm assume also that it provides i resistance to %m; so use bettwe apparent stiffness for both. make up for poor theory(but neglect out of plane stiff. Underestimates deflection of leg with UDL if it also applies.

        I2 = I2 + pAxialStiff

        For i = 1 To nmembers
            nmdata2(i, 1) = i         'member no
            ' Member i runs from node i to node i+1, so members 1 and 4 are the legs and 2 and 3
            ' are arm halves, each a_L/2 long.
            nmdata2(i, 2) = i + 1     'startnode, endnode
            Select Case i
                Case 1, 4
                    nmdata2(i, 3) = area_leg
                    nmdata2(i, 4) = I1
                Case 2, 3  'the arm - put in the 2 sections of arm, one with damaged i
                    nmdata2(i, 3) = area_arm
                    nmdata2(i, 4) = I2
            End Select

            nmdata2(i, 5) = 1 'fixtype at both ends

        Next i

        nsprings = 0

        'spring stiffnesses

        '   node no    , stiffness
        nreleases = 2
        ' Releases sit at the base nodes 1 and 5. nsprings is 0, so spring_vals is never allocated
        ' and the guard below keeps it from being passed.
        ReDim rot_spring(nreleases, 8)
        rot_spring(1, 1) = 1
        rot_spring(1, 2) = 123
        rot_spring(2, 1) = 5
        rot_spring(2, 2) = 123

        With l2D
            .Eyoung = 210000.0#
            .NumberofNodes = nnodes
            .NumberofMembers = nmembers
            .NumberofSupportReleases = nreleases
            .NumberofSupportSprings = nsprings
            .PassNodeArray(nMdata)
            .PassMemberArray(nmdata2)
            If nsprings > 0 Then .PassSupportSpringArray(spring_vals)
            If nreleases > 0 Then .PassSupportReleaseArray(rot_spring)

        End With
    End Sub

    Private Sub kleinlogel()
        Dim A_B, I1, I2 As Double
        Dim N1, N2 As Double
        Dim I_transverse, pAxialStiff As Double
        'core displacements due to various loads assuming rigid bracket
        'from kleinlogel sollfuss volume 4 tafel 5
        modAnode.area_core = Math.PI / 4 * (modAnode.a_D1 ^ 2 - (modAnode.a_D1 - 2 * modAnode.a_T1) ^ 2)
        ' The checks in recalculate_all_Anode keep a_D1, a_T1 and a_L above zero with 2*a_T1 <=
        ' a_D1, so I1 is positive and the divisions by I1, a_D1/2 and a_L cannot hit zero.
        I1 = Math.PI / 4 / 16 * (modAnode.a_D1 ^ 4 - (modAnode.a_D1 - 2 * modAnode.a_T1) ^ 4)
        modAnode.z_core = I1 / (modAnode.a_D1 / 2)

        If modAnode.a_shape = 0 Then
            I_transverse = Math.PI / 4 / 16 * (modAnode.a_dia ^ 4 - modAnode.a_D2 ^ 4)
        Else
            I_transverse = modAnode.a_dia ^ 4 / 12 - Math.PI / 4 / 16 * modAnode.a_D2 ^ 4
           
        End If

        'accounting for pwr pkg in-line arm.  Conservative
        If modAnode.a_included Then
            ' Same one-third share of I_transverse as in Write2DStructureArrays, added to I2 only
            ' when a_included is set.
            pAxialStiff = I_transverse * 70000 / 210000
        Else
            pAxialStiff = 0
        End If

        I2 = Math.PI / 4 / 16 * (modAnode.a_D2 ^ 4 - (modAnode.a_D2 - 2 * modAnode.a_t2) ^ 4)
        I2 = I2 + pAxialStiff

        ' k (A_B) is the arm-to-leg stiffness ratio (I2/I1)*(a_h/a_L). Worked example: I2 = I1 and
        ' a_h = a_L give k = 1, N1 = 3 and N2 = 7. That makes May_x_1 = a_h/2*4/7, about
        ' 0.286*a_h, and Mby_x_1 = -a_h/2*3/7, about -0.214*a_h, both per 1 N at the knee, with
        ' May_z_1 = a_L/36.
        A_B = I2 / I1 * (modAnode.a_h / modAnode.a_L)
        N1 = A_B + 2
        N2 = 6 * A_B + 1
        modAnode.May_x_1 = modAnode.a_h / 2 * (3 * A_B + 1) / N2 'assumes cantilever load of 1N at knee applied to 1/2 core/junction
        modAnode.Mby_x_1 = -1 * modAnode.a_h / 2 * (3 * A_B) / N2  'assumeskneeload
        modAnode.Max_y_1 = 1 * modAnode.a_h / 2

        'moments due a unit cantilever UDL on the anode which is assumed to be rigidly connected)
        'moment at anode root due to unit cantilever udl on frame
        modAnode.May_z_1 = modAnode.a_L / (12 * N1) 'moment at knee due to root cont assuming y = - w *l/2z +/2 ^2

        'mod to allow influence of pwr pkg attached to anode arm on core deflection under osc moment and UDL loads
        'this can not involve rot stiff so can only allow lin stiff effect wold need 2 stiffnesses in Kleinlogel method
        '1. rot stiffness in rotatioon of arm at free end (tip moment about cantilever free end)
        '2. lin stiffness in accounting for effect of PP with a sig no out of plane load effect via ip bending to the anode leg
        '.:.   cantilever tip deflection due to load w =   Spring*w
        '.:. which   = PL^3/3EI; put P = w_mid_load *  L/16   (distribute the point load entirely to the near end - conservative)
        'equate  w_mid_load*L^4 16*3EI  with w* L^4 / 8*EI 
        '.: w_mid_load = 48EI/L^4 so P = 48EI/L^3; compare w * 8 * EI/ L^4 
        '.: adjust stiffness by factor 6 48/8 times


        'modify for the influence of attached power pkg

        'displacement at leg centre due to unit IPload at anode/leg junction

        modAnode.delta_x = modAnode.a_h ^ 2 / (12 * 105000.0# * I1) * (2 * modAnode.May_x_1 + modAnode.Mby_x_1)
        If modAnode.a_included Then
            ' With a_included the 5wL^4/(384EI) form is used, otherwise wL^4/(384EI); with w =
            ' 1/a_L both reduce to a_L^3 over 384*E*I2, times 5 or 1.
            modAnode.delta_z = 5 * (1 * modAnode.a_L ^ 3) / (384 * 210000.0# * I2)
        Else
            modAnode.delta_z = 1 * modAnode.a_L ^ 3 / (384 * 210000.0# * I2)
        End If
        'displecement at centre of anode arm due to unit udl applied normal to axis of anode
        modAnode.delta_y = 0.5 * (1) * modAnode.a_h ^ 3 / (3 * 210000.0# * I1)
        'add arm in if < arm stiffned by 1.7 to account for power pkg
        If modAnode.a_included Then
            modAnode.delta_y = modAnode.delta_y + 5 * (1 * modAnode.a_L ^ 3) / (384 * 210000.0# * I2)
        Else
            modAnode.delta_y = modAnode.delta_y + 1 * modAnode.a_L ^ 3 / (384 * 210000.0# * I2)
        End If
        'basically is 2 springs in parralell.  - thinjk of as spring 'A' to represent fab effect!
        'is spring 1 the leg (for arm out of plane load (stiffened by 1.7 if applicable)?
        '3a = a/12 varies 2-6 for A/B 1 - 100; 2 is clamped 
        '3b = a/3 varies 1-3   - - A/B 1 = 1  p344


        AddCalcDetails("kleinlogel     N,mm  Delta is for unit load")
        AddCalcDetails(" I1 leg = " & Format$(I1, "0.00e+0") & "  I_trans= " & Format$(pAxialStiff, "0.00e+00") & " I2= " & Format$(I2, "0.00e+00"))
        AddCalcDetails(" k = " & Format$(A_B, "0.00") & "  N1= " & Format$(N1, "0.00") & " N2= " & Format$(N2, "0.00"))
        AddCalcDetails(" May_x_1 = " & Format$(modAnode.May_x_1, "0.00") & " Mby_x_1= " & Format$(modAnode.Mby_x_1, "0.00"))
        AddCalcDetails(" Max_y_1= " & Format$(modAnode.Max_y_1, "0.00") & " May_z_1= " & Format$(modAnode.May_z_1, "0.00"))
        AddCalcDetails(" delta_x_1= " & Format$(modAnode.delta_x, "0.00e+00"))
        AddCalcDetails(" delta_y_1= " & Format$(modAnode.delta_y, "0.00e+00"))
        AddCalcDetails(" delta_z_1= " & Format$(modAnode.delta_z, "0.00e+00"))

        AddCalcDetails(vbCrLf)

    End Sub


    Private Sub mnu_calc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_calc.Click
        GetCalculator()
    End Sub

    Private Sub mnu_exit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnu_exit.Click
        EndProgram()
    End Sub

    Private Sub mnu_help_Click()


    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        EndProgram()
    End Sub
    Private Sub opt_orient_Click_nu(ByRef Index As Short, ByRef Value As Short)
        ' Only indices 0 and 1 change a_orient; any other index leaves it but still recalculates.
        Select Case Index

            Case 0
                modAnode.a_orient = 90
            Case 1

                modAnode.a_orient = 0

        End Select
        recalculate_all_Anode()
    End Sub
    Private Sub SetUpFatigueGrid()
        With grid_fatigue
            .ColumnCount = 3
            .Columns(0).Name = "Height (m)"
            .Columns(1).Name = "T (s)"
            .Columns(2).Name = "Occurrences"
            .RowHeadersVisible = False

            ' Set the column widths.
            .Columns(0).Width = 70
            .Columns(1).Width = 40
            .Columns(2).Width = 100

            'Set headings to be centeralised
            'Create a new datagrid cell style.
            Dim myDataGridCellStyle As New DataGridViewCellStyle()
            myDataGridCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle = myDataGridCellStyle

            'Restrict sorting

            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

            'Set cell content horiz alognment

            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With
    End Sub

    Private Sub recalculate_all_Anode()

        'calc results - includes  calc details call

        modAnode.flg_structure_err = False      'clear the flg 
        modAnode.gCalcDetails = ""
        DisplayError(lbl_error, "CLEAR")

        ' Checks run in order and only the first failing message is shown. Each failure returns
        ' before kleinlogel, so earlier deltas, masses and frequencies in modAnode stay as they
        ' were. Only flg_structure_err, gCalcDetails and the label are reset.
        If modAnode.a_L <= 0 Or modAnode.a_La <= 0 Or modAnode.a_D1 <= 0 Or modAnode.a_D2 <= 0 Or modAnode.a_h <= 0 Then

            DisplayError(lbl_error, "Insufficient anode dimension data ")
            modAnode.flg_structure_err = True
            Exit Sub

        End If

        If modAnode.a_T1 <= 0 Or modAnode.a_t2 <= 0 Then
            DisplayError(lbl_error, "Insufficient anode dimension data ")
            modAnode.flg_structure_err = True
            Exit Sub
        End If

        If (modAnode.a_shape < 0 Or modAnode.a_dia <= 0 Or modAnode.a_orient < 0 Or modAnode.a_theta < 0) Then
            DisplayError(lbl_error, "Insufficient anode input data ")
            modAnode.flg_structure_err = True
            Exit Sub
        End If


        If (modAnode.a_theta < 0 Or modAnode.a_theta > 90) Then
            DisplayError(lbl_error, "0 <=  theta  <= 90")
            modAnode.flg_structure_err = True
            Exit Sub
        End If

        If modAnode.a_L < modAnode.a_La Then
            DisplayError(lbl_error, "anode input error, La > L")
            modAnode.flg_structure_err = True
            Exit Sub
        End If

        ' 2*t1 = D1 passes and gives a solid section with zero inner diameter.
        If 2 * modAnode.a_T1 > modAnode.a_D1 Then
            DisplayError(lbl_error, "anode input error, 2 * t1 > D1")
            modAnode.flg_structure_err = True
            Exit Sub
        End If

        If 2 * modAnode.a_t2 > modAnode.a_D2 Then
            DisplayError(lbl_error, "anode input error, 2 * t2 > D2")
            modAnode.flg_structure_err = True
            Exit Sub
        End If

        ' This also keeps a_dia^2 - a_D2^2 positive in calc_frequency and I_transverse positive
        ' for the circular shape.
        If modAnode.a_dia <= modAnode.a_D2 Then
            DisplayError(lbl_error, "anode diam. <= core diam.")
            modAnode.flg_structure_err = True
            Exit Sub
        End If

        ' Order matters: calc_frequency uses the deflections and moments kleinlogel writes, and
        ' calc_results runs last on both.
        kleinlogel()
        calc_frequency()

        modAnode.calc_results() 'calculate the results - not main program loop!
    End Sub


    Public Sub DisplayError(ByRef ErrorLbl As Label, ByRef txt As String)

        Dim lbl As Label
        lbl = ErrorLbl

        ' The match on "CLEAR" ignores case, so a message equal to "clear" clears the label
        ' instead. Clearing resets text and back colour but leaves Visible and ForeColor.
        If UCase(txt) = "CLEAR" Then
            lbl.BackColor = System.Drawing.SystemColors.ButtonFace
            lbl.Text = ""
        Else
            lbl.Visible = True
            lbl.BackColor = System.Drawing.Color.Red
            lbl.ForeColor = System.Drawing.Color.White
            lbl.Text = txt
        End If

    End Sub

    Private Sub DisplayWarning(ByRef lbl As Label, ByRef txt As String)
        Dim myLbl As Label

        myLbl = lbl

        ' Same "CLEAR" rule as DisplayError, with yellow and black for warnings.
        If UCase(txt) = "CLEAR" Then
            myLbl.BackColor = System.Drawing.SystemColors.ButtonFace
            myLbl.Text = ""
        Else
            myLbl.Visible = True
            myLbl.BackColor = System.Drawing.Color.Yellow
            myLbl.ForeColor = System.Drawing.Color.Black
            myLbl.Text = txt
        End If

    End Sub
    Private Sub DisplayThisScreenHelp()
        Dim msgTxt As String
        msgTxt = "Use this screen to enter loading data." + vbCrLf + vbCrLf
        msgTxt = msgTxt + "There are three types of analyses available," + vbCrLf
        msgTxt = msgTxt + "each represented by a tabbed option." + vbCrLf
        msgTxt = msgTxt + "   (a) Pile driving fatigue" + vbCrLf
        msgTxt = msgTxt + "   (b) Storm wave loading" + vbCrLf
        msgTxt = msgTxt + "   (c) Fatigue wave loading" + vbCrLf + vbCrLf
        msgTxt = msgTxt + "Simply select the appropriate analysis tab and enter " + vbCrLf
        msgTxt = msgTxt + "the required data." + vbCrLf + vbCrLf
        msgTxt = msgTxt + "Once sufficient data have been entered the program will" + vbCrLf
        msgTxt = msgTxt + "run and the Results button will become active." + vbCrLf + vbCrLf
        msgTxt = msgTxt + "Press it to see the results screen" + vbCrLf

        MsgBox(msgTxt, MsgBoxStyle.OkOnly)

    End Sub

End Class
