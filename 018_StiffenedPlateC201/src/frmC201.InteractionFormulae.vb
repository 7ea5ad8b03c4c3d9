' Runs the verification of a stiffened plate beam to DNV clause 7.7 (beam-column interaction) and
' clause 7.8 (shear), and writes each intermediate value to the calculation log through
' AddCalcDetails. The moment routines fill mMomentM1, mMomentM2 and mVshear, either from a
' distributed load q or from the user's kNm/kN overrides. DNV_7_7_verification_nu reads those
' moments together with the section mS, mN_Sd, mTauXY_Sd and the material fields, and writes the
' mIR_7xx ratios and mIRmax. The moments must therefore be set before that verification runs.
' Picking a section rebuilds mS and calls RecalculateAll, and printing sends PrintPage events to
' Print_Output.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports SecureOnCloudClient

Partial Public Class frmC201
    Inherits System.Windows.Forms.Form

#Region "Class variables ------------------------------------------------"
    ' class variables for verification according to DNV 7.7

    ' --------------- end 201205 New_______________________________

    ' interaction formulae results out

#End Region


#Region "verification to DNV clause 7.7 Interaction formula ------------------------------"
    ''' <summary>
    ''' Works out the axial and moment resistances and the Euler load of the effective section, then
    ''' evaluates every interaction ratio from 7.50 to 7.57 plus 7.59/7.60, and one pair of
    ''' 7.61–7.64. Only then does it decide which ratios to log and take the maximum of. For
    ''' continuous beams the sign of mMomentM1 makes that choice; otherwise the sign of mMomentM2
    ''' does. The shear utilisation uTau is added to every ratio. mpRd is the smaller of the
    ''' top-modulus plate capacity and the stiffener capacity, divided by the material factor.
    ''' </summary>
    Private Sub DNV_7_7_verification_nu()
        ' New 201206:  after Notats in 7.7.3 it says that z* af the sectionpoint sign convention: "-" tens at plate, "+" tension at bukling flange
        AddCalcDetails("7.7 Interaction formulae")
        Dim rGyr As Double
        Dim a750 As Double
        Dim m750 As Double
        Dim a751 As Double
        Dim b751 As Double
        Dim m751 As Double
        Dim a752 As Double
        Dim b752 As Double
        Dim m752 As Double
        Dim a753 As Double
        Dim m753 As Double
        Dim a754 As Double
        Dim b754 As Double
        Dim m754 As Double
        Dim a755 As Double
        Dim m755 As Double
        Dim a756 As Double
        Dim m756 As Double
        Dim a757 As Double
        Dim b757 As Double
        Dim m757 As Double
        Dim a759 As Double
        Dim b759 As Double
        Dim m759 As Double
        Dim a760 As Double
        Dim m760 As Double
        Dim a761 As Double
        Dim m761 As Double
        Dim a762 As Double
        Dim b762 As Double
        Dim m762 As Double
        Dim a763 As Double
        Dim b763 As Double
        Dim m763 As Double
        Dim a764 As Double
        Dim m764 As Double
        Dim m1Sd As Double
        Dim m2Sd As Double
        Dim mpRd As Double
        Dim ms1Rd As Double
        Dim ms2Rd As Double
        Dim mstRd As Double
        Dim nE As Double
        Dim nRd As Double
        Dim nkpRd As Double
        Dim nksRd As Double
        Dim uTau As Double
        Dim wTop As Double
        Dim wBottom As Double

        ' -------PR----  7.7.3 Resistance parameters --------------------------------
        AddCalcDetails(" ")
        AddCalcDetails(" 7.7.3 Resistance parameters")
        ' Moduli, inertia and area all come from the effective section in mS, so each resistance
        ' below follows the current section choice.
        wTop = mS.ElasticModulus_Top
        wBottom = mS.ElasticModulus_Bottom
        ' Radius of gyration sqrt(I/A), for example I = 1e7 mm4 and A = 1000 mm2 give rGyr = 100
        ' mm, which sets the slenderness mLk/rGyr used for Ne.
        rGyr = System.Math.Sqrt(mS.IbendingaxisEff / mS.AreaEffective) ' radius of gyration
        ' Shear utilisation squared, for example tau.Sd = 30 and tau.Rd = 60 give 0.25. It is
        ' stored as the 7.58 result and logged on its own at the end of the routine.
        uTau = (mTauXY_Sd / (mTau_Rd)) ^ 2
        mIR_758 = uTau
        '----------------------------------------------------------
        m1Sd = Math.Abs(mMomentM1)      '  E.3.1
        m2Sd = Math.Abs(mMomentM2)      '  E.3.1
        '
        nRd = mS.AreaEffective * mFy_BF / mGammaDNV
        nksRd = mS.AreaEffective * mfk_s / mGammaDNV
        nkpRd = mS.AreaEffective * mfk_p / mGammaDNV

        ' Euler load pi^2·E·A/(Lk/r)^2, for example E = 210000, A = 1000 and Lk/r = 50 give about
        ' 829000 N, logged as 829.0 kN.
        nE = (9.869604401089358 * mE_Young * mS.AreaEffective) / (mLk / rGyr) ^ 2 ' Ne see 7.7.3 elastic bulking load for simple compr loads
        ' Both stiffener-side moment resistances use the bottom modulus with fr, so ms1Rd and
        ' ms2Rd come out equal. mstRd uses the same modulus with the yield stress instead.
        ms1Rd = wBottom * mfr_T / mGammaDNV ' - 7.72
        ms2Rd = wBottom * mfr_T / mGammaDNV  ' -7.73
        mstRd = wBottom * mFy_BF / mGammaDNV ' -7.74

        '------- Calculation mp and ms.rd --
        mpRd = (Math.Min((Math.Abs(mS.ElasticModulus_Top) * mFy_plate), Math.Abs(mS.ElasticModulus_usPlate) * mFy_BF)) / mGammaDNV

        ' ------------ Calc z*
        If mIsSimple = True Then
            ' z* for a simple beam is depth minus naoffsetbase plus half the plate thickness, for
            ' example 200 − 150 + 5 = 55 mm. It later adds to or subtracts from M2 as N·z* in
            ' 7.59–7.64.
            mZ_star = (mS.depth - mS.naoffsetbase) + (mPlateT / 2)
        Else
            ' With z* = 0 the N·z* terms vanish, and the branch test below reduces to m2Sd >= 0,
            ' which always holds because m2Sd is an absolute value.
            mZ_star = 0
        End If

        ' Forces are divided by 1000 and moments by 1e6 so that N and Nmm values are logged as kN
        ' and kNm.
        AddCalcDetails(" N.Rd = " & (nRd / 1000).ToString("0.0"))
        AddCalcDetails(" Nks.Rd = " & (nksRd / 1000).ToString("0.0"))
        AddCalcDetails(" Nkp.Rd = " & (nkpRd / 1000).ToString("0.0"))
        AddCalcDetails(" Ne = " & (nE / 1000).ToString("0.0"))
        AddCalcDetails(" Ms1.Rd = Wes.ft/" & mchrGamma & "m = " & (ms1Rd / 1000000).ToString("0.0"))
        AddCalcDetails(" Ms2.Rd = Wes.ft/" & mchrGamma & "m = " & (ms1Rd / 1000000).ToString("0.0"))
        AddCalcDetails(" Mst.Rd = Wes.fy/" & mchrGamma & "m = " & (mstRd / 1000000).ToString("0.0"))
        AddCalcDetails(" Mp.Rd = Wep.fy/" & mchrGamma & "m = " & (mpRd / 1000000).ToString("0.0"))
        AddCalcDetails(" u= (" & mchrtau & ".Sd/" & mchrtau & ".Rd )^2 = (" & (mTauXY_Sd / mTau_Rd).ToString("0.00") & ")^2  = " & (uTau).ToString("0.000"))
        AddCalcDetails("Material factor  " & mchrGamma & "M = " & mGammaDNV)
        AddCalcDetails(" z* (mm) = " & mZ_star.ToString("0.0"))
        ' 7.7.4 Interaction with local bending (M1.sd +ve values only)
        ' 1st case (7.50) page 99 buc fl
        a750 = mN_Sd / nksRd
        ' The moment term is amplified by 1/(1 − N/Ne). For example N = 0.5·Ne doubles it, and the
        ' term grows without bound as N approaches Ne.
        m750 = m1Sd / (ms1Rd * (1 - mN_Sd / nE))
        ' Each ratio is axial term + amplified moment term + uTau. The formulas that also carry a
        ' b term subtract 2N/NRd, so N/NRd = 0.2 lowers the ratio by 0.4.
        mIR_750 = a750 + m750 + uTau

        '---- Sjekk signs on moments
        ' (7.51) page 99
        a751 = mN_Sd / nkpRd
        b751 = 2 * mN_Sd / nRd
        m751 = m1Sd / (mpRd * (1 - mN_Sd / nE))
        mIR_751 = a751 - b751 + m751 + uTau

        '---- Sjekk signs on moments
        ' (7.52) page 99
        a752 = mN_Sd / nksRd
        b752 = 2 * mN_Sd / nRd
        m752 = m2Sd / (mstRd * (1 - mN_Sd / nE))
        mIR_752 = a752 - b752 + m752 + uTau

        '---- Sjekk signs on moments
        ' (7.53) page 99
        a753 = mN_Sd / (nkpRd)
        m753 = m2Sd / (mpRd * (1 - mN_Sd / nE))
        mIR_753 = a753 + m753 + uTau

        ' -------------- ----- end of span --------------
        '---- Sjekk signs on moments
        ' at left end (7.54)
        a754 = mN_Sd / nksRd
        b754 = 2 * mN_Sd / nRd
        m754 = m1Sd / (mstRd * (1 - mN_Sd / nE))
        mIR_754 = a754 - b754 + m754 + uTau

        '---- Sjekk signs on moments
        ' at left end (7.55)
        a755 = mN_Sd / (nkpRd)
        m755 = m1Sd / (mpRd * (1 - mN_Sd / nE))
        mIR_755 = a755 + m755 + uTau

        '---- Sjekk signs on moments
        ' (7.56)
        a756 = mN_Sd / (nksRd)
        m756 = m2Sd / (ms2Rd * (1 - mN_Sd / nE))
        mIR_756 = a756 + m756 + uTau

        '---- Sjekk signs on moments
        ' (7.57)
        a757 = mN_Sd / nkpRd
        b757 = 2 * mN_Sd / nRd
        m757 = m2Sd / (mpRd * (1 - mN_Sd / nE))
        mIR_757 = a757 - b757 + m757 + uTau

        '---- Verify ligning (7.59)
        a759 = mN_Sd / nksRd
        b759 = 2 * mN_Sd / (nRd)
        ' In 7.59/7.60 the eccentricity moment N·z* is added to the field moment before
        ' amplification.
        m759 = (m2Sd + mN_Sd * mZ_star) / (mstRd * (1 - mN_Sd / nE))
        mIR_759 = a759 - b759 + m759 + uTau

        '---- Verify ligning (7.60)
        a760 = mN_Sd / (nkpRd)
        m760 = (m2Sd + mN_Sd * mZ_star) / (mpRd * (1 - mN_Sd / nE))
        mIR_760 = a760 + m760 + uTau

        ' Picks the pair whose numerator stays non-negative. For example M2 = 10e6, N = 100e3 and
        ' z* = 55 give N·z* = 5.5e6, so 7.61/7.62 run with 4.5e6. Only the chosen pair is
        ' recomputed; the mIR fields of the other pair keep their earlier values.
        If m2Sd >= mN_Sd * mZ_star Then
            '---- Verify ligning (7.61)
            a761 = mN_Sd / nksRd
            m761 = (m2Sd - mN_Sd * mZ_star) / (ms2Rd * (1 - mN_Sd / nE))
            mIR_761 = a761 + m761 + uTau

            '---- Verify ligning (7.62)
            a762 = mN_Sd / (nkpRd)
            b762 = 2 * mN_Sd / nRd
            m762 = (m2Sd - mN_Sd * mZ_star) / (mpRd * (1 - mN_Sd / nE))
            mIR_762 = a762 - b762 + m762 + uTau
        Else
            '---- Verify ligning (7.63)
            a763 = mN_Sd / nksRd
            b763 = 2 * mN_Sd / nRd
            m763 = (mN_Sd * mZ_star - m2Sd) / (ms2Rd * (1 - mN_Sd / nE))
            mIR_763 = a763 - b763 + m763 + uTau

            '---- Verify ligning (7.64)
            a764 = mN_Sd / (nkpRd)
            m764 = (mN_Sd * mZ_star - m2Sd) / (mpRd * (1 - mN_Sd / nE))
            mIR_764 = a764 + m764 + uTau
        End If

        ' ---------- Summarize Beam ids and resulting IRs
        If mIsContinuous = True Then
            ' mMomentM1 of zero or below selects the plate-side set 7.50–7.53. The load-derived
            ' continuous support moment −qL²/12 lands here for positive q, and user moments can
            ' move the choice to the stiffener side.
            If mMomentM1 <= 0 Then
                AddCalcDetails("Continuous beam, plate side loading")
                AddCalcDetails(" (7.50) = " & a750.ToString("0.000") & "+" & m750.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_750.ToString("0.000"))
                '------------------------------------------------------------------------------------------
                AddCalcDetails(" (7.51) = " & a751.ToString("0.000") & "-" & b751.ToString("0.000") & "+" & m751.ToString("0.000") _
                               & "+" & uTau.ToString("0.000") & "= " & mIR_751.ToString("0.000"))
                '------------------------------------------------------------------------------------------
                AddCalcDetails(" (7.52) = " & a752.ToString("0.000") & "-" & b752.ToString("0.000") & "+" & m752.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_752.ToString("0.000"))
                AddCalcDetails(" (7.53) = " & a753.ToString("0.000") & "+" & m753.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_753.ToString("0.000"))
                ' mIRmax is the largest of the four plate-side ratios. The 7.58 value is not part
                ' of this maximum.
                mIRmax = Math.Max(Math.Max(mIR_750, mIR_751), Math.Max(mIR_752, mIR_753))
            ElseIf mMomentM1 > 0 Then
                ' at left end (7.54)
                AddCalcDetails("Continuous beam, stiffener side loading")
                AddCalcDetails(" (7.54) = " & a754.ToString("0.000") & "-" & b754.ToString("0.000") & "+" & m754.ToString("0.000") & "+" & uTau.ToString("0.00") & "= " & mIR_754.ToString("0.000"))
                ' at left end (7.55)
                AddCalcDetails(" (7.55) = " & a755.ToString("0.000") & "+" & m755.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_755.ToString("0.000"))
                ' (7.56)
                AddCalcDetails(" (7.56) = " & a756.ToString("0.000") & "+" & m756.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_756.ToString("0.000"))
                ' (7.57)
                AddCalcDetails(" (7.57) = " & a757.ToString("0.00") & "-" & b757.ToString("0.000") & "+" & m757.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_757.ToString("0.000"))

                ' Stiffener-side maximum, taken over 7.54–7.57 only.
                mIRmax = Math.Max(Math.Max(mIR_754, mIR_755), Math.Max(mIR_756, mIR_757))
                '------------------------------------------------------------------------------------------
            End If
        Else    ' SimpleBeam ------------------------------------------

            ' for end support stress zero based on Ansys results.
            If mMomentM2 > 0 Then
                ' A field moment above zero selects 7.59/7.60. A zero or negative M2 falls through
                ' to the stiffener-side formulas.
                AddCalcDetails("Simply supported beam, plate side loading")
                '---- Sjekk signs on moments
                AddCalcDetails(" (7.59) = " & a759.ToString("0.000") & "-" & b759.ToString("0.000") & "+" & m759.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_759.ToString("0.000"))
                ' (7.60)
                AddCalcDetails(" (7.60) = " & a760.ToString("0.000") & "+" & m760.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_760.ToString("0.000"))
                '-------
                mIRmax = Math.Max(mIR_759, mIR_760)
                '------------------------------------------------------------------------------------------
            Else
                AddCalcDetails("Simply supported beam, stiffener side loading")
                ' Repeats the test used when the values were computed, so the pair logged here is
                ' always the pair calculated in this call.
                If m2Sd >= mN_Sd * mZ_star Then
                    ' New 201206:  after Notats in 7.7.3 it says that z* af the sectionpoint sign convention: "-" tens at plate, "+" tension at bukling flange
                    AddCalcDetails(" (7.61) = " & a761.ToString("0.000") & "+" & m761.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_761.ToString("0.000"))
                    ' (7.62)
                    AddCalcDetails(" (7.62) = " & a762.ToString("0.000") & "-" & b762.ToString("0.000") & "+" & m762.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_762.ToString("0.000"))
                    mIRmax = Math.Max(mIR_761, mIR_762)
                Else
                    ' New 201206:  after Notats in 7.7.3 it says that z* af the sectionpoint sign convention: "-" tens at plate, "+" tension at bukling flange
                    AddCalcDetails(" (7.63) = " & a763.ToString("0.000") & "-" & b763.ToString("0.000") & "+" & m763.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_763.ToString("0.000"))
                    AddCalcDetails(" (7.64) = " & a764.ToString("0.000") & "+" & m764.ToString("0.000") & "+" & uTau.ToString("0.000") & "= " & mIR_764.ToString("0.000"))
                    mIRmax = Math.Max(mIR_763, mIR_764)
                    '------------------------------------------------------------------------------------------
                End If
            End If
        End If
        ' 7.58 (uTau alone) is logged for every beam case, after the case-specific ratios.
        AddCalcDetails(" (7.58) = " & mIR_758.ToString("0.000"))
    End Sub
#End Region


#Region "Interaction verification to DNV clause 7.7 (Previous approach not used) -----------------------------"
    ''' <summary>
    ''' Sets the design moments and shear from line load q. For a simple beam M1 = 0, M2 = qL²/8 and
    ''' V = qL/2; for example q = 10 N/mm and L = 2000 mm give 5 kNm and 10 kN. For a continuous
    ''' beam M1 = −qL²/12 and M2 = qL²/24, which are −3.33 and 1.67 kNm with the same inputs.
    ''' </summary>
    Private Sub DNV_7_7_GetMoments(ByVal q_Sd As Double)

        Dim lUsePP As Boolean = False
        Dim lUseAlternate As Boolean = False

        ' ---------------------------------------------
        If mIsSimple Then
            mMomentM1 = 0           ' calculate. SimpleBeamM2 = ql^2/8 or Beam22 etc
            mMomentM2 = q_Sd * Math.Pow(mSpan, 2) / 8
            mVshear = q_Sd * mSpan / 2
        Else
            ' Continuous beam
            mMomentM1 = -q_Sd * Math.Pow(mSpan, 2) / 12
            mMomentM2 = q_Sd * Math.Pow(mSpan, 2) / 24
            mVshear = q_Sd * mSpan / 2
        End If

        ' User loads replace the load-derived values and set the mIsUser flags. A simple beam
        ' keeps M1 at zero even when a user M1 is given.
        If mHaveUserLoads Then
            ' user may want to use different values from ANSYS
            If mIsSimple Then
                mIsUserM1 = False
                ' User moments are entered in kNm and stored in Nmm so they match the N and mm
                ' units used by the resistances.
                mMomentM2 = mMomentM2_User * 1000000  ' convert kNm to Nmm
                mIsUserM2 = True
            Else
                mMomentM1 = mMomentM1_User * 1000000   ' convert kNm to Nmm
                mIsUserM1 = True
                mMomentM2 = mMomentM2_User * 1000000   ' convert kNm to Nmm
                mIsUserM2 = True
            End If
            mVshear = mVshear_User * 1000   ' convert kN to N
            mIsUserV = True
        End If
        ' --------------------------------------------------------------------
        ' Moments and axial force arising from load effects

        AddCalcDetails("Design loads for verification")
        AddCalcDetails("N.Sd  axial (kN) = " & (mN_Sd / 1000).ToString("0.00"))
        AddCalcDetails("M1.Sd support (kNm) = " & (mMomentM1 / 1000000).ToString("0.00"))
        AddCalcDetails("M2.Sd field (span) (kNm) = " & (mMomentM2 / 1000000).ToString("0.00"))
        AddCalcDetails("V.Sd                    (kN) = " & (mVshear / 1000).ToString("0.00"))
        AddCalcDetails(mchrtau & ".Sd                  (MPa) = " & mTauXY_Sd.ToString("0.00"))

    End Sub
    ''' <summary>
    ''' Unlike DNV_7_7_GetMoments, this version does not derive anything from q. For a simple beam
    ''' it zeroes M1, and it only overwrites moments and shear when user loads exist, so otherwise
    ''' the values already held are logged. It also leaves the mIsUserM2 and mIsUserV flags
    ''' unchanged.
    ''' </summary>
    Private Sub DNV_7_7_GetMoments_nu()

        Dim lUsePP As Boolean = False
        Dim lUseAlternate As Boolean = False

        ' ---------------------------------------------
        If mIsSimple Then
            mMomentM1 = 0           ' calculate. SimpleBeamM2 = ql^2/8 or Beam22 etc
        End If

        If mHaveUserLoads Then
            ' user may want to use different values from ANSYS
            If mIsSimple Then
                mIsUserM1 = False
                mMomentM2 = mMomentM2_User * 1000000  ' convert kNm to Nmm
            Else
                mMomentM1 = mMomentM1_User * 1000000   ' convert kNm to Nmm
                mMomentM2 = mMomentM2_User * 1000000   ' convert kNm to Nmm
            End If
            mVshear = mVshear_User * 1000   ' convert kN to N
        End If
        ' --------------------------------------------------------------------
        ' Moments and axial force arising from load effects

        AddCalcDetails("Design loads for verification")
        AddCalcDetails("N.Sd  axial (kN) = " & (mN_Sd / 1000).ToString("0.00"))
        AddCalcDetails("M1.Sd support (kNm) = " & (mMomentM1 / 1000000).ToString("0.00"))
        AddCalcDetails("M2.Sd field (span) (kNm) = " & (mMomentM2 / 1000000).ToString("0.00"))
        AddCalcDetails("V.Sd                    (kN) = " & (mVshear / 1000).ToString("0.00"))
        AddCalcDetails(mchrtau & ".Sd                  (MPa) = " & mTauXY_Sd.ToString("0.00"))

    End Sub
    ''' <summary>
    ''' Shear resistance is A·fy/(√3·γM), held in the local N_Sd. For example A = 2000 mm2, fy = 355
    ''' and γM = 1.15 give about 356 kN. The ratio takes the absolute value, so the sign of the
    ''' shear does not matter. The ratio and the shear are also copied into Results.
    ''' </summary>
    Private Sub DNV_7_8_shear(ByVal AreaShear As Double, ByRef Results As cVerificationResults)
        Dim N_Sd As Double   ' New var to overwrite mNsd

        AddCalcDetails("7.8 Check for shear force.")
        N_Sd = AreaShear * mFy_BF / (Math.Sqrt(3) * mGammaDNV)  ' assume girder nett area = webplate area 
        mIR_776 = Math.Abs(mVshear / N_Sd)
        Results.IR_776 = mIR_776
        Results.BeamShear = mVshear
        AddCalcDetails(" V.Rd (kN) = " & (N_Sd / 1000).ToString("0.00"))
        AddCalcDetails(" (7.76) = " & mIR_776.ToString("0.00"))
    End Sub
    ''' <summary>
    ''' Same shear check as DNV_7_8_shear, but the ratio is kept only in mIR_776 and the log, with
    ''' no results object filled.
    ''' </summary>
    Private Sub DNV_7_8_shear_nu(ByVal AreaShear As Double)
        Dim N_Sd As Double   ' New var to overwrite mNsd

        AddCalcDetails("7.8 Check for shear force.")
        N_Sd = AreaShear * mFy_BF / (Math.Sqrt(3) * mGammaDNV)  ' assume girder nett area = webplate area 
        mIR_776 = Math.Abs(mVshear / N_Sd)

        AddCalcDetails(" V.Rd (kN) = " & (N_Sd / 1000).ToString("0.00"))
        AddCalcDetails(" (7.76) = " & mIR_776.ToString("0.00"))
    End Sub


#End Region


#Region "Private subs - Common ------------------------------------------------"
    ''' <summary>
    ''' Selecting a list entry rebuilds mS and triggers a full recalculation; nothing happens when
    ''' the selection has no text.
    ''' </summary>
    Private Sub lstSections_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSections.SelectedIndexChanged
        If lstSections.SelectedItem = "" Then
            Exit Sub
        End If
        ' The section family comes from the combo text. Angles are looked up by the list text
        ' through SectionByID, while bulb flats have their properties calculated from the selected
        ' list index.
        If InStr(cboSections.Text, "Angles") > 0 Then
            mStiffenerType = "L"
            mS = New cAngleStiffener
            mS = SectionByID(lstSections.Text)
            mHaveSection = True
            RecalculateAll()
        Else
            mStiffenerType = "BF"
            mS = New cBulbFlatProperties
            Call CalculateSectionProps(mS, lstSections.SelectedIndex)
            mHaveSection = True
            RecalculateAll()
        End If
    End Sub
    ''' <summary>
    ''' Builds a fresh PrintDocument for each call. StandardPrintController prints without the
    ''' default progress dialog, and cancelling the printer dialog returns before any handler is
    ''' attached.
    ''' </summary>
    Private Sub PrintOutput(ByVal IsPrintPreview As Boolean)

        Dim mPD As New Drawing.Printing.PrintDocument

        mPD.PrintController = New Printing.StandardPrintController

        If dlgPrint.ShowDialog() = DialogResult.OK Then
            mPD.PrinterSettings.PrinterName = dlgPrint.PrinterSettings.PrinterName
            ' Margins are in hundredths of an inch. With OriginAtMargins set, Print_Output draws
            ' relative to the top-left margin instead of the page edge.
            mPD.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 10, 15, 10)
            mPD.OriginAtMargins = True
        Else
            mPD = Nothing
            Exit Sub
        End If

        ' The handler must be attached before preview or printing starts. It is detached
        ' afterwards because each call creates its own document, and the modal preview has closed
        ' by the time this runs.
        AddHandler mPD.PrintPage, AddressOf Print_Output
        If IsPrintPreview Then
            dlgPrintPreview.Document = mPD
            dlgPrintPreview.UseAntiAlias = True    ' Set this property to True to prevent text from flickering
            dlgPrintPreview.WindowState = FormWindowState.Maximized
            dlgPrintPreview.ShowDialog()
        Else
            ' Printing started
            mPD.Print()
        End If

        ' stop printing and release PrintPage handler
        RemoveHandler mPD.PrintPage, AddressOf Print_Output

    End Sub

#End Region
End Class
