#Region "Imports statements"

Imports OBMEMEX.UserData

#End Region

Partial Friend Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form

#Region "Variables"

    Private mAllowSF As Double
    ''' <summary>
    ''' Number of nodes along the member, so the member has one fewer element than this.
    ''' </summary>
    Private m_i_points As Short

#End Region


#Region "Private Sub Routines"
    ''' <summary>
    ''' Each option handler sets the end condition and shows only the matching support picture.
    ''' "free" hides all three.
    ''' </summary>
    Private Sub Opt_ec_start_F_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_F.CheckedChanged
        If eventSender.Checked Then
            mEC_start = "fixed"
            With Me
                .im_ec_st_p.Visible = False
                .im_ec_st_f.Visible = True
                .im_ec_st_s.Visible = False
            End With
        End If
    End Sub

    Private Sub Opt_ec_start_S_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_S.CheckedChanged
        If eventSender.Checked Then
            mEC_start = "slide"
            With Me
                .im_ec_st_p.Visible = False
                .im_ec_st_f.Visible = False
                .im_ec_st_s.Visible = True
            End With
        End If
    End Sub

    Private Sub Opt_ec_start_N_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_start_N.CheckedChanged
        If eventSender.Checked Then
            mEC_start = "free"
            With Me
                .im_ec_st_p.Visible = False
                .im_ec_st_f.Visible = False
                .im_ec_st_s.Visible = False
            End With
        End If
    End Sub

    Private Sub Opt_ec_end_P_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_P.CheckedChanged
        If eventSender.Checked Then
            mEC_end = "pin"
            With Me
                .im_ec_end_p.Visible = True
                .im_ec_end_f.Visible = False
                .im_ec_end_s.Visible = False
            End With
        End If
    End Sub

    Private Sub Opt_ec_end_F_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_F.CheckedChanged
        If eventSender.Checked Then
            mEC_end = "fixed"
            With Me
                .im_ec_end_p.Visible = False
                .im_ec_end_f.Visible = True
                .im_ec_end_s.Visible = False
            End With
        End If
    End Sub

    Private Sub Opt_ec_end_S_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_S.CheckedChanged
        If eventSender.Checked Then
            mEC_end = "slide"
            With Me
                .im_ec_end_p.Visible = False
                .im_ec_end_f.Visible = False
                .im_ec_end_s.Visible = True
            End With
        End If
    End Sub

    Private Sub Opt_ec_end_N_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Opt_ec_end_N.CheckedChanged
        If eventSender.Checked Then
            mEC_end = "free"
            With Me
                .im_ec_end_p.Visible = False
                .im_ec_end_f.Visible = False
                .im_ec_end_s.Visible = False
            End With
        End If
    End Sub
    ''' <summary>
    ''' The text "clear", in any casing, hides and empties the list. Any other text is appended, so
    ''' messages build up until cleared.
    ''' </summary>
    Private Sub DisplayListError(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .Items.Clear()
            Else
                .BackColor = System.Drawing.Color.Red
                .ForeColor = System.Drawing.Color.White
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub
    Private Sub DisplayListWarning(ByRef lst As System.Windows.Forms.ListBox, ByRef txt As String)
        With lst
            If UCase(txt) = "CLEAR" Then
                .Visible = False
                .Items.Clear()
            Else
                .BackColor = System.Drawing.ColorTranslator.FromOle(12648447)
                .ForeColor = System.Drawing.Color.Black
                .Visible = True
                .Items.Add(txt)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Solves each load combination on the same member model, reduces the element forces and
    ''' deflections to the single extreme values, and then runs the code check.
    ''' </summary>
    Private Sub RunStiffnessAnalyses()
        'Perform a stiffness analyses using the Age Stiff Class
        'For each significant member

        Dim ND(,) As Double
        Dim FM(,) As Double
        Dim FN(,) As Double
        Dim l2DAnalysis As cStiffnessAnalysis


        For Each BatchAnalysisLoadComb As cBatchAnalysisLoadComb In mcolLoadCombinations

            ' A new analysis object is created for each combination, so no loads or results carry
            ' over from one combination to the next.
            l2DAnalysis = New cStiffnessAnalysis()

            ' The structure arrays must be written first, because ND is filled here and then used
            ' to place the loads on members.
            Call Write2DStructureArrays(l2DAnalysis, ND)
            Call Write2DLoadArrays(l2DAnalysis, BatchAnalysisLoadComb, ND)
            Call l2DAnalysis.Solve2D()
            ' FM rows are elements. Columns 2 and 3 are read as start shear and start moment, and
            ' columns 5 and 6 as end shear and end moment.
            l2DAnalysis.PassElementForces(FM)
            l2DAnalysis.PassDeflections(FN)
            'Don't like passing these arrays to the load comb class
            'But don't want to have them on the quick form
            BatchAnalysisLoadComb.PassElementForcesIN(FM)

            'First look for the maximum deflection in this LC
            'Safe bet it will always be the free end?
            'column 2 in the deflection array is the vertical deflection
            BatchAnalysisLoadComb.MaxDelta = gMaximumArrayValue(FN, 2, 1, UBound(FN))
            BatchAnalysisLoadComb.MinDelta = gMinimumArrayValue(FN, 2, 1, UBound(FN))
            ' Reverses the sign, matching the negation applied to the load values before they were
            ' passed in, so results come back in the input's sign convention.
            BatchAnalysisLoadComb.MaxDelta = -BatchAnalysisLoadComb.MaxDelta
            BatchAnalysisLoadComb.MinDelta = -BatchAnalysisLoadComb.MinDelta

            'Save the maximum or minimum deflecton whichever is largest
            Dim maxTEMP As Double
            ' Keeps whichever extreme has the larger magnitude, but keeps its sign.
            If Math.Abs(BatchAnalysisLoadComb.MaxDelta) > Math.Abs(BatchAnalysisLoadComb.MinDelta) Then
                maxTEMP = BatchAnalysisLoadComb.MaxDelta
            Else
                maxTEMP = BatchAnalysisLoadComb.MinDelta
            End If
            BatchAnalysisLoadComb.MaxDelta = maxTEMP

            ' Span to deflection ratio. Example: a span of 6 and a deflection of 0.024 give 250. A
            ' zero deflection produces positive infinity through floating division rather than
            ' raising an error.
            BatchAnalysisLoadComb.AbsMaxSpan_Delta = Math.Abs(mSpan / maxTEMP)

            'Now Find the maximum/minumum moment alone the element
            'Element forces are in kn and knm
            'Column 3 of element forces is the moment 
            Dim maxmS As Double
            Dim minmS As Double
            Dim maxmE As Double
            Dim minmE As Double

            Dim maxvS As Double
            Dim maxVE As Double
            Dim minvS As Double
            Dim minvE As Double

            maxmS = gMaximumArrayValue(FM, 3, 1, UBound(FM))
            minmS = gMinimumArrayValue(FM, 3, 1, UBound(FM))
            maxvS = gMaximumArrayValue(FM, 2, 1, UBound(FM))
            minvS = gMinimumArrayValue(FM, 2, 1, UBound(FM))

            maxmE = gMaximumArrayValue(FM, 6, 1, UBound(FM))
            minmE = gMinimumArrayValue(FM, 6, 1, UBound(FM))
            maxVE = gMaximumArrayValue(FM, 5, 1, UBound(FM))
            minvE = gMinimumArrayValue(FM, 5, 1, UBound(FM))

            Debug.Print("Max moment start " & Format(maxmS, "0.000"))
            Debug.Print("Min moment start " & Format(minmS, "0.000"))
            Debug.Print("Max shear start " & Format(maxvS, "0.000"))
            Debug.Print("Min shear start" & Format(minvS, "0.000"))

            Debug.Print("Max moment end " & Format(maxmE, "0.000"))
            Debug.Print("Min moment end " & Format(minmE, "0.000"))
            Debug.Print("Max shear end " & Format(maxVE, "0.000"))
            Debug.Print("Min shear end" & Format(minvE, "0.000"))

            'Save the maximum or minimum forces Moment/Shear
            'Whichever is largest
            'This also takes the stress factor that is now output
            'from the section properties class and saves it in the 
            'load comb class
            Dim maxM As Double
            Dim maxM_End As Double

            ' A combination's own positive factor wins. Zero or a negative value falls back to the
            ' form-level mAllowSF.
            If BatchAnalysisLoadComb.AllowableStressFactor > 0 Then
                BatchAnalysisLoadComb.AllowableStressFactor = BatchAnalysisLoadComb.AllowableStressFactor
            Else
                BatchAnalysisLoadComb.AllowableStressFactor = mAllowSF
            End If

            If Math.Abs(maxmS) > Math.Abs(minmS) Then
                maxM = Math.Abs(maxmS)
            Else
                maxM = Math.Abs(minmS)
            End If
            If Math.Abs(maxmE) > Math.Abs(minmE) Then
                maxM_End = Math.Abs(maxmE)
            Else
                maxM_End = Math.Abs(minmE)
            End If

            ' MomentMajor is the largest absolute moment at either end of any element, with the
            ' sign dropped. Shear is reduced the same way below, reusing maxvS and maxVE to hold
            ' the absolute values.
            If maxM > maxM_End Then
                BatchAnalysisLoadComb.MomentMajor = maxM
            Else
                BatchAnalysisLoadComb.MomentMajor = maxM_End
            End If

            If Math.Abs(maxvS) > Math.Abs(minvS) Then
                maxvS = Math.Abs(maxvS)
            Else
                maxvS = Math.Abs(minvS)
            End If
            If Math.Abs(maxVE) > Math.Abs(minvE) Then
                maxVE = Math.Abs(maxVE)
            Else
                maxVE = Math.Abs(minvE)
            End If

            If maxvS > maxVE Then
                BatchAnalysisLoadComb.Shear = maxvS
            Else
                BatchAnalysisLoadComb.Shear = maxVE
            End If
            Call RunCodeCheck(BatchAnalysisLoadComb)
        Next
    End Sub
    Private Sub Write2DStructureArrays(ByRef l2D As cStiffnessAnalysis, _
                               ByRef ND(,) As Double)
        Dim i_span As Short
        Dim i_publ As Short
        Dim point_load_count As Short
        Dim vd_Area As Double
        Dim vd_Ixx As Double
        Dim vLine_increment As Double

        i_span = m_i_points - 1

        'This writes out the structure information to the stifness
        'And also allows for increased unbraced lengths (use undefined
        'releases) Originally copied from zorro Sheet had more information
        'but alot of code was deleted  See the CalcSupports search

        'sets up nodal data

        If mEC_start = "free" Or mEC_end = "free" Then
            ' Only one release row is needed when either end is free. Only the fixed-free and
            ' free-fixed pairs write into that row.
            i_publ = 1
        Else
            i_publ = 2
        End If

        point_load_count = 0


        ReDim ND(m_i_points, 2)

        ' m_i_points must be at least 2, otherwise there are no members and this division has a
        ' zero divisor.
        vLine_increment = mSpan / (m_i_points - 1)

        'spacing over number of spaces
        For i As Short = 1 To m_i_points
            ' Node x positions are evenly spaced at (i - 1) * span / (points - 1). Example: a span
            ' of 6 with 4 points gives 0, 2, 4 and 6. The last node is reassigned to exactly mSpan
            ' after the loop, so rounding cannot move the far support.
            ND(i, 1) = (i - 1) * vLine_increment
            ND(i, 2) = 0.0#
        Next i

        'assigns the last span
        ND(m_i_points, 1) = mSpan

        'sets up member data
        'this needs to be in SI units
        'kN and M
        Dim MD(,) As Double
        Dim Units As String
        ReDim MD(i_span, 8)

        Units = UCase(mS.Units)
        ' Units is compared after UCase, so any casing is accepted. Example: 1,000 mm² becomes
        ' 0.001 m² and 1e8 mm⁴ becomes 1e-4 m⁴. Any other Units value leaves area and Ixx at zero.
        If Units = "MM" Then
            'Looks like 1000 is converting m2 to mm2
            vd_Area = mS.Area / 1000 ^ 2 'Now in meters squared
            'mm4 to m4
            vd_Ixx = mS.Ixx / 1000 ^ 4
        ElseIf Units = "M" Then
            'Areas already in meters squared
            vd_Area = mS.Area
            'm4 to m4
            vd_Ixx = mS.Ixx
        ElseIf Units = "INCH" Then
            'Area in inches to meters squared
            vd_Area = mS.Area * (25.4 / 1000) ^ 2
            'Inch^4 to meters^4
            vd_Ixx = mS.Ixx * (25.4 / 1000) ^ 4
        End If

        'set up incremental member array

        For i As Short = 1 To i_span
            MD(i, 1) = i
            MD(i, 2) = i + 1
            MD(i, 3) = vd_Area
            MD(i, 4) = vd_Ixx
            MD(i, 5) = 1.0#
        Next i

        'sets up member releases

        Dim MR(,) As Double
        ReDim MR(i_publ, 8)
        ' ends

        If i_publ = 1 Then
            If mEC_start = "fixed" And mEC_end = "free" Then
                MR(1, 1) = 1.0#
                MR(1, 2) = 123
            ElseIf mEC_start = "free" And mEC_end = "fixed" Then
                MR(1, 1) = m_i_points
                MR(1, 2) = 123
            End If
        Else
            'start
            Select Case mEC_start
                Case "pin"
                    MR(1, 1) = 1.0#
                    MR(1, 2) = 12
                Case "fixed"
                    MR(1, 1) = 1.0#
                    MR(1, 2) = 123
                Case "slide"
                    MR(1, 1) = 1.0#
                    MR(1, 2) = 13
                Case "free"
                    ' no releases need be set...default to no releases
                Case Else
                    ' End stops the whole application after the message. An end condition that was
                    ' never set also lands here, because Nothing matches none of the cases.
                    MsgBox("fallthrough in write2Dstructurearrays start")
                    End
            End Select

            'end
            Select Case mEC_end
                Case "pin"
                    MR(2, 1) = m_i_points
                    MR(2, 2) = 12
                Case "fixed"
                    MR(2, 1) = m_i_points
                    MR(2, 2) = 123
                Case "slide"
                    MR(2, 1) = m_i_points
                    MR(2, 2) = 13
                Case "free"
                    ' no releases need be set...default to no releases
                Case Else
                    MsgBox("fallthrough in write2Dstructurearrays start")
                    End
            End Select
        End If
        'writes it to the module level varible from the level 2D stiffness class
        '
        With l2D
            .Eyoung = 205000000#
            .NumberofNodes = m_i_points
            .NumberofMembers = i_span
            .NumberofSupportReleases = i_publ
            ' point_load_count is always zero here, so no springs are passed.
            .NumberofSupportSprings = point_load_count
            .PassNodeArray(ND)
            .PassMemberArray(MD)
            .PassSupportReleaseArray(MR)
        End With
    End Sub

    ''' <summary>
    ''' Converts one combination's loads into node and member load rows for the analysis. It counts
    ''' first, then allocates and fills the arrays.
    ''' </summary>
    Private Sub Write2DLoadArrays(ByRef l2D As cStiffnessAnalysis, _
                                  ByRef colLoads As cBatchAnalysisLoadComb, _
                                  ByRef ND(,) As Double)
        Dim num_m_loads As Short 'num member loads
        Dim n_num_p_loads As Short 'num_node_loads
        Dim m_load_index As Short
        Dim n_load_index As Short

        num_m_loads = 0
        n_num_p_loads = 0

        'First find out how many loads the load collection contains
        'then redim the load arrays before filling them in
        Call CountMemberLoads(colLoads, ND, n_num_p_loads, num_m_loads)

        Dim NLD(,) As Double
        Dim MLD_cleaned(,) As Double
        ' NLD and MLD_cleaned are allocated only when node loads exist. The merge loops below do
        ' not run for zero loads.
        If n_num_p_loads > 0 Then
            ReDim NLD(n_num_p_loads, 3)
            ReDim MLD_cleaned(n_num_p_loads, 3)
        End If

        Dim MLD(,) As Double
        ' Row 0 is unused. The load indexes start at zero and are incremented before each write,
        ' so rows are filled from 1.
        ReDim MLD(num_m_loads, 14)

        'Loop again through the ages loads collection and fill the May Load Data arrays
        Dim ALoad As cBatchAnalysisLoad
        For Each ALoad In colLoads.GetLoadsCollection

            'A loadcomb class be allocated loads. (From the cAGE Loads Collection Class)
            'These loads will be of four types. 
            '1) Node Point Loads (Vertical)
            '2) Node Moment Loads
            '3) Member Point Loads
            '4) Member Moments
            '5) Member UDL
            '6) Member trapezoidal load
            '7) Uplift
            'load1 = -ve...load2 = +ve (goes into AGE-loadcomb class)

            Select Case ALoad.LoadKey
                'index 1 in this select case this is this analysis's key

                Case 1 'Normal member Point Load
                    If ALoad.LoadValue1 = 0# Then
                        Continue For
                    Else
                        ' Load values are negated before they reach the analysis, and deflections
                        ' are negated back after solving.
                        Call calc_point(-ALoad.LoadValue1, ALoad.LoadDistance_a, ND, MLD, m_load_index)
                    End If
                Case 2 'Normal member node moment load
                    If ALoad.LoadValue1 = 0# Then
                        Continue For
                    Else
                        ' Moments go to the node load array with their own index, and all other
                        ' load types go to MLD.
                        Call calc_mom(-ALoad.LoadValue1, ALoad.LoadDistance_a, ND, NLD, n_load_index)
                    End If
                Case 3 'Normal UDL 
                    If ALoad.LoadValue1 = 0# Then
                        Continue For
                    Else
                        Call calc_UDL(-ALoad.LoadValue1, ALoad.LoadDistance_a, ALoad.LoadDistance_b, ND, MLD, m_load_index)
                    End If

                Case 4 'Normal trapezoidal load
                    If ALoad.LoadValue1 = 0# And ALoad.LoadValue2 = 0# Then
                        Continue For
                    Else
                        Call calc_trap(-ALoad.LoadValue1, -ALoad.LoadValue2, ALoad.LoadDistance_a, ALoad.LoadDistance_b, ND, MLD, m_load_index)
                    End If

                Case Else
                    MsgBox("Fall through in stiff_an.. calling member load calcs")
            End Select
        Next ALoad


        'The node load distribution has now been made into its own array
        'Consider comparing each term in the array to each other and adding those that
        'Match in row and node applied
        'tidy and reduce the array size

        Dim i As Short
        Dim tempNodeLoad_Row As Short

        ' Merges node loads that act on the same node (column 1) and the same degree of freedom
        ' (column 2). Example: moments of 5 and 3 both landing on node 4 leave 8 in the first row
        ' and zero out the second. Real rows never have node 0, so a zeroed row is safe to drop in
        ' the compaction below.
        For i = 1 To n_num_p_loads
            For tempNodeLoad_Row = 1 To n_num_p_loads
                If i <> tempNodeLoad_Row Then
                    If NLD(i, 1) = NLD(tempNodeLoad_Row, 1) And NLD(i, 2) = NLD(tempNodeLoad_Row, 2) Then
                        NLD(i, 3) = NLD(i, 3) + NLD(tempNodeLoad_Row, 3)
                        'If you want to delete the loads in the array instead
                        'set the loads that are going to be deleted to zero
                        NLD(tempNodeLoad_Row, 1) = 0
                        NLD(tempNodeLoad_Row, 2) = 0
                        NLD(tempNodeLoad_Row, 3) = 0
                    End If
                End If
            Next tempNodeLoad_Row
        Next i


        Dim tempLoad As Short
        Dim LoadCounter As Short
        LoadCounter = 0
        ' Counts the rows that survive the merge. A node number of 0 marks a row that was folded
        ' into another.
        For tempLoad = 1 To n_num_p_loads
            MLD_cleaned(tempLoad, 1) = NLD(tempLoad, 1)
            MLD_cleaned(tempLoad, 2) = NLD(tempLoad, 2)
            MLD_cleaned(tempLoad, 3) = NLD(tempLoad, 3)
            If Not MLD_cleaned(tempLoad, 1) = 0 Then
                LoadCounter += 1
            End If
        Next tempLoad

        ' Shrinks NLD to the surviving rows. When there were no node loads this still creates an
        ' empty array, so PassNodeLoadArray never receives Nothing.
        ReDim NLD(LoadCounter, 3)

        'Fill the revised and cut down array
        LoadCounter = 0
        For tempLoad = 1 To n_num_p_loads
            If Not MLD_cleaned(tempLoad, 1) = 0 Then
                LoadCounter += 1
                NLD(LoadCounter, 1) = MLD_cleaned(tempLoad, 1)
                NLD(LoadCounter, 2) = MLD_cleaned(tempLoad, 2)
                NLD(LoadCounter, 3) = MLD_cleaned(tempLoad, 3)
            End If
        Next tempLoad

        'Reduce the number of node loads if the original load needed to be cut down
        'because of load iteration
        n_num_p_loads = LoadCounter

        With l2D
            ' Uses the count after merging, not the count before it.
            .NumberofNodeLoads = n_num_p_loads
            .NumberofMemberLoads = num_m_loads
            .PassMemberLoadArray(MLD)
            .PassNodeLoadArray(NLD)
        End With

    End Sub

    ''' <summary>
    ''' Sizes the load arrays before Write2DLoadArrays fills them, so each branch must count exactly
    ''' the rows that calc_point, calc_mom and calc_trap write for the same load. The two counters
    ''' are ByRef and only ever incremented, so the caller must pass them in at zero.
    ''' </summary>
    Private Sub CountMemberLoads(ByRef colLoads As cBatchAnalysisLoadComb, _
                                 ByRef ND(,) As Double, _
                                 ByRef NodeLoadCount As Short, _
                                 ByRef MemberLoadCount As Short)

        Dim l As Double
        Dim r As Double

        'Loop again through the ago loads collection
        For Each ALoad As cBatchAnalysisLoad In colLoads.GetLoadsCollection

            Debug.Print("In count memberloads. LC ID = " & colLoads.LoadCombNumber)
            Debug.Print("In count memberloads. L row_i = " & ALoad.Row_i)

            l = ALoad.LoadDistance_a
            r = ALoad.LoadDistance_b

            'Loads are inserted from node coordinates into support members

            Select Case ALoad.LoadKey
                'index 1 in this select case this is this analysis's key

                Case 1 'Normal member Point Load
                    If ALoad.LoadValue1 = 0# Then
                        'do nothing
                    Else
                        'basic concept is
                        'I need to loop through each span
                        'look to see if there is a projection in that span
                        '(i.e. if distance along the span is between the coordinate
                        ' of the start and end of that span then
                        'count it as a member load
                        Dim i_meml_Span As Short
                        ' A point at distance 0 counts once. Any other point counts in the span
                        ' where start < l <= end, so it matches at most one span. A point outside
                        ' the span counts nothing, and calc_point writes nothing for it.
                        For i_meml_Span = 1 To m_i_points - 1
                            If l = 0 Then
                                MemberLoadCount += 1
                                Exit For
                            ElseIf l > ND(i_meml_Span, 1) And l <= ND(i_meml_Span + 1, 1) Then
                                MemberLoadCount += 1
                            End If
                        Next i_meml_Span
                    End If

                Case 2 'Normal member node moment load
                    If ALoad.LoadValue1 = 0# Then
                        'do nothing
                    Else
                        Dim i_nodeload_Span As Short
                        For i_nodeload_Span = 1 To m_i_points - 1
                            If l = 0 Then
                                NodeLoadCount += 1
                                Exit For
                            ElseIf l > ND(i_nodeload_Span, 1) And l <= ND(i_nodeload_Span + 1, 1) Then
                                NodeLoadCount += 1
                            End If
                        Next i_nodeload_Span
                    End If

                Case 3, 4 'Normal UDL and trapezoidal load
                    'UDL's are counted like trapezoidal loads to catch partial udl's
                    'and pass the correct length of udl rather than the total length of udl
                    If ALoad.LoadValue1 = 0# And ALoad.LoadValue2 = 0# Then
                        'do nothing
                    Else

                        ' Counts one row for each span the load touches: the span holding its
                        ' start, every span it covers fully, and the span holding its end.
                        For i_trap_Span As Short = 1 To m_i_points - 1
                            If l >= ND(i_trap_Span, 1) And l < ND(i_trap_Span + 1, 1) Then
                                'start is in this span,
                                '(one load must be added to this span and
                                'each span until the end span is found)
                                If r <= ND(i_trap_Span + 1, 1) Then
                                    MemberLoadCount += 1
                                End If
                                If r > ND(i_trap_Span + 1, 1) Then
                                    MemberLoadCount += 1
                                End If
                            Else
                                If l <= ND(i_trap_Span, 1) And r >= ND(i_trap_Span + 1, 1) Then
                                    MemberLoadCount += 1
                                ElseIf l <= ND(i_trap_Span, 1) And (r > ND(i_trap_Span, 1) And r < ND(i_trap_Span + 1, 1)) Then
                                    MemberLoadCount += 1
                                End If
                            End If
                        Next i_trap_Span
                    End If

                Case Else
                    'Do nothing
            End Select
        Next ALoad
    End Sub

    Private Sub calc_mom(ByVal Mom As Double, _
                           ByVal A As Double, _
                           ByRef ND(,) As Double, _
                           ByRef NLD(,) As Double, _
                           ByRef ArrayCount As Short)
        'To determine the local coordinates for the PL, calculate the distance
        'from the start node of the span containing the load
        '
        Dim i_mom_span As Short
        Dim tempspan As Short
        If Mom = 0# Then Exit Sub

        For i_mom_span = 1 To m_i_points - 1
            'Radm are the vertical loads for the start node of the span
            'containing the PL.

            If A = 0 Then
                ' A moment at distance 0 goes straight onto node 1, and the search stops there.
                ArrayCount += 1
                NLD(ArrayCount, 1) = 1
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
                Exit Sub
            ElseIf A > (ND(i_mom_span, 1)) And A <= ND(i_mom_span + 1, 1) Then
                ArrayCount += 1
                ' A moment inside a span is moved to the nearer node of that span, and a tie goes
                ' to the start node. Example: with nodes at 0, 1 and 2, a moment at 1.4 lands on
                ' node 2 (x = 1).
                If A - ND(i_mom_span, 1) <= ND(i_mom_span + 1, 1) - A Then
                    tempspan = i_mom_span
                Else
                    tempspan = i_mom_span + 1
                End If
                NLD(ArrayCount, 1) = tempspan
                NLD(ArrayCount, 2) = 3
                NLD(ArrayCount, 3) = Mom
            End If
        Next i_mom_span
    End Sub

    Private Sub calc_point(ByVal p As Double, _
                           ByVal A As Double, _
                           ByRef ND(,) As Double, _
                           ByRef mld(,) As Double, _
                           ByRef ArrayCount As Short)

        'To determine the local coordinates for the PL, calculate the distance
        'from the start node of the span containing the load

        Dim i_point_span As Short
        Dim start_local As Double

        If p = 0# Then Exit Sub


        ' A point at the very start is put on member 1 (nodes 1 to 2) at offset 0. Otherwise the
        ' interval test below would miss it, because the test excludes each span's start.
        If A = 0 Then
            'If the point load is applied at the start of the member
            'No need to loop through all the segments
            ArrayCount += 1
            mld(ArrayCount, 1) = 1
            mld(ArrayCount, 2) = 2
            mld(ArrayCount, 3) = 2
            mld(ArrayCount, 4) = p
            mld(ArrayCount, 6) = A
            mld(ArrayCount, 14) = 2
        Else
            For i_point_span = 1 To m_i_points - 1

                start_local = ND(i_point_span, 1)

                'radl and radr are the vertical loads for the start and end nodes of the span
                'containing the PL.
                'error trap for if the point load is positioned at the start of the structure
                If (A > (ND(i_point_span, 1))) And (A <= ND(i_point_span + 1, 1)) Then
                    ' The offset is local to the span. Example: with nodes at 0, 1.5 and 3, a load
                    ' at 2 goes on member 2 at offset 0.5. Column 3 holds 2 for these point rows
                    ' and 1 for the distributed rows written in calc_trap.
                    ArrayCount += 1
                    mld(ArrayCount, 1) = i_point_span
                    mld(ArrayCount, 2) = i_point_span + 1
                    mld(ArrayCount, 3) = 2
                    mld(ArrayCount, 4) = p
                    'its called 6 by the stiff AS for both udl and posnt load
                    mld(ArrayCount, 6) = A - start_local
                    mld(ArrayCount, 14) = 2
                End If

            Next i_point_span
        End If
    End Sub

    Private Sub calc_trap(ByVal w1 As Double, _
                          ByVal w2 As Double, _
                          ByVal A As Double, _
                          ByVal B As Double, _
                          ByRef ND(,) As Double, _
                          ByRef MLD(,) As Double, _
                          ByRef ArrayCount As Short)
        'To determine the local coordinates for the UDL, calculate the distance
        'from the start node of the span containing the load.

        Dim L_of_span As Double
        Dim w_slope As Double
        Dim i_udl_span As Short
        Dim start_local As Double
        Dim w3 As Double
        Dim w4 As Double

        If w1 = 0 And w2 = 0 Then Exit Sub
        ' Slope of the load line between (A, w1) and (B, w2). It needs B different from A.
        ' Example: w1 = 2, w2 = 6, A = 1, B = 5 gives a slope of 1 per unit length. With nodes at
        ' 0, 2, 4 and 6, this writes three rows: span 1 from 2 to 3 over a length of 1 at offset
        ' 1, span 2 from 3 to 5 over the full 2, and span 3 from 5 to 6 over 1.
        w_slope = (w1 - w2) / (A - B)

        For i_udl_span = 1 To m_i_points - 1

            L_of_span = ND(i_udl_span + 1, 1) - ND(i_udl_span, 1)

            start_local = ND(i_udl_span, 1)


            'Three different types will need to be considered
            'Load is contained completely in the member (two nodes completely within a support member
            'Load has both start and end points outside the support member
            'Load has the start before a coordinate and the end inside a coordinate
            If (A >= ND(i_udl_span, 1)) And (A < ND(i_udl_span + 1, 1)) Then
                'Start is in this span,
                '(one load must be added to this span and each span
                'until the end span is found)
                If B <= ND(i_udl_span + 1, 1) Then
                    ' The start and end both lie in this span, so the load line is evaluated at B
                    ' over length B - A.
                    ArrayCount += 1
                    'Write a row of data for the Stiffness code
                    'start member
                    MLD(ArrayCount, 1) = i_udl_span
                    'end member
                    MLD(ArrayCount, 2) = i_udl_span + 1
                    'value of p for this load (zero for a urdl)
                    MLD(ArrayCount, 3) = 1
                    'Value of w1 (for trapezoidal loads)
                    'trapezoidal will be entered but then loads will be added to the 
                    'load database for the part of the trap in each span
                    MLD(ArrayCount, 4) = w1
                    'Value of w2
                    'actually w2 - the portion of the t rap that isn't included in this member
                    w3 = w1 + w_slope * (B - A)
                    MLD(ArrayCount, 5) = w3
                    'l1 (from the start to the start of the load)
                    MLD(ArrayCount, 6) = A - start_local
                    'L2
                    MLD(ArrayCount, 7) = B - A

                    MLD(ArrayCount, 14) = 2 '1 node coords, 2 global coords of load
                End If

                ' The load starts here and continues past this span, so it is cut at the span's
                ' end node.
                If B > ND(i_udl_span + 1, 1) Then
                    ArrayCount += 1
                    'Write a row of data for the Stiffness code
                    'start member
                    MLD(ArrayCount, 1) = i_udl_span
                    'end member
                    MLD(ArrayCount, 2) = i_udl_span + 1
                    'value of p for this load (zero for a urdl)
                    MLD(ArrayCount, 3) = 1
                    'Value of w1
                    'this is correct. a proportion of w1 is applied to each full span
                    'consider trapzoidal loads
                    MLD(ArrayCount, 4) = w1
                    'Value of w2
                    'equal to the value of the equation of the load at x=L
                    'remember to check that the current load chord which starts at (a,w1)
                    'I am applying each sub load as a point load at the start of the member
                    'ends at ((l2-L1),w2) so any point in between will have an intercept
                    'equal to the following value.
                    w3 = w1 + w_slope * (ND(i_udl_span + 1, 1) - A)
                    MLD(ArrayCount, 5) = w3
                    'l1
                    MLD(ArrayCount, 6) = A - start_local
                    'l2
                    'This is valid for all but the last segment. Check if this will be inarray
                    'else exit the calling code
                    MLD(ArrayCount, 7) = ND(i_udl_span + 1, 1) - A
                    MLD(ArrayCount, 14) = 2 '1 node coords, 2 global coords of load
                End If

            Else
                ' The load covers the whole span. Start and end intensities come from the load
                ' line at the two nodes, and the offset is 0.
                If A <= ND(i_udl_span, 1) And B >= ND(i_udl_span + 1, 1) Then
                    'Running as a full udl of total length through this span
                    'Not sure if this is a correct length description
                    'Remember wher we are at the moment
                    '
                    'If w's are in kPa
                    'And distances are in mm
                    'The total load length is the length of the span
                    ArrayCount += 1
                    MLD(ArrayCount, 1) = i_udl_span
                    MLD(ArrayCount, 2) = i_udl_span + 1
                    MLD(ArrayCount, 3) = 1

                    'Member start load
                    w3 = w1 + w_slope * (ND(i_udl_span, 1) - A)

                    'Member end load
                    w4 = w3 + w_slope * L_of_span
                    MLD(ArrayCount, 4) = w3
                    MLD(ArrayCount, 5) = w4
                    MLD(ArrayCount, 6) = 0
                    ' global load length
                    MLD(ArrayCount, 7) = L_of_span

                    'Member start load is w3-w4
                    MLD(ArrayCount, 14) = 2 '1 node coords, 2 global coords of load
                ElseIf A <= ND(i_udl_span, 1) And (B > ND(i_udl_span, 1) And B < ND(i_udl_span + 1, 1)) Then
                    'Also lays on the edge and runs into the span
                    'actually think I need to be more realistic
                    '
                    'If w's are in kPa
                    'And distances are in mm
                    'The total load length is the length of the span
                    '
                    'Need to find end intercept at the start of the member
                    ArrayCount += 1
                    ' The load starts before this span and ends inside it, so it runs from the
                    ' start node to B, reaching w2 at B.
                    MLD(ArrayCount, 1) = i_udl_span
                    MLD(ArrayCount, 2) = i_udl_span + 1
                    MLD(ArrayCount, 3) = 1

                    'Step 1
                    'Member start load
                    w3 = w1 + w_slope * (ND(i_udl_span, 1) - A)

                    MLD(ArrayCount, 4) = w3
                    MLD(ArrayCount, 5) = w2
                    MLD(ArrayCount, 6) = 0
                    MLD(ArrayCount, 7) = B - ND(i_udl_span, 1)
                    MLD(ArrayCount, 14) = 2    '1 node coords, 2 global coords of load
                End If
            End If
        Next i_udl_span
    End Sub

#End Region


End Class
