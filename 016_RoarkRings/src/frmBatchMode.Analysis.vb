Option Explicit On

Imports RoarkRings.Helper

Partial Public Class frmBatchMode
    Inherits System.Windows.Forms.Form

#Region "Variables"

    '
    ' Number of points used in Roark radial load solution
    '
    '
    ' Analysis details. Allows to track failures
    '

#End Region

#Region "2D Cylinder Analysis"

    ''' <summary>
    ''' Only load cases 90 to 95 are checked; any other value falls through the Select Case with an
    ''' empty message and returns True. Within a case the checks are chained with ElseIf, so only
    ''' the first failing angle is reported.
    ''' </summary>
    Private Function DataCheckOK_2D(ByVal lc As cLoadCase) As Boolean

        Dim sMsg As String

        sMsg = ""
        Select Case lc.LoadCase
            Case 90
                ' Radial, Angles not needed, set to zero
                If lc.Phase <> 0 Then
                    sMsg = "For loadcase 90 Phase must be zero"
                ElseIf lc.Phi <> 0 Then
                    sMsg = "For loadcase 90 Phi must be zero"
                ElseIf lc.Theta < 0 Or lc.Theta > 360 Then
                    '   Error Theta
                    sMsg = "For loadcase 90 Theta must be 0 to 360"
                End If
            Case 91
                'Shear flow in X direction, set phase angle to zero
                If lc.Phase <> 0 Then
                    sMsg = "For loadcase 91 Phase must be zero"
                ElseIf lc.Phi <> 0 Then
                    sMsg = "For loadcase 91 Phi must be zero"
                ElseIf lc.Theta < 0 Or lc.Theta > 360 Then
                    '   Error Theta
                    sMsg = "For loadcase 91 Theta must be 0 to 360"
                End If
            Case 92
                'Vertical Gravity (Z) Loading , theta and phi must be zero
                If lc.Phase < 0 Or lc.Phase > 360 Then
                    sMsg = "For loadcase 92 Phase must be 0 to 360"
                ElseIf lc.Phi <> 0 Then
                    sMsg = "For loadcase 92 Phi must be zero"
                ElseIf lc.Theta <> 0 Then
                    '   Error Theta
                    sMsg = "For loadcase 92 Theta must be zero"
                End If
            Case 93
                ' Shear Flow theta is horizontal plane
                If lc.Phase < 0 Or lc.Phase > 360 Then
                    sMsg = "For loadcase 93 Phase must be 0 to 360"
                ElseIf lc.Phi <> 0 Then
                    sMsg = "For loadcase 93 Phi must be zero"
                ElseIf lc.Theta < 0 Or lc.Theta > 180 Then
                    '   Error Theta
                    sMsg = "For loadcase 93 Theta must be 0 to 180"
                End If
            Case 94
                ' Shear flow theta is in pipe axis
                If lc.Phase < 0 Or lc.Phase > 360 Then
                    sMsg = "For loadcase 94 Phase must be 0 to 360"
                ElseIf lc.Phi <> 0 Then
                    sMsg = "For loadcase 94 Phi must be zero"
                ElseIf lc.Theta < 90 Or lc.Theta > 180 Then
                    '   Error Theta
                    sMsg = "For loadcase 94 Theta must be 90 to 180"
                End If
            Case 95
                ' Torsional Moment
                If lc.Phase < 0 Or lc.Phase > 360 Then
                    sMsg = "For loadcase 95 Phase must be 0 to 360"
                ElseIf lc.Phi <> 0 Then
                    sMsg = "For loadcase 95 Phi must be zero"
                ElseIf lc.Theta <> 0 Then
                    '   Error Theta
                    sMsg = "For loadcase 95 Theta must be zero"
                End If
        End Select

        ' A failed check shows a blocking message box before returning False, so each bad load
        ' case stops the batch run for user input.
        If sMsg.Length > 0 Then
            MsgBox(lc.Title & "   " & sMsg, MsgBoxStyle.Critical, "INPUT ERROR")
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub AnalyseRoark(ByVal LoadCombination As cLoadCombination)
        Dim l As Short
        Dim TheLoadCase As cLoadCase

        '
        ' Load ROARK1 arrays
        ' comb_ simply uses the line numbers based on the number of load cases to be imposed.
        ' If there is just one line in comb_ then it goes through the calculations just once
        '
        ReDim comb_(LoadCombination.LoadCaseCollection.Count, 6)
        ' array_count contains the number of the LoadCases that will be added together
        array_count = LoadCombination.LoadCaseCollection.Count
        l = 1
        For Each TheLoadCase In LoadCombination.LoadCaseCollection
            comb_(l, 1) = l
            ' comb_(l, 2) is the Loadcase value
            comb_(l, 2) = TheLoadCase.LoadCase
            ' comb_(l, 3) is the load factor
            comb_(l, 3) = TheLoadCase.Load_W
            ' comb_(l, 4) is the angle Theta
            comb_(l, 4) = TheLoadCase.Theta * Math.PI / 180
            ' comb_(l, 5) is the angle Phi
            comb_(l, 5) = TheLoadCase.Phi * Math.PI / 180
            ' comb_(l, 6) is the Phase Angle
            comb_(l, 6) = TheLoadCase.Phase * Math.PI / 180
            l += 1
        Next TheLoadCase

        gcRing = New cRingStiffener
        GetRingProperties(gcRing)

        ' The combination keeps a reference to the shared gcRing, which the next AnalyseRoark call
        ' replaces with a new instance.
        LoadCombination.Ring = gcRing
        ' no_points drives the frequency in the Roark load reduction
        no_points = mNumPoints
        'step_phase is dependent on the number of intervals for the phase angle
        step_phase = 2 * Math.PI / no_points
        'gets the loads combining the axisymmetric loads with the unsymmetric loads
        calc_comb_forces()

        GetMaxRoarkStresses(LoadCombination)

    End Sub

    Public Sub GetMaxRoarkStresses(ByRef LoadCombination As cLoadCombination)

        Dim temp_sigma_a As Double
        Dim temp_sigma_b_inner As Double
        Dim temp_sigma_b_outer As Double
        Dim Si As Double
        Dim k As Short
        Dim kst As Short
        Dim sigma_a_b_inner As Double
        Dim sigma_a_b_outer As Double
        Dim maximum_sigma_a_b_inner As Double = 0
        Dim maximum_sigma_a_b_outer As Double = 0
        Dim maximum_tor_tot As Double = 0
        Dim maximum_axial_tot As Double
        Dim maximum_moment_tot As Double
        Dim maximum_shear_tot As Double
        Dim rtemp As Double
        Dim startpt As Short, endpt As Short
        '
        ' Radial Load created almost no torsion.
        ' This is because the ROARK data for one of the load cases has it such that Radial + Torsion cause both the
        ' outer and inner surfaces to be in compression and therefore, though Mz is a function of distance along the
        ' cylinder it integrates to near zero. This happens with Dynamic Debug Frame in RoarkRings V1.4
        ' Calculate the max/min torsion for each x-section.
        ' This means that the maximum and min stresses must first be set to zero
        '
        If A_2D Then
            startpt = 1
            endpt = no_points
        Else
            startpt = 0
            endpt = no_points
        End If

        For kst = startpt To endpt

            With gcRing
                temp_sigma_a = axial_tot(kst) * 1000 / .AreaForAxialLoad
                ' The outer bending term carries a minus sign and the inner a plus sign, so the
                ' same moment adds to axial stress on one surface and subtracts on the other.
                temp_sigma_b_outer = -.CurvedBeamKouter * moment_tot(kst) * 1000 / .ElasticModZOuter
                temp_sigma_b_inner = .CurvedBeamKinner * moment_tot(kst) * 1000 / .ElasticModZInner

                ' Find the Shear Stress
                Si = 0 ' Max and min shear stresses by loadcase
                ' The shear stress is the largest absolute value of column 2 of every flange and
                ' web factor, times the section shear, over all three plates.
                For k = 1 To UBound(.StressFactorsInnerFlange, 1)
                    Si = Math.Max(System.Math.Abs(.StressFactorsInnerFlange(k, 2) * 1000 _
                                                  * shear_tot(kst)), _
                                  System.Math.Abs(Si))
                Next
                For k = 1 To UBound(.StressFactorsWeb, 1)
                    Si = Math.Max(System.Math.Abs(.StressFactorsWeb(k, 2) * 1000 _
                                                  * shear_tot(kst)), _
                                  System.Math.Abs(Si))
                Next
                For k = 1 To UBound(.StressFactorsOuterFlange, 1)
                    Si = Math.Max(System.Math.Abs(.StressFactorsOuterFlange(k, 2) * 1000 _
                                                  * shear_tot(kst)), _
                                  System.Math.Abs(Si))
                Next

            End With
            sigma_a_b_outer = temp_sigma_a + temp_sigma_b_outer
            sigma_a_b_inner = temp_sigma_a + temp_sigma_b_inner
            ' The comparison uses absolute values but keeps the signed stress, so a compressive
            ' peak stays negative. On a tie the earlier point wins.
            If System.Math.Abs(sigma_a_b_outer) > System.Math.Abs(maximum_sigma_a_b_outer) Then _
                maximum_sigma_a_b_outer = sigma_a_b_outer
            If System.Math.Abs(sigma_a_b_inner) > System.Math.Abs(maximum_sigma_a_b_inner) Then _
                maximum_sigma_a_b_inner = sigma_a_b_inner

            maximum_tor_tot = Math.Max(System.Math.Abs(Si), System.Math.Abs(maximum_tor_tot))

        Next
        For kst = startpt To endpt
            maximum_axial_tot = Math.Max(System.Math.Abs(axial_tot(kst)), maximum_axial_tot)
            maximum_moment_tot = Math.Max(System.Math.Abs(moment_tot(kst)), maximum_moment_tot)
            maximum_shear_tot = Math.Max(System.Math.Abs(shear_tot(kst)), maximum_shear_tot)
        Next

        LoadCombination.Max_fa_fb_outer = maximum_sigma_a_b_outer
        LoadCombination.Max_fa_fb_inner = maximum_sigma_a_b_inner
        LoadCombination.Max_fv = maximum_tor_tot

        ' On equal magnitudes the inner value is chosen.
        If System.Math.Abs(maximum_sigma_a_b_outer) > System.Math.Abs(maximum_sigma_a_b_inner) Then
            rtemp = maximum_sigma_a_b_outer
        Else
            rtemp = maximum_sigma_a_b_inner
        End If
        LoadCombination.Max_fa_fb_stress = rtemp
        LoadCombination.UF_fa_fb_stress = System.Math.Abs(rtemp) / mFallow
        ' Shear is checked against 0.6 of the allowable. For example, Fallow=200 and fv=60 give 60
        ' / 120 = 0.5. A zero mFallow makes both factors Infinity or NaN rather than raising an
        ' error.
        LoadCombination.UF_shear_stress = maximum_tor_tot / (0.6 * mFallow)

        ' Every analysed combination is appended, so running the same combination twice adds it
        ' twice.
        mcLoadCombinations.Add(LoadCombination)

    End Sub

    Private Sub AnalyseLoadComb2D(ByRef lc As cLoadCombination)

        Dim Deflections As Double(,)
        Dim sa_sb As Double(,)
        Dim Loads As Double(,)
        Dim React As Double(,)

        Dim StiffnessAnalysis As cStiffnessAnalysis

        Dim FaTopInner As Double
        Dim FaBottomInner As Double
        Dim FaTopOuter As Double
        Dim FaBottomOuter As Double
        Dim FaMaxBottom, FaMinBottom As Double
        Dim FaBotEccMax, FaBotEccMin As Double
        Dim FaTopEccMax, FaTopEccMin As Double

        StiffnessAnalysis = New cStiffnessAnalysis
        '
        ' Read ANSYS fixed (not rotated) results for given load case
        '
        DebugFileRead(lc)
        '
        ' Cylinder title; outer radius; length; thickness 
        mRing = New cRingStiffener()
        GetRingProperties(mRing)

        Call WriteStructureArrays(StiffnessAnalysis)

        Call WriteLoadArrays(StiffnessAnalysis, lc)

        ' Call Solve2D function of StiffnessAnalysis
        StiffnessAnalysis.Solve2D()

        ' Passes the forces in local coordinates for each beam element
        StiffnessAnalysis.PassElementForces(Loads)
        ' The Pass* calls must follow Solve2D. Structure and load arrays must be written before
        ' Solve2D.
        StiffnessAnalysis.PassDeflections(Deflections)
        StiffnessAnalysis.PassReactions(React)

        ' Display the analysis details
        mAnalysisDetails = ""

        Dim RadialDisp As Double()
        Dim NodeFx As Double = 1000
        ' Moments are scaled by NodeFx squared (1000 * 1000). Axial and shear forces use a single
        ' 1000.
        Dim NodeFy As Double = 1000 * 1000
        Dim NodeRad As Double = 1000

        ' Reactions
        For iNode As Integer = 1 To UBound(React, 1)
            AddAnalysisDetails("React.  Fx= " & React(iNode, 1) & "     Fy= " & React(iNode, 2) * NodeRad & _
                "     Rz= " & React(iNode, 3))
            ' mcRestraints is indexed from 1 by reaction row, so it must hold at least as many
            ' restraints as React has rows. Fy is stored unscaled even though the detail line
            ' shows it multiplied by NodeRad.
            mcRestraints(iNode).reaction_fx = React(iNode, 1)
            mcRestraints(iNode).reaction_fy = React(iNode, 2)
            mcRestraints(iNode).reaction_mz = React(iNode, 3)
        Next

        '
        ' If the model is a 2D model then get the maximum radial deflection
        '
        ReDim RadialDisp(UBound(Deflections, 1))
        For iNode As Integer = 1 To UBound(RadialDisp)
            ' This is the length of the nodal (x, y) displacement, not its projection on the
            ' radius. For example, x=0.003 and y=0.004 give 0.005 * 1000 = 5.
            RadialDisp(iNode) = Math.Sqrt(Deflections(iNode, 1) ^ 2 + Deflections(iNode, 2) ^ 2) * NodeRad
            AddAnalysisDetails("Disp. Node=" & iNode & "  x=" & (Deflections(iNode, 1) * NodeRad).ToString("0.000") & _
                      "  y=" & (Deflections(iNode, 2) * NodeRad).ToString("0.000") & _
                      "   rad=" & RadialDisp(iNode))
        Next
        ' MaxDelta is taken over nodes 1 to UBound, so element 0 of RadialDisp is ignored.
        lc.MaxDelta = fncMaximum_1D_ArrayValue(RadialDisp, 1, UBound(RadialDisp, 1))
        '
        ' Loads(1, 1) = axial; Loads(1, 2) = shear; Loads(1, 3) = moment
        ' (Loads(1, 4) = Delta Ax; (Loads(1, 5) = Delta V; Loads(1, 6) = Delta M
        ' UBound gets the highest array value
        ReDim sa_sb(UBound(Loads, 1), 10)
        Debug.Print("In AnalyseLoadComb*******")

        Debug.Print("Max radial displacement=" & lc.MaxDelta)

        '
        ' AxialLoad/Area
        '  Bending Moment
        ' E Axial
        ' E Bending Moment
        For i As Integer = 1 To UBound(Loads, 1)
            'Axial load
            sa_sb(i, 1) = NodeFx * Loads(i, 1) / mRing.AreaXSA
            'Bending Moment outer surface
            sa_sb(i, 2) = NodeFy * Loads(i, 3) * mRing.CurvedBeamKouter / mRing.ElasticModZOuter
            'Bending Moment inner surface
            sa_sb(i, 3) = NodeFy * Loads(i, 3) * mRing.CurvedBeamKinner / mRing.ElasticModZInner
            ' Stress outer surface
            sa_sb(i, 4) = sa_sb(i, 1) - sa_sb(i, 2)
            ' Stress inner surface
            sa_sb(i, 5) = sa_sb(i, 1) + sa_sb(i, 3)
            AddAnalysisDetails(i & "  S  Ax=" & Loads(i, 1).ToString("0.00") & "  V=" & Loads(i, 2).ToString("0.00") & "S  M=" & Loads(i, 3).ToString("0.00"))
            AddAnalysisDetails("S  fa=" & sa_sb(i, 1).ToString("0.00") & "  fbo=" & sa_sb(i, 2).ToString("0.00") & "  fbi=" & sa_sb(i, 3).ToString("0.00") & _
                    "  fa+fbo=" & sa_sb(i, 4).ToString("0.00") & "  fa+fbi=" & sa_sb(i, 5).ToString("0.00"))
            sa_sb(i, 6) = NodeFx * Loads(i, 4) / mRing.AreaXSA
            sa_sb(i, 7) = NodeFy * Loads(i, 6) * mRing.CurvedBeamKouter / mRing.ElasticModZOuter
            sa_sb(i, 8) = NodeFy * Loads(i, 6) * mRing.CurvedBeamKinner / mRing.ElasticModZInner
            ' E-end forces enter with the opposite sign to the S end (columns 4 and 5), so both
            ' ends report stress with the same sign convention.
            sa_sb(i, 9) = -sa_sb(i, 6) + sa_sb(i, 7)
            sa_sb(i, 10) = -sa_sb(i, 6) - sa_sb(i, 8)
            AddAnalysisDetails(i & "  E  Ax=" & Loads(i, 4).ToString("0.00") & "  V=" & Loads(i, 5).ToString("0.00") & "  M=" & Loads(i, 6).ToString("0.00"))
            AddAnalysisDetails("E  fa=" & sa_sb(i, 6).ToString("0.00") & "  fbo=" & sa_sb(i, 7).ToString("0.00") & "  fbi=" & sa_sb(i, 8).ToString("0.00") & _
                    "  fa+fbo=" & sa_sb(i, 9).ToString("0.00") & "  fa+fbi=" & sa_sb(i, 10).ToString("0.00"))
        Next i

        ' Columns 4 and 9 are the outer surface at the S and E element ends. Their largest
        ' absolute value ends up in Max_fa_fb_outer. Columns 5 and 10 (inner) end up in
        ' Max_fa_fb_inner, whatever the local variable names say.
        FaTopInner = fncMaximumArrayValue(sa_sb, 4, 1, UBound(sa_sb, 1))
        FaBottomInner = fncMinimumArrayValue(sa_sb, 4, 1, UBound(sa_sb, 1))
        FaTopOuter = fncMaximumArrayValue(sa_sb, 5, 1, UBound(sa_sb, 1))
        FaBottomOuter = fncMinimumArrayValue(sa_sb, 5, 1, UBound(sa_sb, 1))
        FaBotEccMax = fncMaximumArrayValue(sa_sb, 9, 1, UBound(sa_sb, 1))
        FaBotEccMin = fncMinimumArrayValue(sa_sb, 9, 1, UBound(sa_sb, 1))
        FaTopEccMax = fncMaximumArrayValue(sa_sb, 10, 1, UBound(sa_sb, 1))
        FaTopEccMin = fncMinimumArrayValue(sa_sb, 10, 1, UBound(sa_sb, 1))

        FaTopInner = Math.Max(System.Math.Abs(FaTopInner), System.Math.Abs(FaBottomInner))
        FaBotEccMax = Math.Max(System.Math.Abs(FaBotEccMax), System.Math.Abs(FaBotEccMin))
        FaMaxBottom = Math.Max(FaTopInner, FaBotEccMax)

        FaTopOuter = Math.Max(System.Math.Abs(FaTopOuter), System.Math.Abs(FaBottomOuter))
        FaTopEccMax = Math.Max(System.Math.Abs(FaTopEccMax), System.Math.Abs(FaTopEccMin))

        FaMinBottom = Math.Max(FaTopOuter, FaTopEccMax)

        Dim Max_fa_fb_stress As Double = Math.Max(FaMaxBottom, FaMinBottom)

        ' In this path the stored maxima are absolute values and never negative.
        ' GetMaxRoarkStresses stores signed values instead, so a report must not assume either
        ' sign.
        lc.Max_fa_fb_outer = FaMaxBottom
        lc.Max_fa_fb_inner = FaMinBottom
        lc.Max_fa_fb_stress = Max_fa_fb_stress
        lc.UF_fa_fb_stress = Max_fa_fb_stress / mFallow

        lc.Max_fv = GetMaxShear2D(mRing, Loads, NodeFx)
        lc.UF_shear_stress = lc.Max_fv / (0.6 * mFallow)
        lc.Ring = mRing

        ' As in the Roark path, the result is appended to mcLoadCombinations. No existing entry is
        ' replaced.
        mcLoadCombinations.Add(lc)
        ' Add the performance details
        m2D_debug = StiffnessAnalysis.CalculationDetails

    End Sub

    Private Function GetMaxShear2D(ByVal Ring As cRingStiffener, ByRef MembForces As Double(,), ByVal u_force As Double) As Double

        Dim i As Integer
        Dim k As Integer
        Dim Si As Double
        Dim maximum_shear As Double = 0

        ' This loops over mNumPoints rows, not UBound(MembForces), so the element force array
        ' needs at least mNumPoints rows. Only column 2 (S-end shear) is used.
        For k = 1 To mNumPoints
            Si = 0 ' Max and min shear stresses by loadcase
            With Ring
                For i = 1 To UBound(.StressFactorsInnerFlange, 1)
                    Si = Math.Max(System.Math.Abs(.StressFactorsInnerFlange(i, 2) * u_force * MembForces(k, 2)), System.Math.Abs(Si))
                Next
                For i = 1 To UBound(.StressFactorsWeb, 1)
                    Si = Math.Max(System.Math.Abs(.StressFactorsWeb(i, 2) * u_force * MembForces(k, 2)), System.Math.Abs(Si))
                Next
                For i = 1 To UBound(.StressFactorsOuterFlange, 1)
                    Si = Math.Max(System.Math.Abs(.StressFactorsOuterFlange(i, 2) * u_force * MembForces(k, 2)), System.Math.Abs(Si))
                Next
            End With
            maximum_shear = Math.Max(maximum_shear, Si)
        Next

        Return maximum_shear

    End Function

#End Region

#Region "Print Output"

    Private Sub PrintOutput_nu(ByVal lc As cLoadCombination)

        Dim s As String
        Dim Reaction As cRestraint

        s = lc.Title & vbCrLf
        s = s & "Reactions" & vbCrLf
        For Each Reaction In mcRestraints
            s = s & CStr(Reaction.Theta) & "   Fx=" & Reaction.Reaction_FX.ToString("0.00") & "   Fy=" & Reaction.Reaction_FY.ToString("0.00") & _
                    "   Mz=" & Reaction.Reaction_MZ.ToString("0.00") & vbCrLf
        Next
        ' A zero mRingOD makes the d/OD ratio Infinity or NaN in the report.
        s = s & "Max radial displacement (d) =" & lc.MaxDelta.ToString("0.000") & "    d/ Ring OD = " & (lc.MaxDelta / mRingOD).ToString("0.000") & vbCrLf
        s = s & "Outer surface.    Max fa+fb = " & lc.Max_fa_fb_outer.ToString("0.000") & "      Inner surface = " & lc.Max_fa_fb_inner.ToString("0.000") & vbCrLf
        s = s & "Max shear = " & lc.Max_fv.ToString("0.00") & "     Max fa+fb = fmax = " & lc.Max_fa_fb_stress.ToString("0.000") & "      fmax/Fallow = " & _
                        lc.UF_fa_fb_stress.ToString("0.000") & vbCrLf

        'Display report info
        txtResult.Text += s & vbCrLf

        ' The same m2D_debug text is appended after every combination printed until another 2D
        ' analysis replaces it.
        txtResult.Text += m2D_debug & vbCrLf

    End Sub

#End Region

End Class
