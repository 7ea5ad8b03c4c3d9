' Works out the available strengths of welded HSS truss joints with round (CHS) and rectangular
' (RHS) chords, writing a calculation log through AddCalcDetails as it goes. Each equation is
' scaled by the factor chosen from mDesignMethod: multiplied for "LRFD" and divided by a safety
' factor otherwise. Where several limit states apply, the governing (lowest) value is kept.
' Results go into the shared arrays mP_c, mP_c_case, mMc_ip and mMc_op and their case labels, and
' zeroed results add a cMessageJoint to mcMessages. The formulas read state the caller must fill
' in beforehand, such as m_Qf_CHS, mGamma, mBeta, mNeta, mBeta_eop and mBe_b.
Imports SecureOnCloudClient

Namespace AISC_360_16_10
Partial Public Class frmAISC360_16_joints
    Inherits Form

    ' mt(0) - chord thickness     .      mt(1) - Brace 1 thickness
    ' mH(0) - chord depth     .      mH(1) - Brace 1 depth
    ' mB(0) - chord width     .      mB(1) - Brace 1 width
    ' mFy(0) - chord fy     .      mFy(1) - Brace 1 Fy



    Private Function fnc_Qf_CHS() As Double

        ' Returns the chord stress factor for round chords and logs it. Callers read the factor
        ' through m_Qf_CHS, so that field must hold the result before any K3/K4 equation that uses
        ' it is run.
        AddCalcDetails("Qf  O HSS (CHS)")
        AddCalcDetails("U chord = " & mU_chord.ToString("0.00"))
        Dim Qf As Double
        If mConnectingSurfaceIsTension = True Then
            Qf = 1.0
            AddCalcDetails("Chord connecting surface is in tension")
        Else
            ' Example: U = 0.5 gives 1 - 0.3*0.5*1.5 = 0.775. U = 1.5 gives 1 - 1.125 = -0.125,
            ' and the strength routines test for that later with Qf <= 0.
            Qf = 1 - 0.3 * mU_chord * (1 + mU_chord)
            AddCalcDetails("Chord connecting surface is in compression")
        End If
        AddCalcDetails("Qf = " & Qf.ToString("0.00"))
        AddCalcDetails("")

        Return Qf

    End Function

    ''' <summary>
    ''' Pc = 0.6·Fy0·t0·π·Db·(1+sinθ)/(2·sin²θ) for brace i, with θ in radians because Math.Sin is
    ''' used. At θ = 90° the angle term is (1+1)/2 = 1. LRFD uses ×0.95, ASD ÷1.58.
    ''' </summary>
    Private Function fnc_K3_1(ByVal i As Short) As Double

        Dim Pc = 0.6 * mFy(0) * mt(0) * Math.PI * mH(i) * (1 + Math.Sin(mTheta(i))) / (2 * Math.Sin(mTheta(i)) ^ 2)
        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If

    End Function

    ''' <summary>
    ''' Scales with chord t0², the brace's β² term, γ^0.2 and m_Qf_CHS, so a negative Qf gives a
    ''' negative Pc that is returned unchanged.
    ''' </summary>
    Private Function fnc_K3_2(ByVal i As Short) As Double

        Dim Pc = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * (3.1 + 15.6 * mBeta(i) ^ 2) * (mGamma ^ 0.2) * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * Pc
        Else
            Return Pc / 1.67
        End If

    End Function

    ''' <summary>
    ''' The 1/(1 - 0.81β) term grows quickly as β rises. For β = 1 it is 5.7/0.19 = 30 times the
    ''' base value.
    ''' </summary>
    Private Function fnc_K3_3(ByVal i As Short) As Double

        Dim Pc = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * 5.7 / (1 - 0.81 * mBeta(i)) * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * Pc
        Else
            Return Pc / 1.67
        End If

    End Function

    ''' <summary>
    ''' Only the compression brace is computed from (K3-4). The tension brace is set so that both
    ''' braces carry the same force component across the chord: Pt·sinθt = Pc·sinθc. Example: Pc =
    ''' 100, θc = 45°, θt = 60° gives 100*0.7071/0.8660 = 81.6.
    ''' </summary>
    Private Sub Calc_CHS_K()
        AddCalcDetails("Table K3.1 CHS K ")
        Dim Qg As Double = fnc_Qg_CHS()
        AddCalcDetails("Qg = " & Qg.ToString("0.00"))
        Dim P_Compression_Brace As Short
        Dim P_Tension_brace As Short
        ' A positive mP_r(1) makes brace 1 the compression brace. Zero or negative makes brace 2
        ' the compression brace.
        If mP_r(1) > 0 Then
            P_Compression_Brace = 1
            P_Tension_brace = 2
        Else
            P_Compression_Brace = 2
            P_Tension_brace = 1

        End If
        ' Brace indices are kept in fields so later reporting knows which brace took which role.
        m_CHS_K_CompressionBrace = P_Compression_Brace
        m_CHS_K_TensionBrace = P_Tension_brace

        mP_c(P_Compression_Brace) = fnc_K3_4(P_Compression_Brace, Qg)

        mP_c_case(P_Compression_Brace) = "(K3-4)"
        ' Derived from the compression value before that value is clamped below. With both sines
        ' positive, a non-positive compression result also gives a non-positive tension result.
        mP_c(P_Tension_brace) = mP_c(P_Compression_Brace) * Math.Sin(mTheta(P_Compression_Brace)) / Math.Sin(mTheta(P_Tension_brace))
        mP_c_case(P_Tension_brace) = "(K3-5)"

        ' Each brace is zeroed and flagged on its own, so both can be zeroed in one call.
        If mP_c(P_Compression_Brace) <= 0 Then
            mP_c(P_Compression_Brace) = 0
            Dim msg As New cMessageJoint
            msg.Message = "** (K3-4) Qf is negative. Pc = zero."
            mcMessages.Add(msg)
            AddCalcDetails("Error (K3-4) is -ve. Pc = zero")
        End If
        If mP_c(P_Tension_brace) <= 0 Then
            mP_c(P_Tension_brace) = 0
            Dim msg As New cMessageJoint
            msg.Message = "** (K3-5) Qf is negative. Pc = zero."
            mcMessages.Add(msg)
        End If
        AddCalcDetails("(Compression brace is brace " & P_Compression_Brace)
        ' Strengths are stored in internal units and multiplied by mcvP only for display.
        AddCalcDetails("(K3-4) Pc = " & (mP_c(P_Compression_Brace) * mcvP).ToString("0.00") & "    " & mP_c_case(P_Compression_Brace))
        AddCalcDetails("")
        AddCalcDetails("(Tension brace is brace " & P_Tension_brace)
        AddCalcDetails("(K3-5) Pt = " & (mP_c(P_Tension_brace) * mcvP).ToString("0.00") & "    " & mP_c_case(P_Tension_brace))
        AddCalcDetails("")

    End Sub

    ''' <summary>
    ''' Uses the brace-to-chord depth ratio mH(i)/mH(0), the gap factor Qg and m_Qf_CHS.
    ''' </summary>
    Private Function fnc_K3_4(ByVal i As Short, ByVal Qg As Double) As Double

        Dim Pc = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * (2 + 11.33 * mH(i) / mH(0)) * Qg * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * Pc
        Else
            Return Pc / 1.67
        End If

    End Function

    ''' <summary>
    ''' Qg = γ^0.2·(1 + 0.024·γ^1.2/(e^(0.5g/t0 - 1.33) + 1)). As the gap grows the exponential
    ''' dominates and Qg tends to γ^0.2. Example: γ = 20 with 0.5g/t0 = 1.33 gives a denominator of
    ''' 2, so Qg ≈ 1.82*(1 + 0.012*36.4) ≈ 2.62.
    ''' </summary>
    Private Function fnc_Qg_CHS()
        Dim Qg = (mGamma ^ 0.2) * (1 + 0.024 * mGamma ^ 1.2 / (Math.Exp(0.5 * mGap / mt(0) - 1.33) + 1))
        Return Qg
    End Function


    ''' <summary>
    ''' Handles brace 1 only. Each direction takes the smaller of two equations. A non-positive
    ''' m_Qf_CHS zeroes the result even though (K4-2) and (K4-4) do not use Qf, and both candidates
    ''' are still logged.
    ''' </summary>
    Private Sub Calc_CHS_Moments()
        AddCalcDetails("Table K4.1 CHS T, Y or X ")

        ' in-plane moments
        Dim i As Short = 1
        Dim Mc1 = fnc_K4_1(i)
        Dim Mc2 = fnc_K4_2(i)
        If m_Qf_CHS <= 0 Then
            mMc_ip_case(i) = "(K4-1)"
            mMc_ip(i) = 0
            AddCalcDetails("ERROR. Qf is negative. Mc in plane = zero")
            Dim msg As New cMessageJoint
            msg.Message = "**  Qf (K4-3) is negative. Mc in plane = zero."
            mcMessages.Add(msg)
        ElseIf Mc1 < Mc2 Then
            mMc_ip(i) = Mc1
            mMc_ip_case(i) = "(K4-1)"
        Else
            mMc_ip(i) = Mc2
            mMc_ip_case(i) = "(K4-2)"
        End If

        AddCalcDetails("In-plane")
        AddCalcDetails("(K4-1) Mc = " & (Mc1 * mcvM).ToString("0.00"))
        AddCalcDetails("(K4-2) Mc = " & (Mc2 * mcvM).ToString("0.00"))
        AddCalcDetails("Mc-ip used = " & (mMc_ip(i) * mcvM).ToString("0.00"))

        i = 1
        ' out of plane moments
        Mc1 = fnc_K4_3(i)
        Mc2 = fnc_K4_4(i)
        If m_Qf_CHS <= 0 Then
            mMc_op_case(i) = "(K4-3)"
            mMc_op(i) = 0
            AddCalcDetails("ERROR. Qf is negative. Mc out of plane = zero")
            Dim msg As New cMessageJoint
            msg.Message = "**  Qf (K4-3) is negative. Mc out plane = zero."
            mcMessages.Add(msg)
        ElseIf Mc1 < Mc2 Then
            mMc_op(i) = Mc1
            mMc_op_case(i) = "(K4-3)"
        Else
            mMc_op(i) = Mc2
            mMc_op_case(i) = "(K4-4)"
        End If
        AddCalcDetails("Out of plane")
        AddCalcDetails("(K4-3) Mc = " & (Mc1 * mcvM).ToString("0.00"))
        AddCalcDetails("(K4-4) Mc = " & (Mc2 * mcvM).ToString("0.00"))
        AddCalcDetails("Mc-op used = " & (mMc_op(i) * mcvM).ToString("0.00") & vbNewLine)

    End Sub


    Private Function fnc_K4_1(ByVal i As Short) As Double

        ' Proportional to γ^0.5, β, the brace depth and m_Qf_CHS.
        Dim Mc = 1 / Math.Sin(mTheta(i)) * 5.39 * mFy(0) * mt(0) ^ 2 * mGamma ^ 0.5 * mBeta(i) * mH(i) * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * Mc
        Else
            Return Mc / 1.67
        End If

    End Function

    Private Function fnc_K4_2(ByVal i As Short) As Double

        ' Same form as (K3-1) but with Db² and (1+3sinθ)/(4sin²θ), which equals 1 at θ = 90°.
        Dim Mc = 0.6 * mFy(0) * mt(0) * mH(i) ^ 2 * (1 + 3 * Math.Sin(mTheta(i))) / (4 * Math.Sin(mTheta(i)) ^ 2)
        If mDesignMethod = "LRFD" Then
            Return 0.95 * Mc
        Else
            Return Mc / 1.58
        End If

    End Function

    Private Function fnc_K4_3(ByVal i As Short) As Double

        ' Shares the 1/(1 - 0.81β) growth of (K3-3), times the brace depth and Qf.
        Dim Mc = 1 / Math.Sin(mTheta(i)) * mFy(0) * mt(0) ^ 2 * mH(i) * 3 / (1 - 0.81 * mBeta(i)) * m_Qf_CHS
        If mDesignMethod = "LRFD" Then
            Return 0.9 * Mc
        Else
            Return Mc / 1.67
        End If

    End Function

    Private Function fnc_K4_4(ByVal i As Short) As Double

        ' The angle term (3+sinθ)/(4sin²θ) also equals 1 at θ = 90°.
        Dim Mc = 0.6 * mFy(0) * mt(0) * mH(i) ^ 2 * (3 + Math.Sin(mTheta(i))) / (4 * Math.Sin(mTheta(i)) ^ 2)
        If mDesignMethod = "LRFD" Then
            Return 0.95 * Mc
        Else
            Return Mc / 1.58
        End If

    End Function

    Private Function fnc_Qf_RHS(ByVal i As Short) As Double

        ' In compression, T/Y/X joints use the brace's own β(i) and other joints use mBeta_eff.
        ' The result is capped at 1 and only the capped value is returned. Example with U = 0.5: β
        ' = 0.8 gives 1.05, which becomes 1, while β = 0.4 gives 0.8.
        Dim Qf As Double
        AddCalcDetails("Qf [] HSS (RHS).        U chord = " & mU_chord.ToString("0.00"))

        If mConnectingSurfaceIsTension Then
            Qf = 1
            AddCalcDetails("Chord connecting surface is in tension")
        Else
            AddCalcDetails("Chord connecting surface is in compression")
            If mIs_TY Or mIs_X Then
                Qf = 1.3 - 0.4 * mU_chord / mBeta(i)
                AddCalcDetails("β = " & mBeta(i).ToString("0.00"))
            Else
                Qf = 1.3 - 0.4 * mU_chord / mBeta_eff
                AddCalcDetails("β = " & mBeta_eff.ToString("0.00"))
            End If

        End If

        AddCalcDetails("Qf calc = " & Qf.ToString("0.00") & "  Qf used = " & Math.Min(Qf, 1).ToString("0.000"))
        AddCalcDetails("")

        Return Math.Min(Qf, 1)

    End Function

    Private Function fnc_Beta_eff() As Double
        ' The effective β averages (H + B)/2 over braces 1..mNumBraces and divides by the chord
        ' width. Example: two 100×100 braces on a 200 chord give 400/(2*2*200) = 0.5. With
        ' mNumBraces = 0 the loop is skipped and 0/0 yields NaN.
        Dim Sum_bo_plus_b1 As Double = 0
        For i As Short = 1 To mNumBraces
            Sum_bo_plus_b1 += mH(i) + mB(i)
        Next
        Dim Beta_eff As Double = Sum_bo_plus_b1 / (2 * mNumBraces * mB(0))
        Return Beta_eff
    End Function

    Private Function fnc_Beo(ByVal i As Short) As Double
        ' Beo = 10/(B0/t0)·(Fy0·t0)/(Fyi·ti)·Bi, capped at Bi. Example: B0 = 200, t0 = ti = 10,
        ' equal Fy and Bi = 100 gives 0.5*1*100 = 50.
        Dim Beo = 10 * mt(0) / mB(0) * mFy(0) * mt(0) / (mFy(i) * mt(i)) * mB(i)
        If Beo > mB(i) Then Beo = mB(i)
        Return Beo
    End Function

    Private Sub Calc_RHS_TYX()
        AddCalcDetails("")
        If mJointType = "X" Then
            AddCalcDetails("HSS/RHS X loads on chord web using J10.2, J10.3, J10.5")
        Else
            AddCalcDetails("HSS/RHS T, Y loads on chord web using J10.2, J10.3")
        End If

        'Brace properties
        Dim lb As Double = mH(1) / Math.Sin(mTheta(1))
        Dim d As Double = mH(0)
        Dim Fy As Double = mFy(0)
        ' This web height feeds (J10-8) and its log line.
        Dim h As Double = mH(0) - 3 * mt(0)
        AddCalcDetails("lb = " & (lb * mcvL).ToString("0.00") & "    d =" & (d * mcvL).ToString("0.00") & vbNewLine)


        Dim Qf As Double = fnc_Qf_RHS(1)
        mQf_TYX_RHS = Qf 'global variable 

        '360-10 Punching shear (K2-8) - chord web
        Dim Pc_360_10_K2_8 = fnc_360_10_K2_8(1)
        Dim PcEqn_Pc_360_10_K2_8 As String = "(360-10 (K2-8))"

        Dim Pc_360J10_2 As Double
        Dim PcEqn_360J10_2 As String
        ' An end distance of at least the chord depth uses 7.5·t0, otherwise 3.75·t0. Example: t0
        ' = 10, lb = 200 gives a bracket of 275 against 237.5.
        If mL_end >= mH(0) Then
            Pc_360J10_2 = 2 * Fy * mt(0) * (7.5 * mt(0) + lb)
            PcEqn_360J10_2 = "(J10-2)"
        Else
            Pc_360J10_2 = 2 * Fy * mt(0) * (3.75 * mt(0) + lb)
            PcEqn_360J10_2 = "(J10-3)"
        End If


        Dim Pc_360J10_3 As Double
        Dim PcEqn_Pc_360_J10_3 As String
        ' An end distance of exactly d/2 takes (J10-4) because the first test is >=. Example lb/d
        ' = 0.5: (J10-5b) gives a factor of 1 + 1.8 = 2.8. Every branch is multiplied by Qf.
        If mL_end >= mH(0) / 2 Then
            Pc_360J10_3 = 0.8 * mt(0) ^ 2 * (1 + 3 * (lb / d) * 1) * Math.Sqrt(29000 * Fy * 1) * Qf
            PcEqn_Pc_360_J10_3 = "(J10-4)"
        ElseIf mL_end <= mH(0) / 2 Then
            If lb / d <= 0.2 Then
                Pc_360J10_3 = 0.4 * mt(0) ^ 2 * (1 + 3 * (lb / d) * 1) * Math.Sqrt(29000 * Fy * 1) * Qf
                PcEqn_Pc_360_J10_3 = "(J10-5a)"
            Else
                Pc_360J10_3 = 0.4 * mt(0) ^ 2 * (1 + (4 * lb / d - 0.2) * 1) * Math.Sqrt(29000 * Fy * 1) * Qf
                PcEqn_Pc_360_J10_3 = "(J10-5b)"
            End If


        End If


        Dim Pc_360_J10_8 As Double
        ' -1 marks (J10-8) as not applicable. It only enters the minimum for X joints with
        ' compression or zero load, where a real value is computed.
        If mJointType = "X" Then
            If mP_r(1) >= 0 Then ' X Loads and brace axial loads in compression or zero
                Pc_360_J10_8 = (24 * mt(0) ^ 3 * Math.Sqrt(29000 * Fy) / h) * Qf
                If mL_end < d / 2 Then
                    Pc_360_J10_8 = Pc_360_J10_8 / 2
                    AddCalcDetails("(J10-8) Rn = Rn/2 as L_end < d/2" & vbNewLine)
                End If

            Else ' (J10-8) is not applicable for tension loads. It is flagged as -1
                Pc_360_J10_8 = -1
            End If

        Else ' Not X Loads
            Pc_360_J10_8 = -1
        End If

        '360-10 (K2-12) uneven load on branch
        Dim Pc_360_10_K2_12 = fnc_360_10_K2_12(1)
        Dim PcEqn_Pc_360_10_K2_12 As String = "(360-10 (K2-12))"


        ' (K2-8) and (K2-12) keep factor 1 here because their functions already apply 0.95 or
        ' 1.58. The J10 values are factored only at this step.
        If mDesignMethod = "LRFD" Then
            Pc_360_10_K2_8 *= 1
            Pc_360J10_2 *= 1
            Pc_360J10_3 *= 0.75
            Pc_360_J10_8 *= 0.9
            Pc_360_10_K2_12 *= 1
        Else
            Pc_360_10_K2_8 = Pc_360_10_K2_8
            Pc_360J10_2 /= 1.5
            Pc_360J10_3 /= 2
            Pc_360_J10_8 /= 1.67
            Pc_360_10_K2_12 *= 1
        End If

        ' select which gives the lowest Pc
        ' select only applicable equations
        Dim Answer As Double
        Dim Phi As Double
        Dim Omega As Double
        ' Compression or zero load compares (K2-8), (K2-12), (J10-2) and (J10-3), plus (J10-8) for
        ' X joints. Tension compares only (K2-8) and (J10-2). If Qf <= 0, Answer stays at its
        ' default 0.
        If mP_r(1) >= 0 Then
            If Qf <= 0 Then
                Dim msg As New cMessageJoint
                msg.Message = "** J10.3 and J10.5.  Qf is negative. Pc = zero."
                mcMessages.Add(msg)
                AddCalcDetails("Error J10.3, J10.5.  Qf is -ve. Pc = zero")
                mP_c(1) = 0

            Else


                Answer = Math.Min(Math.Min(Pc_360_10_K2_8, Pc_360_10_K2_12), Math.Min(Pc_360J10_2, Pc_360J10_3))
                ' Exact equality finds which candidate produced the minimum, and ties go to the
                ' earlier test. Phi and Omega are used only in the log.
                If Answer = Pc_360_10_K2_8 Then

                    mP_c_case(1) = PcEqn_Pc_360_10_K2_8
                    Phi = 0.95
                    Omega = 1.58

                ElseIf Answer = Pc_360J10_2 Then

                    mP_c_case(1) = PcEqn_360J10_2
                    Phi = 1
                    Omega = 1.5

                ElseIf Answer = Pc_360J10_3 Then

                    mP_c_case(1) = PcEqn_Pc_360_J10_3
                    Phi = 0.75
                    Omega = 2

                ElseIf Answer = Pc_360_10_K2_12 Then

                    mP_c_case(1) = PcEqn_Pc_360_10_K2_12
                    Phi = 0.95
                    Omega = 1.58

                End If
                If mJointType = "X" Then
                    ' (J10-8) replaces the result only when it is strictly lower.
                    If Pc_360_J10_8 < Answer Then
                        Answer = Pc_360_J10_8
                        mP_c_case(1) = "(J10-8)"
                        Phi = 0.9
                        Omega = 1.67

                    End If
                End If

            End If


        Else
            Answer = Math.Min(Pc_360_10_K2_8, Pc_360J10_2)
            If Answer = Pc_360_10_K2_8 Then
                mP_c_case(1) = PcEqn_Pc_360_10_K2_8
                Phi = 0.95
                Omega = 1.58
            Else
                mP_c_case(1) = PcEqn_360J10_2
                Phi = 1
                Omega = 1.5
            End If
        End If


        If mP_r(1) >= 0 Then
            If Qf <= 0 Then
                'messages flagged earlier             
            Else
                AddCalcDetails("Pr is compression or zero.")
                AddCalcDetails("Punching shear")
                AddCalcDetails("Equation used = " & PcEqn_Pc_360_10_K2_8)
                AddCalcDetails("Pc chord = " & (Pc_360_10_K2_8 * mcvP).ToString("0.00") & vbNewLine)
                AddCalcDetails("J10.2.")
                AddCalcDetails("Equation used = " & PcEqn_360J10_2)
                AddCalcDetails("Pc chord = " & (Pc_360J10_2 * mcvP).ToString("0.00") & vbNewLine)
                AddCalcDetails("J10.3.")
                AddCalcDetails("Equation used = " & PcEqn_Pc_360_J10_3)
                AddCalcDetails("Pc chord = " & (Pc_360J10_3 * mcvP).ToString("0.00") & vbNewLine)

                If mJointType = "X" Then
                    AddCalcDetails("J10.5. , (J10-8)")
                    AddCalcDetails("h =" & (h * mcvL).ToString("0.00"))
                    AddCalcDetails("Pc chord = " & (Pc_360_J10_8 * mcvP).ToString("0.00") & vbNewLine)
                End If
                AddCalcDetails("360-10 Uneven load on branch")
                AddCalcDetails("Equation used = " & PcEqn_Pc_360_10_K2_12)
                AddCalcDetails("Pc chord = " & (Pc_360_10_K2_12 * mcvP).ToString("0.00") & vbNewLine)
            End If
        Else
            AddCalcDetails("Punching shear")
            AddCalcDetails("Equation used = " & PcEqn_Pc_360_10_K2_8)
            AddCalcDetails("Pc chord = " & (Pc_360_10_K2_8 * mcvP).ToString("0.00") & vbNewLine)
            AddCalcDetails("Pr is tension. Only J10.2. is applicable")
            AddCalcDetails("J10.2.")
            AddCalcDetails("Equation used = " & PcEqn_360J10_2)
            AddCalcDetails("Pc chord = " & (Pc_360J10_2 * mcvP).ToString("0.00") & vbNewLine)
        End If


        ' Example: a chord-level Answer of 300 at θ = 30° gives a brace Pc of 600. When Qf <= 0,
        ' this yields 0, and the log shows Phi and Omega as 0.
        Dim Pc_min_chord = Answer
        mP_c(1) = Pc_min_chord / Math.Sin(mTheta(1))
        AddCalcDetails("Pc min chord = " & (Pc_min_chord * mcvP).ToString("0.00"))
        If mDesignMethod = "LRFD" Then
            AddCalcDetails("Pc, brace axial available strength = Φ Rn min / Sin(Ɵ)  = Pc min chord / Sin(Ɵ)")
            AddCalcDetails("Pc brace = " & (mP_c(1) * mcvP).ToString("0.00") & "    Φ= " & Phi.ToString("0.00") & "    Eqn. = " & mP_c_case(1))
        Else
            AddCalcDetails("Pc, brace axial available strength = Rn min /Ω / Sin(Ɵ)  = Pc min chord / Sin(Ɵ)")
            AddCalcDetails("Pc brace = " & (mP_c(1) * mcvP).ToString("0.00") & "    Ω = " & Omega.ToString("0.00") & "    Eqn. = " & mP_c_case(1))
        End If
        AddCalcDetails(vbNewLine)
    End Sub


    Private Function fnc_360_10_K2_8(ByVal i As Short) As Double

        ' Pc = 0.6·Fy0·t0·B0·(2η + 2β_eop)/sinθ, reading mNeta and mBeta_eop prepared elsewhere.
        Dim Pc = 1 / Math.Sin(mTheta(i)) * 0.6 * mFy(0) * mt(0) * mB(0) * (2 * mNeta(i) + 2 * mBeta_eop(i))
        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If

    End Function

    Private Function fnc_360_10_K2_12(ByVal i As Short) As Double

        ' Brace-side strength over the brace perimeter using the effective width mBe_b. Example: H
        ' = 100, Be = 60, t = 5 gives a length of 200 + 120 - 20 = 300, times Fy·5.
        Dim Be As Double = mBe_b(i)
        Dim Pc = mFy(i) * mt(i) * (2 * mH(i) + 2 * Be - 4 * mt(i))
        If mDesignMethod = "LRFD" Then
            Return 0.95 * Pc
        Else
            Return Pc / 1.58
        End If

    End Function

    Private Function fnc_Table_K3_2_Shear() As Double

        Dim Fv_max As Double

        ' Index 0 selects the chord. Both side walls resist shear, so Aw = 2·h·t0 with h = H0 -
        ' 3·t0.
        Dim i As Integer = 0  ' --- side walls
        'web area resisting shear
        'determine shear area
        Dim h As Double = mH(i) - 3 * mt(i)
        Dim Aw As Double = 2 * h * mt(i)
        Dim h_tw As Double = h / mt(i)
        Dim K_v As Double = 5

        ' determine which equation to do
        'G2.2. Without transverse stiffeners.
        'Fcr with buckling taken into account
        AddCalcDetails("G4. and G2.2 to get Cv2")
        Dim Cv2 As Double
        ' With L = √(kv·E/Fy) and kv = 5: up to 1.1L, Cv2 = 1; up to 1.37L, Cv2 = 1.1L/(h/t);
        ' beyond that, Cv2 = 1.51L²/(h/t)². Example: h/t = 1.2L gives 0.917. At 1.37L the two
        ' middle-to-upper formulas give 0.803 and 0.805, so the steps nearly meet.
        If h_tw <= 1.1 * Math.Sqrt(K_v * mEsteel / mFy(i)) Then

            Cv2 = 1
            AddCalcDetails("h/t = " & h_tw.ToString("0.00") & "   Cv2 =" & Cv2.ToString("0.00") & "   (G2-9)")
        ElseIf h_tw <= 1.37 * Math.Sqrt(K_v * mEsteel / mFy(i)) Then

            Cv2 = 1.1 * Math.Sqrt(K_v * mEsteel / mFy(i)) / h_tw
            AddCalcDetails("h/t = " & h_tw.ToString("0.00") & "   Cv2 =" & Cv2.ToString("0.00") & "   (G2-10)")
        Else

            Cv2 = 1.51 * K_v * mEsteel / (h_tw ^ 2 * mFy(i))
            AddCalcDetails("h/t = " & h_tw.ToString("0.00") & "   Cv2 =" & Cv2.ToString("0.00") & "   (G2-11)")
        End If

        ' The nominal shear 0.6·Fy·Aw·Cv2 is returned factored (×0.9 or ÷1.67), in internal units.
        Dim Rn As Double = 0.6 * mFy(i) * Aw * Cv2
        AddCalcDetails("Vn = " & (Rn * mcvP).ToString("0.00") & "   (G4-1)")

        If mDesignMethod = "LRFD" Then
            Fv_max = 0.9 * Rn
        Else
            Fv_max = Rn / 1.67
        End If
        AddCalcDetails("Vc (chord web) = " & (Fv_max * mcvP).ToString("0.00"))

        Return Fv_max
    End Function

End Class
End Namespace
