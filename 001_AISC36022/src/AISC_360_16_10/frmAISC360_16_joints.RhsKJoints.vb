' Computes connection capacities for rectangular hollow-section truss joints on this form: K-gap
' and K-overlap axial capacities from Table K3.2, and out-of-plane moment capacity for brace 1.
' All routines share form-level arrays indexed 0 for the chord and 1 and 2 for the braces.
' GetSectionProperties fills the section objects and the β, βeop, Be and η ratios that the
' capacity routines read, so it has to run before them. Each check applies the LRFD factor or the
' ASD divisor according to mDesignMethod. The governing value and its equation label go into
' mP_c/mP_c_case or mMc_op/mMc_op_case, every step is echoed through AddCalcDetails, and a
' negative result is zeroed and reported as a cMessageJoint in mcMessages.
Option Explicit On

Imports UserData_NET
Imports ExtendedRichTextBox

Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form



#Region "AISC Table K3.2 RHS K-gap joint with inter brace gaps"

    Private Sub Calc_RHS_Kgap()

        ' i is the brace index (1, then 2) and k walks the four candidate slots: 0 for K3-7, 1 for
        ' K3-8, 2 for K3-9 and 3 for sidewall shear.
        Dim i, k As Short
        ' Slots 1 to 3 hold -1 when their check does not apply, so the minimum search below can
        ' skip them.
        Dim Pc_calcs(3) As Double
        Dim PconForShear, F As Double

        AddCalcDetails("Table K3.2 K gap")

        AddCalcDetails("βeff = " & mBeta_eff.ToString("0.00"))
        AddCalcDetails("Be (1) = " & (mBe_b(1) * mcvL).ToString("0.00"))
        AddCalcDetails("β (1) = " & mBeta(1).ToString("0.00"))
        AddCalcDetails("βeop (1) = " & mBeta_eop(1).ToString("0.00"))
        AddCalcDetails("η (1) = " & mNeta(1).ToString("0.00"))
        AddCalcDetails("Be (2) = " & (mBe_b(2) * mcvL).ToString("0.00"))
        AddCalcDetails("β (2) = " & mBeta(2).ToString("0.00"))
        AddCalcDetails("βeop (2) = " & mBeta_eop(2).ToString("0.00"))
        AddCalcDetails("η (2) = " & mNeta(2).ToString("0.00"))
        AddCalcDetails("")

        ' mQf_Kgap_RHS has to be set here before fnc_K3_7 runs, because K3-7 multiplies by it.
        mQf_Kgap_RHS = fnc_Qf_RHS(0)

        AddCalcDetails("")
        ' The chord sidewall shear is computed once and shared by both braces; each brace divides
        ' it by its own sin θ in fncTblK32_Check_K3_G4.
        PconForShear = fnc_Table_K3_2_Shear()

        'Brace 1
        AddCalcDetails("Brace 1")
        i = 1
        ' K3-7 is always evaluated and seeds the minimum, so it is the one candidate that is never
        ' skipped.
        Pc_calcs(0) = fnc_K3_7(i)
        AddCalcDetails("(K3-7) Pc = " & (Pc_calcs(0) * mcvP).ToString("0.00"))
        Pc_calcs(1) = CType(fncTblK32_Check_K3_8(i), Double)
        Pc_calcs(2) = CType(fncTblK32_Check_K3_9(i), Double)
        Pc_calcs(3) = CType(fncTblK32_Check_K3_G4(i, PconForShear), Double)

        ' A negative K3-7 means the shared Qf went negative, so the brace gets zero capacity and
        ' the other candidates are ignored.
        If Pc_calcs(0) < 0 Then  'neg pconn basically means tension
            mP_c_case(i) = "(K3-7)"
            mP_c(i) = 0
            AddCalcDetails("ERROR. Qf and (K3-7) are negative. Pc = zero")
            Dim oMessage As New cMessageJoint
            oMessage.Message = "**  Qf and (K3-7) are negative. Pc = zero."
            mcMessages.Add(oMessage)
        Else  'find smallest of the, neglect k6 (=-1), k4, assumign that 0< beta <85, so K2 is not used

            ' Example: candidates {500, -1, 420, 610} skip the -1 slot and give F = 420, which the
            ' next loop labels "(K3-9)".
            F = Pc_calcs(0)

            For k = 1 To 3
                If Pc_calcs(k) <> -1 Then F = Math.Min(Pc_calcs(k), F)
            Next k

            ' Exact equality works because F was copied from one of the array entries; on a tie
            ' the lowest slot wins, so K3-7 takes precedence.
            For k = 0 To 3  'this for loop finds where the smallest value comes from and reports it
                If Pc_calcs(k) = F Then
                    Select Case k
                        Case 0
                            mP_c_case(i) = "(K3-7)"
                        Case 1
                            mP_c_case(i) = "(K3-8)"
                        Case 2
                            mP_c_case(i) = "(K3-9)"
                        Case 3
                            mP_c_case(i) = "G.4 shear"
                    End Select
                    Exit For
                End If
            Next k

            mP_c(i) = F

        End If

        AddCalcDetails("Pc 1 = " & (mP_c(i) * mcvP).ToString("0.00") & "    " & mP_c_case(i))

        AddCalcDetails(vbNewLine)
        AddCalcDetails("Brace 2")
        '  Brace 2
        i = 2
        ' Brace 2 repeats the brace 1 steps exactly and reuses the same Pc_calcs array,
        ' overwriting all four slots.
        Pc_calcs(0) = fnc_K3_7(i)
        AddCalcDetails("(K3-7) Pc = " & (Pc_calcs(0) * mcvP).ToString("0.00"))
        Pc_calcs(1) = CType(fncTblK32_Check_K3_8(i), Double)
        Pc_calcs(2) = CType(fncTblK32_Check_K3_9(i), Double)
        Pc_calcs(3) = CType(fncTblK32_Check_K3_G4(i, PconForShear), Double)

        If Pc_calcs(0) < 0 Then  'neg pconn basically means tension
            mP_c_case(i) = "(K3-7)"
            mP_c(i) = 0
            AddCalcDetails("ERROR. Qf and (K3-7) are negative. Pc = zero")
            Dim oMessage As New cMessageJoint
            oMessage.Message = "**  Qf and (K3-7) are negative. Pc = zero."
            mcMessages.Add(oMessage)
        Else  'find smallest of the, neglect k6 (=-1), k4, assumign that 0< beta <85, so K2 is not used


            F = Pc_calcs(0)

            For k = 1 To 3
                If Pc_calcs(k) <> -1 Then F = Math.Min(Pc_calcs(k), F)
            Next k

            For k = 0 To 3  'this for loop finds where the smallest value comes from and reports it
                If Pc_calcs(k) = F Then
                    Select Case k
                        Case 0
                            mP_c_case(i) = "(K3-7)"
                        Case 1
                            mP_c_case(i) = "(K3-8)"
                        Case 2
                            mP_c_case(i) = "(K3-9)"
                        Case 3
                            mP_c_case(i) = "G.4 shear"
                    End Select
                    Exit For
                End If
            Next k

            mP_c(i) = F

        End If

        AddCalcDetails("Pc 2 = " & (mP_c(i) * mcvP).ToString("0.00") & "    " & mP_c_case(i))
        AddCalcDetails(vbNewLine)

    End Sub

    ''' <summary>
    ''' Returns a boxed Double, which the caller converts back with CType. -1 marks the check as
    ''' skipped.
    ''' </summary>
    Private Function fncTblK32_Check_K3_8(ByVal i As Integer) As Object
        Dim F As Double
        ' Chord-face punching (K3-8) is checked only when the branch is narrower than the chord's
        ' flat width B - 2t and the branch is not square.
        If mB(i) < (mB(0) - 2 * mt(0)) Then    'the minus 2 * mt(j) is correct. Dont change it. 6.7.13
            If mB(i) <> mH(i) Then
                F = fnc_K3_8(CShort(i))
                AddCalcDetails("(K3-8) Pc = " & (F * mcvP).ToString("0.00"))
            Else
                F = -1
                AddCalcDetails("(K3-8) not checked, square branch")
            End If
        Else
            F = -1
            AddCalcDetails("(K3-8) not checked, Bb >= B-2t ")
        End If
        Return F
    End Function

    Private Function fncTblK32_Check_K3_9(ByVal i As Integer) As Object
        Dim F As Double
        ' The branch local-yield check (K3-9) applies only to chords with B/t below 15. Example: B
        ' = 200, t = 10 gives 20, so it is skipped.
        If mB(0) / mt(0) < 15 Then
            If mB(i) <> mH(i) Then
                F = fnc_K3_9(CShort(i))
                AddCalcDetails("(K3-9) Pc = " & (F * mcvP).ToString("0.00"))
            Else
                F = -1
                AddCalcDetails("(K3-9) not checked, square branch")
            End If
        Else
            F = -1
            AddCalcDetails("(K3-9) not checked, B/t >= 15 ")
        End If
        Return F
    End Function

    ''' <summary>
    ''' Converts the chord sidewall shear into brace axial capacity. Example: θ = 30° gives sin =
    ''' 0.5, so Pc = 2 × Vcweb. A square chord returns -1 instead.
    ''' </summary>
    Private Function fncTblK32_Check_K3_G4(ByVal i As Integer, ByVal Vcweb As Double) As Object
        Dim F As Double
        If mB(0) <> mH(0) Then
            ' Math.Sin takes radians, so mTheta must be held in radians.
            F = 1 / Math.Sin(mTheta(i)) * Vcweb
            AddCalcDetails("Chord sidewall shear Pc = " & (F * mcvP).ToString("0.00"))
        Else
            F = -1
            AddCalcDetails("Chord sidewall shear not checked. Chord is square")
        End If
        Return F
    End Function

    ''' <summary>
    ''' Chord plastification capacity. Example: Fy = 350, t = 10, βeff = 0.5, γ = 16, Qf = 1 and θ =
    ''' 90° give 350·100·9.8·0.5·4 = 686000 nominal, and 617400 under LRFD.
    ''' </summary>
    Private Function fnc_K3_7(ByVal i As Short) As Double
        Dim Pc As Double
        '10-185
        Pc = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * 9.8 * mBeta_eff * mGamma ^ 0.5 * mQf_Kgap_RHS

        If mDesignMethod = "LRFD" Then
            Return 0.9 * Pc
        Else
            Return Pc / 1.67
        End If
    End Function

    Private Function fnc_K3_8(ByVal i As Short) As Double
        Dim Pc As Double

        ' Uses chord Fy, t and B with the brace's η, β and βeop, so GetSectionProperties must
        ' already have filled those arrays.
        Pc = 1 / Math.Sin(mTheta(i)) * 0.6 * mFy(0) * mt(0) * mB(0) * (2 * mNeta(i) + mBeta(i) + mBeta_eop(i))

        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If
    End Function

    Private Function fnc_K3_9(ByVal i As Short) As Double
        Dim Pc As Double

        ' Unlike K3-7 and K3-8, this uses the branch's own Fy, t and dimensions, together with its
        ' effective width mBe_b(i).
        Pc = mFy(i) * mt(i) * (2 * mH(i) + mB(i) + mBe_b(i) - 4 * mt(i))

        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If
    End Function


#End Region

#Region "AISC Table K3.2 RHS Koverlap joint"

    Private Sub Calc_RHS_Koverlap()

        Dim i, j As Integer

        ' The overlap equations are written for the overlapping brace, so capacity is computed for
        ' i = 2 first and then scaled to j = 1.
        i = 2 'overlapping brace
        j = 1 'overlapped brace

        AddCalcDetails(vbNewLine & "Table K3.2 RHS overlap")
        AddCalcDetails("Bej (1) = " & (mBe_b(j) * mcvL).ToString("0.00"))
        AddCalcDetails("Bei (2) = " & (mBe_b(i) * mcvL).ToString("0.00"))
        AddCalcDetails("")

        ' The overlap ratio is in percent. Ratios below 25 or above 100 match no branch, so
        ' mP_c(i) and mP_c_case(i) keep whatever they already held.
        If mOverlapRatio >= 25 And mOverlapRatio < 50 Then
            ' K3-10 scales the sidewall term by Ov/50. At exactly 50 % it equals K3-11, so the
            ' capacity is continuous where the ranges meet.
            mP_c(i) = fnc_K3_10(CShort(j), CShort(i))
            mP_c_case(i) = "(K3-10)"
            AddCalcDetails("(K3-10) Pc = " & (mP_c(i) * mcvP).ToString("0.00"))
        ElseIf mOverlapRatio >= 50 And mOverlapRatio < 80 Then
            mP_c(i) = fnc_K3_11(CShort(j), CShort(i))
            mP_c_case(i) = "(K3-11)"
            AddCalcDetails("(K3-11) Pc = " & (mP_c(i) * mcvP).ToString("0.00"))
        ElseIf mOverlapRatio >= 80 And mOverlapRatio <= 100 Then
            mP_c(i) = fnc_K3_12(CShort(j), CShort(i))
            mP_c_case(i) = "(K3-12)"
            AddCalcDetails("(K3-12) Pc = " & (mP_c(i) * mcvP).ToString("0.00"))
        End If

        ' A negative overlapping capacity zeroes both braces, since the overlapped brace's value
        ' is derived from it.
        If mP_c(i) < 0 Then
            mP_c(i) = 0
            mP_c(j) = 0
            AddCalcDetails("ERROR: " & mP_c_case(i) & "Pc < zero. Pc set to be zero")
            Dim oMessage As New cMessageJoint
            oMessage.Message = "**  Pc is negative. Pc = zero."
            mcMessages.Add(oMessage)
        Else
            ' Scales by the ratio of yield force Fy·A. Example: if brace 1 has half the Fy·A of
            ' brace 2, then Pc(1) = 0.5 × Pc(2).
            mP_c(j) = mP_c(i) * mFy(j) * mSect(j).Area / (mFy(i) * mSect(i).Area)
            mP_c_case(j) = "(K3-13)"

            AddCalcDetails("Table K3.2 K overlapped")
        End If

        AddCalcDetails("Pc j (=brace 1, o'lapped) = " & (mP_c(j) * mcvP).ToString("0.00"))
        AddCalcDetails("Pc i (=brace 2, o'lapping) = " & (mP_c(i) * mcvP).ToString("0.00"))
        AddCalcDetails("")

    End Sub

    Private Function fnc_K3_10(ByVal j As Short, ByVal i As Short) As Double
        Dim Pc As Double

        ' mOverlapRatio is used as a percentage here, matching the 25/50/80/100 limits in the
        ' caller.
        Pc = mFy(i) * mt(i) * (mOverlapRatio / 50 * (2 * mH(i) - 4 * mt(i)) + mBe_b(i) + mBe_b(j))

        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If
    End Function

    Private Function fnc_K3_11(ByVal j As Short, ByVal i As Short) As Double
        Dim Pc As Double

        Pc = mFy(i) * mt(i) * (2 * mH(i) - 4 * mt(i) + mBe_b(i) + mBe_b(j))

        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If
    End Function

    Private Function fnc_K3_12(ByVal j As Short, ByVal i As Short) As Double
        Dim Pc As Double

        ' Differs from K3-11 only in using the full branch width mB(i) in place of the effective
        ' width mBe_b(i).
        Pc = mFy(i) * mt(i) * (2 * mH(i) - 4 * mt(i) + mB(i) + mBe_b(j))

        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If
    End Function

#End Region

#Region "AISC Section K4"

    ''' <summary>
    ''' Uses K4-7 alone for brace 1, with no comparison against other limits.
    ''' </summary>
    Private Sub Calc_RHS_Moments()
        AddCalcDetails("Table K4.2 HSS/RHS out of plane moment capacity")

        Dim i As Short
        Dim Mc As Double

        i = 1 ' Out of plane moment is only for brace 1
        Mc = fnc_K4_7(i)
        AddCalcDetails("(K4-7) Mc = " & (Mc * mcvM).ToString("0.00"))

        mMc_op(i) = Mc
        mMc_op_case(i) = "(K4-7)"
        AddCalcDetails("Mc-op 1 = " & (mMc_op(i) * mcvM).ToString("0.00") & "    " & mMc_op_case(i))
        AddCalcDetails("")
    End Sub

    Private Sub Calc_RHS_Moments1()
        AddCalcDetails("Table K4.2 HSS/RHS out of plane moment capacity")

        Dim i As Short
        Dim Mc1, Mc2 As Double
        Dim sCase0 As String

        i = 1 ' Out of plane moment is only for brace 1

        Mc1 = fnc_K4_7(i)
        AddCalcDetails("(K4-7) Mc = " & (Mc1 * mcvM).ToString("0.00"))

        ' The J10 label is chosen with the same mL_end > mH(0) test that picks the 5T or 2.5T
        ' multiplier inside fnc_360_10_K3_10.
        Mc2 = fnc_360_10_K3_10(i)

        If mL_end > mH(0) Then
            sCase0 = "(J10-2)"
            AddCalcDetails("(J10-2) Mc = Φ / Ω* (Fy.T(B - T)(Hb + 5T) = " & (Mc2 * mcvM).ToString("0.00"))
        Else
            sCase0 = "(J10-3)"
            AddCalcDetails("(J10-3) Mc = Φ / Ω* (Fy.T(B - T)(Hb + 2.5 T) = " & (Mc2 * mcvM).ToString("0.00"))
        End If

        mMc_op(i) = Math.Min(Mc1, Mc2)

        ' When both values are equal, the label is K4-7.
        If mMc_op(i) = Mc1 Then mMc_op_case(i) = "(K4-7)" Else mMc_op_case(i) = sCase0

        AddCalcDetails("Mc-op 1 = " & (mMc_op(i) * mcvM).ToString("0.00") & "    " & mMc_op_case(i))
        AddCalcDetails("")
    End Sub


    Private Sub Calc_RHS_Moments_Use_360_10()
        ' this uses 360-10 functions to cover the RHS cases that are not presented in360-16 

        Dim Mc_all() As Double
        Dim i, k As Short
        Dim F As Double
        Dim bHave_Kolap_or_Kgap As Boolean = True

        AddCalcDetails(vbNewLine & "RHS out of plane moment capacity")
        AddCalcDetails(vbNewLine & "This uses 360-10 functions to cover those not presented in 360-16")

        'Brace 1

        ReDim Mc_all(3)
        i = 1

        ' β ≤ 0.85 evaluates only 360-10 K3-9 (slot 0); β > 0.85 evaluates K3-10 and K3-11 (slots
        ' 1 and 2). K4-7 in slot 3 is always included, and each unused slot holds -1.
        If mBeta(i) <= 0.85 Then  'Case 1
            Mc_all(0) = fnc_360_10_K3_9(i)

            AddCalcDetails("360-10 (K3-9) Mc = " & (Mc_all(0) * mcvM).ToString("0.00"))
            bHave_Kolap_or_Kgap = True
        Else
            Mc_all(0) = -1
            AddCalcDetails("360-10 (K3-9) not calculated, β > 0.85")
            bHave_Kolap_or_Kgap = False
        End If

        If mBeta(i) > 0.85 Then  'Case 2
            Mc_all(1) = fnc_360_10_K3_10(i)
            AddCalcDetails("360-10 (K3-10) Mc = " & (Mc_all(1) * mcvM).ToString("0.00"))
        Else
            Mc_all(1) = -1
            AddCalcDetails("(360-10 K3-10) not calculated, β < 0.85")
        End If

        If mBeta(i) > 0.85 Then  'Case 3
            Mc_all(2) = fnc_360_10_K3_11(i)
            AddCalcDetails("360-10 (K3-11) Mc = " & (Mc_all(2) * mcvM).ToString("0.00"))
        Else
            Mc_all(2) = -1
            AddCalcDetails("360-10 (K3-11) not calculated, β < 0.85")
        End If

        Mc_all(3) = fnc_K4_7(i)

        AddCalcDetails("360-10 (K3-12) = 360-16 (K4-7)  Mc = " & (Mc_all(3) * mcvM).ToString("0.00"))

        ' This zero-capacity branch is reachable only when β ≤ 0.85, because otherwise slot 0
        ' holds the -1 sentinel and the flag is False.
        If bHave_Kolap_or_Kgap And Mc_all(0) <= 0 Then  'neg pconn basically means tension. Mc_all(0) is 360-10 (K3-9) calcs
            mMc_op_case(i) = "(K3-9)"
            mMc_op(i) = 0

            AddCalcDetails("ERROR. Qf is negative. Pc = zero")
            Dim oMessage As New cMessageJoint
            oMessage.Message = "**  Qf (K3-9) is negative. Pc = zero."
            mcMessages.Add(oMessage)
        Else

            'find largest
            F = 0
            For k = 0 To 3
                ' Sentinels of -1 never pass the >= 0 test, so F starts the minimum search at the
                ' largest real candidate.
                If Mc_all(k) >= F Then F = Mc_all(k)
            Next

            'find smallest
            For k = 0 To 3
                ' Example: β = 0.9 with {-1, 120, 90, 150} gives a maximum of 150, then a minimum
                ' of 90 labelled "360-10(K3-11)".
                If Mc_all(k) <> -1 Then F = Math.Min(F, Mc_all(k))  'neglect 360-10 (K3-9) not checked because β > 0.85 =-1
            Next k

            'Find where the smallest comes from  
            For k = 0 To 3  'this for loop finds where the smallest value comes from and reports it
                ' Exact comparison matches because F is one of the stored values; the lowest index
                ' wins on ties.
                If Mc_all(k) = F Then

                    Select Case k
                        Case 0
                            mMc_op_case(i) = "360-10(K3-9)"
                        Case 1
                            mMc_op_case(i) = "360-10(K3-10)"
                        Case 2
                            mMc_op_case(i) = "360-10(K3-11)"
                        Case 3
                            mMc_op_case(i) = "360-16(K4-7)"
                    End Select

                    Exit For
                End If
            Next k

            mMc_op(i) = F


        End If

        AddCalcDetails("Mc-op 1 = " & (mMc_op(i) * mcvM).ToString("0.00") & "    " & mMc_op_case(i))
        AddCalcDetails(vbNewLine)

    End Sub

    Private Function fnc_360_10_K3_9(ByVal i As Short) As Double
        Dim Mc As Double

        ' The (1 - β) denominators stay positive only because the caller evaluates this when β ≤
        ' 0.85. The result also depends on mQf_TYX_RHS already being set.
        Mc = (mFy(0) * mt(0) ^ 2 * (0.5 * mH(i) * (1 + mBeta(i)) / (1 - mBeta(i)) _
                                    + Math.Sqrt(2 * mB(0) * mB(i) * (1 + mBeta(i)) / (1 - mBeta(i))) _
                                    ) _
                                    * mQf_TYX_RHS _
                                    )

        If mDesignMethod = "LRFD" Then
            Return 1 * Mc
        Else
            Return Mc / 1.5
        End If

    End Function

    Private Function fnc_360_10_K3_10(ByVal i As Short) As Double
        Dim Mc0, Mc1, Mc2 As Double

        If mL_end > mH(0) Then
            ' The multiplier on chord thickness is 5 when mL_end exceeds the chord depth, and 2.5
            ' otherwise.
            Mc1 = 5
        Else
            Mc1 = 2.5
        End If

        Mc0 = mFy(0)
        Mc2 = Mc0 * mt(0) * (mB(0) - mt(0)) * (mH(i) + Mc1 * mt(0))

        If mDesignMethod = "LRFD" Then
            Return 1 * Mc2
        Else
            Return Mc2 / 1.5
        End If
    End Function

    Private Function fnc_360_10_K3_11(ByVal i As Short) As Double
        Dim Mc As Double

        ' The plastic modulus is reduced by a term in (1 - Be/B)². When Be equals B the reduction
        ' is zero and Mc = Fy·Wpl_2.
        Mc = mFy(i) * (mSect(i).Wpl_2 - 1 / 2 * (1 - mBe_b(i) / mB(i)) ^ 2 * mB(i) ^ 2 * mt(i))

        If mDesignMethod = "LRFD" Then
            Return 0.95 * Mc
        Else
            Return Mc / 1.58
        End If
    End Function

    Private Function fnc_K4_7(ByVal i As Short) As Double
        Dim Mc As Double

        ' Depends on the chord's B, H and t; the brace enters only through its depth mH(i).
        Mc = 2 * mFy(0) * mt(0) * (mH(i) * mt(0) + Math.Sqrt(mB(0) * mH(0) * mt(0) * (mB(0) + mH(0))))

        If mDesignMethod = "LRFD" Then
            Return 1 * Mc
        Else
            Return Mc / 1.5
        End If

    End Function

#End Region

    Private Sub GetSectionProperties()
        Dim i As Short
        Dim mMember As cSectionPropsCHS_RHS

        ' Index 0 is the chord, so the loop covers the chord plus mNumBraces braces.
        For i = 0 To mNumBraces
            'SECT
            mMember = New cSectionPropsCHS_RHS

            If mIsCHS = True Then
                mMember.Depth = mH(i)
                mMember.Thickness = mt(i)
                mMember.GetProperties("O", 0)
            Else
                mMember.Depth = mH(i)
                mMember.Breadth = mB(i)
                mMember.Thickness = mt(i)
                mMember.GetProperties("RHS", 0)

                ' For standard RHS, the chord's computed area and elastic modulus are replaced by
                ' values from mS_chord0, divided by fixed factors. This happens only while
                ' mIsChordSet is True.
                If mIsStandardRHS = True Then

                    Select Case i
                        Case 0  'chord
                            If mIsChordSet = True Then
                                mMember.Area = mS_chord0.Area / 645.16
                                mMember.Wel_1 = mS_chord0.Zxx / 16387.064
                            End If
                        Case 1  'brace 1
                        Case 2
                    End Select
                End If
            End If

            ' mSect keeps the new object, so later code such as fnc_Uchord and Calc_RHS_Koverlap
            ' reads these properties.
            mSect(i) = mMember

            '---------------Beta---Note mBeta(0) = 1
            mBeta(i) = mB(i) / mB(0)
            ' Example: β = 0.6 and γ = 10 give min(0.3, 0.6) = 0.3.
            mBeta_eop(i) = Math.Min(5 * mBeta(i) / mGamma, mBeta(i))

            mBe_b(i) = fnc_Beo(i)
            ' η is brace depth projected along the chord (H / sin θ), divided by chord width.
            mNeta(i) = mH(i) / Math.Sin(mTheta(i)) / mB(0)

        Next i

        ' Resetting the flag means a later call uses the calculated chord properties unless
        ' mS_chord0 is applied again.
        mIsChordSet = False

    End Sub

    Private Function fnc_Uchord() As Double
        Dim U1, U2, U3, U4, F As Double
        Dim s As String
        Dim Pr, Mr As Double

        ' LRFD uses the full chord Fy as the stress capacity, while ASD uses 0.6·Fy.
        If mDesignMethod = "LRFD" Then
            F = mFy(0)
        Else
            F = 0.6 * mFy(0)
        End If

        ' Pr and Mr are utilisation ratios, so U3 is dimensionless. Example: 0.4 + 0.2 = 0.6.
        Pr = mP_r(0) / (F * mSect(0).Area)
        Mr = mMr_ip(0) / (F * mSect(0).Wel_1)
        U3 = Pr + Mr

        AddCalcDetails("Calculating chord factor U")
        AddCalcDetails("Fc used = " & (F * mcvF).ToString("0.00"))
        AddCalcDetails("Pro = Pr for chord = " & mP_r(0) * mcvP)
        AddCalcDetails("Mro = Mr-ip for chord = " & mMr_ip(0) * mcvM)
        AddCalcDetails("Pro/Fc.Ag = " & Pr.ToString("0.00") & "     Mro/Fc.El mod = " & Mr.ToString("0.00"))
        AddCalcDetails("U = Pro/Fc.Ag  +  Mro/Fc.El mod = " & U3.ToString("0.00"))

        ' for report only
        If U3 <= 0 Then
            mConnectingSurfaceIsTension = True
        Else
            mConnectingSurfaceIsTension = False
        End If

        ' The sign of U3 only drives the tension flag above. Callers always receive a non-negative
        ' U.
        Return Math.Abs(U3)


    End Function

    ''' <summary>
    ''' Blanks the output and result labels and hides the pass/fail indicators before a new
    ''' calculation is displayed.
    ''' </summary>
    Private Sub ClearResults()

        lblOut_4.Text = ""
        lblOut_5.Text = ""
        lblOut_6.Text = ""
        lblOut_7.Text = ""
        lblOut_8.Text = ""
        lblOut_9.Text = ""
        lblOut_10.Text = ""

        lblRes_10.Text = ""
        lblRes_11.Text = ""
        lblRes_12.Text = ""
        lblRes_13.Text = ""
        lblRes_14.Text = ""

        lblRes_20.Text = ""
        lblRes_21.Text = ""
        lblRes_22.Text = ""
        lblRes_23.Text = ""
        lblRes_24.Text = ""

        lblRes_30.Text = ""
        lblRes_31.Text = ""
        lblRes_32.Text = ""
        lblRes_33.Text = ""
        lblRes_34.Text = ""

        lblRes_40.Text = ""
        lblRes_41.Text = ""
        lblRes_42.Text = ""
        lblRes_43.Text = ""
        lblRes_44.Text = ""
        lblRes_45.Text = ""

        lblPassFail_0.Visible = False
        lblPassFail_1.Visible = False
        lblPassFail_2.Visible = False
        lblPassFail_3.Visible = False
        lblPassFail_4.Visible = False
    End Sub

    Private Sub ClearAllVariables()
        '----------- 0 = chord, 1 = brace 1, 2 = brace 2
        '------------Brace 1 is the overlapped brace (and only brace when TYK connection selected), Brace 2 is the overlapping brace
        Dim i As Short

        ' Resets the chord and both brace slots. The scalar lengths and joint-type flags are
        ' cleared inside the same loop.
        For i = 0 To 2
            mH(i) = 0
            mB(i) = 0
            mt(i) = 0
            mFy(i) = 0
            mTheta(i) = 0

            mP_r(i) = 0
            mMr_ip(i) = 0
            mMr_op(i) = 0

            mL_end = 0
            mLp_Overlap = 0

            mIs_TY = False
            mIs_X = False
            mIs_Kgap = False
            mIs_Kolap = False
            mIs_2KT = False

        Next i

    End Sub

End Class
End Namespace
