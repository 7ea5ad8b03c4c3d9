' Works out the design axial resistance of joints with a rectangular hollow section chord for T/Y
' and X, K gap, KT and K overlap layouts, and logs the working through AddCalcDetails.
' CalcFunctions must run first. It builds the section properties and sets the shared values
' mGamma, m_nRHS, mNeta, mfb, mBeff, mBep, mBe_ov and mAreaV, which the formula functions read.
' Each joint routine writes a resistance for each brace into mN_Rd and the governing failure mode
' into mN_Rd_case, using -1 to mark a mode that does not apply. The T/X, K gap and KT routines
' take the smallest applicable mode for each brace and end by calling Calc_BraceMoments for every
' brace. CheckTable7_8 starts a fresh mcMessages collection and sends the geometry checks to a
' routine chosen by joint type.
Partial Public Class BSEN_19931_8_joints
    Inherits Form


    ''' <summary>
    ''' Sets mN_Rd(1) for a T/Y or X joint. For mBeta up to 0.85 chord face yield is used. Above
    ''' 0.85 the value is interpolated between face yield at beta 0.85 and side wall buckling at
    ''' beta 1. Punching shear then replaces the result when it applies and is smaller. Values are
    ''' multiplied by mcvP only in the logged text; the stored values are unscaled.
    ''' </summary>
    Private Sub Calc_T_X_nu()
        'Purpose: Get resistance from T X kappa elements and final resistance
        Dim i As Short
        ' Set to 1 only in the beta <= 0.85 branch; it stays 0 otherwise.
        Dim FaceYielding As Double

        ' Holds the shear stress term fy0*t0/(sqrt(3)*sin(theta1)) used for punching shear.
        Dim BrYieldingXXX As Double
        ' The first holds the side wall resistance at beta 1, built from mfb and the chord wall
        ' thickness plus any web plate. The second holds the punching length 2*h1/sin(theta1) +
        ' 2*bep1.
        Dim M_Fy_0_A_0_v_3_y_sin_T1 As Double, W_0_plus_2_h_plus_10_t0 As Double
        Dim PunchingShear As Double

        ' Face yield resistance with beta capped at 0.85, the lower end of the interpolation.
        Dim firstCalc As Double

        AddCalcDetails("T or X joint")


        ' Exactly 0.85 takes this branch, so fnc_T_FaceYield always sees 1 - beta >= 0.15.
        If mBeta <= 0.85 Then
            FaceYielding = 1
            mN_Rd(1) = mSectionFactor * fnc_T_FaceYield(1)
            mN_Rd_case(1) = "face yield"

            AddCalcDetails("brace 1, Beta <= 0.85")
            AddCalcDetails("chord face yield")
            AddCalcDetails("N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00"))

        Else
            firstCalc = mSectionFactor * fnc_T_FaceYield_nu(1)
            ' Bearing length is 2*h1/sin(theta1) + 10*(t0 + web plate), multiplied by mfb times
            ' the same wall thickness over sin(theta1).
            M_Fy_0_A_0_v_3_y_sin_T1 = mSectionFactor * mfb * (mt(0) + mTpWeb) / Math.Sin(mTheta(1)) * (2 * mH(1) / Math.Sin(mTheta(1)) + 10 * (mt(0) + mTpWeb)) / mGammaM5


            ' Linear in beta. For example, firstCalc 100, side wall 200 and mBeta 0.90 give 100 +
            ' 0.05*100/0.15 = 133.33, and at beta 1 the result equals the side wall value.
            ' PunchingShear is only a temporary here and is overwritten below.
            PunchingShear = firstCalc + (mBeta - 0.85) * (M_Fy_0_A_0_v_3_y_sin_T1 - firstCalc) / (1 - 0.85)

            ' The label stays "face yield" for the interpolated value unless punching shear
            ' governs below.
            mN_Rd_case(1) = "face yield"
            mN_Rd(1) = PunchingShear

            AddCalcDetails("brace 1 for beta >= 0.85 (B=" & Format(mBeta, "0.00") & ")")

            AddCalcDetails("interpolate between chord face failure for B=0.85")
            AddCalcDetails("and chord side wall buckling for B=1")

            AddCalcDetails("Chord face buckling for B=0.85")
            AddCalcDetails("N(i).Rd = " & Format(firstCalc * mcvP, "0.00"))

            AddCalcDetails("Chord side wall buckling, B=1")
            AddCalcDetails("N(i).Rd = " & Format(M_Fy_0_A_0_v_3_y_sin_T1 * mcvP, "0.00"))
            AddCalcDetails("Interpolated value")
            AddCalcDetails("N(i).Rd = " & Format(PunchingShear * mcvP, "0.00"))
        End If
        ' Punching shear applies only for 0.85 <= beta <= 1 - 1/mGamma. With b0 200 and t0 10,
        ' mGamma is 10, so the upper limit is 0.90.
        If 0.85 <= mBeta And mBeta <= 1 - 1 / mGamma Then
            BrYieldingXXX = mFy(0) * mt(0) / (Math.Sqrt(3) * Math.Sin(mTheta(1)))
            W_0_plus_2_h_plus_10_t0 = 2 * mH(1) / Math.Sin(mTheta(1)) + 2 * mBep(1)

            PunchingShear = mSectionFactor * BrYieldingXXX * W_0_plus_2_h_plus_10_t0 / mGammaM5

        Else
            ' -1 marks "not applicable"; the later tests check for a negative value instead of a
            ' separate flag.
            PunchingShear = -1
        End If

        If PunchingShear < 0 Then
            AddCalcDetails("punching shear n.a")
        Else
            AddCalcDetails("punching shear")
            AddCalcDetails("N(i).Rd = " & Format(PunchingShear * mcvP, "0.00"))
        End If

        ' In either branch a non-negative punching value replaces the result and its label only
        ' when it is strictly smaller; an equal value keeps the earlier mode.
        If FaceYielding = 1 Then
            If PunchingShear >= 0 Then
                If PunchingShear < mN_Rd(1) Then
                    mN_Rd(1) = PunchingShear
                    mN_Rd_case(1) = "punching shear"
                End If
            End If
        Else
            If PunchingShear >= 0 Then
                If PunchingShear < mN_Rd(1) Then
                    mN_Rd(1) = PunchingShear
                    mN_Rd_case(1) = "punching shear"
                End If
            End If
        End If

        AddCalcDetails("Brace axial resistance kN")
        AddCalcDetails("N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00"))

        For i = 1 To mNumBraces
            Call Calc_BraceMoments(i)
        Next i

    End Sub


    ''' <summary>
    ''' Chord face yield kn*fy0*tp^2/((1-beta)*sin(theta_i)) * (2*eta_i/sin(theta_i) +
    ''' 4*sqrt(1-beta)) / gammaM5, with beta capped at 0.85 for the low end of the Calc_T_X_nu
    ''' interpolation. A positive mTpFlange replaces t0 as tp.
    ''' </summary>
    Private Function fnc_T_FaceYield_nu(ByVal i As Short) As Double
        ' Purpose: Get processed resistance from chord face failure in T or X joint
        Dim Beta As Double
        Dim n As Double
        Dim N1Rd As Double
        Dim Result As Double
        Dim kn As Double
        Dim t_p As Double
        Dim Neta As Double

        If mTpFlange > 0 Then
            Beta = mBeta
            Neta = mNeta(i)
            t_p = mTpFlange
        Else
            Beta = mBeta
            Neta = mNeta(i)
            t_p = mt(0)
        End If
        ' The cap keeps 1 - Beta at least 0.15, so the denominator and the square root stay
        ' positive as mBeta nears 1.
        If mBeta > 0.85 Then
            Beta = 0.85
        End If
        kn = fnc_kn()
        ' Example: kn 1, fy0 355, tp 10, beta 0.5 and theta 90 degrees give 355*100/0.5 = 71000;
        ' with eta 0.5 the next factor is 1 + 4*0.707 = 3.83.
        n = kn * mFy(0) * t_p ^ 2 / ((1 - Beta) * Math.Sin(mTheta(i)))
        N1Rd = 2 * Neta / Math.Sin(mTheta(i)) + 4 * (1 - Beta) ^ 0.5
        Result = n * N1Rd / mGammaM5



        Return Result
    End Function

    ''' <summary>
    ''' Same formula without the beta cap; Calc_T_X_nu calls it only for mBeta &lt;= 0.85, which
    ''' keeps 1 - Beta positive. mSectionFactor is applied by the caller, not here.
    ''' </summary>
    Private Function fnc_T_FaceYield(ByVal i As Short) As Double
        ' Purpose: Get processed resistance from chord face failure in T or X joint
        Dim Beta As Double
        Dim n As Double
        Dim N1Rd As Double
        Dim Result As Double
        Dim kn As Double
        Dim t_p As Double
        Dim Neta As Double

        If mTpFlange > 0 Then
            Beta = mBeta
            Neta = mNeta(i)
            t_p = mTpFlange
        Else
            Beta = mBeta
            Neta = mNeta(i)
            t_p = mt(0)
        End If

        kn = fnc_kn()
        n = kn * mFy(0) * t_p ^ 2 / ((1 - Beta) * Math.Sin(mTheta(i)))
        N1Rd = 2 * Neta / Math.Sin(mTheta(i)) + 4 * (1 - Beta) ^ 0.5
        Result = n * N1Rd / mGammaM5

        Return Result
    End Function

    ''' <summary>
    ''' Brace resistance from effective width with mBeff on both sides: fyi*ti*(2*hi - 4*ti +
    ''' 2*beff_i)/gammaM5.
    ''' </summary>
    Private Function fnc_T_BraceFailure(ByVal i As Short) As Double
        ' Purpose: Get processed resistance from brace failure in K gap joint and K overlap
        Dim Result As Double
        Result = mFy(i) * mt(i) * _
                   (2 * mH(i) - 4 * mt(i) + 2 * mBeff(i)) _
                   / mGammaM5
        Return Result
    End Function

    ''' <summary>
    ''' Builds kn from m_nRHS, the chord stress ratio set in CalcFunctions. A positive ratio gives
    ''' 1.3 - 0.4*n/beta, capped at 1; zero or a negative ratio gives 1. For example, n 0.5 and beta
    ''' 0.5 give 0.9, while n 0.2 and beta 0.8 give 1.2, which is capped to 1. A positive ratio
    ''' needs a non-zero mBeta.
    ''' </summary>
    Private Function fnc_kn() As Double
        'Purpose: Get factor kn to apply to chord face failure
        'Ref: cl 7.4.2(2)
        Dim Result As Double
        If m_nRHS > 0 Then
            Result = 1.3 - 0.4 * m_nRHS / mBeta
            Result = Math.Min(Result, 1.0)
        Else
            Result = 1.0
        End If
        Return Result
    End Function

    ''' <summary>
    ''' K gap chord face yield 8.9*kn*fy0*t^2*sqrt(gamma)*beta/sin(theta)/gammaM5. The flange plate
    ''' thickness is used as t only when it exceeds t0. The angle is passed in radians, so one
    ''' function serves every brace.
    ''' </summary>
    Private Function fnc_K_FaceYield(ByVal theta As Double) As Double
        'Purpose: Get resistance from chord face yielding in K gap joint
        Dim Result As Double
        Dim kn As Double

        kn = fnc_kn()

        If mTpFlange > mt(0) Then
            Result = 8.9 * kn * mFy(0) * mTpFlange ^ 2 * Math.Sqrt(mGamma) * mBeta _
                            / Math.Sin(theta)
        Else
            Result = 8.9 * kn * mFy(0) * mt(0) ^ 2 * Math.Sqrt(mGamma) * mBeta _
                            / Math.Sin(theta)
        End If

        Result = Result / mGammaM5

        Return Result
    End Function

    ''' <summary>
    ''' Chord shear fy0*Av/(sqrt(3)*sin(theta_i))/gammaM5, using mAreaV from CalcFunctions. It also
    ''' logs the value, so every call adds a line to the report.
    ''' </summary>
    Private Function fnc_ChordShear(ByVal i As Short) As Double
        'Purpose: Get chord shear resistance (rectangular hollow sec. chord, parallel flanges)
        Dim Aplus As Double, M1 As Double
        Aplus = mFy(0) * mAreaV
        M1 = Aplus / (Math.Sqrt(3) * Math.Sin(mTheta(i)))
        M1 = M1 / mGammaM5

        AddCalcDetails("Chord shear, Fy0*Av/(sqr(3)*sin(theta(" & i & ") */ƔM5 = " & Format(M1 * mcvP, "0.00") & "  (kN)")

        Return M1
    End Function

    ''' <summary>
    ''' Chord axial resistance with the shear area reduced by the brace load: (A0 - Av)*fy0 +
    ''' Av*fy0*sqrt(1 - (V/Vpl)^2), all over gammaM5. V is mN_Ed(i)*sin(theta_i) and Vpl is
    ''' fy0*Av/sqrt(3). A zero brace load gives A0*fy0/gammaM5. A ratio above 1 makes Math.Sqrt
    ''' return NaN, which then flows into the result.
    ''' </summary>
    Private Function fnc_ChordAxial(ByVal i As Short) As Double
        'Purpose: Get processed resistance for chord under axial load (AL)
        Dim N0Ed As Double
        Dim Av_Ed As Double
        Dim M As Double

        Av_Ed = mFy(0) * mAreaV / Math.Sqrt(3)
        N0Ed = mN_Ed(i) * Math.Sin(mTheta(i))

        M = (mSect(0).Area - mAreaV) * mFy(0) + mAreaV * mFy(0) * Math.Sqrt(1 - (N0Ed / Av_Ed) ^ 2)


        M = M / mGammaM5
        Return M
    End Function

    ''' <summary>
    ''' K gap brace failure counts the full brace width mB(i) on one side and mBeff(i) on the other:
    ''' fyi*ti*(2*hi - 4*ti + bi + beff_i)/gammaM5.
    ''' </summary>
    Private Function fnc_K_BraceFailure(ByVal i As Short) As Double
        'Purpose: Get processed resistance for brace(s) failure in K gap joint
        Dim M As Double
        M = mFy(i) * mt(i) * _
                   (2 * mH(i) - 4 * mt(i) + mB(i) + mBeff(i)) _
                   / mGammaM5

        Return M
    End Function
    ''' <summary>
    ''' Punching shear fy0*t/(sqrt(3)*sin(theta_i)) times the length 2*hi/sin(theta_i) + bi + bep_i,
    ''' over gammaM5, where a positive mTpFlange replaces t0. M1 and M2 are Single, so they carry
    ''' single precision into the Double product.
    ''' </summary>
    Private Function fnc_K_punch(ByVal i As Short) As Double
        'Purpose: Get processed resistance for punching shear in K gap joint
        Dim M As Double, M1 As Single, M2 As Single
        If mTpFlange > 0 Then
            M1 = mFy(0) * mTpFlange / (Math.Sqrt(3) * Math.Sin(mTheta(i)))
        Else
            M1 = mFy(0) * mt(0) / (Math.Sqrt(3) * Math.Sin(mTheta(i)))
        End If
        M2 = 2 * mH(i) / Math.Sin(mTheta(i)) + mB(i) + mBep(i)

        M = M1 * M2 / mGammaM5
        Return M
    End Function


    ''' <summary>
    ''' For braces 1 and 2, sets each brace's resistance to the smallest of chord face yield, chord
    ''' shear and brace failure. Punching shear is also compared when beta &lt;= 1 - 1/mGamma.
    ''' mN_Rd(0) receives the chord axial resistance, computed from brace 1's load and angle only.
    ''' </summary>
    Private Sub calc_K()
        'Purpose: Get the processed resistance from K gap joint
        Dim i As Short
        Dim FY As Double
        Dim PunchingShear As Double

        Dim Br As Double, BrEff As Double


        AddCalcDetails("K gap joint")

        ' Brace 1
        FY = mSectionFactor * fnc_K_FaceYield((mTheta(1)))
        Br = mSectionFactor * fnc_ChordShear(1)
        ' Chord axial resistance is not multiplied by mSectionFactor, unlike the brace values.
        mN_Rd(0) = fnc_ChordAxial(1)
        BrEff = mSectionFactor * fnc_K_BraceFailure(1)


        If mBeta <= 1 - 1 / mGamma Then
            PunchingShear = mSectionFactor * fnc_K_punch(1)
        Else
            PunchingShear = -1
        End If

        ' Example: FY 400, Br 350, BrEff 300 and punching 320 give 300 with "Brace failure".
        ' Because the test is strict, equal face yield and shear values are labelled "Chord
        ' shear".
        If FY < Br Then
            mN_Rd(1) = FY
            mN_Rd_case(1) = "Chord face"
        Else
            mN_Rd(1) = Br
            mN_Rd_case(1) = "Chord shear"
        End If

        If BrEff < mN_Rd(1) Then
            mN_Rd(1) = BrEff
            mN_Rd_case(1) = "Brace failure"
        End If

        ' Punching shear is compared after face, shear and brace failure. It sets the result
        ' whenever it applies and gives a lower value.
        If PunchingShear >= 0 Then
            If PunchingShear < mN_Rd(1) Then
                mN_Rd(1) = PunchingShear
                mN_Rd_case(1) = "Punching shear"
            End If
        End If

        AddCalcDetails("K joint - brace 1")
        AddCalcDetails("chord face yield")
        AddCalcDetails("N1.Rd = " & Format(FY * mcvP, "0.00"))
        AddCalcDetails("brace failure")
        AddCalcDetails("N1.Rd = " & Format(BrEff * mcvP, "0.00"))

        If PunchingShear < 0 Then
            AddCalcDetails("punching shear n.a")
        Else
            AddCalcDetails("punching shear")
            AddCalcDetails("N1.Rd = " & Format(PunchingShear * mcvP, "0.00"))
        End If


        ' Brace 2
        FY = mSectionFactor * fnc_K_FaceYield((mTheta(2)))
        ' Brace 2 repeats the sequence with its own angle. mN_Rd(0) is not recomputed, so it still
        ' reflects brace 1.
        Br = mSectionFactor * fnc_ChordShear(2)
        BrEff = mSectionFactor * fnc_K_BraceFailure(2)

        If mBeta <= 1 - 1 / mGamma Then
            PunchingShear = mSectionFactor * fnc_K_punch(2)
        Else
            PunchingShear = -1
        End If

        If FY < Br Then
            mN_Rd(2) = FY
            mN_Rd_case(2) = "Chord face"
        Else
            mN_Rd(2) = Br
            mN_Rd_case(2) = "Chord shear"
        End If

        If BrEff < mN_Rd(2) Then
            mN_Rd(2) = BrEff
            mN_Rd_case(2) = "Brace failure"
        End If

        If PunchingShear >= 0 Then
            If PunchingShear < mN_Rd(2) Then
                mN_Rd(2) = PunchingShear
                mN_Rd_case(2) = "Punching shear"
            End If
        End If


        AddCalcDetails("K joint- brace 2")
        AddCalcDetails("chord face yield")
        AddCalcDetails("N2.Rd = " & Format(FY * mcvP, "0.00"))
        AddCalcDetails("brace failure")
        AddCalcDetails("N2.Rd = " & Format(BrEff * mcvP, "0.00"))

        If PunchingShear < 0 Then
            AddCalcDetails("punching shear n.a")
        Else
            AddCalcDetails("punching shear")
            AddCalcDetails("N2.Rd = " & Format(PunchingShear * mcvP, "0.00"))
        End If


        ' Moment checks run for each brace after the axial results are set.
        For i = 1 To mNumBraces
            Call Calc_BraceMoments(i)
        Next i


    End Sub
    ''' <summary>
    ''' Same sequence as calc_K for three braces, except that brace failure is labelled "Effective
    ''' width". mN_Rd(0) again comes from brace 1 only.
    ''' </summary>
    Private Sub Calc_KT()
        'Purpose: Get the processed resistance from KT joint
        Dim i As Short
        Dim FY As Double
        Dim PunchingShear As Double
        Dim Br As Double, BrEff As Double
        ' Brace 1
        FY = mSectionFactor * fnc_K_FaceYield(mTheta(1))
        Br = mSectionFactor * fnc_ChordShear(1)
        ' Chord axial resistance uses brace 1's load and angle and is not scaled by
        ' mSectionFactor.
        mN_Rd(0) = fnc_ChordAxial(1)
        BrEff = mSectionFactor * fnc_K_BraceFailure(1)


        If mBeta <= 1 - 1 / mGamma Then
            PunchingShear = mSectionFactor * fnc_K_punch(1)

        Else
            PunchingShear = -1
        End If

        If FY < Br Then
            mN_Rd(1) = FY
            mN_Rd_case(1) = "Chord face"
        Else
            mN_Rd(1) = Br
            mN_Rd_case(1) = "Chord shear"
        End If

        If BrEff < mN_Rd(1) Then
            mN_Rd(1) = BrEff
            mN_Rd_case(1) = "Effective width"
        End If

        If PunchingShear >= 0 Then
            If PunchingShear < mN_Rd(1) Then
                mN_Rd(1) = PunchingShear
                mN_Rd_case(1) = "Punching shear"
            End If
        End If

        AddCalcDetails("KT joint - brace 1")
        AddCalcDetails("chord face yield")
        AddCalcDetails("N1.Rd = " & Format(FY * mcvP, "0.00"))
        AddCalcDetails("effective width")
        AddCalcDetails("N1.Rd = " & Format(BrEff * mcvP, "0.00"))

        If PunchingShear < 0 Then
            AddCalcDetails("punching shear n.a")
        Else
            AddCalcDetails("punching shear")
            AddCalcDetails("N1.Rd = " & Format(PunchingShear * mcvP, "0.00"))
        End If

        ' Brace 2
        FY = mSectionFactor * fnc_K_FaceYield(mTheta(2))
        Br = mSectionFactor * fnc_ChordShear(2)
        BrEff = mSectionFactor * fnc_K_BraceFailure(2)

        If mBeta <= 1 - 1 / mGamma Then
            PunchingShear = mSectionFactor * fnc_K_punch(2)
        Else
            PunchingShear = -1
        End If

        If FY < Br Then
            mN_Rd(2) = FY
            mN_Rd_case(2) = "Chord face"
        Else
            mN_Rd(2) = Br
            mN_Rd_case(2) = "Chord shear"
        End If

        If BrEff < mN_Rd(2) Then
            mN_Rd(2) = BrEff
            mN_Rd_case(2) = "Effective width"
        End If

        If PunchingShear >= 0 Then
            If PunchingShear < mN_Rd(2) Then
                mN_Rd(2) = PunchingShear
                mN_Rd_case(2) = "Punching shear"
            End If
        End If

        AddCalcDetails("KT joint- brace 2")
        AddCalcDetails("chord face yield")
        AddCalcDetails("N2.Rd = " & Format(FY * mcvP, "0.00"))
        AddCalcDetails("effective width")
        AddCalcDetails("N2.Rd = " & Format(BrEff * mcvP, "0.00"))

        If PunchingShear < 0 Then
            AddCalcDetails("punching shear n.a")
        Else
            AddCalcDetails("punching shear")
            AddCalcDetails("N2.Rd = " & Format(PunchingShear * mcvP, "0.00"))
        End If

        ' Brace 3
        FY = mSectionFactor * fnc_K_FaceYield(mTheta(3))
        ' Brace 3 writes mN_Rd(3) and mN_Rd_case(3), so those arrays must cover index 3.
        Br = mSectionFactor * fnc_ChordShear(3)
        BrEff = mSectionFactor * fnc_K_BraceFailure(3)

        If mBeta <= 1 - 1 / mGamma Then
            PunchingShear = mSectionFactor * fnc_K_punch(3)

        Else
            PunchingShear = -1
        End If

        If FY < Br Then
            mN_Rd(3) = FY
            mN_Rd_case(3) = "Chord face"
        Else
            mN_Rd(3) = Br
            mN_Rd_case(3) = "Chord shear"
        End If

        If BrEff < mN_Rd(3) Then
            mN_Rd(3) = BrEff
            mN_Rd_case(3) = "Effective width"
        End If

        If PunchingShear >= 0 Then
            If PunchingShear < mN_Rd(3) Then
                mN_Rd(3) = PunchingShear
                mN_Rd_case(3) = "Punching shear"
            End If
        End If

        AddCalcDetails("KT joint- brace 3")
        AddCalcDetails("chord face yield")
        AddCalcDetails("N3.Rd = " & Format(FY * mcvP, "0.00"))
        AddCalcDetails("effective width")
        AddCalcDetails("N3.Rd = " & Format(BrEff * mcvP, "0.00"))

        If PunchingShear < 0 Then
            AddCalcDetails("punching shear n.a")
        Else
            AddCalcDetails("punching shear")
            AddCalcDetails("N3.Rd = " & Format(PunchingShear * mcvP, "0.00"))
        End If

        For i = 1 To mNumBraces
            Call Calc_BraceMoments(i)
        Next i


    End Sub
    ''' <summary>
    ''' Overlap above 80 percent: the full brace width mB(i) plus mBe_ov(i) plus 2*hi - 4*ti, times
    ''' fyi*ti over gammaM5.
    ''' </summary>
    Private Function fncKO_100(ByVal i As Short) As Double
        'Purpose: Get processed resistance from K overlap joint where
        ' 2 braces overlap by more than 80% of width of main member
        Dim M As Double
        M = mFy(i) * mt(i) * (mB(i) + mBe_ov(i) + 2 * mH(i) - 4 * mt(i)) / mGammaM5
        Return M
    End Function
    ''' <summary>
    ''' mOverlapRatio is a percentage. The 2*hi term is scaled by ratio/50, so a ratio of 40 gives
    ''' 1.6*hi; at 50 it reaches 2*hi and matches fncKO_50_80 at the band boundary.
    ''' </summary>
    Private Function fncKO_25_50(ByVal i As Short) As Double
        'Purpose: Get processed resistance from K overlap joint where
        ' 2 braces overlap by more than 25-50% of width of main member
        Dim M As Double
        M = mFy(i) * mt(i) * _
           (mBeff(i) + mBe_ov(i) + 2 * mH(i) * mOverlapRatio / 50 - 4 * mt(i)) _
               / mGammaM5
        Return M
    End Function
    ''' <summary>
    ''' Same as fncKO_100 but with mBeff(i) in place of the full width mB(i).
    ''' </summary>
    Private Function fncKO_50_80(ByVal i As Short) As Double
        'Purpose: Get processed resistance from K overlap joint where
        ' 2 braces overlap by more than 50-80% of width of main member
        Dim M As Double
        M = mFy(i) * mt(i) * _
           (mBeff(i) + mBe_ov(i) + 2 * mH(i) - 4 * mt(i)) / mGammaM5

        Return M
    End Function

    ''' <summary>
    ''' Overlap length is mOverlapRatio percent of h1 divided by cos(theta1 + theta2 - pi/2), with
    ''' the angles in radians. Example: ratio 50, h1 100 and both angles pi/3 give cos(pi/6) =
    ''' 0.866, so the length is 50/0.866 = 57.7.
    ''' </summary>
    Private Function fncLoverlap_nu() As Double
        'Purpose: Get overlap prop. of overlap joint
        'Ref Fig 7.12, 7.13, cl 7.4.4(2)
        Dim Result As Double
        Result = mOverlapRatio / 100 * (mH(1) / Math.Cos(mTheta(1) + mTheta(2) - Math.PI / 2))
        Return Result
    End Function

    ''' <summary>
    ''' Gives each of the two braces a single formula chosen by the overlap band, with no minimum
    ''' over other modes and no moment checks. It then queues a shear check message in mcMessages. A
    ''' later call to CheckTable7_8 replaces that collection and drops the message.
    ''' </summary>
    Private Sub Calc_KO()
        'Purpose: Get K overlap resistance
        Dim i As Short
        Dim temp As Double
        Dim KeyValue As Integer
        Dim Messg As cMessageJoint

        i = 1
        ' Band edges: exactly 50 uses fncKO_25_50 and exactly 80 uses fncKO_50_80.
        If mOverlapRatio <= 50 Then
            temp = mSectionFactor * fncKO_25_50(i)
        ElseIf mOverlapRatio <= 80 Then
            temp = mSectionFactor * fncKO_50_80(i)
        Else
            temp = mSectionFactor * fncKO_100(i)
        End If

        mN_Rd(1) = temp

        AddCalcDetails("K overlap - brace 1 (j)")
        AddCalcDetails("effective width")
        AddCalcDetails("N1.Rd = " & Format(mN_Rd(1) * mcvP, "0.00"))

        i = 2
        If mOverlapRatio <= 50 Then
            temp = mSectionFactor * fncKO_25_50(i)
        ElseIf mOverlapRatio <= 80 Then
            temp = mSectionFactor * fncKO_50_80(i)
        Else
            temp = mSectionFactor * fncKO_100(i)
        End If

        mN_Rd(2) = temp

        AddCalcDetails("K overlap - brace 2 (i)")
        AddCalcDetails("effective width")
        AddCalcDetails("N2.Rd = " & Format(mN_Rd(2) * mcvP, "0.00"))

        If mOverlapIsWelded Then
            KeyValue = 80
        Else
            KeyValue = 60
        End If

        ' Example: a welded overlap at 70 percent gets the message because 80 > 70. A non-welded
        ' one at 70 gets it only if some brace has hi < bi.
        If KeyValue > mOverlapRatio Or mH(1) < mB(1) Or mH(2) < mB(2) Then
            Messg = New cMessageJoint
            Messg.Message = "Check the brace/chord face connection for shear (Table 7.8)"
            Me.mcMessages.Add(Messg)

        End If

    End Sub
    ''' <summary>
    ''' Prepares the shared inputs for the joint routines: chord and brace section properties, mNeta
    ''' and mGamma, the chord stress ratio, the buckling reduction behind mfb, mfyk, effective
    ''' widths and the chord shear area. It then logs the main figures. It must run before any joint
    ''' routine.
    ''' </summary>
    Private Sub CalcFunctions()
        Dim i As Short

        Dim m_no As Single
        ' -------------------------------------------------------->
        ' Deals with the calculations of chord yielding moments &c.
        ' Deals with non-dim parameter, brace bend capacities &c.
        ' -------------------------------------------------------->
        Dim lamdaOm As Double
        Dim t_w As Double

        Dim sect As New cSectionProps
        Dim a As Double
        Dim f As Double
        Dim n As Double
        Dim nu As Double
        Dim kL_r As Single
        ' First, do the chord parameters:

        'Size of chord section for use in SectionProps:

        sect.Depth = mH(0)
        sect.Breadth = mB(0)
        sect.Thickness = mt(0)

        ' GetProperties fills Area, Wel_1 and the plastic moduli that later steps read from mSect.
        sect.GetProperties("RHS", 0)

        mSect(0) = sect
        For i = 1 To mNumBraces
            sect = New cSectionProps
            ' RHS braces pass depth, breadth and thickness; any other brace passes only depth and
            ' thickness with section code "O".
            If mRHSbrace Then
                sect.Depth = mH(i)
                sect.Breadth = mB(i)
                sect.Thickness = mt(i)
                sect.GetProperties("RHS", 0)
            Else
                sect.Depth = mH(i)
                sect.Thickness = mt(i)
                sect.GetProperties("O", 0)
            End If
            mSect(i) = sect

            mNeta(i) = mH(i) / mB(0)
        Next

        ' mGamma = b0/(2*t0); for example, 200/(2*10) = 10.
        mGamma = mB(0) / (2 * mt(0))


        ' Grab the max compressive stress on the chord here
        ' and find the ratio of this stress to proof strength  (design approach)
        ' Note that if the stress is in tension, then use the allowable stress for
        ' the low chord load condition (eq 7-11
        n = mN_Ed(0) / mSect(0).Area + mM0_Ed / mSect(0).Wel_1

        ' Stress ratio: a chord stress n of 177.5 with fy0 355 and gammaM5 1 gives 0.5, which
        ' fnc_kn then uses.
        m_nRHS = n / mFy(0) / mGammaM5

        ' Wall thickness for slenderness includes any web plate.
        t_w = mt(0) + mTpWeb

        lamdaOm = 3.46 * (mH(0) / t_w - 2) * Math.Sqrt(1 / Math.Sin(mTheta(1))) / (Math.PI * Math.Sqrt(210000 / mFy(0)))

        If mRolled Then
            a = 0.21
        Else
            a = 0.49
        End If

        ' Example with a = 0.49 and lamda 1: f = 0.5*(1 + 0.49*0.8 + 1) = 1.196, and nu = 1/(1.196
        ' + sqrt(1.430 - 1)) = 0.54.
        f = 0.5 * (1 + a * (lamdaOm - 0.2) + lamdaOm ^ 2)  ' Eq 4.7.4
        nu = 1 / (f + (f ^ 2 - lamdaOm ^ 2) ^ 0.5)        ' Eq 4.7.3

        ' Very low slenderness can push nu above 1, so it is capped there.
        If nu > 1 Then nu = 1
        ' A negative brace 1 load keeps mfb at fy0. Select Case True takes the first true case; if
        ' neither TY nor X is set, mfb keeps its earlier value.
        If mN_Ed(1) < 0 Then
            mfb = mFy(0) ' don't reduce the brace capacity
        Else
            Select Case True
                Case mIs_TY : mfb = nu * mFy(0)
                Case mIs_X : mfb = 0.8 * nu * mFy(0) * Math.Sin(mTheta(1))
            End Select

        End If

        ' Note that mfyk is chosen at yield point although this
        ' is tough in X & TY joints under moment
        Select Case True

            Case mIs_TY : mfyk = mFy(0)
            Case mIs_X : mfyk = 0.8 * mFy(0)
        End Select

        '---> Do the effective widths

        For i = 1 To mNumBraces
            mBeff(i) = fnc_Beff(i)
            mBep(i) = fnc_Bep(i)
        Next

        ' Overlap widths are computed both ways: brace 1 against brace 2, and brace 2 against
        ' brace 1.
        If mIs_Kolap Then
            mBe_ov(1) = fnc_Be_ov(1, 2)
            mBe_ov(2) = fnc_Be_ov(2, 1)
        End If

        'For Table 7.8 check
        If mRHSbrace Then
            ' Example: gap 20 and t0 10 give 4*400/300 = 5.33, so m_no = sqrt(1/6.33) = 0.397. A
            ' non-RHS brace gives 0, so Av reduces to 2*h0*t.
            m_no = Math.Sqrt(1 / (1 + ((4 * mGap ^ 2) / (3 * Math.Pow(mt(0), 2)))))
        Else
            m_no = 0
        End If
        If mTpWeb > 0 Then
            ' Uses the web plate thickness in place of t0 when a web plate is present.
            mAreaV = (2 * mH(0) + m_no * mB(0)) * mTpWeb
        Else
            mAreaV = (2 * mH(0) + m_no * mB(0)) * mt(0)

        End If
        AddCalcDetails("Functions")
        AddCalcDetails("chord area = " & mSect(0).Area.ToString("0.0"))
        AddCalcDetails("chord area * Fy = " & ((mFy(0) * mSect(0).Area) * mcvP).ToString("0  kN"))
        AddCalcDetails("chord elastic mod    = " & mSect(0).Wel_1.ToString("0,0"))

        If mIs_TY Or mIs_X Then
            AddCalcDetails("brace 1 Wpl (ip) = " & mSect(1).Wpl_1.ToString("0,0"))
            AddCalcDetails("brace 1 Wpl (op)= " & mSect(1).Wpl_2.ToString("0,0"))

            AddCalcDetails("kL/r = " & Format(kL_r, "0.00"))


            AddCalcDetails("fb(axial) = " & Format(mfb, "0.00"))
            AddCalcDetails("fyk(mom)   = " & Format(mfyk, "0.00"))

        End If
        AddCalcDetails("β  = " & Format(mBeta, "0.00"))
        AddCalcDetails("Ɣ  = " & Format(mGamma, "0.00"))
        AddCalcDetails("n stresses  No/Ao= " & (mN_Ed(0) / mSect(0).Area).ToString("0.00") & "    Mo/Wel,o = " & (mM0_Ed / mSect(0).Wel_1).ToString("0.00"))
        AddCalcDetails("chord n  = " & Format(m_nRHS, "0.00"))
        AddCalcDetails("X buckling = " & Format(nu, "0.00"))
        AddCalcDetails(vbNewLine)
    End Sub

    ''' <summary>
    ''' Overlap effective width 10/(bj/tj)*fyj*tj*bi/(fyi*ti), capped at bi. Here j is the
    ''' overlapping brace and i is the overlapped one.
    ''' </summary>
    Private Function fnc_Be_ov(ByVal j As Short, ByVal i As Short) As Double
        'Purpose: Get effective width for chord side wall failure
        Dim M As Double
        M = 10 / (mB(j) / mt(j)) * mFy(j) * mt(j) * mB(i) / (mFy(i) * mt(i))
        If M > mB(i) Then M = mB(i)
        Return M
    End Function

    ''' <summary>
    ''' Example: b0 200, t0 10, equal fy, bi 100 and ti 8 give 0.5*10*100/8 = 62.5. With ti 5 the
    ''' formula gives 100, which is the full width bi.
    ''' </summary>
    Private Function fnc_Beff(ByVal i As Short) As Double
        'Purpose: Get effective width for chord side wall failure
        Dim M As Double
        M = 10 / (mB(0) / mt(0)) * mFy(0) * mt(0) * mB(i) / (mFy(i) * mt(i))
        If M > mB(i) Then
            Return mB(i)
        Else
            Return M
        End If
    End Function

    ''' <summary>
    ''' Width is 10/(b0/t0)*bi, capped at bi. With b0/t0 of 20 and bi 100 it is 50; any b0/t0 of 10
    ''' or less gives the full bi.
    ''' </summary>
    Private Function fnc_Bep(ByVal i As Short) As Double
        'Purpose: Get effective width for longitudinal punching shear
        Dim M As Double
        M = 10 / (mB(0) / mt(0)) * mB(i)
        If M > mB(i) Then M = mB(i)
        Return M
    End Function

    ''' <summary>
    ''' Replaces mcMessages with an empty collection, discarding earlier messages, then dispatches
    ''' by joint type in the order TY/X, K gap, K overlap. If no type flag is set, no check runs and
    ''' IsValid is left as passed in.
    ''' </summary>
    Private Sub CheckTable7_8(ByRef IsValid As Boolean)
        'Purpose: Adds warning checks for the geometrical limitations for
        ' table 7.8
        'Functions: CheckTable7_8_TXY()
        'CheckTable7_8_Kgap()
        'CheckTable7_8_Olap()


        mcMessages = New Collection

        If mIs_TY Or mIs_X Then
            CheckTable7_8_TXY(IsValid)
        ElseIf mIs_Kgap Then
            CheckTable7_8_Kgap(IsValid)
        ElseIf mIs_Kolap Then
            CheckTable7_8_Olap(IsValid)
        End If

    End Sub


End Class
