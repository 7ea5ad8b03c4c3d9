' Checks one angle section under axial force, biaxial bending and shear against design
' resistances, and builds a plain-text report of every intermediate value. The caller sets the
' section, material strengths, loads (kN, kNm), buckling lengths and joint details through the
' write-only properties, calls CodeCheck, then reads the utilisation ratios, the resistances in kN
' or kNm and CalculationDetails. CodeCheck runs the steps in a fixed order because they pass
' results through fields. Classification sets the yield strength that later checks use. The tip
' stresses choose the sign in the lateral torsional buckling step, and that step's Mcr feeds the
' final buckling check. Resistances are held internally as area or modulus times stress and are
' converted with mcvF and mcvM only when reported or divided into the kN and kNm loads.
Option Strict Off
Option Explicit On

Public Class cBSEN_1993_AngleCheck
    ''' <summary>
    ''' Supplies all geometry and section properties (area, moduli, second moments, tip coordinates,
    ''' theta); every check reads it, so it must be set before CodeCheck.
    ''' </summary>
    Private mS As cSectionAngle
    Private mFy As Double
    Private mFu As Double
    ''' <summary>
    ''' Yield strength used by compression, bending, flexural buckling and lateral torsional
    ''' buckling; equals mFy unless classification lowered it so the section works as class 3.
    ''' </summary>
    Private mFy_red As Double
    Private mFyIsChangedClass4 As Boolean = False
    Private mFy_Shear_Y As Double
    Private mFy_Shear_z As Double
    ''' <summary>
    ''' Elastic modulus used in the Euler critical loads and in the BS5950 pE and lambda_0 terms.
    ''' </summary>
    Private mEyoung As Double = 210000
    ''' <summary>
    ''' Axial load in kN; a negative value is tension and selects the tension check, zero or
    ''' positive selects compression and flexural buckling.
    ''' </summary>
    Private mN_Ed As Double
    Private mMyy_Ed As Double
    Private mMzz_Ed As Double
    Private mFv_Y_Ed As Double
    Private mFv_Z_Ed As Double
    ''' <summary>
    ''' Moments about the principal u-u and v-v axes; signed when resolved, then made absolute
    ''' before the resistance checks.
    ''' </summary>
    Private mMuu_Ed As Double
    Private mMvv_Ed As Double
    ''' <summary>
    ''' Buckling lengths in mm; mLc_VV of zero also suppresses the lateral torsional buckling check.
    ''' </summary>
    Private mLc_YY As Double
    Private mLc_ZZ As Double
    Private mLc_VV As Double
    Private mIsAnnexBB As Boolean = False
    Private mJoint_Bolt_number As Integer
    Private mJoint_e2 As Double
    Private mJoint_d0 As Double
    Private mJoint_pitch As Double
    Private mJointIsBolted As Boolean
    ''' <summary>
    ''' Classification returns 3 in both branches, so this always reads 3 after CodeCheck.
    ''' </summary>
    Private mSectionClassification As Integer
    Private mGammaM0 As Double = 1.0
    Private mGammaM1 As Double = 1.0
    ''' <summary>
    ''' Partial factor applied only to the net-section and bolt-end tension resistances.
    ''' </summary>
    Private mGammaM2 As Double = 1.25
    Private mcolMessages As Collection
    Private mCalcDetails As String
    ''' <summary>
    ''' Resistances before conversion; multiplied by mcvF (forces) or mcvM (moments) to compare with
    ''' kN and kNm loads.
    ''' </summary>
    Private mNtRd As Double
    Private mNcRd As Double
    Private mNbRd As Double
    Private mMel_uuRd As Double
    Private mMel_vvRd As Double
    Private mMbuuRd As Double
    Private mMcr As Double
    Private mVplRd_Y As Double
    Private mVplRd_z As Double
    Private mfax As Double
    ''' <summary>
    ''' Combined axial and bending stress at tips 1 and 2, compression positive, used only to decide
    ''' which leg is compressed in the BS5950 step.
    ''' </summary>
    Private mf_1 As Double
    Private mf_2 As Double
    Private mcoord1u, mcoord1v As Double
    Private mcoord2u, mcoord2v As Double
    Private mcoord3u, mcoord3v As Double
    ''' <summary>
    ''' Utilisation ratios, design effect over resistance; checks not run in a given call keep their
    ''' previous value (zero on the first call).
    ''' </summary>
    Private mIR_6_5 As Double
    Private mIR_6_9 As Double
    Private mIR_6_12_uu As Double
    Private mIR_6_12_vv As Double
    Private mIR_6_17_Y As Double
    Private mIR_6_17_Z As Double
    Private mIR_6_46 As Double
    Private mIR_6_54 As Double
    ''' <summary>
    ''' The three terms that CodeChecksSummary adds into the combined linear interaction.
    ''' </summary>
    Private mIRtermN As Double
    Private mIRtermMu As Double
    Private mIRtermMv As Double
    Private mcvF As Double = 0.001    'kN conversion factors
    Private mcvM As Double = 0.000001  'kN.m 
    'Characters used in the calculation details  ============================================================
    Private mchrLambda As String = ChrW(955)
    Private mchrPsiU As String = ChrW(936)
    Private mchrPsi As String = ChrW(968)
    Private mchrPhi As String = ChrW(934)
    Private mchrChi As String = ChrW(935)
    Private mchrAlpha As String = ChrW(945)
    Private mchrBeta As String = ChrW(946)
    Private mchrNeta As String = ChrW(414)
    Private mchrTheta As String = ChrW(415)
    Private mchrNu As String = ChrW(957)
    '=================================================================================


    '======================================================================================
    WriteOnly Property AngleSection() As Object
        Set(value As Object)
            ' The Object value is converted to cSectionAngle on assignment; with Option Strict Off
            ' this happens at run time and throws if the object is another type.
            mS = value
        End Set
    End Property
    WriteOnly Property Fy() As Double
        Set(ByVal value As Double)
            mFy = value
        End Set
    End Property
    WriteOnly Property Fu() As Double
        Set(ByVal value As Double)
            mFu = value
        End Set
    End Property
    WriteOnly Property N_Ed() As Double
        Set(ByVal value As Double)
            mN_Ed = value
        End Set
    End Property
    WriteOnly Property Myy_Ed() As Double
        Set(ByVal value As Double)
            mMyy_Ed = value
        End Set
    End Property
    WriteOnly Property Mzz_Ed() As Double
        Set(ByVal value As Double)
            mMzz_Ed = value
        End Set
    End Property
    WriteOnly Property Fv_Y_Ed() As Double
        Set(ByVal value As Double)
            mFv_Y_Ed = value
        End Set
    End Property
    WriteOnly Property Fv_Z_Ed() As Double
        Set(ByVal value As Double)
            mFv_Z_Ed = value
        End Set
    End Property
    WriteOnly Property lcYY() As Double
        Set(ByVal value As Double)
            mLc_YY = value
        End Set
    End Property
    WriteOnly Property lcZZ() As Double
        Set(ByVal value As Double)
            mLc_ZZ = value
        End Set
    End Property
    WriteOnly Property lcVV() As Double
        Set(ByVal value As Double)
            mLc_VV = value
        End Set
    End Property
    WriteOnly Property IsAnnexBB() As Boolean
        Set(ByVal value As Boolean)
            mIsAnnexBB = value
        End Set
    End Property
    WriteOnly Property Joint_Bolt_number() As Integer
        Set(ByVal value As Integer)
            mJoint_Bolt_number = value
        End Set
    End Property
    WriteOnly Property Joint_e2() As Double
        Set(ByVal value As Double)
            mJoint_e2 = value
        End Set
    End Property
    WriteOnly Property Joint_pitch() As Double
        Set(ByVal value As Double)
            mJoint_pitch = value
        End Set
    End Property
    WriteOnly Property Joint_d0() As Double
        Set(ByVal value As Double)
            mJoint_d0 = value
        End Set
    End Property
    WriteOnly Property IsBolted() As Boolean
        Set(ByVal value As Boolean)
            mJointIsBolted = value
        End Set
    End Property
    ReadOnly Property SectionClassification() As Integer
        Get
            SectionClassification = mSectionClassification
        End Get
    End Property
    ReadOnly Property FyIsChangedClass4() As Boolean
        Get
            FyIsChangedClass4 = mFyIsChangedClass4
        End Get
    End Property
    ReadOnly Property Fy_reduced() As Double
        Get
            Fy_reduced = mFy_red
        End Get
    End Property
    ReadOnly Property Muu_Ed() As Double
        Get
            Muu_Ed = mMuu_Ed
        End Get
    End Property
    ReadOnly Property Mvv_Ed() As Double
        Get
            Mvv_Ed = mMvv_Ed
        End Get
    End Property
    ReadOnly Property NtRd_kN() As Double
        Get
            ' Converts the stored resistance to kN; the other _kN and _kNm properties below do the
            ' same with mcvF or mcvM.
            NtRd_kN = mNtRd * mcvF
        End Get
    End Property
    ReadOnly Property NcRd_kN() As Double
        Get
            NcRd_kN = mNcRd * mcvF
        End Get
    End Property
    ReadOnly Property NbRd_kN() As Double
        Get
            NbRd_kN = mNbRd * mcvF
        End Get
    End Property
    ReadOnly Property Mel_uu_Rd_kNm() As Double
        Get
            Mel_uu_Rd_kNm = mMel_uuRd * mcvM
        End Get
    End Property
    ReadOnly Property Mel_vv_Rd_kNm() As Double
        Get
            Mel_vv_Rd_kNm = mMel_vvRd * mcvM
        End Get
    End Property
    ReadOnly Property MbuuRd_kNm() As Double
        Get
            MbuuRd_kNm = mMbuuRd * mcvM
        End Get
    End Property
    ReadOnly Property Mcr_kNm() As Double
        Get
            Mcr_kNm = mMcr * mcvM
        End Get
    End Property
    ReadOnly Property Vpl_Rd_Y_kN() As Double
        Get
            Vpl_Rd_Y_kN = mVplRd_Y * mcvF
        End Get
    End Property
    ReadOnly Property Vpl_Rd_Z_kN() As Double
        Get
            Vpl_Rd_Z_kN = mVplRd_z * mcvF
        End Get
    End Property
    ReadOnly Property IR_6_5() As Double
        Get
            IR_6_5 = mIR_6_5
        End Get
    End Property
    ReadOnly Property IR_6_9() As Double
        Get
            IR_6_9 = mIR_6_9
        End Get
    End Property
    ReadOnly Property IR_6_12_uu() As Double
        Get
            IR_6_12_uu = mIR_6_12_uu
        End Get
    End Property
    ReadOnly Property IR_6_12_vv() As Double
        Get
            IR_6_12_vv = mIR_6_12_vv
        End Get
    End Property
    ReadOnly Property IR_6_46() As Double
        Get
            IR_6_46 = mIR_6_46
        End Get
    End Property
    ReadOnly Property IR_6_54() As Double
        Get
            IR_6_54 = mIR_6_54
        End Get
    End Property
    ReadOnly Property IR_6_17_Y() As Double
        Get
            IR_6_17_Y = mIR_6_17_Y
        End Get
    End Property
    ReadOnly Property IR_6_17_Z() As Double
        Get
            IR_6_17_Z = mIR_6_17_Z
        End Get
    End Property
    ReadOnly Property IRtermN() As Double
        Get
            IRtermN = mIRtermN
        End Get
    End Property
    ReadOnly Property IRtermMu() As Double
        Get
            IRtermMu = mIRtermMu
        End Get
    End Property
    ReadOnly Property IRtermMv() As Double
        Get
            IRtermMv = mIRtermMv
        End Get
    End Property
    ReadOnly Property MessagesCollection() As Collection
        Get
            MessagesCollection = mcolMessages
        End Get
    End Property
    ReadOnly Property CalculationDetails() As String
        Get
            CalculationDetails = mCalcDetails
        End Get
    End Property
    '=====================================================================================================================
    '=============================================================================================================================
    Sub CodeCheck()

        ' Must run first: besides returning the class it sets mFy_red and mFyIsChangedClass4,
        ' which every later strength calculation reads.
        mSectionClassification = c5_6_Classification()
        AddCalcDetails("Section: " & mS.ID)

        If mFyIsChangedClass4 = True Then
            AddCalcDetails("The section is class 4 for the designated Fy.")
            AddCalcDetails("To design as a class 3 section the Fy to be used has been reduced.")
            AddCalcDetails("Fy for class 3 = " & mFy_red.ToString("#.00"))

        Else
            AddCalcDetails(" Section classification = " & mSectionClassification)
            AddCalcDetails(" Fy = " & mFy)

        End If

        ' Convert the applied loads to uu and vv
        Dim theta As Double = mS.theta
        ' Rotates the geometric moments into principal axes by theta; for example Myy 10, Mzz 0,
        ' theta 0.785 rad gives Muu 7.07 and Mvv -7.07.
        mMuu_Ed = mMyy_Ed * Math.Cos(theta) + mMzz_Ed * Math.Sin(theta)
        mMvv_Ed = -mMyy_Ed * Math.Sin(theta) + mMzz_Ed * Math.Cos(theta)

        AddCalcDetails(vbCrLf & "Applied loads kN, kNm")
        AddCalcDetails(" N.Ed = " & Format(mN_Ed, "#,##0.00"))
        AddCalcDetails(" Myy.Ed = " & Format(mMyy_Ed, "#,##0.00"))
        AddCalcDetails(" Mzz.Ed = " & Format(mMzz_Ed, "#,##0.00"))
        AddCalcDetails(" Vy .Ed = " & Format(mFv_Y_Ed, "#,##0.00"))
        AddCalcDetails(" Vz .Ed = " & Format(mFv_Z_Ed, "#,##0.00"))


        AddCalcDetails("Resolved moments")
        AddCalcDetails(mchrAlpha & " = " & mS.theta.ToString("0.00") & " rad  =  " & (mS.theta * 180 / Math.PI).ToString("0.00") & " deg")
        AddCalcDetails(" Mu-u.Ed = " & Format(mMuu_Ed, "#,##0.00"))
        AddCalcDetails(" Mv-v.Ed = " & Format(mMvv_Ed, "#,##0.00"))

        AddCalcDetails(vbCrLf & "Column buckling lengths mm")
        AddCalcDetails(" Lc vv = " & Format(mLc_VV, "#,##0.00"))
        AddCalcDetails(" Lc yy = " & Format(mLc_YY, "#,##0.00"))
        AddCalcDetails(" Lc zz = " & Format(mLc_ZZ, "#,##0.00"))

        ' calculate section stresses and use absolute moments
        GetSectionStresses()
        mMuu_Ed = Math.Abs(mMuu_Ed)
        mMvv_Ed = Math.Abs(mMvv_Ed)

        ' Exactly one of the two axial branches runs, so only one of IR_6_5 and IR_6_9/IR_6_46 is
        ' refreshed in each call.
        If mN_Ed < 0 Then
            ' 6.2.3 Tension
            c6_2_3_Tension()
        Else
            ' 6.2.4 Compression.
            c6_2_4_Compression()
            c6_3_1_CompressionBuckling()
        End If

        ' 6.2.5  Moment
        c6_2_5_Moment()

        ' 6.2.6 shear
        c6_2_6_Shear()

        'Section 6.3.2 Lateral torsional buckling
        'Do no checks if lvv = 0 or Muu and Mvv = 0
        If mLc_VV = 0 Or (mMuu_Ed = 0 And mMvv_Ed = 0) Then
            AddCalcDetails("LTB check. Lvv = 0  or no moments applied. No check required")
            mIR_6_54 = 0
        Else
            ' get the BS5950 b.2 LTB values
            BS5950_B_2_LTB()
            ' do the check
            c6_3_2_LTB_check()

        End If

        CodeChecksSummary()

    End Sub
    ''' <summary>
    ''' Writes each ratio, then forms the combined check as N term + u-u term + v-v term; for
    ''' example 0.30 + 0.45 + 0.10 reports 0.85.
    ''' </summary>
    Private Sub CodeChecksSummary()

        Dim S1, S2 As String
        Dim a As Double

        AddCalcDetails(vbCrLf & "Summary of code checks")
        If mN_Ed < 0 Then
            AddCalcDetails("6.2.3 Tension      (6.5)  = " & mIR_6_5.ToString("0.00"))
        Else
            AddCalcDetails("6.2.4 Compression  (6.9)  = " & mIR_6_9.ToString("0.00"))
        End If
        AddCalcDetails("6.2.5 Bending u-u       6.12) = " & mIR_6_12_uu.ToString("0.00"))
        AddCalcDetails("6.2.5 Bending v-v      (6.12) = " & mIR_6_12_vv.ToString("0.00"))
        AddCalcDetails("6.2.6 Shear (Y)         (6.17) = " & mIR_6_17_Y.ToString("0.00"))
        AddCalcDetails("6.2.6 Shear (Z)         (6.17) = " & mIR_6_17_Z.ToString("0.00"))
        AddCalcDetails("6.3.1.1 Col buckle     (6.46) = " & mIR_6_46.ToString("0.00"))
        AddCalcDetails("6.3.2.1 LTB  u-u       (6.54) = " & mIR_6_54.ToString("0.00"))

        AddCalcDetails(" ")
        AddCalcDetails("6.2 Resistance of cross-sections")
        AddCalcDetails("6.2.1 General (7)")
        AddCalcDetails("N.Ed/N.Rd + Mu.Ed/Mu.Rd + Mv.Ed/Mv.Rd")

        If mN_Ed < 0 Then
            mIRtermN = mIR_6_5
            S1 = "     " & mIRtermN.ToString("0.00")
            a = mIRtermN
        Else
            ' In compression the axial term is the larger of the cross-section ratio and the
            ' flexural buckling ratio.
            mIRtermN = Math.Max(mIR_6_9, mIR_6_46)
            S1 = "     " & mIRtermN.ToString("0.00")
            a = mIRtermN
        End If
        ' mIR_6_54 is 0 when the LTB check is skipped, and the section ratio then governs.
        mIRtermMu = Math.Max(mIR_6_12_uu, mIR_6_54)
        S2 = S1 & "          " & mIRtermMu.ToString("0.00")
        a = a + mIRtermMu

        S2 = S2 & "          " & mIR_6_12_vv.ToString("0.00")
        mIRtermMv = mIR_6_12_vv
        a = a + mIRtermMv

        AddCalcDetails(S2 & "       = " & (a).ToString("0.00"))

    End Sub
    ''' <summary>
    ''' Produces the tip stresses mf_1 and mf_2 from the signed Ed loads and copies the tip
    ''' coordinates for the report.
    ''' </summary>
    Private Sub GetSectionStresses()

        'This subroutine works out the stresses at points 1 and 2 using the 
        'section properties and the applied loads, NOT the resistance of the strut.
        'The take-off points for use in LTB are also calculated here

        Dim fax, fby, bending_1, bending_2 As Double
        ' Converts kN to N and kNm to N·mm so the stresses come out as force per mm² against
        ' section properties in mm.
        Dim factor_to_kN As Double = 1000.0
        Dim factor_to_m As Double = 1000.0 ^ 2

        AddCalcDetails(vbCrLf & "Section stresses")
        AddCalcDetails("W.el.uu.1 = " & mS.EC_Wel_uu1.ToString("#,0") & _
                            "    W.el.uu.2 = " & mS.EC_Wel_uu2.ToString("#0") & _
                            "    W.el.uu.3 = " & mS.EC_Wel_uu3.ToString("#0"))
        AddCalcDetails("W.el.vv.1 = " & mS.EC_Wel_vv1.ToString("#,0") & _
                            "    W.el.vv.2 = " & mS.EC_Wel_vv2.ToString("#0") & _
                            "    W.el.vv.3 = " & mS.EC_Wel_vv3.ToString("#0"))

        mcoord1u = mS.c_uu1 : mcoord1v = mS.c_vv1
        mcoord2u = mS.c_uu2 : mcoord2v = mS.c_vv2
        mcoord3u = mS.c_uu3 : mcoord3v = mS.c_vv3
        AddCalcDetails("u,v coords of tips")
        AddCalcDetails("1u = " & mcoord1u.ToString("0.0") & "    1v = " & mcoord1v.ToString("0.0"))
        AddCalcDetails("2u = " & mcoord2u.ToString("0.0") & "    2v = " & mcoord2v.ToString("0.0"))
        AddCalcDetails("3u = " & mcoord3u.ToString("0.0") & "    3v = " & mcoord3v.ToString("0.0"))

        ' Positive for compression because N_Ed is positive in compression; for example 100 kN on
        ' 1000 mm² gives 100.
        fax = mN_Ed * factor_to_kN / mS.Area        ' + is tension - is compression

        ' The moduli are used with their stored signs here (other checks take absolute values), so
        ' the sign of each bending stress follows both the moment and the side of the axis the tip
        ' lies on.
        bending_1 = -mMuu_Ed * factor_to_m / mS.EC_Wel_uu1 'sign
        bending_2 = -mMuu_Ed * factor_to_m / mS.EC_Wel_uu2 'sign
        fby = -mMvv_Ed * factor_to_m / mS.EC_Wel_vv1 'sign
        Dim fby2 As Double = -mMvv_Ed * factor_to_m / mS.EC_Wel_vv2 'sign

        'sum of stresses at 1 and 2.  sign convention used is tension -ve
        mf_1 = fax + bending_1 + fby
        mf_2 = fax + bending_2 + fby2

        AddCalcDetails(vbCrLf & "Stresses at points 1 and 2 using Ed loads. Tension is -ve")
        AddCalcDetails("to determine if long leg is in compression for use in BS5950 Appendix B ")

        AddCalcDetails(" Axial stress = " & fax.ToString("0.00"))
        AddCalcDetails(" fbu.1 = " & bending_1.ToString("0.00") & "   fbu.2 = " & bending_2.ToString("0.00"))
        AddCalcDetails(" fbv.1 = " & fby.ToString("0.00") & "   fbv.2 = " & fby2.ToString("0.00"))
        AddCalcDetails("Sum bending and axial")
        AddCalcDetails(" f.1 = " & mf_1.ToString("0.00") & "   f.2 = " & mf_2.ToString("0.00"))

    End Sub
  
    '===================================================================================================================
    '=============================================================================================================================
    Private Function c5_6_Classification()

        'Classify section and adjust if necessary if class 4
        Dim F_between_web_and_flgtip As Double
        Dim eps As Double
        Dim Ffc_flange_tip As Double    ' flange tip
        Dim Ffc_between_web_and_flg_tip As Double  'flange root

        ' For example Fy 355 gives eps 0.814.
        eps = Math.Sqrt(235 / mFy)

        'class - u-u axis
        'assume hole is same depth as flange
        'flange tip
        F_between_web_and_flgtip = mS.Depth - mS.thickness
        Ffc_between_web_and_flg_tip = F_between_web_and_flgtip / mS.thickness 'section 6 of 'class.xlsx'

        'flange outstand tensile edge 
        Ffc_flange_tip = (mS.Depth + mS.Breadth) / (2 * mS.thickness)

        ' Set Fy_reduced to designated matl Fy
        mFy_red = mFy
        mFyIsChangedClass4 = False

        ' classify the section and if class 4 adjust Fy so that it classifies as class 3
        If mS.Depth / mS.thickness <= 15 * eps And Ffc_flange_tip <= 11.5 * eps Then
            Return 3
        Else   ' class 4 need to adjust flange outstands
            mFy_red = AdjustFy_Class4to3()
            mFyIsChangedClass4 = True
            Return 3
        End If

    End Function
    ''' <summary>
    ''' Inverts each limit to the strength at which that ratio just meets it and takes the smaller;
    ''' 100x100x8 gives 338.4 and 198.9, so 198.9 is used. Because at least one limit failed, the
    ''' result is below mFy.
    ''' </summary>
    Private Function AdjustFy_Class4to3() As Double
        'reduce fy such that the section classifies as class 3
        Dim mindepth As Double
        Dim fy1, fy2, fy3 As Double

        'assumes breadth and depth greater than zero
        mindepth = mS.Depth
        fy1 = 235 * (15 / (mindepth / mS.thickness)) ^ 2
        fy2 = 235 * (11.5 / ((mS.Depth + mS.Breadth) / (2 * mS.thickness))) ^ 2
        fy3 = Math.Min(fy1, fy2)

        Return fy3

    End Function
    ''' <summary>
    ''' Uses mFy for the gross section and mFu for the bolted net section; tension resistance takes
    ''' the smaller.
    ''' </summary>
    Private Sub c6_2_3_Tension()

        'N.pl.Rd = A * Fy / gamma.M0
        'If the joint is bolted use N.u.Rd for the net section
        'For pitches apply betas
        '

        Dim N_pl_Rd As Double
        Dim N_u_Rd_2 As Double
        Dim beta_2 As Double
        Dim beta_3 As Double
        Dim pitch_ratio_min As Double
        Dim pitch_ratio_max As Double
        Dim beta_2min As Double
        Dim beta_3min As Double
        Dim beta_max As Double
        Dim pitch_d0ratio As Double
        Dim Netsection As Double
        Dim e_2 As Double
        Dim pitch As Double
        Dim d_0 As Double

        e_2 = CDbl(mJoint_e2)
        pitch = CDbl(mJoint_pitch)
        d_0 = CDbl(mJoint_d0)
        'base value - whole area
        N_pl_Rd = mS.Area * mFy / mGammaM0

        'Bearing resistance would be incorporated with bolt resistance for leg in tension - not yet done

        AddCalcDetails(vbCrLf & "6.2.3 Tension")
        If mJointIsBolted Then
            AddCalcDetails("Joint is bolted. Use 1993-1-8 Joints, 3.10.3")
            'Limits for beta 2 and beta 3 from 1993-1-8 3.10.3 (3) Table 3.8
            pitch_ratio_min = 2.5
            beta_2min = 0.4
            pitch_ratio_max = 5
            beta_3min = 0.5
            beta_max = 0.7

            pitch_d0ratio = pitch / d_0
            ' Gross area less one hole of diameter d0 through the thickness.
            Netsection = mS.Area - mS.thickness * mJoint_d0
            AddCalcDetails(" Bolts = " & CStr(mJoint_Bolt_number))
            AddCalcDetails(" Pitch = " & CStr(mJoint_pitch))
            AddCalcDetails(" e2 = " & CStr(mJoint_e2))
            AddCalcDetails(" d0 = " & CStr(mJoint_d0))
            'revise the failure length - refers originally to shear lag
            If mJoint_Bolt_number = 1 Then
                ' A single bolt uses the edge distance e2 on both sides of the hole instead of the
                ' net area.
                N_u_Rd_2 = 2 * (e_2 - 0.5 * d_0) * mS.thickness * mFu / mGammaM2
                AddCalcDetails(" 1 bolt. Nu.Rd kN = " & (N_u_Rd_2 * mcvF).ToString("##.00"))
            ElseIf mJoint_Bolt_number = 2 Then
                ' Beta runs from 0.4 at pitch/d0 2.5 to 0.7 at 5; a ratio of 3.75 interpolates to
                ' 0.55.
                beta_2 = MathFunctions.LinearInterp(pitch_ratio_min, beta_2min, pitch_ratio_max, beta_max, pitch_d0ratio)
                N_u_Rd_2 = beta_2 * Netsection * mFu / mGammaM2
                AddCalcDetails(" " & mchrBeta & " 2 = " & beta_2.ToString("0.00") & "   Nu.Rd = " & (N_u_Rd_2 * mcvF).ToString("0.00"))
            Else
                ' Every count other than 1 or 2 lands here and uses the three-bolt line from 0.5
                ' to 0.7.
                beta_3 = MathFunctions.LinearInterp(pitch_ratio_min, beta_3min, pitch_ratio_max, beta_max, pitch_d0ratio)
                N_u_Rd_2 = beta_3 * Netsection * mFu / mGammaM2
                AddCalcDetails(" " & mchrBeta & " 3 = " & beta_3.ToString("0.00") & "   Nu.Rd = " & (N_u_Rd_2 * mcvF).ToString("0.00"))

            End If
            mNtRd = Math.Min(N_u_Rd_2, N_pl_Rd)
            AddCalcDetails(" Npl.Rd kN (6.2.3) = " & (N_pl_Rd * mcvF).ToString("##.00"))
        Else
            AddCalcDetails("Joint is welded. use 1993-1-1 6.2.3")
            mNtRd = N_pl_Rd
            AddCalcDetails(" Npl.Rd kN = " & (N_pl_Rd * mcvF).ToString("##.00"))
        End If
        AddCalcDetails(" Nt.Rd kN = " & (mNtRd * mcvF).ToString("##.00"))
        ' Negated because tension loads are negative; for example N_Ed -150 kN against 300 kN
        ' gives 0.50.
        mIR_6_5 = -mN_Ed / (mNtRd * mcvF)
        AddCalcDetails(" Nt.Ed/Nt.Rd (6.5) = " & (mIR_6_5).ToString("##0.00"))

    End Sub
    ''' <summary>
    ''' Uses the possibly reduced mFy_red, so a class 4 section gets a lower squash load here.
    ''' </summary>
    Private Sub c6_2_4_Compression()

        'base value - whole area
        mNcRd = mS.Area * mFy_red

        ' For example 120 kN on 1000 mm² at 275 gives 275 kN and a ratio of 0.44.
        mIR_6_9 = mN_Ed / (mNcRd * mcvF)

        AddCalcDetails(vbCrLf & "6.2.4 Compression")
        AddCalcDetails(" Nc.Rd kN = " & (mNcRd * mcvF).ToString("##.00"))
        AddCalcDetails(" Nc.Ed/Nc.Rd (6.9) = " & (mIR_6_9).ToString("##0.00"))

    End Sub
    ''' <summary>
    ''' Elastic moment resistance about each principal axis from the weakest fibre.
    ''' </summary>
    Private Sub c6_2_5_Moment()

        'Bending strength
        'Using angle section properties:
        '  Mel.Rd = Wel * fy

        'get the minimum value of the elastic section moduli for each bending direction. The section is one sided for local bending
        Dim wuu_1, wuu_2 As Double
        wuu_1 = Math.Abs(mS.EC_Wel_uu1)
        wuu_2 = Math.Abs(mS.EC_Wel_uu2)

        Dim wvv_1, wvv_2, wvv_3 As Double
        wvv_1 = Math.Abs(mS.EC_Wel_vv1)
        wvv_2 = Math.Abs(mS.EC_Wel_vv2)
        wvv_3 = Math.Abs(mS.EC_Wel_vv3)

        'Pick the smallest values
        mMel_uuRd = mFy_red * Math.Min(wuu_1, wuu_2)
        ' The v-v axis checks three points and the u-u axis two, so each resistance is governed by
        ' the smallest modulus magnitude.
        mMel_vvRd = mFy_red * Math.Min(Math.Min(wvv_1, wvv_2), wvv_3)

        AddCalcDetails(vbCrLf & "6.2.5 Bending moment")
        AddCalcDetails(" Mel.uu.Rd kNm = " & (mMel_uuRd * mcvM).ToString("##.00"))
        AddCalcDetails(" Mel.vv.Rd kNm = " & (mMel_vvRd * mcvM).ToString("##.00"))

        ' The moments are already absolute, so these ratios are never negative.
        mIR_6_12_uu = mMuu_Ed / (mMel_uuRd * mcvM)
        mIR_6_12_vv = mMvv_Ed / (mMel_vvRd * mcvM)
        AddCalcDetails(" Mu.Ed/Mu.Rd (6.12) = " & (mIR_6_12_uu).ToString("##0.00"))
        AddCalcDetails(" Mv.Ed/Mv.Rd (6.12) = " & (mIR_6_12_vv).ToString("##0.00"))

    End Sub
    ''' <summary>
    ''' Shear areas are one leg length times thickness for each direction, with the unreduced mFy.
    ''' </summary>
    Private Sub c6_2_6_Shear()


        Dim Av_Y As Double
        Dim Av_z As Double

        'Section area (mm2)
        Av_Y = mS.Breadth * mS.thickness
        Av_z = mS.Depth * mS.thickness

        'Base
        mVplRd_Y = Av_Y * (mFy / Math.Sqrt(3)) / mGammaM0
        ' For example 100 mm × 8 mm at Fy 275 gives 127.0 kN.
        mVplRd_z = Av_z * (mFy / Math.Sqrt(3)) / mGammaM0

        mIR_6_17_Y = mFv_Y_Ed / (mVplRd_Y * mcvF)
        mIR_6_17_Z = mFv_Z_Ed / (mVplRd_z * mcvF)

        AddCalcDetails(vbCrLf & "6.2.6 Shear")
        AddCalcDetails(vbCrLf & "This uses the designated material fy. Vpl = Av * fy / sqrt(3)")
        AddCalcDetails(" Av.Y = " & Av_Y.ToString("0.00") & "    Av.Z = " & Av_z.ToString("0.00"))
        AddCalcDetails(" Vpl.Rd Y   kN = " & (mVplRd_Y * mcvF).ToString("0.00"))
        AddCalcDetails(" Vpl.Rd Z   kN = " & (mVplRd_z * mcvF).ToString("0.00"))

        AddCalcDetails(" Ved / Vpl.Rd  (Y) (6.17) = " & (mIR_6_17_Y).ToString("0.00"))
        AddCalcDetails(" Ved / Vpl.Rd  (Z) (6.17) = " & (mIR_6_17_Z).ToString("0.00"))

    End Sub
    Private Sub c6_2_10_Bending_and_shear_NU_yet()

        Dim flg_dbl As Double

        If mFv_Y_Ed / mVplRd_Y <= 0.5 Then
            'no reduction
        Else
            flg_dbl = ((2 * mFv_Y_Ed) / mVplRd_Y - 1) ^ 2
            mFy_Shear_Y = (1 - flg_dbl) * mFy
        End If
        If mFv_Z_Ed / mVplRd_z <= 0.5 Then
            Exit Sub
        End If

        flg_dbl = ((2 * mFv_Z_Ed) / mVplRd_z - 1) ^ 2
        mFy_Shear_z = (1 - flg_dbl) * mFy

    End Sub
    ''' <summary>
    ''' Produces the flexural buckling resistance, either from the Annex BB effective slenderness on
    ''' three axes or from plain v-v buckling.
    ''' </summary>
    Private Sub c6_3_1_CompressionBuckling()

        'Annex BB
        'Use Annex BB to avoid bi-axial bending application

        Dim alpha As Double = 0.34
        Dim chi As Double
        Dim chi_used As Double
        Dim lambda_Eff_uu, lambda_Eff_vv, lambda_Eff_zz As Double
        Dim phi_uu, phi_vv, phi_zz As Double
        Dim chi_uu, chi_vv, chi_zz As Double
        Dim lvv As Double = mLc_VV
        Dim lyy As Double = mLc_YY
        Dim lzz As Double = mLc_ZZ

        AddCalcDetails(vbCrLf & "6.3.1 Buckling resistance")

        If mIsAnnexBB Then
            'use Annex BB using effective slenderness 

            AddCalcDetails("Annex BB.1.2 is applied")

            lambda_Eff_vv = BB_Lambda_eff("v", lvv)
            ' The y-axis result is held in the uu variable; y and z use the geometric second
            ' moments.
            lambda_Eff_uu = BB_Lambda_eff("y", lyy)
            lambda_Eff_zz = BB_Lambda_eff("z", lzz)

            'calc phi for each axis
            phi_uu = 0.5 * (1.0 + alpha * (lambda_Eff_uu - 0.2) + lambda_Eff_uu ^ 2)
            phi_vv = 0.5 * (1.0 + alpha * (lambda_Eff_vv - 0.2) + lambda_Eff_vv ^ 2)
            phi_zz = 0.5 * (1.0 + alpha * (lambda_Eff_zz - 0.2) + lambda_Eff_zz ^ 2)

            'calc chi for each axis
            chi_uu = 1 / (phi_uu + Math.Sqrt(phi_uu ^ 2 - lambda_Eff_uu ^ 2))
            chi_vv = 1 / (phi_vv + Math.Sqrt(phi_vv ^ 2 - lambda_Eff_vv ^ 2))
            chi_zz = 1 / (phi_zz + Math.Sqrt(phi_zz ^ 2 - lambda_Eff_zz ^ 2))

            'Find the most critical
            chi = Math.Min(Math.Min(chi_vv, chi_zz), chi_uu)
            'Not > 1.0 
            chi_used = Math.Min(chi, 1)

            AddCalcDetails(" " & mchrChi & " calculated = " & chi.ToString("#0.00") & "    " & mchrChi & " used = " & (chi_used).ToString("0.00"))
        Else
            'Annex BB not applied
            'apply normally for v-v only
            'same as used for columns
            AddCalcDetails("Annex BB.1.2 is not applied. Check v-v only")

            Dim ncr As Double
            'calc the normalised slenderness for buckle axis
            ncr = (Math.PI ^ 2) * mEyoung * mS.EC_Ivv / lvv ^ 2
            lambda_Eff_vv = Math.Sqrt(mS.Area * mFy_red / ncr)

            'For the normalised slenderness of the strut
            phi_vv = 0.5 * (1.0 + alpha * (lambda_Eff_vv - 0.2) + lambda_Eff_vv ^ 2)
            AddCalcDetails(" " & mchrLambda & ".v = " & lambda_Eff_vv.ToString("0.00"))
            chi_uu = 1 / (phi_vv + Math.Sqrt(phi_vv ^ 2 - lambda_Eff_vv ^ 2))
            chi = chi_uu
            chi_used = Math.Min(chi, 1)

            ' 6.3.1.3
            AddCalcDetails(" " & mchrChi & " calculated = " & chi.ToString("##0.00") & "  (<=1)  " & mchrChi & " used = " & chi_used.ToString("0.00"))

        End If

        ' The smallest capped chi scales the squash load with mFy_red over gamma M0.
        mNbRd = chi_used * mS.Area * mFy_red / mGammaM0

        ' Avoids dividing by a zero resistance, reporting a ratio of zero instead.
        If mNbRd = 0 Then
            mIR_6_46 = 0
        Else
            mIR_6_46 = mN_Ed / (mNbRd * mcvF)
        End If

        AddCalcDetails(" Nb.Rd kN = " & (mNbRd * mcvF).ToString("##.00"))
        AddCalcDetails(" Nc.Ed/Nb.Rd (6.46) = " & (mIR_6_46).ToString("#0.00"))

    End Sub
    ''' <summary>
    ''' Returns the Annex BB effective slenderness for axis "v", "y" or "z" in any letter case;
    ''' other letters return 0.
    ''' </summary>
    Private Function BB_Lambda_eff(ByVal Axis As String, ByVal Lc As Double) As Double

        ' This function calculates the effective  slenderness
        ' From Annex BB

        Dim BB_lambda As Double
        Dim bb_ncr As Double
        Dim BB_Lambda_effective As Double

        Select Case UCase(Axis)

            Case "V"
                bb_ncr = (Math.PI ^ 2) * mEyoung * mS.EC_Ivv / Lc ^ 2
                BB_lambda = Math.Sqrt(mS.Area * mFy_red / bb_ncr)

                AddCalcDetails("Ncr.v (kN) = " & (bb_ncr / 1000).ToString("0.00"))
                AddCalcDetails(mchrLambda & ".v = " & BB_lambda.ToString("0.00"))
                ' The v axis adds 0.35 and the y and z axes add 0.5; lambda 1.0 gives 1.05 here
                ' and 1.20 on y or z.
                BB_Lambda_effective = 0.35 + 0.7 * BB_lambda
                AddCalcDetails(" " & mchrLambda & "eff.v = " & BB_Lambda_effective.ToString("0.00"))

            Case "Y"
                bb_ncr = (Math.PI ^ 2) * mEyoung * mS.EC_Iyy / Lc ^ 2
                BB_lambda = Math.Sqrt(mS.Area * mFy_red / bb_ncr)

                AddCalcDetails("Ncr.y (kN)= " & (bb_ncr / 1000).ToString("0.00"))
                AddCalcDetails(mchrLambda & ".y = " & BB_lambda.ToString("0.00"))
                BB_Lambda_effective = 0.5 + 0.7 * BB_lambda
                AddCalcDetails(" " & mchrLambda & "eff.y = " & BB_Lambda_effective.ToString("0.00"))

            Case "Z"
                bb_ncr = (Math.PI ^ 2) * mEyoung * mS.EC_Izz / Lc ^ 2
                BB_lambda = Math.Sqrt(mS.Area * mFy_red / bb_ncr)

                AddCalcDetails("Ncr.z (kN) = " & (bb_ncr / 1000).ToString("0.00"))
                AddCalcDetails(mchrLambda & ".z = " & BB_lambda.ToString("0.00"))
                BB_Lambda_effective = 0.5 + 0.7 * BB_lambda
                AddCalcDetails(" " & mchrLambda & "eff.z = " & BB_Lambda_effective.ToString("0.00"))

        End Select

        Return BB_Lambda_effective

    End Function
    ''' <summary>
    ''' Reports |Wel_uu1|·sqrt(1 − Ivv/Iuu) divided by sqrt(Area × torsional constant), plus the
    ''' torsion constant.
    ''' </summary>
    Private Sub EquivSlendernesscoeft_Arcelor_NU()

        'buckling of any angle length
        'Arcelor method
        'gives equiv slenderness = 1.4 for long leg in compression for Tb equiv angle

        Dim t1 As Double = (1 - mS.EC_Ivv / mS.EC_Iuu) ^ 0.5
        Dim t2 As Double = Math.Abs(mS.EC_Wel_uu1) * t1
        Dim t3 As Double = Math.Sqrt(mS.Area * mS.EC_TorsionalConstant)
        Dim equiv_slender As Double = t2 / t3
        AddCalcDetails("Equivslender")
        AddCalcDetails(" " & mchrPhi & ".a = " & equiv_slender.ToString("##0.000"))
        AddCalcDetails(" Jtorsion  = " & mS.Jtorsion.ToString("##0.000"))

    End Sub
    ''' <summary>
    ''' Computes and reports a BS5950 lambda_LT with a positive monosymmetry index from Bw/t, using
    ''' EC_rvv and Jtorsion.
    ''' </summary>
    Private Sub BS5950_B_2_LTB_UnEqualAngles_NU()

        Dim Lambda_v As Double = mLc_VV / mS.EC_rvv
        Dim a1 As Double = 1 - mS.EC_Ivv / mS.EC_Iuu
        Dim a2 As Double = Math.Sqrt(mS.EC_Wel_uu1 ^ 2 * a1 / (mS.Area * mS.Jtorsion))
        'Short leg in compression, positive w
        Dim w_pos As Double = mS.Bw / mS.thickness

        'must check sign for compression
        Dim ahat As Double
        Dim t1 As Double = Math.Sqrt(1 + ((4.5 * w_pos) / Lambda_v) ^ 2)
        Dim t2 As Double = 4.5 * w_pos / Lambda_v
        ahat = 1 / (Math.Sqrt((t1 + t2)))
        Dim Lambda_LT As Double
        Lambda_LT = 2.25 * ahat * (a2 * Lambda_v) ^ 0.5

        AddCalcDetails(" " & mchrPsi & ".a = " & w_pos.ToString("##.000"))
        AddCalcDetails(" " & mchrLambda & ".LT = " & Lambda_LT.ToString("##0.00"))

    End Sub
    ''' <summary>
    ''' Builds the BS5950 Appendix B bending strength pb with the Perry-Robertson formula and stores
    ''' Mcr = pb × smallest |Wel.uu| for the Eurocode LTB check.
    ''' </summary>
    Private Sub BS5950_B_2_LTB()

        AddCalcDetails(vbCrLf & "BS5950 Appendix B.2")

        Dim py As Double
        Dim pb As Double
        Dim pE As Double
        Dim pb_S As String

        'Check stresses at angle ends and determine if long leg is in compression
        'Stress is + for cmpression and web in tension
        'Stress is - for tension

        Dim lambda_v As Double


        'area = 2L - A or A , for conservative no area reduction for equal angles section

        'characteristic strength
        py = mFy_red

        'Robertson constant
        Dim alphaLT As Double = 7.0
        'slenderness at zero moment
        'section 9.2.4.2
        Dim lambda_0 As Double = 0.4 * (9.869604401089358 * mEyoung / py) ^ 0.5

        Dim Nbar_LT As Double

        Dim T1, T2 As Double

        AddCalcDetails(" py = Fy or Fy.reduced for a class 4 section  =  " & mFy_red.ToString("0.00"))
        AddCalcDetails(" Lv =  " & mLc_VV.ToString("0.0"))

        ' Rule Similar to cl 9.4.2
        If mS.Depth = mS.Breadth Then
            'for setions with equal legs and equal thickness
            'symmetric
            'Calc lambda_LT - symmetric and short leg into compression

            ' Calc the normalised slenderness
            ' lambda_v
            lambda_v = mLc_VV / mS.rvv

            ' Calculate 'a'
            T1 = 1 - (mS.EC_Ivv / mS.EC_Iuu)
            ' phi.a = sqrt(Wmax²·(1 − Ivv/Iuu)/(A·It)) uses the larger |Wel.uu|, and lambda_LT =
            ' 2.25·sqrt(phi.a·lambda_v).
            T2 = Math.Max(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2)) ^ 2 * T1
            Dim T3 As Double = mS.Area * mS.EC_TorsionalConstant
            Dim T4 As Double = (T2 / T3) ^ 0.5
            Nbar_LT = 2.25 * (T4 * lambda_v) ^ 0.5
            AddCalcDetails(" B.2.9.2 " & mchrPhi & "a = " & T4.ToString("##0.000"))
            AddCalcDetails(" B.2.9.2 " & mchrLambda & "LT = " & Nbar_LT.ToString("##0.000"))
        Else
            'code for mono angles only using B.2.4.1

            ' Calc the normalised slenderness
            ' lambda_v
            lambda_v = mLc_VV / mS.rvv

            Dim Betaw As Double
            'if Betaw < 0 then long leg is in compression
            T1 = 1 - (mS.EC_Ivv / mS.EC_Iuu)
            T2 = Math.Max(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2)) ^ 2 * T1
            Dim ef As Double = mS.Area * mS.EC_TorsionalConstant
            Dim T3 As Double = (T2 / ef) ^ 0.5

            ' determine stress at tips
            ' and set beta_w accordingly
            If mf_2 >= 0 Then
                'Short legin compression, Betaw is +ve
                Betaw = mS.Bw / mS.thickness
                pb_S = " Short leg is in compression   " & mchrPsi & "a  is +ve"

            ElseIf mf_1 >= 0 Then
                'long legge is in compression, Betaw is -ve
                Betaw = -mS.Bw / mS.thickness
                pb_S = " Long leg is in compression   " & mchrPsi & "a  is -ve"

            End If

            Dim w1 As Double = Math.Sqrt(1 + ((4.5 * Betaw) / lambda_v) ^ 2)
            Dim w2 As Double = 4.5 * Betaw / lambda_v
            ' Zero Betaw gives N = 1; a positive index lowers N and a negative one raises it,
            ' which changes lambda_LT in proportion.
            Dim N As Double = 1 / (w1 + w2) ^ 0.5

            Nbar_LT = 2.25 * N * (T3 * lambda_v) ^ 0.5
            AddCalcDetails(" " & mchrNu & "a = " & N.ToString("##0.000"))
            AddCalcDetails(" monosymmetry index = " & mchrPsi & "a = " & Betaw.ToString("##0.000"))
            AddCalcDetails(pb_S)
            AddCalcDetails(" B.2.9.3 " & mchrPhi & "a = " & T3.ToString("##0.000"))
            AddCalcDetails(" B.2.9.3 " & mchrLambda & "LT = " & Nbar_LT.ToString("##0.000"))

        End If

        Dim f_vk As Double
        ' Perry factor eta_LT = 7(lambda_LT − lambda_0)/1000, floored at zero below.
        f_vk = alphaLT * (Nbar_LT - lambda_0) / 1000
        AddCalcDetails(" B.2.2 Perry factor and Robertson constant")
        AddCalcDetails(" Robertson constant")
        AddCalcDetails(" " & mchrAlpha & "LT = 7.0")
        AddCalcDetails(" " & mchrLambda & "0 = " & lambda_0.ToString("##0.000"))
        AddCalcDetails(" Perry factor")
        AddCalcDetails(" " & mchrNeta & "LT calculated as = " & f_vk.ToString("##0.000") & "  ( >=0)")
        f_vk = Math.Max(f_vk, 0.0)
        AddCalcDetails(" " & mchrNeta & "LT used = " & f_vk.ToString("##0.000"))

        'Bending strength
        AddCalcDetails(" B.2.1 Bending strength")
        pE = ((Math.PI ^ 2 * mEyoung) / Nbar_LT ^ 2)
        Dim phi_LT_dbl As Double = (py + (f_vk + 1) * pE) / 2
        ' With eta_LT zero this gives pb = py when pE ≥ py, and pb = pE otherwise, because the
        ' root becomes |pE − py|/2.
        pb = (pE * py) / (phi_LT_dbl + (phi_LT_dbl ^ 2 - pE * py) ^ 0.5)
        AddCalcDetails(" " & mchrPhi & ".LT = " & phi_LT_dbl.ToString("##0.000"))
        AddCalcDetails(" pE = " & pE.ToString("##0.000"))
        AddCalcDetails(" pb = " & pb.ToString("##0.000"))

        '9.4.3
        If f_vk = 0 Then
            AddCalcDetails(" " & mchrNeta & "LT = zero therefore pb = py = " & pb.ToString("##0.000"))
        Else
            AddCalcDetails(" pb MPa = " & pb.ToString("##0.000"))
        End If

        'wel is min of M.el.uu1 and uu2 for one sided base model
        mMcr = pb * Math.Min(Math.Abs(mS.EC_Wel_uu1), Math.Abs(mS.EC_Wel_uu2))

        AddCalcDetails(" Mcr = pb * W.eluu_min kNm = " & (mMcr * mcvM).ToString("##0.000"))

    End Sub
    ''' <summary>
    ''' Converts Mcr into a Eurocode LTB slenderness, reduction factor and Mb.Rd about u-u; must run
    ''' after BS5950_B_2_LTB has set mMcr.
    ''' </summary>
    Private Sub c6_3_2_LTB_check()

        'Check buckling strength

        If mLc_VV = 0 Then Exit Sub
        AddCalcDetails(vbCrLf & "6.3.2.1 Buckling resistance  (LTB)")
        AddCalcDetails(" Mcr is derived from BS5950 Appendix B.2.1 for use in 6.3.1.4")
        AddCalcDetails(" Buckling is about the u-u axis")

        AddCalcDetails(" 6.3.2.2 General case")

        Dim alpha As Double = 0.34
        Dim chi As Double
        Dim chi_used As Double
        Dim Lambda_LT_bar As Double
        Dim Phi_LT As Double

        AddCalcDetails(" " & mchrAlpha & " =  0.34")
        ' Since mMcr = pb·Wmin, this is sqrt(py/pb) when Wel_uu1 is the smallest positive modulus;
        ' pb = py gives 1.0 and chi 0.597.
        Lambda_LT_bar = (mS.EC_Wel_uu1 * mFy_red / mMcr) ^ 0.5
        Phi_LT = 0.5 * (1 + alpha * (Lambda_LT_bar - 0.2) + Lambda_LT_bar ^ 2)
        AddCalcDetails(" " & mchrLambda & "bar.LT = " & Lambda_LT_bar.ToString("0.00") & "     " & mchrPhi & " = " & Phi_LT.ToString("##0.00"))
        chi = 1 / (Phi_LT + (Phi_LT ^ 2 - Lambda_LT_bar ^ 2) ^ 0.5)
        AddCalcDetails(" " & mchrChi & "LT calculated  = " & chi.ToString("##0.00"))
        chi_used = Math.Min(chi, 1)
        AddCalcDetails(" " & mchrChi & "LT used  = " & chi_used.ToString("##0.00"))

        ' Gamma M1 applies here, unlike the gamma M0 used for flexural buckling.
        mMbuuRd = chi_used * mS.EC_Wel_uu1 * mFy_red / mGammaM1
        ' Compared with the absolute u-u moment set in CodeCheck.
        mIR_6_54 = mMuu_Ed / (mMbuuRd * mcvM)
        AddCalcDetails(" Mb.uu.Rd kNm = " & (mMbuuRd * mcvM).ToString("##.00"))
        AddCalcDetails(" M.uu.Ed/Mb.uu.Rd  (6.54)= " & (mIR_6_54).ToString("##0.00"))

    End Sub
    ''' <summary>
    ''' Every step reports through this method; the text is never cleared, so a second CodeCheck on
    ''' the same instance appends to the first report.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)

        'add the string and a carriage return to mCalcDetails
        mCalcDetails = mCalcDetails + s + vbCrLf

    End Sub

End Class
