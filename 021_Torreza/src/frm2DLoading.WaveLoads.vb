#Region "Imports statements"

Option Explicit On
Imports System.Math
Imports VB = Microsoft.VisualBasic

#End Region

Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

#Region "Variable declarations"

    ' Variables relating to section j+1

#End Region

#Region "frmLoading control procedures: Code to generate hydrodynamic loading on members"

    ' Code to generate hydrodynamic loading on members
    ' ================================================
    Private Sub cmdClearNodeLoads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClearNodeLoads.Click
        ' clear all node loads

        ' Declare local variables
        ' -----------------------
        Dim i As Short

        ' Loop through all nodes and clear loads
        ' --------------------------------------
        For i = 1 To gcolNodes.Count
            ' Both the per-node values and gcolNodeLoads are cleared, and then the grid is
            ' refreshed from them. The Short counter limits this loop to 32767 nodes.
            gcolNodes.Item(i).fx = 0
            gcolNodes.Item(i).Fy = 0
            gcolNodes.Item(i).MZ = 0
        Next i
        ' Clear collection of node loads
        gcolNodeLoads = New Collection
        ' Refresh node loads grid
        Call RefreshNodeLoadsGrid()
    End Sub

    Private Sub cmdGenerateTorreZas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenerateTorreZas.Click
        ' Routine to generate wave hydrodynamic loading

        ' Declare local variables
        ' -----------------------
        Dim j_dblCrestElevation As Double
        Dim pwavecalc As cWaterWaveCalculations

        ' Wave data
        ' ---------
        DisplayError(Me.lbl_error, "CLEAR")


        ' These checks run before the wait cursor is set, so their exits need no cursor reset.
        If gWaveData.WaveHeight <= 0 Then
            DisplayError(Me.lbl_error, "Wave height <= 0.")
            Exit Sub
        End If

        If gWaveData.WavePeriod <= 0 Then
            DisplayError(Me.lbl_error, "Wave period <= 0.")
            Exit Sub
        End If

        If gWaveData.StillWaterDepth <= 0 Then
            DisplayError(Me.lbl_error, "Still water depth <=0.")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor


        ' Get wave data
        ' -------------
        pwavecalc = New cWaterWaveCalculations
        pwavecalc.WaveHeight = gWaveData.WaveHeight
        pwavecalc.WavePeriod = gWaveData.WavePeriod
        pwavecalc.StillWaterDepth = gWaveData.StillWaterDepth
        pwavecalc.CalculateWaveData()
        ' After the wait cursor has been set, every early exit must restore the default cursor, as
        ' here.
        If pwavecalc.HaveInputDataError Then
            DisplayError(Me.lbl_error, pwavecalc.InputDataErrorMessage)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        gWaveData.WaveTheory = pwavecalc.WaveTheory
        gWaveData.WaveLength = pwavecalc.WaveLength

        ' Re-read node loads grid
        ' Load will be amended for waves
        Call ReadNodeLoadsGrid()

        ' Calculate wave crest elevation
        ' ------------------------------
        Call GetSurface(0, j_dblCrestElevation)
        ' CrestHeight must be set before GetNodeDataW, which reads it for the crest kinematics. u
        ' = 0 is the crest, since node positions are measured from CrestXcoord.
        gWaveData.CrestHeight = j_dblCrestElevation

        ' Generate hydrodynamic loading
        ' =============================
        Call GetNodeDataW()

        ' Get load arrays
        gcolMemberLoads = New Collection
        ' The load collections are replaced on every run because GetTorreZas and AddBuoyancy only
        ' append to them. Without this, loads from earlier runs would add up.
        gcolSelfWeightLoads = New Collection
        gcolBuoyancyLoads = New Collection
        gcolTorreZas = New Collection
        Call GetTorreZas()

        ' Display wave data on form
        ' -------------------------
        Call DisplayWaveData()

        ' Get wave surface profile
        ' ------------------------
        Call GetWaveSurfaceProfile()

        ' Enable analyse button
        cmd_analyse.Enabled = True

        ' The analyse button is enabled only after a full generation. Any early exit above leaves
        ' it as it was.
        Me.Cursor = Cursors.Default


    End Sub

#End Region

#Region "frmLoading procedures: Wave surface"
    ' Wave surface procedures
    ' =======================
    Private Sub GetWaveSurfaceProfile()
        ' Routine to calculate wave surface profile

        ' Declare local variables
        ' -----------------------
        Dim y As Double, j_dblSurfaceY As Double
        Dim p_node, pnode_sp As cNode
        Dim x_magnitude, y_magnitude As Double
        Dim z_magnitude, x_min, y_min As Double
        Dim x_max, y_max As Double
        Dim jloading_x1 As Double
        Dim jloading_x2 As Double, dx As Double
        Dim x As Double, x2 As Double

        ' Initialise local variables
        ' --------------------------
        pnode_sp = New cNode
        ' At least one node is required, because gcolNodes(1) seeds the extremes.
        x_max = gcolNodes(1).X
        x_min = x_max
        y_max = gcolNodes(1).Y
        y_min = y_max

        ' Get extreme coordinates of structure
        ' ------------------------------------
        For Each p_node In gcolNodes
            If p_node.X > x_max Then x_max = p_node.X
            If p_node.X < x_min Then x_min = p_node.X
            If p_node.Y > y_max Then y_max = p_node.Y
            If p_node.Y < y_min Then y_min = p_node.Y
        Next

        x_magnitude = x_max - x_min
        y_magnitude = y_max - y_min

        ' Get crest x-coordinate of wave profile nearest to structure
        ' -----------------------------------------------------------
        jloading_x1 = x_max - gWaveData.CrestXcoord
        ' jloading_x1 and jloading_x2 are the u positions of the rightmost and leftmost nodes
        ' relative to the crest.
        jloading_x2 = jloading_x1 - x_magnitude

        ' Get water surface profile
        ' =========================

        gWaveData.SurfaceProfile = New Collection

        ' If the structure is vertical, the loops need to be small
        If x_magnitude = 0 Then

            ' Loop to draw surface profile between
            ' half a crest above the structure and half a crest
            ' below the base of the structure
            For x = -y_magnitude / 4 To y_magnitude / 4
                ' For a vertical structure the span is ±y_magnitude / 4 around its u position, in
                ' steps of 1. A y_magnitude of 40 gives 21 points, and a y_magnitude of 0 gives a
                ' single point at the structure itself.
                y = jloading_x1 + x
                Call GetSurface(y, j_dblSurfaceY)
                pnode_sp = New cNode
                pnode_sp.X = y + gWaveData.CrestXcoord
                ' Surface levels come back measured from the seabed, so SeaBedYcoord is added
                ' here, and X gets CrestXcoord back.
                pnode_sp.Y = j_dblSurfaceY + gWaveData.SeaBedYcoord
                ' add node to node collection
                gWaveData.SurfaceProfile.Add(pnode_sp)
            Next x
        Else
            ' Loop to draw surface profile between
            ' crest nearest to structure and one wavelength downstream

            For x2 = jloading_x2 - 2 To jloading_x1 + 2
                ' Steps of 1 run from 2 before the leftmost node to 2 beyond the rightmost.
                ' Example: nodes from x = 0 to 30 with the crest at x = 10 give u = -12 to 22,
                ' which is 35 points stored at x = -2 to 32.
                y = x2
                Call GetSurface(y, j_dblSurfaceY)
                pnode_sp = New cNode
                pnode_sp.X = y + gWaveData.CrestXcoord
                pnode_sp.Y = j_dblSurfaceY + gWaveData.SeaBedYcoord
                ' add node to node collection
                gWaveData.SurfaceProfile.Add(pnode_sp)
            Next x2
        End If

        For Each pnode_sp In gWaveData.SurfaceProfile
        Next

    End Sub
    Private Sub GetSurface(ByVal u_position As Double, ByRef surface As Double)
        ' Routine to calculate the elevation of the water surface
        ' at a specified u coordinate

        ' Declare local variables
        ' -----------------------
        Dim j_dblWaveX As Double
        Dim j_dblWaveY As Double
        Dim jWaveCalc As cWaterWaveCalculations

        ' Initialise local variables
        ' --------------------------
        j_dblWaveX = u_position
        j_dblWaveY = 0

        jWaveCalc = New cWaterWaveCalculations
        ' Coarse pass: climb from the seabed (v = 0) in steps of 1 until an evaluated point
        ' reports itself above the surface. The flag is tested before each evaluation, so on exit
        ' j_dblWaveY is one step past the first dry point, and two steps back is the last wet one.
        Do While jWaveCalc.PointIsAboveSurface = False
            ' Get wave and current data
            ' -------------------------
            jWaveCalc.WaveHeight = gWaveData.WaveHeight
            jWaveCalc.WavePeriod = gWaveData.WavePeriod
            jWaveCalc.StillWaterDepth = gWaveData.StillWaterDepth
            jWaveCalc.Uposition = j_dblWaveX
            jWaveCalc.Vposition = j_dblWaveY
            ' Calculate wave data at current locating
            ' ---------------------------------------
            jWaveCalc.CalculateWaveData()
            ' increment vertical location of point
            ' ------------------------------------
            j_dblWaveY = j_dblWaveY + 1
        Loop
        ' Estimate vertical position by binary search
        ' -------------------------------------------
        j_dblWaveY = j_dblWaveY - 2
        ' Each pass needs a fresh object, because the previous one still reports the point above
        ' the surface and the loop would not run. Example with the surface at 12.345: the 1.0 pass
        ' exits at 14 and restarts at 12, the 0.1 pass exits at 12.5 and restarts at 12.3, and the
        ' 0.01 pass exits at 12.36.
        jWaveCalc = New cWaterWaveCalculations
        Do While jWaveCalc.PointIsAboveSurface = False
            ' Get wave and current data
            ' -------------------------
            jWaveCalc.WaveHeight = gWaveData.WaveHeight
            jWaveCalc.WavePeriod = gWaveData.WavePeriod
            jWaveCalc.StillWaterDepth = gWaveData.StillWaterDepth
            jWaveCalc.Uposition = j_dblWaveX
            jWaveCalc.Vposition = j_dblWaveY
            ' Calculate wave data at current locating
            ' ---------------------------------------
            jWaveCalc.CalculateWaveData()
            ' increment vertical location of point
            ' ------------------------------------
            j_dblWaveY = j_dblWaveY + 0.1
        Loop
        j_dblWaveY = j_dblWaveY - 0.2
        jWaveCalc = New cWaterWaveCalculations
        ' Final pass. The value returned is the highest wet point found, up to 0.01 below the
        ' surface and measured from the seabed (12.34 in the example above). Callers add
        ' SeaBedYcoord to get structure coordinates.
        Do While jWaveCalc.PointIsAboveSurface = False
            ' Get wave and current data
            ' -------------------------
            jWaveCalc.WaveHeight = gWaveData.WaveHeight
            jWaveCalc.WavePeriod = gWaveData.WavePeriod
            jWaveCalc.StillWaterDepth = gWaveData.StillWaterDepth
            jWaveCalc.Uposition = j_dblWaveX
            jWaveCalc.Vposition = j_dblWaveY
            ' Calculate wave data at current locating
            ' ---------------------------------------
            jWaveCalc.CalculateWaveData()
            ' increment vertical location of point
            ' ------------------------------------
            j_dblWaveY = j_dblWaveY + 0.01
        Loop
        ' Get crest height
        ' ----------------
        surface = j_dblWaveY - 0.02
    End Sub

    Private Sub GetNodeDataW()
        ' Procedure to generate hydrodynamic loading

        ' Declare local variables
        ' -----------------------
        Dim j_dblU_Velocity As Double
        Dim j_dblU_acceleration As Double
        Dim j_dblV_Velocity As Double
        Dim j_dblV_Acceleration As Double
        Dim j_dblWaveHeight As Double, j_dblWavePeriod As Double
        Dim j_int_Counter As Short
        Dim wave As cWaterWaveCalculations
        Dim p_node_hyd As cNode
        Dim j_dblEffectiveDepth As Double
        ' Initialise local variables
        ' --------------------------
        j_dblWaveHeight = gWaveData.WaveHeight
        j_dblWavePeriod = gWaveData.WavePeriod
        j_dblEffectiveDepth = gWaveData.StillWaterDepth
        ' Loop through all nodes
        ' ----------------------
        Dim j_dblMarineGrowth As Double
        Dim j_dblCurrent As Double
        Dim j_dblU As Double
        Dim j_dblV As Double
        Dim j_dblCrestElevation As Double
        j_dblU = 0
        j_dblCrestElevation = gWaveData.CrestHeight
        Dim j_WaveCalculate As cWaterWaveCalculations
        ' One calculator is reused for all nodes. Unlike in GetSurface, no loop condition reads
        ' its flag before the first evaluation.
        j_WaveCalculate = New cWaterWaveCalculations
        j_WaveCalculate.WaveHeight = j_dblWaveHeight
        j_WaveCalculate.WavePeriod = j_dblWavePeriod
        j_WaveCalculate.StillWaterDepth = j_dblEffectiveDepth
        j_WaveCalculate.Uposition = j_dblU
        ' Crest kinematics are evaluated at u = 0 and at CrestHeight. GetSurface returns that
        ' height just below the surface, so the point counts as wet.
        j_WaveCalculate.Vposition = j_dblCrestElevation
        j_WaveCalculate.CalculateWaveData()
        j_dblU_Velocity = j_WaveCalculate.Uvelocity
        j_dblV_Velocity = j_WaveCalculate.Vvelocity
        j_dblU_acceleration = j_WaveCalculate.Uacceleration
        j_dblV_Acceleration = j_WaveCalculate.Vacceleration
        ' Get current value
        ' -----------------
        Call GetCurrent(gWaveData.CrestHeight, j_dblCurrent)
        ' Only the horizontal velocity gets the current and the enhancement factor; vertical
        ' velocity and both accelerations are stored as calculated. For example, a wave velocity
        ' of 1.2 plus a current of 0.5 with a factor of 1.1 gives 1.87.
        gWaveData.UvelCrest = (j_dblU_Velocity + j_dblCurrent) * gWaveData.VelocityEnhancementHoriz
        gWaveData.VvelCrest = j_dblV_Velocity
        gWaveData.UdotCrest = j_dblU_acceleration
        gWaveData.VdotCrest = j_dblV_Acceleration

        For Each p_node_hyd In gcolNodes
            ' Node coordinates become wave coordinates: u is measured from the crest and v up from
            ' the seabed.
            j_dblU = p_node_hyd.X - gWaveData.CrestXcoord
            j_dblV = p_node_hyd.Y - gWaveData.SeaBedYcoord
            ' Generate wave data
            ' ------------------
            j_WaveCalculate.Uposition = j_dblU
            j_WaveCalculate.Vposition = j_dblV
            j_WaveCalculate.CalculateWaveData()
            j_dblU_Velocity = j_WaveCalculate.Uvelocity
            j_dblV_Velocity = j_WaveCalculate.Vvelocity
            j_dblU_acceleration = j_WaveCalculate.Uacceleration
            j_dblV_Acceleration = j_WaveCalculate.Vacceleration
            ' Convert values from static to dynamic
            ' -------------------------------------
            If j_WaveCalculate.PointIsAboveSurface Then
                ' Dry nodes get zero velocity and acceleration. Current and Growth are written
                ' only for wet nodes.
                p_node_hyd.Uvel = 0
                p_node_hyd.Vvel = 0
                p_node_hyd.Udot = 0
                p_node_hyd.Vdot = 0
            Else
                p_node_hyd.Uvel = j_dblU_Velocity
                p_node_hyd.Vvel = j_dblV_Velocity
                p_node_hyd.Udot = j_dblU_acceleration
                p_node_hyd.Vdot = j_dblV_Acceleration
                ' Get current value
                ' -----------------
                Call GetCurrent(p_node_hyd.Y - gWaveData.SeaBedYcoord, j_dblCurrent)
                ' Current is looked up by height above the seabed and added before the enhancement
                ' factor is applied, as at the crest.
                p_node_hyd.Uvel = gWaveData.VelocityEnhancementHoriz * (p_node_hyd.Uvel + j_dblCurrent)
                p_node_hyd.Current = j_dblCurrent
                ' Get marine growth value
                ' -----------------------
                Call GetMarineGrowth(p_node_hyd.Y - gWaveData.SeaBedYcoord, j_dblMarineGrowth)
                p_node_hyd.Growth = j_dblMarineGrowth
            End If
        Next p_node_hyd

    End Sub

#End Region

#Region "frmLoading procedures: Generation of load arrays"
    ' Generation of load arrays
    ' -------------------------
    Private Sub GetTorreZas()
        ' Routine to generate load arrays.

        ' Declare variables
        ' -----------------
        Dim j_dblU_Velocity As Double
        Dim j_dblU_Acceleration As Double
        Dim j_dblV_Velocity As Double
        Dim j_dblV_Acceleration As Double
        Dim j_int_Counter As Short
        Dim j_int_Counter_2 As Short
        Dim j_dbl_Magnitude As Double
        Dim j_dbl_I As Double
        Dim j_bool_b1 As Boolean
        Dim j_dbl_x As Double
        Dim j_bool_b2 As Boolean
        Dim j_bool_b As Boolean
        Dim j_dbl_Surface As Double
        Dim j_dbl_Surface_p1 As Double
        Dim j_dbl_Temp As Double
        Dim jm_member As CMemberLoad
        Dim j_int_NoOfMembers As Short = CShort(gcolMembers.Count)
        Dim j_int_Temp As Object
        Dim p_mem As cMember

        Dim j_MemberLength As Double, j_WaveCalculate As cWaterWaveCalculations
        Dim j_dblXs As Double, j_dblYs As Double, j_dblXe As Double, j_dblYe As Double
        Dim j_dblDeltaX As Double, j_dblDeltaY As Double
        Dim j_MemberStart_U As Double, j_MemberStart_V As Double
        Dim j_dblSegLength As Double


        ' Determine the number of segments to use
        ' ---------------------------------------
        Dim j_dblNoOfSegs As Double = 4

        ' Initialise self weight and buoyancy values
        gSelfWeightValue = 0#
        gBuoyancyValue = 0#

        ' Set up self weight loading
        ' ==========================
        If gAddSelfWeight Then
            For j_int_Counter = 1 To gcolMembers.Count
                ' Member items are read late-bound through an Object, so Number, startNi, endNi,
                ' Area and Length are resolved at run time.
                j_int_Temp = gcolMembers.Item(j_int_Counter)

                jm_member = New CMemberLoad
                jm_member.Memberi = j_int_Counter
                jm_member.Member = CShort(j_int_Temp.Number)
                jm_member.startNi = CShort(j_int_Temp.startNi)
                jm_member.endNi = CShort(j_int_Temp.endNi)

                jm_member.Description = "U"
                jm_member.lType = 1
                jm_member.Direction = 2
                ' The negative sign makes self weight act opposite to buoyancy, which AddBuoyancy
                ' adds as a positive value. Example: Area 0.01 with FactorD1 = 1 gives -0.01 ×
                ' 7850 × 9.81 / 1000 = -0.770 per unit length.
                jm_member.val1 = -gLRDF_LoadFactors.FactorD1 * j_int_Temp.Area * 7850 * 9.81 / 1000
                jm_member.val2 = -gLRDF_LoadFactors.FactorD1 * j_int_Temp.Area * 7850 * 9.81 / 1000
                jm_member.Ls = 0
                ' The load is uniform over the whole member, from Ls = 0 to l = full length.
                ' gSelfWeightValue then accumulates val1 × l, which gives a negative total.
                jm_member.l = j_int_Temp.Length
                ' The same CMemberLoad object goes into both the combined list and the self-weight
                ' list.
                gcolMemberLoads.Add(jm_member)
                gcolSelfWeightLoads.Add(jm_member)

                ' Get " self weight value
                gSelfWeightValue = gSelfWeightValue + jm_member.val1 * jm_member.l

                ' Clean up ???
                j_int_Temp = Nothing
            Next j_int_Counter
        End If
        ' Get wave data
        ' -------------
        Dim j_dblWaterDepth As Double
        j_WaveCalculate = New cWaterWaveCalculations
        j_WaveCalculate.WaveHeight = gWaveData.WaveHeight
        j_WaveCalculate.WavePeriod = gWaveData.WavePeriod
        j_WaveCalculate.StillWaterDepth = gWaveData.StillWaterDepth

        ' Loop through all members
        ' ========================
        For j_int_Counter = 1 To gcolMembers.Count

            ' Get member angle
            ' ----------------
            Call GetMemberTheta(j_int_Counter, j_dblWaterDepth)
            ' GetMemberTheta writes the member angle into j_dblWaterDepth. That same value is
            ' stored as theta and passed to every calc routine for this member.
            gcolMembers.Item(j_int_Counter).theta = j_dblWaterDepth

            ' Get member properties
            With gcolMembers.Item(j_int_Counter)
                j_dblXs = .startNX
                j_dblYs = .startNY
                j_dblXe = .endNX
                j_dblYe = .endNY
                ' Get the increment in x for each segment
                j_dblDeltaX = (j_dblXe - j_dblXs) / j_dblNoOfSegs
                j_dblDeltaY = (j_dblYe - j_dblYs) / j_dblNoOfSegs
                j_MemberStart_U = j_dblXs - gWaveData.CrestXcoord
                j_MemberStart_V = j_dblYs - gWaveData.SeaBedYcoord

                ' Each member has four segments. Point k sits at start + k × (DeltaX, DeltaY) for
                ' k = 0 to 4, and each segment is Length / 4 long.
                j_dblSegLength = .Length / j_dblNoOfSegs
            End With

            ' Loop for the number of segments
            ' -------------------------------
            For j_int_Counter_2 = 0 To j_dblNoOfSegs - 1
                ' ignore submerged member
                If ((j_dblYs + j_int_Counter_2 * j_dblDeltaY < gWaveData.SeaBedYcoord And j_dblYs + (j_int_Counter_2 + 1) * j_dblDeltaY < gWaveData.SeaBedYcoord)) Then
                    ' A segment is skipped only when both of its ends lie below the seabed, so a
                    ' segment crossing the seabed is still loaded.
                    GoTo L100
                End If
                ' Get length of current segment
                ' -----------------------------
                j_MemberLength = Sqrt(((j_int_Counter_2 * j_dblDeltaX) ^ 2 + (j_int_Counter_2 * j_dblDeltaY) ^ 2))

                ' Initialise wet flags
                ' --------------------
                j_bool_b1 = False
                ' These flags are True when the point is dry: b1 for point j, b2 for point j+1. A
                ' segment with both ends dry matches none of the three branches below and gets no
                ' load.
                j_bool_b2 = False

                ' Get U and V coordinates of point j
                ' ----------------------------------
                mjU = j_MemberStart_U + j_int_Counter_2 * j_dblDeltaX
                mjV = j_MemberStart_V + j_int_Counter_2 * j_dblDeltaY

                ' Get U and V coordinates of point j+1
                ' ------------------------------------
                mj1U = j_MemberStart_U + (j_int_Counter_2 + 1) * j_dblDeltaX
                mj1V = j_MemberStart_V + (j_int_Counter_2 + 1) * j_dblDeltaY

                j_WaveCalculate.Uposition = mjU
                j_WaveCalculate.Vposition = mjV
                j_WaveCalculate.CalculateWaveData()
                If (j_WaveCalculate.PointIsAboveSurface) Then
                    j_bool_b1 = True
                    Call GetSurface(mjU, j_dbl_Temp)
                    j_dbl_Surface = j_dbl_Temp
                Else
                    ' cannot get away from hardcoding ???
                    mjUvel = j_WaveCalculate.Uvelocity
                    mjVvel = j_WaveCalculate.Vvelocity
                    mjUdot = j_WaveCalculate.Uacceleration
                    mjVdot = j_WaveCalculate.Vacceleration
                End If


                j_WaveCalculate.Uposition = mj1U
                j_WaveCalculate.Vposition = mj1V

                ' Generate wave data for both points
                ' --------------------------
                j_WaveCalculate.CalculateWaveData()
                If (j_WaveCalculate.PointIsAboveSurface) Then
                    j_bool_b2 = True
                    Call GetSurface(mj1U, j_dbl_Temp)
                    j_dbl_Surface_p1 = j_dbl_Temp
                Else
                    ' cannot get away from hardcoding ???
                    mj1Uvel = j_WaveCalculate.Uvelocity
                    mj1Vvel = j_WaveCalculate.Vvelocity
                    mj1Udot = j_WaveCalculate.Uacceleration
                    mj1Vdot = j_WaveCalculate.Vacceleration
                End If
                ' Segment i wet and i+1 dry
                If Not j_bool_b1 And j_bool_b2 Then
                    ' Point j was wet, so its surface level was not found by the checks above.
                    ' Point j+1's level was already found at its dry check.
                    Call GetSurface(mjU, j_dbl_Temp)
                    j_dbl_Surface = j_dbl_Temp
                    ' j_MemberLength is the distance from the member start to point j, not the
                    ' segment length: k × SegLength. For example, k = 2 with steps of 3 and 4
                    ' gives 10.
                    Call calcRisingMember(j_int_Counter, j_dblWaterDepth, j_MemberLength, j_dbl_Surface, j_dbl_Surface_p1)
                    ' Segment i dry and i+1 wet
                ElseIf j_bool_b1 And Not j_bool_b2 Then
                    ' Mirror case: point j's surface level comes from its dry check above, and
                    ' point j+1's is found here.
                    Call GetSurface(mj1U, j_dbl_Temp)
                    j_dbl_Surface_p1 = j_dbl_Temp
                    Call calcDownwardMember(j_int_Counter, j_dblWaterDepth, j_MemberLength, j_dblSegLength, j_dbl_Surface, j_dbl_Surface_p1)
                    ' Both segments submerged
                ElseIf Not j_bool_b1 And Not j_bool_b2 Then
                    Call calcSubmergedMember(j_int_Counter, j_dblWaterDepth, j_MemberLength, j_dblSegLength)
                End If
L100:
            Next j_int_Counter_2

        Next j_int_Counter

        ' Sum wave loads
        ' ==============
        ' Sum wave loads if "include in nodal loads" is checked
        Call SumTorreZas()

        Call WriteArrays(j_bool_b)

    End Sub
    Private Sub GetFullSurfaceData(ByVal X As Double, ByRef u_vel As Double, ByRef v_vel As Double, ByRef ud As Double, ByRef vd As Double, ByRef surface As Double)
        ' Declare local variables
        ' -----------------------
        Dim j_dblY As Double, j_oFactory As cWaterWaveCalculations

        ' Get wave and current data
        ' -------------------------
        j_oFactory = New cWaterWaveCalculations
        j_oFactory.WaveHeight = gWaveData.WaveHeight
        j_oFactory.WavePeriod = gWaveData.WavePeriod
        j_oFactory.StillWaterDepth = gWaveData.StillWaterDepth
        ' The coarse search starts a full wave height below still water level rather than at the
        ' seabed as in GetSurface.
        j_dblY = gWaveData.StillWaterDepth - gWaveData.WaveHeight

        Do While j_oFactory.PointIsAboveSurface = False
            ' Calculate wave data at input location
            ' -------------------------------------
            j_oFactory.Uposition = X
            j_oFactory.Vposition = j_dblY
            j_oFactory.CalculateWaveData()
            ' Assign velocities
            u_vel = j_oFactory.Uvelocity
            v_vel = j_oFactory.Vvelocity
            ud = j_oFactory.Uacceleration
            vd = j_oFactory.Vacceleration
            j_dblY = j_dblY + 1
        Loop

        ' Calculate to more accurate values - binary search
        ' ------------------------------------------------------
        j_dblY = j_dblY - 2
        j_oFactory = New cWaterWaveCalculations
        j_oFactory.WaveHeight = gWaveData.WaveHeight
        j_oFactory.WavePeriod = gWaveData.WavePeriod
        j_oFactory.StillWaterDepth = gWaveData.StillWaterDepth
        ' Search in a vertical line for nearest node above the water surface
        ' ------------------------------------------------------------------
        Do While j_oFactory.PointIsAboveSurface = False
            ' Calculate wave data at input location
            ' -------------------------------------
            j_oFactory.Uposition = X
            j_oFactory.Vposition = j_dblY
            j_oFactory.CalculateWaveData()
            ' Assign velocities
            u_vel = j_oFactory.Uvelocity
            v_vel = j_oFactory.Vvelocity
            ud = j_oFactory.Uacceleration
            vd = j_oFactory.Vacceleration
            j_dblY = j_dblY + 0.1
        Loop
        ' Calculate to more accurate values - binary search
        ' ------------------------------------------------------
        j_dblY = j_dblY - 0.2
        j_oFactory = New cWaterWaveCalculations
        j_oFactory.WaveHeight = gWaveData.WaveHeight
        j_oFactory.WavePeriod = gWaveData.WavePeriod
        j_oFactory.StillWaterDepth = gWaveData.StillWaterDepth
        ' Search in a vertical line for nearest node above the water surface
        Do While j_oFactory.PointIsAboveSurface = False
            ' Calculate wave data at input location
            ' -------------------------------------
            j_oFactory.Uposition = X
            j_oFactory.Vposition = j_dblY
            j_oFactory.CalculateWaveData()
            ' Assign velocities
            u_vel = j_oFactory.Uvelocity
            v_vel = j_oFactory.Vvelocity
            ud = j_oFactory.Uacceleration
            vd = j_oFactory.Vacceleration
            j_dblY = j_dblY + 0.01
        Loop
        ' The stepping is the same as in GetSurface, so surface is the last wet level, within
        ' 0.01. The velocity and acceleration outputs come from the last evaluation, which is the
        ' first dry point of the final pass, not from the returned level.
        surface = j_dblY - 0.02

    End Sub

#End Region

#Region "View commands"
    Private Sub mnuViewNodes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewNodes.Click
        ' Network
        '   Nodes - list node coordinates
        '   Members - list member properties (node i, node j, I, A, restraints, (length, section, , Elastic modulus))
        '   Supports - list support properties (location and restraints)
        Call DisplayNodeProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub
    Private Sub mnuViewMembers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewMembers.Click
        Call DisplayMemberProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub
    Private Sub mnuViewSupports_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuViewSupports.Click
        Call DisplaySupportProperties(frmDisplay.lstDisplay)
        frmDisplay.Show()
        frmDisplay.BringToFront()
    End Sub

#End Region

#Region "File commands: save"
    Private Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        ' Save 2D file data
        With dlgSave
            .Title = "Save section data"
            ' Node loads are read back from the grid before saving, so edits not yet copied are
            ' written too. gs_StructureFile changes only after a confirmed save.
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Copy node loads from grid to array
                Call ReadNodeLoadsGrid()
                ' Save file
                Save_2D_file(dlgSave.FileName)
                gs_StructureFile = dlgSave.FileName
            End If
        End With
        ' SaveFileDialog can change the process's current directory. This restores the home
        ' directory whether or not the user saved.
        ChDir(gs_HomeDirectory)

    End Sub

#End Region

#Region "Help commands: Show help file, display about form"
    Private Sub mnuHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelp.Click
        Call ShowHelpFile(Me, g2DHelpFile)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        Call DisplayAboutForm(Me, g2DFrameAppName, g2DFrameVersion, g2DFrameVersionDate, g2DFrameAppAboutMessage, g2DRegisteredUser)
    End Sub
#End Region

#Region "frmLoading procedures: Buoyancy"
    ''' <summary>
    ''' Adds one uniform upward load on member i, starting at LenStart and running over LenLoad, to
    ''' both the combined and buoyancy lists. Its resultant is added to gBuoyancyValue. The ByRef
    ''' arguments are not changed.
    ''' </summary>
    Private Sub AddBuoyancy(ByRef i As Short, ByRef LenStart As Double, ByRef LenLoad As Double)

        ' This is a straight copy of the frmLoading version
        ' something funny is happening in the displayed loading

        ' called from calcSubmergedMember , calcRisingMember ,calc DownwardMember
        ' adds the buoyancy load to loading array

        Dim jCounter As Double
        Dim jm_member As CMemberLoad

        jm_member = New CMemberLoad
        With gcolMembers.Item(i)
            jm_member.Memberi = i
            jm_member.Member = CShort(.Number)
            jm_member.startNi = CShort(.startNi)
            jm_member.endNi = CShort(.endNi)

            jm_member.Description = "U"
            jm_member.lType = 1
            jm_member.Direction = 2

            If (.IsFlooded) Then
                jm_member.val1 = gLRDF_LoadFactors.FactorD1 * .Area * 1025 * 9.807 / 1000
                jm_member.val2 = jm_member.val1
            Else
                ' Unflooded members take the full enclosed section π/4 × D², while flooded members
                ' take only their material Area. Example: D = 1 and FactorD1 = 1 give 0.785 × 1025
                ' × 9.807 / 1000 ≈ 7.895 per unit length.
                jm_member.val1 = gLRDF_LoadFactors.FactorD1 * PI / 4 * .D ^ 2 * 1025 * 9.807 / 1000
                jm_member.val2 = jm_member.val1
            End If

            jm_member.Ls = LenStart
            ' l holds the end position LenStart + LenLoad, not a length, so the buoyancy total
            ' below uses l - Ls = LenLoad.
            jm_member.l = LenStart + LenLoad
            gcolMemberLoads.Add(jm_member)
            gcolBuoyancyLoads.Add(jm_member)

            ' For self weight value ??? removed July 09
            gBuoyancyValue = gBuoyancyValue + jm_member.val1 * (jm_member.l - jm_member.Ls)

            jm_member = Nothing
        End With

    End Sub


#End Region

End Class
