' Turns wave kinematics at the ends of a member section, or at the point where it crosses the
' level set by js and j1s, into member loads, then runs the frame analysis. Each calc routine
' takes current and marine growth at two points and calls GetMembTorreZas for two force
' components. It then resolves those through memb_theta and scales them by FactorW. The two end
' values become one load, or two when they change sign, recorded in gcolMemberLoads and in
' gcolTorreZas. Optional buoyancy goes through AddBuoyancy, and AnalyseFrame validates, saves,
' runs StiffnessAnalysis to a log and hands over to frm2DResults.
Imports System.Math
Imports System.IO

Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads only the part of the section between the crossing point and node j1; the stretch from
    ''' node j to the crossing (L1j) gets no wave load.
    ''' </summary>
    Private Sub calcDownwardMember(ByRef i As Integer, ByRef memb_theta As Double,
                                   ByRef Ln1j As Double, ByRef Lsection As Double, ByRef js As Double,
                                   ByRef j1s As Double)

        'search down from node j until water surface is found
        '------------------------------------------------------
        Dim L1j, Lj1 As Double
        Dim j_x, j_y As Double
        ' When both nodes share the same U coordinate Intercept is bypassed and L1j is the plain V
        ' difference mjV - js.
        If mjU = mj1U Then
            L1j = mjV - js
            j_x = mj1U
        Else
            ' Intercept fills j_x and j_y from the two node points and the js/j1s pair; L1j is
            ' then the straight-line distance from node j to that point.
            Intercept(mjU, mjV, mj1U, mj1V, mjU, js, mj1U, j1s, j_x, j_y)
            L1j = Sqrt((j_x - mjU) ^ 2 + (j_y - mjV) ^ 2)
        End If

        ' Lj1 is the length left between the crossing point and node j1, e.g. Lsection 10 and L1j
        ' 2 give 8; it scales the zero-crossing split below.
        Lj1 = Lsection - L1j

        Dim sng_D As Single

        Dim j_cur, j_blw, j_vely, j_accy, j_marngr As Double
        Dim w_x, w_y As Double
        ' Surface kinematics at j_x come back through ByRef arguments; the assignments below map
        ' them onto the names the load calls use, so the argument order here and those assignments
        ' must be changed together.
        GetFullSurfaceData(j_x, j_blw, j_marngr, j_cur, j_accy, j_vely)


        Dim eta, vely, accx, accy As Double
        eta = j_vely
        vely = j_blw
        Dim vel_y As Double = j_marngr
        accx = j_cur
        accy = j_accy

        Dim MemberLoad As CMemberLoad = New CMemberLoad

        Dim memb As Object = gcolMembers(i)
        Dim curr, vel, MGrowth As Double
        ' Current and growth are both looked up at eta; growth is added on each side of the
        ' member, so D grows by 2 * MGrowth.
        GetCurrent(eta, curr)
        ' Horizontal velocity is the wave value plus the current, scaled by
        ' VelocityEnhancementHoriz; the vertical velocity and both accelerations go through
        ' unscaled.
        vel = gWaveData.VelocityEnhancementHoriz * (vely + curr)
        GetMarineGrowth(eta, MGrowth)
        sng_D = memb.D + 2 * MGrowth

        GetMembTorreZas(CShort(i), sng_D, memb.Cd, memb.Cm, vel, vel_y,
                         accx, accy, w_x, w_y)


        Dim wxj, wyj1 As Double
        ' The two force components are resolved through memb_theta (w_x by Sin, w_y by Cos),
        ' scaled by FactorW and negated, giving the signed load value at the crossing point.
        wxj = -gLRDF_LoadFactors.FactorW * (w_x * Sin(memb_theta) _
                                             + w_y * Cos(memb_theta))

        ' The second end value uses node j1's own kinematics fields, so current and growth are
        ' looked up again at mj1V.
        GetCurrent(mj1V, curr)
        vel = gWaveData.VelocityEnhancementHoriz * (mj1Uvel + curr)
        GetMarineGrowth(mj1V, MGrowth)
        sng_D = memb.D + 2 * MGrowth

        GetMembTorreZas(CShort(i), sng_D, memb.Cd, memb.Cm, vel, mj1Vvel,
                         mj1Udot, mj1Vdot, w_x, w_y)

        wyj1 = -gLRDF_LoadFactors.FactorW * (w_x * Sin(memb_theta) _
                                             + w_y * Cos(memb_theta))

        ' Only a strict sign change splits the load; a zero at either end falls to the single-load
        ' branch.
        If (wxj < 0 And wyj1 > 0) Or (wxj > 0 And wyj1 < 0) Then
            Debug.Print("load flips")

            Dim loadDistance As Single

            ' The split point is where a straight line between the two end values crosses zero:
            ' wxj 3, wyj1 -1 and Lj1 8 give 8 * 3/4 = 6 along the loaded part.
            loadDistance = Lj1 * (Abs(wxj) / (Abs(wxj) + Abs(wyj1)))

            ' Each part carries one end value and zero at the other; together the two parts cover
            ' the same span as the single load in the Else branch.
            MemberLoad.Memberi = CShort(i)
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = wxj
            MemberLoad.val2 = 0
            MemberLoad.Ls = Ln1j + L1j
            MemberLoad.l = MemberLoad.Ls + loadDistance

            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

            ' The second part of a flipping load is a load of its own.
            MemberLoad = New CMemberLoad
            MemberLoad.Memberi = CShort(i)
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = 0
            MemberLoad.val2 = wyj1
            MemberLoad.Ls = Ln1j + L1j + loadDistance
            MemberLoad.l = Ln1j + Lsection

            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)
        Else

            MemberLoad.Memberi = CShort(i)
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = wxj
            MemberLoad.val2 = wyj1
            MemberLoad.Ls = Ln1j + L1j
            MemberLoad.l = Ln1j + Lsection
            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

        End If

        memb = Nothing

        ' Buoyancy covers the same stretch as the wave load: it starts at Ln1j + L1j and runs
        ' Lsection - L1j, which equals Lj1.
        If gAddBuoyancy Then
            Call AddBuoyancy(i, Ln1j + L1j, Lsection - L1j)
        End If

    End Sub


    ''' <summary>
    ''' Mirror of the downward case: the loaded part runs from node j at Ln1j to the crossing point,
    ''' L1j long, with node j giving the first end value and the crossing point the second.
    ''' </summary>
    Private Sub calcRisingMember(ByRef i As Integer, ByRef memb_theta As Double, _
                                 ByRef Ln1j As Double, ByRef js As Double, ByRef j1s As Double)

        ''''''-----------j
        ''''''           | \
        ''''''           |  \
        ''''''           |   \ - - - sws
        ''''''           |    \
        ''''''           |     \
        ''''''           |      \
        ''''''           1________\ - - - -1s

        'search down from node j until water surface is found
        '------------------------------------------------------

        Dim L1j, jx, jy, jvel_y, jacc_x, jacc_y As Double
        Dim j_marngr, j_cur, j_vely, j_acc, j_eta, w_x, w_y As Double

        Dim j_x As Double
        Dim j_y As Double

        If mjU = mj1U Then
            ' For equal U coordinates L1j is j1s - mjV, the V distance from node j up to that
            ' level.
            L1j = j1s - mjV
            j_x = mjU
        Else
            Intercept(mjU, mjV, mj1U, mj1V, mjU, js, mj1U, j1s, j_x, j_y)
            L1j = Sqrt((j_x - mjU) ^ 2 + (j_y - mjV) ^ 2)
        End If

        ' The ByRef outputs are renamed in the order the load calls below expect; this mapping
        ' differs from the one in calcDownwardMember, so each must be read against its own call.
        GetFullSurfaceData(j_x, j_vely, j_cur, j_marngr, j_acc, j_eta)
        jx = j_eta
        jy = j_vely
        jvel_y = j_cur
        jacc_x = j_marngr
        jacc_y = j_acc

        Dim MemberLoad As CMemberLoad = New CMemberLoad

        Dim memb As Object = gcolMembers(i)

        Dim curr, vel, MGrowth As Double
        Dim sng_D As Single

        'upwards
        'U node
        GetCurrent(mjV, curr)
        ' Node j's end value uses the mjU/mjV kinematics fields, with current and growth taken at
        ' height mjV.
        vel = gWaveData.VelocityEnhancementHoriz * (mjUvel + curr)
        GetMarineGrowth(mjV, MGrowth)
        sng_D = memb.D + 2 * MGrowth
        GetMembTorreZas(CShort(i), sng_D, memb.Cd, memb.Cm, vel, mjVvel,
                         mjUdot, mjVdot, w_x, w_y)
        Dim wxj, wyj As Double

        wxj = -gLRDF_LoadFactors.FactorW * (w_x * Sin(memb_theta) _
                                                + w_y * Cos(memb_theta))

        ' now find loads at original loadline
        GetCurrent(jx, curr)
        ' The second end value comes from the crossing-point kinematics mapped above, with jx as
        ' the height for current and growth.
        vel = gWaveData.VelocityEnhancementHoriz * (jy + curr)
        GetMarineGrowth(jx, MGrowth)
        sng_D = memb.D + 2 * MGrowth
        GetMembTorreZas(CShort(i), sng_D, memb.Cd, memb.Cm, vel, jvel_y,
                         jacc_x, jacc_y, w_x, w_y)

        wyj = -gLRDF_LoadFactors.FactorW * (w_x * Sin(memb_theta) _
                                                + w_y * Cos(memb_theta))

        '3. see if (wxj) & (wyj) have opposite sign
        '------------------------------------------------------------


        If Not Sign(wxj) = Sign(wyj) Then

            Dim loadDistance As Single

            ' Sign gives zero its own value, so a zero at exactly one end also splits: wxj 0 gives
            ' loadDistance 0 and an empty first part, while both zero stays a single load. With
            ' wxj -2, wyj 6 and L1j 4 the split falls at 4 * 2/8 = 1.
            loadDistance = L1j * (Abs(wxj) / (Abs(wxj) + Abs(wyj)))

            ' add the 2 loads
            MemberLoad.Memberi = CShort(i)
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = wxj
            MemberLoad.val2 = 0
            MemberLoad.Ls = Ln1j
            MemberLoad.l = Ln1j + loadDistance

            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

            ' The second part of a flipping load is a load of its own.
            MemberLoad = New CMemberLoad
            MemberLoad.Memberi = CShort(i)
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = 0
            MemberLoad.val2 = wyj
            MemberLoad.Ls = Ln1j + loadDistance
            MemberLoad.l = Ln1j + L1j
            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

        Else

            MemberLoad.Memberi = CShort(i)
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = wxj
            MemberLoad.val2 = wyj
            MemberLoad.Ls = Ln1j
            MemberLoad.l = Ln1j + L1j

            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

        End If

        memb = Nothing

        If gAddBuoyancy Then
            ' Buoyancy here starts at node j (Ln1j) and runs L1j, the same span as the wave load.
            Call AddBuoyancy(i, Ln1j, L1j)
        End If


    End Sub

    ''' <summary>
    ''' Fully wetted section: both end values come from node kinematics and the load runs the whole
    ''' Lsection from Ln1j.
    ''' </summary>
    Private Sub calcSubmergedMember(ByRef i As Short, ByRef memb_theta As Double, ByRef Ln1j As Double, ByRef Lsection As Double)

        Dim jvel, j1vel, curr, MGrowth As Double

        Dim sng_D As Single

        Dim MemberLoad As CMemberLoad = New CMemberLoad

        Dim memb As Object = gcolMembers.Item(i)
        ''
        ''     Set Fx1 using the node's kinematics and the direction of the member
        ''

        If gAddBuoyancy Then Call AddBuoyancy(i, Ln1j, Lsection)

        ' Buoyancy is added above, before the early exit, so a section with zero wave load at both
        ' ends still gets it.
        Dim w_xj, w_yj, w_x1j, w_y1j As Double

        'U node
        GetCurrent(mjV, curr)
        jvel = gWaveData.VelocityEnhancementHoriz * (mjUvel + curr)
        GetMarineGrowth(mjV, MGrowth)
        sng_D = memb.D + 2 * MGrowth
        GetMembTorreZas(i, sng_D, memb.Cd, memb.Cm, jvel, mjVvel,
                         mjUdot, mjVdot, w_xj, w_yj)

        Dim wxj, wy1j As Double

        wxj = -gLRDF_LoadFactors.FactorW * (w_xj * Sin(memb_theta) _
                                            + w_yj * Cos(memb_theta))

        'Now for j1 node
        GetCurrent(mj1V, curr)
        j1vel = gWaveData.VelocityEnhancementHoriz * (mj1Uvel + curr)
        GetMarineGrowth(mj1V, MGrowth)
        sng_D = memb.D + 2 * MGrowth

        GetMembTorreZas(i, sng_D, memb.Cd, memb.Cm, j1vel, mj1Vvel,
                         mj1Udot, mj1Vdot, w_x1j, w_y1j)

        wy1j = -gLRDF_LoadFactors.FactorW * (w_x1j * Sin(memb_theta) _
                                            + w_y1j * Cos(memb_theta))

        ' Both ends zero records no wave load at all; one zero end with a nonzero other still
        ' gives a single load.
        If wxj = 0 And wy1j = 0 Then
            Exit Sub
        ElseIf (wxj < 0 And wy1j > 0) Or (wxj > 0 And wy1j < 0) Then
            Dim LoadDistance As Double

            ' The same zero-crossing split, taken over the full section: wxj 4, wy1j -4 and
            ' Lsection 6 give 3.
            LoadDistance = Lsection * Abs(wxj) / (Abs(wxj) + Abs(wy1j))
            ' add the 2 loads
            MemberLoad.Memberi = i
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = wxj
            MemberLoad.val2 = 0
            MemberLoad.Ls = Ln1j
            MemberLoad.l = Ln1j + LoadDistance

            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

            ' The second part of a flipping load is a load of its own.
            MemberLoad = New CMemberLoad
            MemberLoad.Memberi = i
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = 0
            MemberLoad.val2 = wy1j
            MemberLoad.Ls = Ln1j + LoadDistance
            ' Ls + Lsection - LoadDistance reduces to Ln1j + Lsection, so the second part ends
            ' where the single load would.
            MemberLoad.l = MemberLoad.Ls + Lsection - LoadDistance

            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

        Else
            MemberLoad.Memberi = i
            MemberLoad.Member = CShort(memb.Number)
            MemberLoad.startNi = CShort(memb.startNi)
            MemberLoad.endNi = CShort(memb.endNi)
            MemberLoad.Description = "T"
            MemberLoad.lType = 1
            MemberLoad.Direction = 4
            MemberLoad.val1 = wxj
            MemberLoad.val2 = wy1j
            MemberLoad.Ls = Ln1j
            MemberLoad.l = Ln1j + Lsection

            gcolMemberLoads.Add(MemberLoad)
            gcolTorreZas.Add(MemberLoad)

        End If

        memb = Nothing
    End Sub


    ''' <summary>
    ''' Finds the current at height Vpos from data sets whose Level is scaled by StillWaterDepth;
    ''' item 1 is treated as the top level and the loop walks from the last item upward in pairs.
    ''' </summary>
    Private Sub GetCurrent(ByVal Vpos As Double, ByRef CurrVal As Double)
        ' uses the interpolation method for calculating the water currents at a given height
        '  ie. finds which two Zlevels that Vpos is inbetween and calls LINTERP to get the current value at Vpos
        '  ie. tries to find incremental differences
        Dim cur1 As New cCurrentData
        Dim cur2 As New cCurrentData
        Dim i As Integer
        Dim eta1, eta2 As Double

        If gcolCurrentDataSets.Count > 1 Then
            ' Each pass pairs item i with item i-1 as the half-open band from eta1 up to eta2;
            ' later passes overwrite earlier matches. With levels 1.0 and 0.5 and depth 20 the
            ' band runs from 10 to 20.
            For i = gcolCurrentDataSets.Count To 2 Step -1
                cur1 = gcolCurrentDataSets(i)
                cur2 = gcolCurrentDataSets(i - 1)


                eta1 = cur1.Level * gWaveData.StillWaterDepth
                eta2 = cur2.Level * gWaveData.StillWaterDepth

                ' At or above the top level the top velocity is used as is, with no extrapolation.
                If Vpos >= gcolCurrentDataSets(1).Level * gWaveData.StillWaterDepth Then 'If the requested value for V is greater than the highest value - set to the highest
                    CurrVal = CDbl(gcolCurrentDataSets(1).velocity)
                ElseIf Vpos >= eta1 And Vpos < eta2 Then

                    ' Below the lowest level no branch assigns CurrVal, so the value the caller
                    ' passed in is kept.
                    CurrVal = LinearInterp(eta1, cur1.Velocity, eta2, cur2.Velocity, Vpos) 'Call interpolate for cur values from point 1 to 2 for the point Vpos
                Else

                End If
            Next
        Else
            ' With one or no data set the current is zero at every height.
            CurrVal = 0.0
        End If

    End Sub


    ''' <summary>
    ''' Finds marine growth thickness at Vpos; here Level is an offset added to StillWaterDepth
    ''' rather than a scale factor as in GetCurrent.
    ''' </summary>
    Private Sub GetMarineGrowth(ByRef Vpos As Double, ByRef MGval As Double)
        ' uses the interpolation method for calculating the Marine Growth Thicknesses at a given height
        '  ie. finds which two Zlevels that Vpos is inbetween and calls LINTERP to get the MG thicknes value at Vpos
        '  ie. tries to find incremental differences
        Dim mThick1 As New cMarineGrowth
        Dim mThick2 As New cMarineGrowth
        Dim i As Int16
        Dim eta1, eta2 As Double

        eta1 = gWaveData.StillWaterDepth

        If gcolGrowthDataSets.Count > 1 Then

            'Must check for cmg1.Thickness > 0 and cmg2.Thickness > 0?
            mThick1 = gcolGrowthDataSets.Item(1)
            mThick2 = gcolGrowthDataSets.Item(gcolGrowthDataSets.Count)

            ' Outside the span from the last item's level to item 1's level the growth is zero;
            ' this check also takes item 1 as the highest level.
            If (Vpos > mThick1.Level + eta1 Or Vpos < mThick2.Level + eta1) Then
                MGval = 0
            Else


                For i = gcolGrowthDataSets.Count To 2 Step -1
                    mThick1 = gcolGrowthDataSets.Item(i)
                    mThick2 = gcolGrowthDataSets.Item(i - 1)


                    eta1 = mThick1.Level + gWaveData.StillWaterDepth
                    eta2 = mThick2.Level + gWaveData.StillWaterDepth

                    ' Bands are half-open as in GetCurrent, so a Vpos exactly at item 1's level
                    ' passes the range check but matches no band, leaving MGval as passed in.
                    If Vpos >= eta1 And Vpos < eta2 Then
                        ' The interpolated thickness is divided by 1000: a result of 75 returns
                        ' 0.075, and the caller's diameter then grows by 0.15.
                        MGval = LinearInterp(eta1, mThick1.Thickness, eta2, mThick2.Thickness, Vpos) / 1000
                    Else

                    End If
                Next
            End If
        Else
            MGval = 0.0
        End If


    End Sub

    ''' <summary>
    ''' Computes one force value per direction, each a drag term 0.5·Cd·1025·D·u·|u| plus an inertia
    ''' term Cm·1025·π/4·D²·u̇, divided by 1000; u·|u| keeps the velocity's sign. Example: Cd 1, D
    ''' 1, u 2 and zero acceleration give 2.05. Callers resolve w_u and w_v through the member
    ''' angle.
    ''' </summary>
    Private Sub GetMembTorreZas(ByVal i As Short, ByVal D As Double, ByVal Cd_ As Double, ByVal Cm_ As Double, ByVal u_ As Double, ByVal v_ As Double, ByVal u_dot_ As Double, ByVal v_dot_ As Double, ByRef w_u As Double, ByRef w_v As Double)
        Dim Fd As Double
        Dim Fm As Double

        Fd = 0.5 * Cd_ * 1025 * D * u_ * Abs(u_) / 1000
        Fm = Cm_ * 1025 * PI / 4 * D ^ 2 * u_dot_ / 1000

        Dim Fd_V As Double
        Dim Fm_V As Double

        Fd_V = 0.5 * Cd_ * 1025 * D * v_ * Abs(v_) / 1000
        Fm_V = Cm_ * 1025 * PI / 4 * D ^ 2 * v_dot_ / 1000

        w_u = Fd + Fm
        w_v = Fd_V + Fm_V

    End Sub

    ''' <summary>
    ''' Runs the whole analysis from this form: validates inputs, rebuilds the analysis arrays,
    ''' saves the model, writes the stiffness log, opens the results form and then closes this one.
    ''' </summary>
    Private Sub AnalyseFrame()
        'write analysis to disk and run program

        Dim s As String

        Dim file1 As Int16

        s = ""

        ' The error label is cleared first so a message from an earlier run does not linger; each
        ' early exit below sets its own message.
        lbl_error.BackColor = System.Drawing.SystemColors.Control
        lbl_error.Text = ""
        lbl_error.ForeColor = System.Drawing.SystemColors.Control

        ' Self weight needs a positive density; the check runs before any grid reading or file
        ' writing, so nothing is saved on failure.
        If gAddSelfWeight And gMaterialDensity <= 0 Then

            lbl_error.BackColor = Drawing.Color.Red
            lbl_error.ForeColor = Drawing.Color.White
            lbl_error.Text = "No material density given for self weight."
            Exit Sub

        End If

        Call ReadNodeLoadsGrid()

        Call WriteAnalysisArrays()

        'this must be done AFTER WriteAnalysisArrays
        If gcolMemberLoads.Count < 1 And gMax_NLD = 0 Then
            ' With no member loads and gMax_NLD zero there is nothing to analyse, so the run stops
            ' here.
            lbl_error.BackColor = Drawing.Color.Red
            lbl_error.ForeColor = Drawing.Color.White
            lbl_error.Text = "No applied loads"
            Exit Sub
        ElseIf gcolMemberLoads.Count <= 0 And gcolNodeLoads.Count >= 1 Then

            ' Node loads alone are accepted only after the user confirms; No ends the run before
            ' anything is saved.
            s = "There are no applied wave loads, only node loads." + vbCrLf
            s = s + "Do you wish to continue with the analysis?"
            If MsgBox(s, MsgBoxStyle.YesNo, "WARNING") = MsgBoxResult.Yes Then
                'do nodel mem forces
            Else
                Exit Sub
            End If
        End If

        Call SumNodeLoads() ' for the "History

        ' gs_StructureFile is only defaulted when empty, but the save below always goes to
        ' tk_safe.dat in gs_SaveDir, and that path is what goes on the recent-file list.
        If gs_StructureFile = "" Then
            gs_StructureFile = gs_SaveDir & "tk_safe.dat"
        End If
        Save_2D_file(gs_SaveDir & "tk_safe.dat")
        m_MruList.Add(gs_SaveDir & "tk_safe.dat")

        ' Pending window messages are processed after the save, before the analysis starts.
        Application.DoEvents()

        Dim sFN As String
        'file number
        file1 = FreeFile() 'returns an int with the value of the next free file number
        'set the output file to be the log file
        sFN = gs_SaveDir + "frame2d$_out.txt"
        ' Output mode replaces the previous frame2d$_out.txt on each run; print_input_data and
        ' StiffnessAnalysis both write through file1, so it must stay open until StiffnessAnalysis
        ' returns.
        FileOpen(file1, sFN, OpenMode.Output)
        Call print_input_data(file1)

        Call StiffnessAnalysis(file1)
        FileClose(file1)

        ' Support reactions are gathered after the log is closed and before the results form is
        ' shown.
        GetSupportReactions()

        lbl_error.BackColor = System.Drawing.SystemColors.Control
        lbl_error.ForeColor = Drawing.Color.White
        lbl_error.Text = ""


        System.Windows.Forms.Cursor.Current = Cursors.Default

        frm2DResults.Show()
        frm2DResults.cmdRedraw_Click()
        frm2DResults.CheckForLargeDeflection()
        'this procedure fails the first time through if it is done before the show has been issued.
        'it cannot find the correct zoom factor when the form is being shown in code.

        Me.Close()

    End Sub
End Class
