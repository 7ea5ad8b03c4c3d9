' Runs a chain of stiffened-plate strength checks for the form, with each step reading the form's
' section, material and load fields and appending labelled lines to the calculation report through
' AddCalcDetails. CodeCheck fixes the order. DNV_7_2_Loads sets mN_Sd, m_po, mq_Sd1, mq_Sd2 and
' mFlag_po_IsLarge, which the later steps read. Plate shear, buckling and panel shear follow, and
' then moment and shear verification for one or two lateral line loads. When two load cases are
' run, RecordVerificationResults picks which of mResults1 and mResults2 becomes mResults.
Imports UserDataType_NET
Partial Public Class frmC201
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Drives the whole check, and the report is written in the same order as the calls below.
    ''' </summary>
    Private Sub CodeCheck()

        Dim et, lamdaP, hw As Double

        et = Math.Sqrt(235 / mFy_BF)
        hw = mS.Depth - mS.flanget - mRatHole
        ' lamdaP is the stiffener thickness times the web height left after removing the flange
        ' and rat hole. It is passed unchanged to every DNV_7_8_shear call.
        lamdaP = mS.thickness * hw

        ' This must run first, because it sets the line loads and mFlag_po_IsLarge that choose the
        ' branch below.
        DNV_7_2_Loads()
        AddCalcDetails(" ")

        DNV_7_4_PlateShear()
        AddCalcDetails(" ")

        DNV_7_5_Buckling()
        AddCalcDetails(" ")

        DNV_7_6_PanelShear()
        AddCalcDetails(" ")

        ' New result objects on every run, so values from an earlier run cannot take part in the
        ' selection.
        mResults = New cVerificationResults
        mResults1 = New cVerificationResults
        mResults2 = New cVerificationResults

        ' User loads give one case with mq_Sd1. A large p0 gives two cases, with p0 acting with
        ' and then against pSd. Anything else gives one case.
        If mHaveUserLoads = True Then
            DNV_7_7_GetMoments(mq_Sd1)

            DNV_7_7_verification(mMomentM1, mMomentM2, mResults1)

            DNV_7_8_shear(lamdaP, mResults1)

            mResults1.qSd = mq_Sd1
            AddCalcDetails(" ")
            RecordVerificationResults(1)
        ElseIf mFlag_po_IsLarge = True Then
            AddCalcDetails("p0 (7.8) is greater than pSd. Check for p0 acting in both directions.")

            AddCalcDetails("Check using p0 acting in same direction as pSd")
            DNV_7_7_GetMoments(mq_Sd1)

            DNV_7_7_verification(mMomentM1, mMomentM2, mResults1)

            DNV_7_8_shear(lamdaP, mResults1)

            mResults1.qSd = mq_Sd1
            RecordVerificationResults(2)

            AddCalcDetails(" ")
            AddCalcDetails("Now recheck using p0 acting in opposite direction to pSd")

            ' GetMoments overwrites mMomentM1 and mMomentM2, so the first case's verification must
            ' be complete before this call.
            DNV_7_7_GetMoments(mq_Sd2)

            DNV_7_7_verification(mMomentM1, mMomentM2, mResults2)

            DNV_7_8_shear(lamdaP, mResults2)

            mResults2.qSd = mq_Sd2
            RecordVerificationResults(2)

        Else
            DNV_7_7_GetMoments(mq_Sd1)

            DNV_7_7_verification(mMomentM1, mMomentM2, mResults1)

            DNV_7_8_shear(lamdaP, mResults1)

            mResults1.qSd = mq_Sd1
            RecordVerificationResults(1)
        End If

        AddCalcDetails(" ")
        AddCalcDetails(" ")


    End Sub

    ''' <summary>
    ''' With one check, mResults1 is taken as is. With two, the case that holds the largest ratio of
    ''' either kind becomes mResults. For example, IRmax 0.8 and 0.6 with IR_776 0.5 and 0.9 gives
    ''' IRmax=0.8 and IR_776=0.9, so case 2 is chosen.
    ''' </summary>
    Private Sub RecordVerificationResults(ByVal NumberOfValidationChecks As Integer)

        Dim IRmax_1 As Double
        Dim IRmax_2 As Double
        Dim IR_776_1 As Double
        Dim IR_776_2 As Double
        Dim IRmax As Double
        Dim IR_776 As Double

        If NumberOfValidationChecks = 1 Then
            mResults = mResults1
        Else
            ' Only the larger value of each pair is stored, and the other local stays 0. The
            ' equality tests below can therefore tell which case owns the maximum. On a tie, the
            ' value is credited to case 2.
            If mResults1.IRmax > mResults2.IRmax Then
                IRmax_1 = mResults1.IRmax
            Else
                IRmax_2 = mResults2.IRmax
            End If

            If mResults1.IR_776 > mResults2.IR_776 Then
                IR_776_1 = mResults1.IR_776
            Else
                IR_776_2 = mResults2.IR_776
            End If

            IRmax = Math.Max(IRmax_1, IRmax_2)
            IR_776 = Math.Max(IR_776_1, IR_776_2)

            ' A tie between the two ratio kinds is settled in favour of IRmax.
            If IRmax >= IR_776 Then
                If IRmax = IRmax_1 Then
                    mResults = mResults1
                Else
                    mResults = mResults2
                End If
            Else
                If IR_776 = IR_776_1 Then
                    mResults = mResults1
                Else
                    mResults = mResults2
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the axial force mN_Sd and the lateral line loads mq_Sd1 and mq_Sd2, which are
    ''' pressures times the spacing mBFcc.
    ''' </summary>
    Private Sub DNV_7_2_Loads()

        AddCalcDetails("7.2 Forces in idealised stiffened plate.")

        Dim fy_av As Double
        fy_av = (mPlateT * mPlateEffWidth * mFy_plate + mS.Areastiffener * mFy_BF) / mS.AreaEffective

        Dim IsContinuous As Boolean = False

        Dim ks, kl, kg As Double
        ' The aspect-ratio term stays in whichever part of the formula keeps its ratio at most 1.
        ' For example, mSpan=2000 and mLgirder=4000 give ks=5.34+4*0.25=6.34.
        If mSpan <= mLgirder Then
            ks = 5.34 + 4 * (mSpan / mLgirder) ^ 2
        Else
            ks = 5.34 * (mSpan / mLgirder) ^ 2 + 4
        End If
        Dim crg As Double
        crg = ks * 0.904 * mE_Young * (mPlateT / mSpan) ^ 2

        If mSpan >= mBFcc Then
            kl = 5.34 + 4 * (mBFcc / mSpan) ^ 2
        Else
            kl = 5.34 * (mBFcc / mSpan) ^ 2 + 4
        End If
        Dim crl As Double
        crl = kl * 0.904 * mE_Young * (mPlateT / mBFcc) ^ 2

        Dim tau As Double
        ' Shear adds to the axial force only when mTauXY_Sd exceeds crl/mGammaDNV. In that case
        ' only the excess over crg counts, and otherwise tau is 0.
        If mTauXY_Sd > crl / mGammaDNV Then
            tau = mTauXY_Sd - crg
        Else
            tau = 0
        End If

        ' Axial stress acts on the stiffener plus a plate strip of width mBFcc, and the shear
        ' excess acts on the plate strip alone.
        mN_Sd = mSigmaX_Sd * (mS.Areastiffener + mBFcc * mPlateT) _
                      + tau * mBFcc * mPlateT

        Dim Ig As Double = mS.IxxTotal

        Dim kc As Double
        ' kg grows with the ratio of Ig to the plate strip's bending stiffness term
        ' mPlateT^3*mBFcc.
        kg = 2 * (1 + Math.Sqrt(1 + 10.9 * Ig / (mPlateT ^ 3 * mBFcc)))


        ' kc follows the field mIsContinuous. The local IsContinuous only changes the report
        ' wording at the report lines.
        If mIsContinuous = True Then
            kc = 13.3
        Else
            kc = 8.9
        End If

        Dim c0 As Double
        c0 = (mS.ElasticModulus_Bottom * mFy_plate * kc) / _
                (kg * mE_Young * mPlateT ^ 2 * mBFcc)


        Dim Psi As Double
        Dim sigmaYmax, sigmaYmin As Double
        ' When both transverse stresses are zero or tension, p0 is 0. In the else branch at least
        ' one stress is positive, so sigmaYmax > 0 and the division is defined.
        If mSigmaY1 <= 0 And mSigmaY2 <= 0 Then
            m_po = 0
            Psi = 1
            IsContinuous = True
        Else
            sigmaYmax = Math.Max(mSigmaY1, mSigmaY2)
            sigmaYmin = Math.Min(mSigmaY1, mSigmaY2)
            ' For example, sigmaY1=100 and sigmaY2=-50 give Psi=-0.5 and
            ' m_po=(0.6-0.2)*c0*100=40*c0. A Psi at or below -1.5 gives p0=0.
            Psi = sigmaYmin / sigmaYmax

            If Psi > -1.5 Then
                m_po = (0.6 + 0.4 * Psi) * c0 * sigmaYmax
            Else
                m_po = 0
            End If

        End If

        Dim Sign As Integer
        If mP_Sd = 0 Then
            Sign = 1
        Else
            ' Sign is +1 or -1 from the sign of mP_Sd, with zero treated as +1.
            Sign = mP_Sd / Math.Abs(mP_Sd)
        End If
        ' When |pSd| > |p0|, a single load adds the magnitudes with pSd's sign. For example,
        ' pSd=-0.05, p0=0.02 and mBFcc=600 give q1=-42. Otherwise both branches give (pSd ±
        ' Sign*p0)*mBFcc. For example, pSd=0.01 and p0=0.03 give q1=24 and q2=-12.
        If Math.Abs(mP_Sd) > Math.Abs(m_po) Then
            mq_Sd1 = Sign * (Math.Abs(mP_Sd) + Math.Abs(m_po)) * mBFcc
            mq_Sd2 = 0
            mFlag_po_IsLarge = False

        Else
            If Sign > 0 Then
                mq_Sd1 = (mP_Sd + Sign * m_po) * mBFcc
                mq_Sd2 = (mP_Sd - Sign * m_po) * mBFcc
            Else
                mq_Sd1 = (mP_Sd + Sign * m_po) * mBFcc
                mq_Sd2 = (mP_Sd - Sign * m_po) * mBFcc
            End If

            mFlag_po_IsLarge = True
        End If




        AddCalcDetails("Axial load")
        AddCalcDetails("kg = " & ks.ToString("0.00") & "    " & mchrtau & ".crg = " & crg.ToString("0.00"))
        AddCalcDetails("kl = " & kl.ToString("0.00") & "    " & mchrtau & ".crl = " & crl.ToString("0.00"))
        AddCalcDetails(mchrtau & "tf = " & tau.ToString("0.0"))
        AddCalcDetails("N.Sd  (7.1) (N) = " & mN_Sd.ToString("0"))

        AddCalcDetails("Lateral line load")

        If IsContinuous = True Then
            AddCalcDetails("kc     (7.12) = " & kg.ToString("0.00") & "      " & mchrSigma & "y.Sd is zero or tension. " & mchrPsi & " not applicable")
        Else
            AddCalcDetails("kc     (7.12) = " & kg.ToString("0.00") & "      " & mchrPsi & " = " & Psi.ToString("0.00"))
        End If

        AddCalcDetails("C0     (7.11) = " & c0.ToString("0.0000") & "          p0 (7.9,10) = " & m_po.ToString("0.0000"))

        ' The same test as above, so the report text matches the case that was chosen.
        If Math.Abs(mP_Sd) > Math.Abs(m_po) Then
            AddCalcDetails("pSd > po. Check stiffener for p0 in the same direction as p.Sd")

            AddCalcDetails("q.Sd    (7.8) = " & mq_Sd1.ToString("0.00") & "    kN/m ")
        Else
            AddCalcDetails("pSd <= po. Check stiffener loading from both sides")

            AddCalcDetails("pSd = " & mP_Sd.ToString("0.0000") & " MPa")
            AddCalcDetails("q.Sd1 = p.Sd and p0 in same direction. q.Sd2 = p.Sd and p0 in opposite directions")
            AddCalcDetails("q.Sd1  = " & mq_Sd1.ToString("0.00") & "    q.Sd2  = " & mq_Sd2.ToString("0.00") & "    kN/m  (7.8)")


        End If


    End Sub

    Private Sub DNV_7_4_PlateShear()
        AddCalcDetails("7.4 Resistance of plate between stiffeners.")

        Dim Ksp As Double
        ' Ksp is only reported. Math.Sqrt returns NaN if mTauXY_Sd exceeds mFy_plate/√3.
        Ksp = Math.Sqrt(1 - 3 * (mTauXY_Sd / mFy_plate) ^ 2)

        Dim tauRd As Double
        ' For example, fy=355 and gamma=1.15 give tauRd≈178.2, so a shear of 50 gives
        ' mIR_718≈0.28.
        tauRd = mFy_plate / (Math.Sqrt(3) * mGammaDNV)

        mIR_718 = mTauXY_Sd / tauRd

        mIR_719 = mSigmaY_Sd / mSigmaY_Rd
        ' Not (x > 0) also catches NaN, because NaN comparisons are false. Negative values and NaN
        ' both become 0.
        If Not (mIR_719 > 0) Then
            mIR_719 = 0
        End If

        AddCalcDetails(mchrtau & "Sd / " & mchrtau & "Rd    (7.18) = " & mIR_718.ToString("0.00"))
        AddCalcDetails("ksp    (7.20) = " & Ksp.ToString("0.00"))
        AddCalcDetails(mchrSigma & "y.Sd / ksp." & mchrSigma & ".Rd    (7.19) = " & mIR_719.ToString("0.00"))


    End Sub

    ''' <summary>
    ''' Produces the plate-side strength mfk_p, the torsional strength mfr_T and the stiffener-side
    ''' strength mfk_s. The stiffener side reuses mfr_T, so the torsional step must come between the
    ''' two column checks.
    ''' </summary>
    Private Sub DNV_7_5_Buckling()

        AddCalcDetails("7.5 Characteristic buckling strength of stiffeners.")

        AddCalcDetails(" 7.5.1 General")
        ' es is the eccentricity used in the plate-side imperfection factor, and esNA is the one
        ' used on the stiffener side.
        Dim es As Double = mS.Depth - mS.NAoffsetBase + mS.PlateThickness / 2
        Dim esNA As Double = mS.NAoffsetBase

        Dim fyav As Double
        fyav = (mPlateT * mPlateEffWidth * mFy_plate + mS.Areastiffener * mFy_BF) / mS.AreaEffective

        Dim iz As Double
        ' iz is the radius of gyration sqrt(I/A). fE_stf is the Euler stress π²E(iz/mLk)².
        iz = Math.Sqrt(mS.IbendingaxisEff / mS.AreaEffective)

        Dim Ls_stf As Double
        Ls_stf = mLk

        Dim fE_stf As Double
        fE_stf = Math.PI ^ 2 * mE_Young * (iz / Ls_stf) ^ 2

        AddCalcDetails(" fy_average = " & fyav.ToString("0.0"))
        AddCalcDetails(" fE (7.24) = " & fE_stf.ToString("0.0"))


        '###################################

        AddCalcDetails(" plate side ")

        Dim fr_p, lamdap, u_p, fr_s, u_s, lamdaS As Double

        fr_p = fyav
        lamdap = Math.Sqrt(fr_p / fE_stf)

        ' u_p becomes negative when lamdap is below 0.2.
        u_p = (0.34 + 0.08 * es / iz) * (lamdap - 0.2)

        mfk_p = fr_p * DNV_buckling_f(u_p, lamdap)

        AddCalcDetails(" u (7.25) = " & u_p.ToString("0.00"))
        AddCalcDetails(" " & mchrLambda & ".p = " & lamdap.ToString("0.000"))
        AddCalcDetails(" fkp (fr=Fy) = " & mfk_p.ToString("0.0"))

        '###################################

        AddCalcDetails(" ")
        AddCalcDetails(" stiffener side. fr = ft from 7.5.2")

        AddCalcDetails(" 7.5.2 Torsional buckling of stiffeners.")

        Dim fE_T_nofr As Double
        'fE_T in terms of fr in 7.32 has a solution due to 
        'the inter-relation between beta, lambdaE, and fT/fY
        'i.e. fE_T is constant for the Web_hw / iz  < Lt condition

        fE_T_nofr = DNV_7_5_2_fET_7_32()

        Dim lamdaT As Double
        lamdaT = Math.Sqrt(mFy_BF / fE_T_nofr)

        lamdaT = Math.Sqrt(mFy_BF / fE_T_nofr)


        Dim fT_fY, u_T As Double

        u_T = 0.35 * (lamdaT - 0.6)

        ' lamdaT at or below 0.6 keeps the full flange yield stress. Above that, the common
        ' reduction factor applies.
        If lamdaT <= 0.6 Then
            fT_fY = 1
        Else
            fT_fY = DNV_buckling_f(u_T, lamdaT)
        End If

        mfr_T = fT_fY * mFy_BF

        AddCalcDetails(" lt  = " & mLt)
        AddCalcDetails(" f.ET (7.32) = " & fE_T_nofr.ToString("0.0"))

        AddCalcDetails(" " & mchrLambda & ".T (7.30) = " & lamdaT.ToString("0.000"))

        AddCalcDetails(" u (7.29) = " & u_T.ToString("0.000"))
        AddCalcDetails(" fT/Fy (7.27,28) = " & fT_fY.ToString("0.000"))
        AddCalcDetails(" fT = " & mfr_T.ToString("0.0"))

        '###################################

        AddCalcDetails(" ")

        ' The stiffener-side column check starts from the torsional strength instead of the
        ' average yield.
        fr_s = mfr_T

        lamdaS = Math.Sqrt(fr_s / fE_stf)
        u_s = (0.34 + 0.08 * esNA / iz) * (lamdaS - 0.2)


        mfk_s = fr_s * DNV_buckling_f(u_s, lamdaS)

        AddCalcDetails("Check column buckling")
        AddCalcDetails(" u (7.26) = " & u_s.ToString("0.000"))
        AddCalcDetails(" " & mchrLambda & ".s (7.23) = " & lamdaS.ToString("0.000"))
        AddCalcDetails(" fks (fr=fT) = " & mfk_s.ToString("0.0"))

        AddCalcDetails(" ")


    End Sub

    ''' <summary>
    ''' Returns the smaller root f of L²f² − (1+u+L²)f + 1 = 0. For example, u=0 and L=1 give 1, and
    ''' u=0.1 and L=1 give about 0.730. A non-positive discriminant returns -99, and callers
    ''' multiply that value straight into the strengths.
    ''' </summary>
    Private Function DNV_buckling_f(ByVal u As Double, ByVal L As Double) As Double

        If (1 + u + L ^ 2) ^ 2 - 4 * L ^ 2 > 0 Then
            DNV_buckling_f = (1 + u + L ^ 2 - Math.Sqrt((1 + u + L ^ 2) ^ 2 - 4 * L ^ 2)) / (2 * L ^ 2)
        Else
            DNV_buckling_f = -99
        End If

    End Function

    ''' <summary>
    ''' Sums a torsional term scaled by Get_Beta and a lateral term that depends on mLt. Get_Beta
    ''' writes its own report lines first.
    ''' </summary>
    Private Function DNV_7_5_2_fET_7_31() As Double

        Dim beta As Double
        beta = Get_Beta()
        Dim fET As Double, t1, t2 As Double


        Dim hs As Double
        hs = mS.Depth - mS.FlangeT / 2

        t1 = beta * 0.4 * mE_Young * mS.It_torsion / mS.Ipo_polar
        t2 = Math.PI ^ 2 * mE_Young * hs ^ 2 * mS.Iz / _
                (mS.Ipo_polar * mLt ^ 2)


        fET = t1 + t2

        AddCalcDetails(" fET (7.31) = " & fET.ToString("0.00"))
        AddCalcDetails(" Ipo = " & CDbl(mS.Ipo_polar).ToString("0") & "      It = " & CDbl(mS.It_torsion).ToString("0"))
        AddCalcDetails(" hs = " & hs.ToString("0.0") & "      Iz = " & CDbl(mS.Iz).ToString("0"))


        Return fET
    End Function

    ''' <summary>
    ''' Finds the rotational restraint factor beta from the plate's stress state. Beta moves from 1
    ''' at C=0 towards 3 for large C; for example, C=0.2 gives 2.
    ''' </summary>
    Private Function Get_Beta() As Double
        'Find Beta from 7.35. Derived variables from 7.36 - 7.40

        ' #######################################################     
        Dim sigmaxj, fep, beta, sigmaY As Double
        Dim e As Double
        Dim C, C30, C40, C6 As Double
        Dim lx_dnv3 As Double
        Dim sigmaXm, sigmaYm As Double

        Dim fyav, fy, hw As Double

        fyav = (mPlateT * mPlateEffWidth * mFy_plate + mS.Areastiffener * mFy_BF) / mS.AreaEffective
        fy = mFy_plate

        e = 2 - mBFcc / mSpan
        C30 = 3.62 * mE_Young * (mPlateT / mBFcc) ^ 2
        C40 = 0.9 * mE_Young * (mPlateT / mBFcc) ^ 2
        C6 = 5 * mE_Young * (mPlateT / mBFcc) ^ 2

        ' Tension, stored as a negative stress, counts as zero in the restraint calculation.
        If mSigmaX_Sd < 0 Then
            sigmaXm = 0
        Else
            sigmaXm = mSigmaX_Sd
        End If

        If mSigmaY_Sd < 0 Then
            sigmaYm = 0
        Else
            sigmaYm = mSigmaY_Sd
        End If

        sigmaxj = Math.Sqrt(sigmaXm ^ 2 + sigmaYm ^ 2 - sigmaXm * sigmaYm + _
                       3 * mTauXY_Sd ^ 2)

        lx_dnv3 = fy / sigmaxj * ((sigmaXm / C30) ^ e + (sigmaYm / C40) ^ e _
                  + (mTauXY_Sd / C6) ^ e) ^ (1 / e)


        ' When all stresses are zero, fy/0 times 0 gives NaN. NaN fails the test, so lx_dnv3 is
        ' reset to 0 and fep becomes fy.
        If lx_dnv3 > 0 Then
        Else
            lx_dnv3 = 0
        End If

        fep = fy / (Math.Sqrt(1 + lx_dnv3 ^ 2))

        ' Capping the ratio at 1 keeps Math.Sqrt(1 - sigmaY) real.
        sigmaY = Math.Min(sigmaxj / fep, 1)

        hw = mS.Depth - mS.FlangeT
        C = hw / mBFcc * (mPlateT / mS.Thickness) ^ 3 * Math.Sqrt(1 - sigmaY)

        beta = (3 * C + 0.2) / (C + 0.2) 'Use for web_hw > Lt


        AddCalcDetails(" Beta (7.35) ")
        AddCalcDetails(" " & mchrLambda & "e (7.40) = " & Math.Sqrt(lx_dnv3).ToString("0.00"))
        AddCalcDetails(" fep (7.39) = " & fep.ToString("0.00"))
        AddCalcDetails(" " & mchrSigma & "j.Sd (7.38) = " & sigmaxj.ToString("0.00"))
        AddCalcDetails(" " & mchrNeta & " (7.37) = " & sigmaY.ToString("0.00"))
        AddCalcDetails(" C (7.36) = " & C.ToString("0.00"))
        AddCalcDetails(" " & mchrBeta & " (7.35) = " & beta.ToString("0.00"))


        Get_Beta = beta

    End Function

    ''' <summary>
    ''' Torsional buckling stress from the web and flange areas. The first term scales the beta
    ''' restraint by (tw/hw)², and the second is a lateral flange term that falls with mLt².
    ''' </summary>
    Private Function DNV_7_5_2_fET_7_32() As Double

        Dim fET, beta As Double
        beta = Get_Beta()
        Dim tw, Aw, Af, Tf, Iz, hs, bf, hw As Double


        Aw = mS.WebArea
        tw = mS.Thickness
        Af = mS.FlangeArea
        Tf = mS.FlangeT
        bf = mS.flangewidth
        hw = mS.Web_hw
        hs = bf / 2
        ' Iz is built from the flange area alone, with hs taken as half the flange width.
        Iz = (1 / 12 * Af * bf ^ 2 + hs ^ 2 * Af / (1 + Af / Aw))

        Dim t1, t2, t3 As Double
        t1 = beta * (Aw + (Tf / tw) ^ 2 * Af) / (Aw + 3 * Af) * 0.4 * mE_Young * _
                        (tw / hw) ^ 2
        t2 = Math.PI ^ 2 * mE_Young * Iz / ((Aw / 3 + Af) * mLt ^ 2)

        t3 = t1 + t2

        fET = t3

        AddCalcDetails(" Get fET (7.32) ")
        AddCalcDetails(" Aw = " & Aw.ToString("0.00") & "     Af = " & Af.ToString("0.00"))
        AddCalcDetails(" Iz (7.33) = " & Iz.ToString("0.00"))

        Return fET
    End Function


End Class
