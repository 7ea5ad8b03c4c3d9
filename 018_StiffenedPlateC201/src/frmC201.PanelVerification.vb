' Checks a stiffened plate panel against shear resistance and against combined axial-plus-bending
' interaction formulae, writing each intermediate value to the calculation log through
' AddCalcDetails. DNV_7_6_PanelShear stores the governing shear resistance in mTau_Rd.
' DNV_7_7_verification then reads mTau_Rd to form its shear term, so the shear routine must run
' first. Both routines read section properties from mS and material and geometry fields of the
' form. The verification writes its interaction ratios to mIR_ fields and to the caller's
' cVerificationResults, choosing which equations govern from the stiffener continuity flag and the
' sign of the moments.
Partial Public Class frmC201
    Inherits Form

    ''' <summary>
    ''' Takes the design shear resistance as the smallest of three candidates: shear yield, local
    ''' plate buckling and overall stiffened-panel buckling. The result goes to mTau_Rd for use by
    ''' DNV_7_7_verification.
    ''' </summary>
    Private Sub DNV_7_6_PanelShear()
        Dim k_s As Double
        Dim F_E As Double
        Dim F_Elim As Double
        Dim tau_Rdl As Double
        Dim I_t As Double
        Dim I_xx As Double
        Dim tau_Rds As Double

        AddCalcDetails("7.6 Resistance of stiffened panels to shear stresses")
        AddCalcDetails(mchrtau & "Rd is the minimum value ")

        ' Shear yield divided by the material factor, using the von Mises relation between shear
        ' and tensile yield (tensile yield divided by root 3).
        Dim tau_Rdy As Double = mFy_plate / (Math.Sqrt(3) * mGammaDNV)

        ' The squared ratio goes on whichever term matches the panel's aspect. For example, span
        ' 3000 and mBFcc 600 give 5.34 + 4·0.2² = 5.50, while span 500 and mBFcc 1000 take the
        ' else branch and give 5.34·2² + 4 = 25.36. Both mSpan and mBFcc must be nonzero.
        If mSpan >= mBFcc Then
            k_s = 5.34 + 4 * (mBFcc / mSpan) ^ 2
        Else
            k_s = 5.34 * (mBFcc / mSpan) ^ 2 + 4
        End If

        F_E = k_s * 0.904 * mE_Young * (mS.PlateThickness / mBFcc) ^ 2 'THIS IS THE NEW Fcr PER 7.3.3
        ' F_E grows with the square of the thickness-to-width ratio, so halving the plate
        ' thickness cuts this local buckling resistance to a quarter.
        tau_Rdl = F_E / mGammaDNV

        'Equation 7.75
        I_t = (mS.PlateThickness ^ 3 * mBFcc) / 10.9
        ' Total second moment of area of the stiffened section, combined with I_t in the overall
        ' buckling term below.
        I_xx = mS.IxxTotal

        'Equation 7.73
        F_Elim = (36 * mE_Young) / (mBFcc * mS.PlateThickness * mSpan ^ 2) * (I_t * I_xx ^ 3) ^ (1 / 4)
        ' F_Elim scales with the fourth root of I_t·I_xx³ and falls with the square of the span,
        ' so longer spans reduce this candidate fastest. It is logged below as τcrs next to its
        ' factored value.
        tau_Rds = F_Elim / mGammaDNV

        ' Nested Min picks the lowest of the three candidates. A zero here would make the shear
        ' ratio in DNV_7_7_verification divide by zero.
        mTau_Rd = Math.Min(Math.Min(tau_Rdy, tau_Rdl), tau_Rds)
        AddCalcDetails(mchrtau & "Rdy = " & tau_Rdy.ToString("0.0"))
        AddCalcDetails(mchrtau & "Rdl = " & tau_Rdl.ToString("0.0"))
        AddCalcDetails(mchrtau & "Rds = " & tau_Rds.ToString("0.0") & "   (" & mchrtau & "crs = " & F_Elim.ToString("0.0") & ")")
        AddCalcDetails(mchrtau & "Rd = " & mTau_Rd.ToString("0.0"))
    End Sub
    ''' <summary>
    ''' Computes every interaction ratio for axial force mN_Sd with moments MomentM1 and MomentM2,
    ''' plus the shear term, and copies them to Results. It then picks the governing group by
    ''' stiffener type and moment sign and records that group's maximum in mIRmax and Results.IRmax.
    ''' Only the magnitudes of the moments enter the formulas; their signs only select the loaded
    ''' side.
    ''' </summary>
    Private Sub DNV_7_7_verification(ByVal MomentM1 As Double, ByVal MomentM2 As Double, ByRef Results As cVerificationResults)
        Dim mi As Double
        Dim tau_u As Double
        Dim M_1y As Double
        Dim M_2y As Double
        Dim k_y As Double
        Dim D1 As Double
        Dim D2 As Double
        Dim A1 As Double
        Dim A2 As Double
        Dim B1 As Double
        Dim B2 As Double

        Dim C1 As Double
        Dim C2 As Double
        Dim E1 As Double
        Dim E2 As Double
        Dim F1 As Double
        Dim F2 As Double
        Dim G1 As Double
        Dim G2 As Double

        Dim M_y As Double
        Dim M_ys As Double
        Dim M_ut As Double
        Dim M_E As Double
        Dim M_y_prime As Double
        Dim M_ys_prime As Double
        Dim M_u_prime As Double

        Dim Amos As Double
        Dim Ait As Double
        Dim Cmcr As Double
        Dim B As Double
        Dim D3 As Double
        Dim bb As Double

        Dim H1 As Double
        Dim I1 As Double
        Dim J1 As Double
        Dim H2 As Double
        Dim J2 As Double
        Dim K1 As Double
        Dim L1 As Double
        Dim K2 As Double
        Dim L2 As Double
        Dim N2 As Double
        Dim P1 As Double
        Dim Q1 As Double
        Dim R1 As Double
        Dim P2 As Double
        Dim R2 As Double

        AddCalcDetails("7.7 Interaction formulae")
        Results.Moment1 = MomentM1
        Results.Moment2 = MomentM2

        AddCalcDetails(" ")
        AddCalcDetails(" 7.7.3 Resistance parameters")
        Dim mElasticModulus_Top As Double = mS.ElasticModulus_Top
        Dim mElasticModulus_Bottom As Double = mS.ElasticModulus_Bottom
        ' Radius of gyration of the effective section, sqrt(I/A). It turns the buckling length mLk
        ' into a slenderness for the Euler term below.
        mi = Math.Sqrt(mS.IbendingaxisEff / mS.AreaEffective)
        ' Squared shear utilisation, added unchanged to every interaction ratio. It relies on
        ' mTau_Rd having been set by DNV_7_6_PanelShear; for example, a shear ratio of 0.5
        ' contributes 0.25.
        tau_u = (mTauXY_Sd / mTau_Rd) ^ 2
        mIR_758 = tau_u
        M_1y = Math.Abs(MomentM1)
        M_2y = Math.Abs(MomentM2)

        '7.7.3 Resistance parameters
        M_y = mS.AreaEffective * mFy_BF / mGammaDNV
        ' M_y, M_ys and M_ut are axial resistances of the effective area at three different
        ' strengths, logged as N.Rd, Nks.Rd and Nkp.Rd, despite the M_ prefix.
        M_ys = mS.AreaEffective * mfk_s / mGammaDNV
        M_ut = mS.AreaEffective * mfk_p / mGammaDNV
        ' Euler buckling load pi²EA/(Lk/i)². Every moment term below is divided by (1 -
        ' mN_Sd/M_E), so the moment terms grow without bound as the axial force nears this load;
        ' mN_Sd at half of M_E doubles them.
        M_E = (Math.PI ^ 2 * mE_Young * mS.AreaEffective) / (mLk / mi) ^ 2

        ' This and the next line use the same formula (bottom elastic modulus times mfr_T), so the
        ' two values are equal. The log prints M_y_prime for both Ms1 and Ms2.
        M_y_prime = mElasticModulus_Bottom * mfr_T / mGammaDNV
        M_ys_prime = mElasticModulus_Bottom * mfr_T / mGammaDNV
        M_u_prime = mElasticModulus_Bottom * mFy_BF / mGammaDNV

        ' Bending resistance limited by whichever gives the smaller moment: the top modulus with
        ' mFy_plate, or ElasticModulus_usPlate with mFy_BF. It is logged as Mp.Rd.
        k_y = Math.Min(Math.Abs(mS.ElasticModulus_Top) * mFy_plate, Math.Abs(mS.ElasticModulus_usPlate) * mFy_BF) / mGammaDNV

        ' z* is taken from the section depth, the neutral-axis offset and half the plate
        ' thickness, but only for simple supports. Otherwise it is zero, which removes the
        ' mN_Sd·z* terms from equations 7.59 to 7.64.
        If mIsSimple = True Then
            mZ_star = mS.depth - mS.naoffsetbase + mPlateT / 2
        Else
            mZ_star = 0
        End If

        'DNV Form checking calcs - need to keep this because it shows all calcualted values
        AddCalcDetails(" N.Rd = " & (M_y / 1000).ToString("0.0"))
        AddCalcDetails(" Nks.Rd = " & (M_ys / 1000).ToString("0.0"))
        AddCalcDetails(" Nkp.Rd = " & (M_ut / 1000).ToString("0.0"))
        AddCalcDetails(" Ne = " & (M_E / 1000).ToString("0.0"))
        AddCalcDetails(" Ms1.Rd = Wes.ft/" & mchrGamma & "m = " & (M_y_prime / 1000000).ToString("0.0"))
        AddCalcDetails(" Ms2.Rd = Wes.ft/" & mchrGamma & "m = " & (M_y_prime / 1000000).ToString("0.0"))
        AddCalcDetails(" Mst.Rd = Wes.fy/" & mchrGamma & "m = " & (M_u_prime / 1000000).ToString("0.0"))
        AddCalcDetails(" Mp.Rd = Wep.fy/" & mchrGamma & "m = " & (k_y / 1000000).ToString("0.0"))
        AddCalcDetails(" u= (" & mchrtau & ".Sd/" & mchrtau & ".Rd )^2 = (" & (mTauXY_Sd / mTau_Rd).ToString("0.00") & ")^2  = " & tau_u.ToString("0.000"))
        AddCalcDetails("Material factor  " & mchrGamma & "M = " & mGammaDNV)
        AddCalcDetails(" z* (mm) = " & mZ_star.ToString("0.0"))

        '----- Continuous stiffener, plate side (7.50 - 7.53) -------
        A1 = mN_Sd / M_ys
        ' Terms recur under new names (A1, F1, Ait, H1, K1 and P1 are all mN_Sd/M_ys), so each
        ' equation's own terms can be printed in the log.
        B1 = M_1y / (M_y_prime * (1 - mN_Sd / M_E))
        mIR_750 = A1 + B1 + tau_u

        C1 = mN_Sd / M_ut
        D1 = (2 * mN_Sd / M_y)
        E1 = M_1y / (k_y * (1 - mN_Sd / M_E))
        mIR_751 = C1 - D1 + E1 + tau_u

        A2 = mN_Sd / M_ys
        B2 = 2 * mN_Sd / M_y
        C2 = M_2y / (M_u_prime * (1 - mN_Sd / M_E))
        mIR_752 = A2 - B2 + C2 + tau_u

        D2 = mN_Sd / M_ut
        E2 = M_2y / (k_y * (1 - mN_Sd / M_E))
        mIR_753 = D2 + E2 + tau_u

        '----- Continuous stiffener, stiffener side (7.54 - 7.57) -------
        F1 = mN_Sd / M_ys
        G1 = 2 * mN_Sd / M_y
        Amos = M_1y / (M_u_prime * (1 - mN_Sd / M_E))
        mIR_754 = F1 - G1 + Amos + tau_u

        F2 = mN_Sd / M_ut
        G2 = M_1y / (k_y * (1 - mN_Sd / M_E))
        mIR_755 = F2 + G2 + tau_u

        Ait = mN_Sd / M_ys
        Cmcr = M_2y / (M_ys_prime * (1 - mN_Sd / M_E))
        mIR_756 = Ait + Cmcr + tau_u

        B = mN_Sd / M_ut
        D3 = 2 * mN_Sd / M_y
        bb = M_2y / (k_y * (1 - mN_Sd / M_E))
        mIR_757 = B - D3 + bb + tau_u

        '----- Simply supported stiffener, plate side (7.59, 7.60) -------
        H1 = mN_Sd / M_ys
        I1 = 2 * mN_Sd / M_y
        ' The axial force acting at eccentricity mZ_star adds mN_Sd·z* to M_2y here. With mZ_star
        ' at zero this reduces to the plain M_2y term.
        J1 = (M_2y + mN_Sd * mZ_star) / (M_u_prime * (1 - mN_Sd / M_E))
        mIR_759 = H1 - I1 + J1 + tau_u

        H2 = mN_Sd / M_ut
        J2 = (M_2y + mN_Sd * mZ_star) / (k_y * (1 - mN_Sd / M_E))
        mIR_760 = H2 + J2 + tau_u

        '----- Simply supported stiffener, stiffener side (7.61 - 7.64) -------
        If M_2y >= (mN_Sd * mZ_star) Then
            ' The sign of M_2y - mN_Sd·z* chooses the pair. For example, mN_Sd 100000 and z* 50
            ' give 5000000: an M_2y of 8000000 uses 7.61/7.62 with a net 3000000, while 4000000
            ' uses 7.63/7.64 with a net 1000000. Only the chosen pair is computed on this call.
            K1 = mN_Sd / M_ys
            L1 = (M_2y - mN_Sd * mZ_star) / (M_ys_prime * (1 - mN_Sd / M_E))
            mIR_761 = K1 + L1 + tau_u
            K2 = mN_Sd / M_ut
            L2 = 2 * mN_Sd / M_y
            N2 = (M_2y - mN_Sd * mZ_star) / (k_y * (1 - mN_Sd / M_E))
            mIR_762 = K2 - L2 + N2 + tau_u
        Else
            P1 = mN_Sd / M_ys
            Q1 = 2 * mN_Sd / M_y
            R1 = (mN_Sd * mZ_star - M_2y) / (M_ys_prime * (1 - mN_Sd / M_E))
            mIR_763 = P1 - Q1 + R1 + tau_u
            P2 = mN_Sd / M_ut
            R2 = (mN_Sd * mZ_star - M_2y) / (k_y * (1 - mN_Sd / M_E))
            mIR_764 = P2 + R2 + tau_u
        End If

        'Add the values here
        With Results
            ' Every mIR field is copied to Results whichever group governs, so the caller receives
            ' the full set alongside the selected equation labels.
            .IR_750 = mIR_750
            .IR_751 = mIR_751
            .IR_752 = mIR_752
            .IR_753 = mIR_753
            .IR_754 = mIR_754
            .IR_755 = mIR_755
            .IR_756 = mIR_756
            .IR_757 = mIR_757
            .IR_759 = mIR_759
            .IR_760 = mIR_760
            .IR_761 = mIR_761
            .IR_762 = mIR_762
            .IR_763 = mIR_763
            .IR_764 = mIR_764
        End With

        ' mIsContinuous alone chooses between the continuous and simple groups. When it is False
        ' the simple group is used, with mZ_star nonzero only if mIsSimple is True.
        If mIsContinuous = True Then
            Results.StiffenerType = "Continuous"

            ' For continuous stiffeners the sign of MomentM1 picks the side: zero or negative
            ' counts as plate side (7.50 to 7.53), positive as stiffener side (7.54 to 7.57).
            ' mIRmax is the largest of that group's four ratios.
            If MomentM1 <= 0 Then

                With Results
                    .LoadedSide = "Plate"
                    .Eq1 = "(7.50)"
                    .Eq2 = "(7.51)"
                    .Eq3 = "(7.52)"
                    .Eq4 = "(7.53)"

                End With

                AddCalcDetails("Continuous beam, plate side loading")
                AddCalcDetails(" (7.50) = " & A1.ToString("0.000") & "+" & B1.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_750.ToString("0.000"))
                AddCalcDetails(" (7.51) = " & C1.ToString("0.000") & "-" & D1.ToString("0.000") & "+" & E1.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_751.ToString("0.000"))
                AddCalcDetails(" (7.52) = " & A2.ToString("0.000") & "-" & B2.ToString("0.000") & "+" & C2.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_752.ToString("0.000"))
                AddCalcDetails(" (7.53) = " & D2.ToString("0.000") & "+" & E2.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_753.ToString("0.000"))

                mIRmax = Math.Max(Math.Max(mIR_750, mIR_751), Math.Max(mIR_752, mIR_753))


            ElseIf MomentM1 > 0 Then

                With Results
                    .LoadedSide = "Stiffener"
                    .Eq1 = "(7.54)"
                    .Eq2 = "(7.55)"
                    .Eq3 = "(7.56)"
                    .Eq4 = "(7.57)"

                End With

                AddCalcDetails("Continuous beam, stiffener side loading")
                AddCalcDetails(" (7.54) = " & F1.ToString("0.000") & "-" & G1.ToString("0.000") & "+" & Amos.ToString("0.000") & "+" & tau_u.ToString("0.00") & "= " & mIR_754.ToString("0.000"))
                AddCalcDetails(" (7.55) = " & F2.ToString("0.000") & "+" & G2.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_755.ToString("0.000"))
                AddCalcDetails(" (7.56) = " & Ait.ToString("0.000") & "+" & Cmcr.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_756.ToString("0.000"))
                AddCalcDetails(" (7.57) = " & B.ToString("0.00") & "-" & D3.ToString("0.000") & "+" & bb.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_757.ToString("0.000"))

                '7.58 is the same for all models
                mIRmax = Math.Max(Math.Max(mIR_754, mIR_755), Math.Max(mIR_756, mIR_757))

            End If

        Else
            Results.StiffenerType = "Simple"

            ' For simple supports the sign of MomentM2 decides instead: positive gives plate side,
            ' while zero or negative gives stiffener side.
            If MomentM2 > 0 Then

                With Results
                    .LoadedSide = "Plate"
                    .Eq1 = "(7.59)"
                    .Eq2 = "(7.60)"

                End With

                AddCalcDetails("Simply supported beam, plate side loading")
                AddCalcDetails(" (7.59) = " & H1.ToString("0.000") & "-" & I1.ToString("0.000") & "+" & J1.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_759.ToString("0.000"))
                AddCalcDetails(" (7.60) = " & H2.ToString("0.000") & "+" & J2.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_760.ToString("0.000"))

                mIRmax = Math.Max(mIR_759, mIR_760)

            Else

                ' The stiffener side repeats the same M_2y against mN_Sd·z* test used when
                ' computing the ratios, so the labels and log lines match the pair that was
                ' calculated.
                AddCalcDetails("Simply supported beam, stiffener side loading")
                '7.61
                If M_2y >= (mN_Sd * mZ_star) Then

                    With Results
                        .LoadedSide = "Stiffener"
                        .Eq1 = "(7.61)"
                        .Eq2 = "(7.62)"

                    End With

                    AddCalcDetails(" (7.61) = " & K1.ToString("0.000") & "+" & L1.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_761.ToString("0.000"))
                    AddCalcDetails(" (7.62) = " & K2.ToString("0.000") & "-" & L2.ToString("0.000") & "+" & N2.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_762.ToString("0.000"))


                    mIRmax = Math.Max(mIR_761, mIR_762)

                Else 'M_2y < (mN_Sd * mZ_star)

                    With Results
                        .LoadedSide = "Stiffener"
                        .Eq1 = "(7.63)"
                        .Eq2 = "(7.64)"

                    End With

                    AddCalcDetails(" (7.63) = " & P1.ToString("0.000") & "-" & Q1.ToString("0.000") & "+" & R1.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_763.ToString("0.000"))
                    AddCalcDetails(" (7.64) = " & P2.ToString("0.000") & "+" & R2.ToString("0.000") & "+" & tau_u.ToString("0.000") & "= " & mIR_764.ToString("0.000"))

                    mIRmax = Math.Max(mIR_763, mIR_764)

                End If

            End If
        End If

        ' The shear-only ratio is logged for every case. It is returned separately through
        ' IR_u_758 and takes no part in the mIRmax comparison, although tau_u is already inside
        ' each group ratio.
        AddCalcDetails(" (7.58) = " & mIR_758.ToString("0.000"))

        ' mIRmax is assigned in every branch above, so the value copied here belongs to the group
        ' chosen on this call.
        Results.IRmax = mIRmax
        Results.IR_u_758 = mIR_758
    End Sub
End Class
