' Runs a code check of one steel member to AISC 360-22, by LRFD or ASD. Callers set the section,
' yield stress, loads, lengths and factors through write-only properties, call Codecheck, then
' read back capacities, interaction ratios, governing equation labels and a text report. After a
' proportion gate, Codecheck optionally amplifies the moments (Appendix 8). It then runs tension,
' compression, flexure and shear in that order, ahead of the combined check, because the combined
' check reads the capacity fields those steps fill. All arithmetic runs in kip, inch and ksi, and
' the mcv* factors only scale values on the way out. Each step appends lines to one report string,
' while errors and warnings go into two collections.
Imports System.Math
Namespace AISC_360_22
''' <summary>
''' Holds every input, intermediate value and result of one check in private fields, so the object
''' is stateful: set the properties first, call Codecheck, then read. Throughout the class, the
''' S-named moduli (Sxx, Syy) act as plastic moduli and the Z-named ones (Zxx, Zyy, ZmajorTop,
''' ZmajorBot) as elastic moduli. The F6 report lines label them that way, and every yield moment
''' Fy·Sxx or cap 1.6·Fy·Z follows the same convention.
''' </summary>
Friend Class cAISC2022
    ''' <summary>
    ''' The section supplied through Section. The class also writes back into it: EffArea in
    ''' Chapt_E, EffZxx and EffZyy for slender RHS walls, and C_AISCtorsion in H3_. Shared callers
    ''' see those changes after a check.
    ''' </summary>
    Private mS As cSectionProperties
    Private mFy, mCmx, mCb, mCmy As Double
    ''' <summary>
    ''' Lengths in inches. A zero Lcolx or Lcoly makes Chapt_E take Fcr = Fy for that axis and makes
    ''' Appendix_8 take B1 = 1. Torsional buckling is only evaluated when Lcolz exceeds Lb, and
    ''' mG5_Lv is the shear length used for round HSS in Chapt_G.
    ''' </summary>
    Private mLcolx, mLb, mLcoly, mLcolz, mG5_Lv As Double
    ''' <summary>
    ''' Required loads in kip and kip-in. mPu is positive in compression and negative in tension,
    ''' and a negative value selects the tension capacity in H1_, H2_ and H3_ and gives B1 = 1. mMuz
    ''' is a torsional moment that only H3_ uses. The sign of mMux picks the tee branch in F9_.
    ''' </summary>
    Private mMuy, mPu, mMux, mVuy, mMuz As Double
    Private mIPmoment As String
    Private mUseAppx8 As Boolean
    ''' <summary>
    ''' Moments after Appendix 8 amplification. When Appendix 8 is off, Codecheck copies the applied
    ''' moments into these fields, so the combined checks always read from here.
    ''' </summary>
    Private mB1_Mux, mB1_Muy As Double
    Private mLoadUnits As String
    ''' <summary>
    ''' Output scale factors, 1.0 for US units. Stored values stay in kip and inch, and each getter
    ''' multiplies by the factor that matches its dimension.
    ''' </summary>
    Private mcvL As Double = 1.0
    Private mcvA As Double = 1.0
    Private mcvP As Double = 1.0
    Private mcvF As Double = 1.0
    Private mcvM As Double = 1.0
    ''' <summary>
    ''' Only one of these two flags is true at a time. The DesignBasis setter always changes them as
    ''' a pair, and text other than LRFD or ASD leaves both unchanged.
    ''' </summary>
    Private mIsLRFD As Boolean = True
    Private mIsASD As Boolean = False
    ''' <summary>
    ''' Text given to DesignBasis_LRFDorASD, printed as entered in the report header. It is stored
    ''' even when the text is neither LRFD nor ASD.
    ''' </summary>
    Private mDesignMethod As String
    Private mPhiFactersAreSetToOne As Boolean = False
    Private mUseFullPlasticMoment As Boolean = False
    Private mHaveSlenderCompressionSection_E7 As Boolean = False
    Private mPhi_t As Double = 0.9
    Private mPhi_c As Double = 0.9
    Private mPhi_b As Double = 0.9
    Private mPhi_v As Double = 0.9
    Private mPhi_tor As Double = 0.9


    ''' <summary>
    ''' ASD safety factors. The same overwrites apply as for the phi factors, including mOmega_v =
    ''' 1.5 from Chapt_G.
    ''' </summary>
    Private mOmega_t As Double = 1.67
    Private mOmega_c As Double = 1.67
    Private mOmega_b As Double = 1.67
    Private mOmega_v As Double = 1.67
    Private mOmega_tor As Double = 1.67

    ''' <summary>
    ''' Flexural compactness flags per element and axis: C compact, NC non-compact, SL slender.
    ''' Chapt_B clears all twelve before the shape routines set them. The Chapter F routines branch
    ''' only on these flags, so Chapt_B must run first; Chapt_F calls it itself.
    ''' </summary>
    Private mFlangeXisC, mFlangeXisNC, mFlangeXisSL As Boolean
    Private mWebXisC, mWebXisNC, mWebXisSL As Boolean
    Private mFlangeYisC, mFlangeYisNC, mFlangeYIsSL As Boolean
    Private mWebYisC, mWebYisNC, mWebYisSL As Boolean
    ''' <summary>
    ''' Tension strength: mPnt = Fy·Ag, and mPnt_cap is phi·Pn or Pn/omega, depending on the design
    ''' basis.
    ''' </summary>
    Private mPnt, mPnt_cap As Double
    ''' <summary>
    ''' Compression results from Chapt_E. mFcrx and mFcry are the governing stresses per axis; both
    ''' become the torsional value when E4 governs. The Pnc* fields are nominal strengths, and the
    ''' _cap fields are the factored ones read by Chapter H.
    ''' </summary>
    Private mFcrx, mFcr, mFcry, mPnc, mPnc_cap, mPncx, mPncx_cap, mPncy, mPncy_cap As Double
    Private mMnx, mMnx_cap, mMny, mMny_cap As Double
    Private mVn, mVn_cap As Double
    Private mTn, mT_cap As Double
    Private mShearFlowTopFlange, mShearFlowBottomFlange As Double
    ''' <summary>
    ''' Gross-section stresses, compression positive. CalcSectionStresses fills the axial, bending
    ''' and max/min values, Chapt_G fills mFv and H3_ fills mfv_tor.
    ''' </summary>
    Private mfac, mfbx1, mfbx2, mfby, mFv, mfv_tor, mf_max, mf_min As Double
    Private mChaptF_eqn As String
    Private mChaptF_eqnY As String
    Private mChaptH_eqn As String
    Private mVc_eqn As String
    ''' <summary>
    ''' Lp and Lr from whichever F2, F4 or F5 routine ran last. mFcr_F2_4 is the LTB stress kept by
    ''' F2_2, or Fy on the short-length paths.
    ''' </summary>
    Private mLp, mLr, mFcr_F2_4 As Double
    ''' <summary>
    ''' Only the F2 and F3 branches of Chapt_F assign this field, to "C" or "NC". Every other route
    ''' leaves whatever value it already had, starting from "SL".
    ''' </summary>
    Private mFlexCompactness As String = "SL"
    Private mHaveF13error As Boolean
    ''' <summary>
    ''' Interaction terms. mIR1 to mIR3 are the three summands written by H1_, H2_ or H3_, and mIR10
    ''' is the shear ratio from Chapt_G. All are stored as Single.
    ''' </summary>
    Private mIR2, mIR1, mIR3, mIR5, mIR4, mIR6, mIR8, mIR7, mIR10 As Single
    Private mTitle, mCalcDetails As String
    ''' <summary>
    ''' Items are stcMessage values, not strings, so readers must take the Message field of each
    ''' item.
    ''' </summary>
    Private mcErrors As New Collection
    Private mcWarnings As New Collection
    Private mchrOmega As String = "Ω"
    Private mchrPhi As String = "Φ"
    Private mchrdelta As String = "δ"
    Private mchrLambda As String = "λ"
    '   Constants
    Private Const mE_Young As Double = 29000
    Private Const mGshear As Double = 11200
    ''' <summary>
    ''' A truncated pi used by the Chapter E and F formulas and fncFe_E4_3. Appendix_8 and H3_ use
    ''' Math.Pi instead, so results differ very slightly in the last digits.
    ''' </summary>
    Private Const mPi As Double = 3.14159265
    ''' <summary>
    ''' sqrt(E/Fy), set once in Codecheck before F13_, and read by nearly every slenderness limit.
    ''' For Fy = 50 it is sqrt(580) = 24.08, and Fy must be nonzero before Codecheck runs.
    ''' </summary>
    Private msqrE_Fy As Double
    ' Structures
    Public Structure stcMessage
        Public Message As String
    End Structure

    '
    Public Sub New()
        mTitle = "Code check to ANSI/AISC 360-22 : 2022"
        mLoadUnits = "US"
    End Sub
    ReadOnly Property title() As String
        Get
            Return mTitle
        End Get
    End Property
    WriteOnly Property UseAppendix_8() As Boolean
        Set(ByVal value As Boolean)
            mUseAppx8 = value
        End Set
    End Property

    ''' <summary>
    ''' The LTB critical stress kept by F2_2, or Fy when F2_ sees Lb = 0 or F3_ sees Lb &lt;= Lp. It
    ''' is scaled to output stress units.
    ''' </summary>
    ReadOnly Property Fcr_F2_4() As Double
        Get
            Return mFcr_F2_4 * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Returns "C" or "NC" only after the F2 or F3 branch ran. Otherwise it returns the previous
    ''' value, initially "SL".
    ''' </summary>
    ReadOnly Property FlexureCompactness() As String
        Get
            Return mFlexCompactness
        End Get
    End Property
    ''' <summary>
    ''' Factor properties pass through Single in both directions. Setting 0.9 stores about
    ''' 0.899999976 in the Double field, which shows in the fourth decimal of derived values only
    ''' when many digits are printed.
    ''' </summary>
    Property PhiAISC_t() As Single
        Get
            Return CSng(mPhi_t)
        End Get
        Set(ByVal value As Single)
            mPhi_t = value
        End Set
    End Property
    Property PhiAISC_c() As Single
        Get
            Return CSng(mPhi_c)
        End Get
        Set(ByVal value As Single)
            mPhi_c = value
        End Set
    End Property
    Property PhiAISC_b() As Single
        Get
            Return CSng(mPhi_b)
        End Get
        Set(ByVal value As Single)
            mPhi_b = value
        End Set
    End Property
    Property PhiAISC_v() As Single
        Get
            Return CSng(mPhi_v)
        End Get
        Set(ByVal value As Single)
            mPhi_v = value
        End Set
    End Property
    Property PhiAISC_Tor() As Single
        Get
            Return CSng(mPhi_tor)
        End Get
        Set(ByVal value As Single)
            mPhi_tor = value
        End Set
    End Property
    Property Omega_t() As Single
        Get
            Return CSng(mOmega_t)
        End Get
        Set(ByVal value As Single)
            mOmega_t = value
        End Set
    End Property
    Property Omega_c() As Single
        Get
            Return CSng(mOmega_c)
        End Get
        Set(ByVal value As Single)
            mOmega_c = value
        End Set
    End Property
    Property Omega_b() As Single
        Get
            Return CSng(mOmega_b)
        End Get
        Set(ByVal value As Single)
            mOmega_b = value
        End Set
    End Property
    Property Omega_v() As Single
        Get
            Return CSng(mOmega_v)
        End Get
        Set(ByVal value As Single)
            mOmega_v = value
        End Set
    End Property
    Property Omega_tor() As Single
        Get
            Return CSng(mOmega_tor)
        End Get
        Set(ByVal value As Single)
            mOmega_tor = value
        End Set
    End Property
    ''' <summary>
    ''' The getter reports the two flags. The setter compares case-insensitively and also sets the
    ''' report title. Any other text exits early, leaving the flags and title as they were.
    ''' </summary>
    Property DesignBasis_LRFDorASD() As String
        Get
            Select Case True
                Case mIsLRFD
                    Return "LRFD"
                Case mIsASD
                    Return "ASD"
                Case Else
                    Return "Not set"
            End Select
        End Get
        Set(ByVal value As String)
            mDesignMethod = value
            Select Case UCase(value)
                Case "LRFD"
                    mIsLRFD = True
                    mIsASD = False
                    mTitle = "Code check to ANSI/AISC 360-22 (LRFD)"
                Case "ASD"
                    mIsLRFD = False
                    mIsASD = True
                    mTitle = "Code check to ANSI/AISC 360-22 (ASD)"
                Case Else
                    Exit Property
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Any value other than "US" switches to the SI output factors. "US" sets them to 1.0 and
    ''' returns early. Input values are never converted here.
    ''' </summary>
    WriteOnly Property InputUnits() As String
        Set(ByVal value As String)
            ' CU supplies the SI factors. The "US" case exits before reading it, so every other
            ' value, not only "SI", switches to the converted factors.
            Dim CU As New cCodeUnitConvert

            Select Case UCase(value)
                Case "US"
                    mcvL = 1
                    mcvA = 1
                    mcvP = 1
                    mcvF = 1
                    mcvM = 1
                    mLoadUnits = "US"
                    Exit Property
                Case Else
            End Select
            mcvL = CU.inch_mm
            mcvA = CU.inch2_mm2
            mcvP = CU.kip_kN
            mcvF = CU.ksi_MPa
            mcvM = CU.kipin_kNm
            mLoadUnits = "SI"
        End Set
    End Property
    WriteOnly Property Section() As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property
    ReadOnly Property YoungsModulus() As Double
        Get
            Return mE_Young
        End Get

    End Property
    ''' <summary>
    ''' The value is stored as given and read back scaled by mcvF. Fy therefore has to be set in ksi
    ''' even when SI output is selected, and the getter then returns the equivalent in MPa.
    ''' </summary>
    Property Fy() As Single
        Get
            Return CSng(mFy * mcvF)
        End Get
        Set(ByVal value As Single)
            mFy = value
        End Set
    End Property
    ''' <summary>
    ''' Load setters store the value without conversion, so loads must be in kip and kip-in whatever
    ''' InputUnits says.
    ''' </summary>
    WriteOnly Property Paxial() As Double
        Set(ByVal value As Double)
            mPu = value
        End Set
    End Property
    WriteOnly Property Mxx() As Double
        Set(ByVal value As Double)
            mMux = value
        End Set
    End Property
    WriteOnly Property Myy() As Double
        Set(ByVal value As Double)
            mMuy = value
        End Set
    End Property
    WriteOnly Property Mzz() As Double
        Set(ByVal value As Double)
            mMuz = value
        End Set
    End Property
    WriteOnly Property Vshear() As Double
        Set(ByVal value As Double)
            mVuy = value
        End Set
    End Property

    ''' <summary>
    ''' Stored only. No calculation in the class reads mIPmoment.
    ''' </summary>
    WriteOnly Property IPmoment() As String
        Set(ByVal value As String)
            mIPmoment = value
        End Set
    End Property
    ''' <summary>
    ''' Unbraced length for lateral-torsional buckling, in inches. Lb = 0 makes F2_ skip LTB, and
    ''' Chapt_E compares it with Lcolz to decide whether E4 applies.
    ''' </summary>
    WriteOnly Property Lb() As Single
        Set(ByVal value As Single)
            mLb = value
        End Set
    End Property
    WriteOnly Property Lcolx() As Single
        Set(ByVal value As Single)
            mLcolx = value
        End Set
    End Property
    WriteOnly Property Lcoly() As Single
        Set(ByVal value As Single)
            mLcoly = value
        End Set
    End Property
    WriteOnly Property Lcolz() As Single
        Set(ByVal value As Single)
            mLcolz = value
        End Set
    End Property
    ''' <summary>
    ''' Shear length for round HSS, used as the Lv/D term in the G5 stresses of Chapt_G.
    ''' </summary>
    WriteOnly Property G5_Lv() As Single
        Set(ByVal value As Single)
            mG5_Lv = value
        End Set
    End Property
    ''' <summary>
    ''' Cb scales the interpolated and elastic LTB strengths in F2, F4, F5 and F7. Each of those
    ''' routines then caps the result at its plateau value, and F2_2 adds a warning whenever Cb
    ''' exceeds 1.0.
    ''' </summary>
    WriteOnly Property Cb() As Single
        Set(ByVal value As Single)
            mCb = value
        End Set
    End Property
    ''' <summary>
    ''' Cmx and Cmy enter only the numerator of B1 in Appendix_8. They have no effect when Appendix
    ''' 8 is off.
    ''' </summary>
    WriteOnly Property Cmx() As Single
        Set(ByVal value As Single)
            mCmx = value
        End Set
    End Property
    WriteOnly Property Cmy() As Single
        Set(ByVal value As Single)
            mCmy = value
        End Set
    End Property
    ''' <summary>
    ''' True sets phi to 1.0 and omega to 1.5 for tension, compression, flexure and shear, and False
    ''' restores 0.9 and 1.67. The torsion factors are left unchanged by both branches.
    ''' </summary>
    WriteOnly Property PhiOmegaFactorsSetToOne() As Boolean
        Set(ByVal value As Boolean)
            mPhiFactersAreSetToOne = value
            If value Then
                mPhi_t = 1.0
                mPhi_c = 1.0
                mPhi_b = 1.0
                mPhi_v = 1.0
                mOmega_t = 1.5
                mOmega_c = 1.5
                mOmega_b = 1.5
                mOmega_v = 1.5
            Else
                mPhi_t = 0.9
                mPhi_c = 0.9
                mPhi_b = 0.9
                mPhi_v = 0.9
                mOmega_t = 1.67
                mOmega_c = 1.67
                mOmega_b = 1.67
                mOmega_v = 1.67

            End If
        End Set
    End Property
    ReadOnly Property PhiFactorsSetToOne() As Boolean
        Get
            Return mPhiFactersAreSetToOne
        End Get
    End Property
    ''' <summary>
    ''' Stored and returned only. None of the shown calculations branch on it.
    ''' </summary>
    Property UseFullPlasticMoment() As Boolean
        Get
            Return mUseFullPlasticMoment
        End Get
        Set(ByVal value As Boolean)
            mUseFullPlasticMoment = value
        End Set
    End Property
    ''' <summary>
    ''' Amplified moments after Codecheck, equal to the inputs when Appendix 8 is off, scaled to
    ''' output moment units.
    ''' </summary>
    ReadOnly Property B1_Mux() As Double
        Get
            Return mB1_Mux * mcvM
        End Get

    End Property
    ReadOnly Property B1_Muy() As Double
        Get
            Return mB1_Muy * mcvM
        End Get

    End Property
    ''' <summary>
    ''' Extreme fibre stresses from CalcSectionStresses, which runs only when F13_ passes. They are
    ''' not set for tees.
    ''' </summary>
    ReadOnly Property FmaxStress() As Double
        Get
            Return mf_max * mcvF
        End Get
    End Property
    ReadOnly Property FminStress() As Double
        Get
            Return mf_min * mcvF
        End Get
    End Property
    ReadOnly Property FbxTopActual() As Double
        Get
            Return mfbx1 * mcvF
        End Get
    End Property
    ReadOnly Property FbxBottomActual() As Double
        Get
            Return mfbx2 * mcvF
        End Get
    End Property
    ReadOnly Property FbyActual() As Double
        Get
            Return mfby * mcvF
        End Get
    End Property

    ReadOnly Property FcActual() As Double
        Get
            Return mfac * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Average shear stress V/Av from Chapt_G, where Av depends on the shape.
    ''' </summary>
    ReadOnly Property FvyActual() As Double
        Get
            Return mFv * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Nominal compressive strength, the lower of the two axis values after E4 and E7 adjustments.
    ''' </summary>
    ReadOnly Property Pnc() As Double
        Get
            Return mPnc * mcvP
        End Get
    End Property
    ReadOnly Property Pncx() As Double
        Get
            Return mPncx * mcvP
        End Get
    End Property
    ReadOnly Property Pncy() As Double
        Get
            Return mPncy * mcvP
        End Get
    End Property
    ReadOnly Property Pnt() As Double
        Get
            Return mPnt * mcvP
        End Get
    End Property
    ReadOnly Property Mnx() As Double
        Get
            Return mMnx * mcvM
        End Get
    End Property
    ReadOnly Property Mny() As Double
        Get
            Return mMny * mcvM
        End Get
    End Property
    ''' <summary>
    ''' Tn is computed only in H3_, so this is zero unless the section is RHS or CHS with a nonzero
    ''' Mzz.
    ''' </summary>
    ReadOnly Property Mnz() As Double
        Get
            'Torsion
            Return mTn * mcvM
        End Get
    End Property
    ReadOnly Property Pncx_cap() As Double
        Get
            Return mPncx_cap * mcvP
        End Get
    End Property
    ReadOnly Property Pncy_cap() As Double
        Get
            Return mPncy_cap * mcvP
        End Get
    End Property
    ReadOnly Property Pnc_cap() As Double
        Get
            Return mPnc_cap * mcvP
        End Get
    End Property
    ReadOnly Property Pnt_cap() As Double
        Get
            Return mPnt_cap * mcvP
        End Get
    End Property
    ReadOnly Property Mnx_cap() As Double
        Get
            Return mMnx_cap * mcvM
        End Get
    End Property
    ReadOnly Property Mny_cap() As Double
        Get
            Return mMny_cap * mcvM
        End Get
    End Property
    ReadOnly Property Tor_cap() As Double
        Get
            Return mT_cap * mcvM
        End Get
    End Property

    ''' <summary>
    ''' Shear is a force, so it scales by the force factor, not the stress factor.
    ''' </summary>
    ReadOnly Property Vn_cap() As Double
        Get
            Return mVn_cap * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Lp and Lr pass through Single and are scaled by the length factor. Tees, RHS and CHS routes
    ''' never set them.
    ''' </summary>
    ReadOnly Property Lp() As Single
        Get
            Return CSng(mLp * mcvL)
        End Get
    End Property
    ReadOnly Property Lr() As Single
        Get
            Return CSng(mLr * mcvL)
        End Get
    End Property

    ''' <summary>
    ''' Label of the limit state that set Mnx, for example "F2-2", "F4-13" or a "F9.x" description
    ''' for tees.
    ''' </summary>
    ReadOnly Property FlexureEquationXX() As String
        Get
            Return mChaptF_eqn
        End Get
    End Property
    ReadOnly Property FlexureEquationYY() As String
        Get
            Return mChaptF_eqnY
        End Get
    End Property
    ''' <summary>
    ''' "H1-1a", "H1-1b", "H2-1" or "H3-6", depending on the path Chapt_H took.
    ''' </summary>
    ReadOnly Property CodeCheckEquation() As String
        Get
            Return mChaptH_eqn
        End Get
    End Property
    ReadOnly Property Vc_eqn() As String
        Get
            Return mVc_eqn
        End Get
    End Property
    ReadOnly Property ir1() As Single
        Get
            Return mIR1
        End Get
    End Property
    ReadOnly Property ir2() As Single
        Get
            Return mIR2
        End Get
    End Property
    ReadOnly Property ir3() As Single
        Get
            Return mIR3
        End Get
    End Property
    ReadOnly Property ir4() As Single
        Get
            Return mIR4
        End Get
    End Property
    ReadOnly Property ir5() As Single
        Get
            Return mIR5
        End Get
    End Property
    ReadOnly Property ir6() As Single
        Get
            Return mIR6
        End Get
    End Property
    ReadOnly Property IR7() As Single
        Get
            Return mIR7
        End Get
    End Property
    ReadOnly Property IR8() As Single
        Get
            Return mIR8
        End Get
    End Property
    ''' <summary>
    ''' Shear utilisation Vr/Vcap, limited to 99.99 in Chapt_G.
    ''' </summary>
    ReadOnly Property ir10() As Single
        Get
            Return mIR10
        End Get
    End Property
    ''' <summary>
    ''' The full report. Each AddCalcDetails call appends a line with CRLF, in the order the checks
    ''' ran.
    ''' </summary>
    ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property
    ''' <summary>
    ''' True when F13_ rejected the section. In that case Codecheck computed no capacities or
    ''' ratios.
    ''' </summary>
    ReadOnly Property HaveF13error() As Boolean
        Get
            Return mHaveF13error
        End Get
    End Property
    ReadOnly Property WarningsCollection() As Collection
        Get
            Return mcWarnings
        End Get
    End Property
    ReadOnly Property ErrorsCollection() As Collection
        Get
            Return mcErrors
        End Get
    End Property
    ''' <summary>
    ''' Set in Chapt_E when the E7 effective area came out below the gross area.
    ''' </summary>
    ReadOnly Property SectionIsSlenderInCompression() As Boolean
        Get
            If mHaveSlenderCompressionSection_E7 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Shear flow is a force per length, so it takes both the stress and the length factors: ksi
    ''' times inch gives kip per inch.
    ''' </summary>
    ReadOnly Property ShearFlowTopFlange() As Double
        Get
            Return (mShearFlowTopFlange * mcvF * mcvL)
        End Get

    End Property
    ReadOnly Property ShearFlowBottomFlange() As Double
        Get
            Return mShearFlowBottomFlange * mcvF * mcvL
        End Get

    End Property

    ''' <summary>
    ''' Writes the input echo, then gates on F13_. If the section is rejected, only messages are
    ''' added and every capacity and ratio field keeps its earlier value, which is zero on a new
    ''' object. Section and Fy must be set before calling, because mS is dereferenced immediately
    ''' and Fy divides E in msqrE_Fy.
    ''' </summary>
    Public Sub Codecheck()
        Dim cs As String

        AddCalcDetails(mTitle)
        cs = "Design method: " + mDesignMethod
        AddCalcDetails(cs)
        cs = "Units are: " + mLoadUnits
        AddCalcDetails(cs)
        ' Only US output gets a units line. SI output relies on the "Units are" line above.
        If mLoadUnits = "US" Then
            cs = "kip, inch. Within these code check calcs moment = kip-in"
            AddCalcDetails(cs)
        End If
        cs = "Design loads"
        AddCalcDetails(cs)
        ' The echo converts the stored kip and inch inputs to output units, so the printed values
        ' match what the result properties return.
        cs = "P = " & Format$(mPu * mcvP, "0.00")
        AddCalcDetails(cs)
        cs = "Mx = " & Format$(mMux * mcvM, "0.00")
        AddCalcDetails(cs)
        cs = "My = " & Format$(mMuy * mcvM, "0.00")
        AddCalcDetails(cs)
        cs = "Mz = " & Format$(mMuz * mcvM, "0.00")
        AddCalcDetails(cs)
        cs = "V = " & Format$(mVuy * mcvP, "0.00")
        AddCalcDetails(cs)
        cs = "Section = " & mS.UserDescription & "  Fy=" & Format$(mFy * mcvF, "0")
        AddCalcDetails(cs)
        If mS.Fabricated Then
            cs = "Welded"
            AddCalcDetails(cs)
        Else
            cs = "Rolled"
            AddCalcDetails(cs)
        End If
        ' Shape codes used throughout: "I", "[" for a channel, "T" for a tee, "[]" for rectangular
        ' HSS and "O" for round HSS. Other codes reach only the generic branches, and they stop
        ' the application in Chapt_G.
        If mS.Shape = "O" Then
            cs = "Dia. = " & Format$(mS.Depth * mcvL, "0.00") & "  tw = " & Format$(mS.tweb * mcvL, "0.00")
            AddCalcDetails(cs)
        ElseIf (mS.Shape = "I" And mS.IsSingleSymmetricI) Then
            cs = "Singly-symmetric I shape"
            AddCalcDetails(cs)
            cs = "D = " & Format$(mS.Depth * mcvL, "0.00") & "   tw = " & Format$(mS.tweb * mcvL, "0.00")
            AddCalcDetails(cs)
            ' CompressionFlangeIs = 1 means the top flange (Bflange1, Tflange1) is in compression
            ' and 2 means the bottom one. Any other value prints no flange lines here.
            Select Case mS.CompressionFlangeIs
                Case 1 'Top flange is compression
                    cs = "Bend comp flange. Bf = " & Format$(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format$(mS.Tflange1 * mcvL, "0.00")
                    AddCalcDetails(cs)
                    cs = "Bend tens flange. Bf = " & Format$(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format$(mS.Tflange2 * mcvL, "0.00")
                    AddCalcDetails(cs)
                Case 2 'Bottom flange is compression
                    cs = "Bend tens flange. Bf = " & Format$(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format$(mS.Tflange1 * mcvL, "0.00")
                    AddCalcDetails(cs)
                    cs = "Bend comp flange. Bf = " & Format$(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format$(mS.Tflange2 * mcvL, "0.00")
                    AddCalcDetails(cs)
            End Select
        ElseIf mS.Shape = "T" Then
            cs = "Tee shape.  D = " & Format$(mS.Depth * mcvL, "0.00") & "   B = " & Format$(mS.Bflange * mcvL, "0.00") _
                            & "   Tf = " & Format$(mS.Tflange * mcvL, "0.00") & "   tw = " & Format$(mS.tweb * mcvL, "0.00")
            AddCalcDetails(cs)
        Else
            cs = "D = " & Format$(mS.Depth * mcvL, "0.00") & "   B = " & Format$(mS.Bflange * mcvL, "0.00") _
                            & "   Tf = " & Format$(mS.Tflange * mcvL, "0.00") & "   tw = " & Format$(mS.tweb * mcvL, "0.00")
            AddCalcDetails(cs)
        End If
        cs = "Area = " & Format$(mS.Area * mcvA, "0.00")
        AddCalcDetails(cs)
        If mPhiFactersAreSetToOne Then
            cs = "phi and omega factors = 1"
            AddCalcDetails(cs)
        End If
        cs = "Lb = " & Format$(mLb * mcvL, "0.00") & "   Lc.x = " & Format$(mLcolx * mcvL, "0.00") _
                        & "   Lc.y = " & Format$(mLcoly * mcvL, "0.00") & "   Lc.z = " & Format$(mLcolz * mcvL, "0.00")
        AddCalcDetails(cs)
        cs = ""
        AddCalcDetails(cs)
        If mIsLRFD Then
            cs = "Resistance factors"
            AddCalcDetails(cs)
            cs = mchrPhi & ".t = " & mPhi_t.ToString("0.00") & "   " & mchrPhi & ".c = " & mPhi_c.ToString("0.00") _
                 & "   " & mchrPhi & ".f = " & mPhi_b.ToString("0.00") & "   " & mchrPhi & ".v = " & mPhi_v.ToString("0.00")
            AddCalcDetails(cs)
        Else
            cs = "Safety factors"
            AddCalcDetails(cs)
            cs = mchrOmega & ".t = " & mOmega_t.ToString("0.00") & "   " & mchrOmega & ".c = " & mOmega_c.ToString("0.00") _
                 & "   " & mchrOmega & ".f = " & mOmega_b.ToString("0.00") & "   " & mchrOmega & ".v = " & mOmega_v.ToString("0.00")
            AddCalcDetails(cs)
        End If
        cs = ""
        AddCalcDetails(cs)
        cs = "Gross section stresses under design loads"
        AddCalcDetails(cs)
        ' These echo stresses divide the unamplified inputs by elastic moduli. They are report
        ' lines only; CalcSectionStresses later stores the values that the properties return.
        cs = " fa = " & Format$(mPu / mS.Area * mcvF, "0.00")
        AddCalcDetails(cs)
        cs = " fbx top = " & Format$(mMux / mS.ZmajorTop * mcvF, "0.00")
        AddCalcDetails(cs)
        cs = " fbx bot = " & Format$(mMux / mS.ZmajorBot * mcvF, "0.00")
        AddCalcDetails(cs)
        cs = " fby = " & Format$(mMuy / mS.Zminor * mcvF, "0.00") & vbCrLf
        AddCalcDetails(cs)

        '       Start design chapters
        msqrE_Fy = Sqrt(mE_Young / mFy)

        ' F13_ also adds entries to mcErrors. A True result skips Appendix 8, every chapter and
        ' the shear flow.
        mHaveF13error = F13_()
        If mHaveF13error Then
            ' Only four shapes get a summary line. Tees never fail here, because F13_ has no tee
            ' case.
            Select Case mS.Shape
                Case "I"
                    cs = " The section proportions are outside limits set in F13.2"
                    AddCalcDetails(cs)
                Case "["
                    cs = " The channel must be compact (Table F1.1 and F2)"
                    AddCalcDetails(cs)
                Case "[]"
                    cs = " Web is slender in flexure, " & mchrLambda & " > " & mchrLambda & "r"
                    AddCalcDetails(cs)
                Case "O"
                    cs = " D/t > 0.45E/Fy"
                    AddCalcDetails(cs)
            End Select

        Else
            ' Either way, mB1_Mux and mB1_Muy end up holding the moments that H1_, H2_ and H3_
            ' use.
            If mUseAppx8 Then
                Appendix_8()
            Else

                mB1_Mux = mMux
                mB1_Muy = mMuy
            End If
            ' The order matters. Chapt_H reads mPnt_cap from D, mPnc_cap from E, mMnx_cap and
            ' mMny_cap from F, and, in H3_, mVn_cap from G. Chapt_E also sets mS.EffArea before
            ' anything reads it.
            Chapt_D()
            Chapt_E()
            Chapt_F()
            Chapt_G()
            Chapt_H()
            CalcSectionStresses()
            ' q = V·Q/Ixx, with Q the flange area times its lever arm from the centroid. The top
            ' arm is Depth − xbar − Tf1/2 and the bottom arm is xbar − Tf2/2, so xbar is measured
            ' from the bottom. Example: V = 50, Bf1 = 8, Tf1 = 1, Depth = 20, xbar = 10, Ixx =
            ' 1000 gives 50·8·9.5/1000 = 3.8 kip/in.
            If mS.Shape = "I" Or mS.Shape = "[" Then

                mShearFlowTopFlange = mVuy * mS.Bflange1 * mS.Tflange1 * (mS.Depth - mS.xbar - mS.Tflange1 / 2.0) / mS.Ixx
                mShearFlowBottomFlange = mVuy * mS.Bflange2 * mS.Tflange2 * (mS.xbar - mS.Tflange2 / 2.0) / mS.Ixx
                If mLoadUnits = "US" Then

                    cs = vbCrLf & "Shear flow top flange/web (kip/in) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00")
                    AddCalcDetails(cs)
                    cs = "Shear flow bottom flange/web (kip/in) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbCrLf
                    AddCalcDetails(cs)
                Else
                    cs = vbCrLf & "Shear flow top flange/web (N/mm) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00")
                    AddCalcDetails(cs)
                    cs = "Shear flow bottom flange/web (N/mm) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbCrLf
                    AddCalcDetails(cs)
                End If
            End If
        End If

    End Sub
    Private Function F13_() As Boolean
        Dim hw, tf, Bf, dc, Lambda_rw, Lambda_r, AwebX, Adelta As Single
        Dim Ifyc As Double
        Dim cerrorMessage As String
        Dim haveF13error As Boolean = False

        'F13.1 Proportions
        hw = fnc_hwebx()
        ' Web h/tw, with h the clear web height from fnc_hwebx.
        Lambda_r = hw / mS.tweb

        Select Case mS.Shape
            Case "I"
                If mS.IsSingleSymmetricI Then
                    'top flange is the compression flange
                    If mS.CompressionFlangeIs = 1 Then
                        Bf = mS.Bflange1
                        tf = mS.Tflange1
                        'Bottom flange is the compression flange
                    ElseIf mS.CompressionFlangeIs = 2 Then
                        Bf = mS.Bflange2
                        tf = mS.Tflange2
                    End If
                    'Iyc, moment of inertia of the compression flange about the minor axis
                    Ifyc = (tf * Bf ^ 3) / 12
                    Adelta = tf * Bf
                    ' If CompressionFlangeIs is neither 1 nor 2, tf and Bf stay zero, the ratio is
                    ' 0 and this check fails.
                    If 0.1 <= Ifyc / mS.Iminor And Ifyc / mS.Iminor <= 0.9 Then
                        'O.K.
                    Else
                        haveF13error = True
                        cerrorMessage = "Iyc/Iy=" & Format$((Ifyc / mS.Iminor), "0.0") & " outside limits (F13.2, F13-2)"
                        AddError(cerrorMessage)
                        cerrorMessage = "Iyc/Iy=" & Format$((Ifyc / mS.Iminor), "0.0") & " outside limits (F13.2, F13-2)"
                        AddCalcDetails(cerrorMessage)
                    End If
                Else
                    'doubly symmetric
                    Adelta = mS.Bflange * mS.Tflange
                End If

                ' A slender web with stiffeners takes the stiffened limit; h/tw is tested here
                ' because Chapt_B runs after this check. With Fy = 50, a/h <= 1.5
                ' gives 12·24.08 = 289, and the other branch gives 11600/50 = 232.
                If mS.WebStiffenerCentres > 0 And Lambda_r > fncLambda15_rw() Then
                    ' The distance between stiffeners is compared with the clear web height to
                    ' choose between the two stiffened limits.
                    dc = mS.WebStiffenerCentres
                    If (dc / hw) <= 1.5 Then
                        Lambda_rw = 12 * msqrE_Fy
                    Else
                        Lambda_rw = 11600 / mFy
                    End If
                Else
                    Lambda_rw = 260
                End If
                ' The web fails when h/tw exceeds whichever limit applies: 260, or the stiffened
                ' value from the block above.
                If Lambda_r > Lambda_rw Then
                    haveF13error = True
                    cerrorMessage = "h/tw > lim (F13.2)"
                    AddError(cerrorMessage)
                    cerrorMessage = "h/tw > lim (F13.2)"
                    AddCalcDetails(cerrorMessage)
                End If
                AwebX = hw * mS.tweb
                If AwebX / Adelta > 10.0 Then
                    haveF13error = True
                    cerrorMessage = "aw/af > 10 (F13.2)"
                    AddError(cerrorMessage)
                    cerrorMessage = "aw/af > 10 (F13.2)"
                    AddCalcDetails(cerrorMessage)
                End If
            Case "["
                ' Channel flanges are tested on full b/t against 0.38·sqrt(E/Fy). The ElseIf means
                ' a failing flange hides any web failure.
                If (mS.Bflange / mS.Tflange) > fncLambda10_11_p() Then
                    haveF13error = True
                    cerrorMessage = "[ must have Compact flanges, F2"
                    AddError(cerrorMessage)
                    cerrorMessage = "Section must have Compact flanges, Table F1.1 and F2"
                    AddCalcDetails(cerrorMessage)
                ElseIf fnc_hwebx() / mS.tweb > fncLambda15_pw() Then
                    haveF13error = True
                    cerrorMessage = "[ must have Compact web, F2"
                    AddError(cerrorMessage)
                    cerrorMessage = "Section must have Compact web, Table F1.1 and F2"
                    AddCalcDetails(cerrorMessage)
                End If
            Case "[]"
                ' RHS web limit 5.7·sqrt(E/Fy). With Fy = 46, sqrt(630.4) = 25.11, so the limit is
                ' 143.1.
                If Lambda_r > 5.7 * msqrE_Fy Then
                    haveF13error = True
                    cerrorMessage = "h/tw >5.7.sqr(E/Fy). Slender."
                    AddError(cerrorMessage)
                    cerrorMessage = "h/tw >5.7.sqr(E/Fy). Slender."
                    AddCalcDetails(cerrorMessage)
                End If
            Case "O"
                ' 13050/Fy matches the 0.45E/Fy in the message, with E = 29000. Fy = 50 gives a
                ' D/t limit of 261.
                If mS.Depth / mS.tweb > 13050 / mFy Then
                    haveF13error = True
                    cerrorMessage = "D/t > 0.45E/Fy (F8.)"
                    AddError(cerrorMessage)
                    cerrorMessage = "D/t > 0.45E/Fy (F8.)"
                    AddCalcDetails(cerrorMessage)
                End If
            Case Else
        End Select

        Return haveF13error
    End Function
    ''' <summary>
    ''' Clear web height: depth less both flange thicknesses and two root radii. Example: Depth 20,
    ''' flanges 1 and 1, radius 0.5 gives 17. Both F13_ and the local buckling routines use this
    ''' height.
    ''' </summary>
    Private Function fnc_hwebx() As Double
        Return mS.Depth - (mS.Tflange1 + mS.Tflange2 + 2 * mS.radius)
    End Function
    ''' <summary>
    ''' Computes one B1 amplifier per axis, with B2 taken as zero, multiplies the applied moments by
    ''' them and stores the results for Chapter H. ccc scales Pr inside B1: 1.0 for LRFD and 1.6 for
    ''' ASD.
    ''' </summary>
    Private Sub Appendix_8()
        Dim Pex, mely As Double
        Dim Bx, By As Double
        Dim ccc As Single
        Dim cs As String

        cs = "Appendix 8. 8.2.1 Multiplier B1 for P-" & mchrdelta & " effects"
        AddCalcDetails(cs)
        cs = "Get B1. B2 is taken as zero"
        AddCalcDetails(cs)
        If mIsLRFD Then
            ccc = 1.0
        Else
            ccc = 1.6
        End If
        'Euler buckling loads
        Select Case mPu
            Case Is < 0
                'tension member
                Bx = 1.0
                By = 1.0
            Case Else
                'Pel x-x
                If mLcolx = 0 Then
                    Bx = 1.0
                Else
                    ' Euler load π²·E·Ixx/Lc², with the gross inertia and Lcolx in inches.
                    Pex = Pi ^ 2 * mE_Young * mS.Ixx / ((mLcolx) ^ 2)
                    ' B1 = max(Cm/(1 − ccc·P/Pe), 1). LRFD example: Cm = 0.85, P = 300, Pex = 1000
                    ' gives 0.85/0.7 = 1.214. With P = 100 the value 0.944 is floored to 1.0.
                    Bx = Max(mCmx / (1.0 - ccc * mPu / Pex), 1.0)
                End If
                'Pel y-y
                If mLcoly = 0 Then
                    By = 1.0
                Else
                    mely = Pi ^ 2 * mE_Young * mS.Iyy / ((mLcoly) ^ 2)
                    By = Max(mCmy / (1.0 - ccc * mPu / mely), 1.0)
                End If
                ' When a column length is zero, the matching Euler load stays zero and prints as
                ' 0.00.
                cs = "Pel x=" & Format$(Pex * mcvP, "0.00")
                AddCalcDetails(cs)
                cs = "Pel y=" & Format$(mely * mcvP, "0.00")
                AddCalcDetails(cs)
        End Select
        mB1_Mux = Bx * mMux
        mB1_Muy = By * mMuy
        cs = "B1 (x)=" & Format$(Bx, "0.00")
        AddCalcDetails(cs)
        cs = "B1 (y)=" & Format$(By, "0.00")
        AddCalcDetails(cs)
        cs = "M(x)= Mrx =" & Format$(mB1_Mux * mcvM, "0.00")
        AddCalcDetails(cs)
        cs = "M(y)= Mry =" & Format$(mB1_Muy * mcvM, "0.00") & vbCrLf
        AddCalcDetails(cs)
    End Sub
    ''' <summary>
    ''' Tension yielding on the gross area only. Example: Fy = 50, A = 10 gives Pn = 500, which is
    ''' 450 by LRFD or 299.4 by ASD.
    ''' </summary>
    Private Sub Chapt_D()
        Dim cc1 As String
        Dim cs As String
        mPnt = mFy * mS.Area
        If mIsLRFD Then
            mPnt_cap = mPhi_t * mPnt
            cc1 = mchrPhi & "t.Pn  = "
        Else
            mPnt_cap = mPnt / mOmega_t
            cc1 = "Pnt/" & mchrOmega & " = "
        End If
        cs = "Chapter D tension member."
        AddCalcDetails(cs)
        cs = "Pnt = " & Format$(mPnt * mcvP, "0.00")
        AddCalcDetails(cs)
        cs = cc1 & Format$(mPnt_cap * mcvP, "0.00") & vbCrLf
        AddCalcDetails(cs)
    End Sub
    ''' <summary>
    ''' Finds the governing compressive stress: flexural buckling about each axis (E3), plus
    ''' torsional or flexural-torsional buckling (E4) when the shape and lengths call for it. The
    ''' smallest stress drives E7 to give the effective area, and Pn per axis is Fcr·Ae. When E4
    ''' governs, both axes carry the torsional stress.
    ''' </summary>
    Private Sub Chapt_E()
        Dim Fex, Fey, Fez As Double
        Dim Fcrx, Fcry, FcrE3, FcrTorsion, FcrFTB, area_e As Double
        Dim gotTorsion As Boolean = True
        Dim cs, cc_1 As String

        cs = "Chapter E compression members."
        AddCalcDetails(cs)
        ' These ratios divide stored inches by radii of gyration, so they print the same in any
        ' unit set.
        cs = "Lc.x/rx = " & Format$(mLcolx / mS.rxx, "0.00")
        AddCalcDetails(cs)
        cs = "Lc.y/ry = " & Format$(mLcoly / mS.ryy, "0.00")
        AddCalcDetails(cs)
        cs = "Lc.z  = " & Format$(mLcolz * mcvL, "0.00")
        AddCalcDetails(cs)
        'get Fcr_x. Flexural buckling about x-x
        cs = "E3. Axial, x-x  "
        AddCalcDetails(cs)
        ' A zero length means no buckling about that axis, so Fcr equals Fy.
        If mLcolx = 0 Then
            Fcrx = mFy
            cs = " Lc.x = 0, set Fcr.x = Fy = " & Format$(mFy * mcvF, "0.00")
            AddCalcDetails(cs)
        Else
            ' Fe = π²E/(L/r)². Example: L/r = 100 gives 28.62 ksi. With Fy = 50, Fy/Fe = 1.75 is
            ' under 2.25, so fncFcr returns 0.658^1.75 × 50 ≈ 24.1.
            Fex = mPi ^ 2 * mE_Young / ((mLcolx / mS.rxx) ^ 2)
            Fcrx = fncFcr(Fex)
            cs = "Fex = " & Format$(Fex * mcvF, "0.00") & "  Fcr.x = " & Format$(Fcrx * mcvF, "0.00")
            AddCalcDetails(cs)
        End If

        cs = "E3. Axial, y-y "
        AddCalcDetails(cs)
        If mLcoly = 0 Then
            Fcry = mFy
            cs = " Lc.y = 0, set Fcr.y = Fy = " & Format$(mFy * mcvF, "0.00")
            AddCalcDetails(cs)
        Else
            Fey = mPi ^ 2 * mE_Young / ((mLcoly / mS.ryy) ^ 2)
            Fcry = fncFcr(Fey)
            cs = "Fey = " & Format$(Fey * mcvF, "0.00") & "  Fcr.y = " & Format$(Fcry * mcvF, "0.00")
            AddCalcDetails(cs)
        End If

        ' E3 keeps the smaller of the two flexural buckling stresses.
        FcrE3 = Min(Fcrx, Fcry) 'flexural instability
        cs = "E4. Torsional and Flexural-torsional."
        AddCalcDetails(cs)
        ' E4 is skipped when Lcolz <= Lb, including equal lengths. Fez = −1 then only marks the
        ' case; it never reaches fncFcr, because gotTorsion is false.
        If mLcolz <= mLb Then
            'If Lb >= Lz then torsional buckling does not apply.
            gotTorsion = False
            Fez = -1.0
            cs = "Lc.z <= Lb, E4 not applicable"
            AddCalcDetails(cs)
        Else
            Select Case mS.Shape
                Case "I"
                    If mS.IsSingleSymmetricI Then
                        Fez = fncFe_E4_3()
                        cs = " Singly symm I. Lc.z > Lb. Fe (E4-3) = " & Format$(Fez * mcvF, "0.00")
                        AddCalcDetails(cs)
                    Else
                        Fez = fncFe_E4_2(mLcolz)
                        cs = " Doubly symm I, Lc.z > Lb, Fe (E4-2) = " & Format$(Fez * mcvF, "0.00")
                        AddCalcDetails(cs)
                    End If
                Case "[]"
                    Fez = -1.0
                    gotTorsion = False
                    cs = " RHS/HSS, E4 not applicable"
                    AddCalcDetails(cs)
                Case "["
                    Fez = fncFe_E4_3()
                    cs = " [, Lc.z > Lb, Fe (E4-3) = " & Format$(Fez * mcvF, "0.00")
                    AddCalcDetails(cs)
                Case "T"
                    Fez = fncFe_E4_3()
                    cs = " Tee, Lc.z > Lb, Fe (E4-3) = " & Format$(Fez * mcvF, "0.00")
                    AddCalcDetails(cs)
                Case "O"
                    Fez = -1.0
                    gotTorsion = False
                    cs = " Circular section, E4 not applicable"
                    AddCalcDetails(cs)
                Case Else

            End Select
        End If

        'get Fcr with warping.
        If gotTorsion Then
            ' The E4 elastic stress runs through the same E3 curve as flexural buckling, so Fy/Fe
            ' decides inelastic or elastic here as well.
            FcrTorsion = fncFcr(Fez)
            cs = " E4.  Fe.FTB = " & Format$(Fez * mcvF, "0.00") & "     Fcr, E3 using Fe.FTB  = " & Format$(FcrTorsion * mcvF, "0.00")
            AddCalcDetails(cs)

        Else
            FcrTorsion = mFy
        End If

        ' The overall governing stress, which sets how strict the E7 effective-width limits are.
        FcrFTB = Min(FcrE3, FcrTorsion)

        'Get Ae using the governing Fcr (E7)
        Chapt_E_E7(FcrFTB, area_e)

        ' Ae below Ag marks the section as slender. EffArea on the shared section object is
        ' rewritten on every run, so Pn always uses this run's value.
        If area_e < mS.Area Then
            mHaveSlenderCompressionSection_E7 = True
            mS.EffArea = area_e
        Else
            mHaveSlenderCompressionSection_E7 = False
            mS.EffArea = mS.Area
        End If
        If gotTorsion Then
            cs = "E4 is applicable"
            AddCalcDetails(cs)
            cs = "E3. Fcr.x =" & Format$(Fcrx * mcvF, "0.000")
            AddCalcDetails(cs)
            cs = "E3. Fcr.y =" & Format$(Fcry * mcvF, "0.000")
            AddCalcDetails(cs)
            cs = "E4. Fcr.FTB =" & Format$(FcrTorsion * mcvF, "0.000")
            AddCalcDetails(cs)
            ' If E4 governs, both axis stresses become FcrTorsion, so mPncx and mPncy are equal
            ' and Pnc is the torsional value.
            If FcrE3 < FcrTorsion Then
                mFcrx = Fcrx
                mFcry = Fcry
            Else
                mFcrx = FcrTorsion
                mFcry = FcrTorsion
            End If
        Else
            cs = "E4 is not applicable"
            AddCalcDetails(cs)
            cs = "E3. Fcr.x =" & Format$(Fcrx * mcvF, "0.000")
            AddCalcDetails(cs)
            cs = "E3. Fcr.y =" & Format$(Fcry * mcvF, "0.000")
            AddCalcDetails(cs)
            mFcrx = Fcrx
            mFcry = Fcry
        End If
        If mHaveSlenderCompressionSection_E7 Then
            cs = "Section is slender in compression, E7."
            AddCalcDetails(cs)
            cs = "The section geometric area = " & (mS.Area * mcvA).ToString("0") & ".   The effective area, Ae = " & (area_e * mcvA).ToString("0.0") _
                & "   Ae/Ag = " & (area_e / mS.Area).ToString("0.00")
            AddCalcDetails(cs)
            cs = "Compressive strength is calculated as Pn = Fcr(E3, E4).Ae "
            AddCalcDetails(cs)

        End If
        'Get Pn and cap
        mPncx = mFcrx * mS.EffArea
        ' Pn per axis is Fcr times the effective area, which equals Ag when nothing is slender.
        ' Example: Fcr 24.1 and Ae 10 give 241 kip, or 216.9 with phi 0.9.
        mPncy = mFcry * mS.EffArea
        mPnc = Min(mPncx, mPncy)
        If mIsLRFD Then
            mPnc_cap = mPhi_c * mPnc
            mPncx_cap = mPhi_c * mPncx
            mPncy_cap = mPhi_c * mPncy
            cc_1 = mchrPhi & "c.Pn  = Pc = "
        Else
            mPnc_cap = mPnc / mOmega_c
            mPncx_cap = mPncx / mOmega_c
            mPncy_cap = mPncy / mOmega_c
            cc_1 = "Pn/" & mchrOmega & "  = Pc = "
        End If

        ' With E4 evaluated, only the governing Pnc is printed. Otherwise both axis strengths are
        ' shown.
        If gotTorsion Then
            cs = "E4 FLB governs."
            AddCalcDetails(cs)
            cs = "Pnc = " & Format$(mPnc * mcvP, "0.00")
            AddCalcDetails(cs)
        Else
            cs = "Pnx = " & Format$(mPncx * mcvP, "0.00") & vbTab & _
                        "  Pny  = " & Format$(mPncy * mcvP, "0.00")
            AddCalcDetails(cs)
            cs = "Pnc = " & Format$(mPnc * mcvP, "0.00")
            AddCalcDetails(cs)
        End If

        cs = cc_1 & Format$(mPnc_cap * mcvP, "0.00") & vbCrLf
        AddCalcDetails(cs)
    End Sub
    Private Sub Chapt_E_E7(ByVal Fcr As Double, ByRef Ae As Double)
        Dim Adelta, flangespacing As Double
        Dim cs As String
        cs = vbCrLf & "Check local element compactness to get Ae using E7."
        AddCalcDetails(cs)
        Adelta = 0.0
        flangespacing = mE_Young / mFy
        Select Case mS.Shape
            Case "I", "["
                Call GetAxialCompactness_I(Fcr, Adelta)
                Ae = mS.Area - Adelta
            Case "[]"
                Call GetAxialCompactness_RHS(Fcr, Adelta)
                Ae = mS.Area - Adelta
            Case "O"
                Dim hsst As Double
                hsst = mS.Depth / mS.tweb
                ' Round HSS keep full area while D/t <= 0.11E/Fy, and beyond that Ae =
                ' (0.038(E/Fy)/(D/t) + 2/3)·Ag. Example: Fy = 50 gives a limit of 63.8; D/t = 80
                ' gives 22.04/80 + 0.667 = 0.942, so Ae = 0.942Ag.
                If hsst <= 0.11 * flangespacing Then
                    Ae = mS.Area
                Else
                    'slender (E7.2)
                    Ae = (0.038 * flangespacing / hsst + 2 / 3) * mS.Area
                End If

            Case "T"
                Call GetAxialCompactness_T(Fcr, Adelta)
                Ae = mS.Area - Adelta
        End Select
        If Adelta = 0.0 Then
            cs = "Section not SL in axial compression"
            AddCalcDetails(cs)
        Else
            cs = "Ag = " & (mS.Area * mcvA).ToString("0.00") & _
                      "   Ae = " & (Ae * mcvA).ToString("0.00")
            AddCalcDetails(cs)
        End If
        cs = ""
        AddCalcDetails(cs)
    End Sub

    ''' <summary>
    ''' Torsional buckling stress of a doubly symmetric member: (π²E·Cw/L² + G·J)/(Ix + Iy). columnL
    ''' is passed ByRef but only read.
    ''' </summary>
    Private Function fncFe_E4_2(ByRef columnL As Double) As Double
        Return (((mPi ^ 2 * mE_Young * mS.Iwarping / columnL ^ 2) + (mGshear * mS.Jtorsion)) / (mS.Ixx + mS.Iyy))
    End Function
    ''' <summary>
    ''' Accumulates into Adelta the area a tee loses to slender elements. The flange counts as two
    ''' outstands of half width, with c1 = 0.22 and limit 0.56·sqrt(E/Fy). The stem counts as one
    ''' element of full depth, with limit 0.75·sqrt(E/Fy).
    ''' </summary>
    Private Sub GetAxialCompactness_T(ByVal Fcr As Double, ByRef Adelta As Double)
        Dim c1T, LambdarT, LambdaT, beT As Double
        Dim flangespacing As Double = mE_Young / mFy
        Dim fcr_e As Double = Sqrt(flangespacing)
        '
        Adelta = 0.0
        Dim bfdfT, tphpT As Double
        Dim cs As String = "Checking E7.1 for I or [."

        AddCalcDetails(cs)
        With mS
            '   'flange
            c1T = 0.22
            bfdfT = .Bflange1 / 2.0
            tphpT = .Tflange1
            LambdaT = bfdfT / tphpT
            LambdarT = 0.56 * fcr_e

            beT = fnc_be_E7_1(c1T, LambdaT, LambdarT, Fcr, bfdfT)
            ' Each outstand loses (b − be)·t, and there are two of them.
            Adelta = Adelta + 2 * (bfdfT - beT) * tphpT

            If Adelta > 0 Then
                cs = "Flange slender in axial compression (E7.)  b = " & (bfdfT * mcvL).ToString("0.00") & _
               "     be = " & (beT * mcvL).ToString("0.00")
                AddCalcDetails(cs)
            End If
            'stem slenderness
            LambdarT = 0.75 * fcr_e
            LambdaT = .Depth / .tweb
            ' The stem uses the whole section depth as its width, with no flange deduction.
            beT = fnc_be_E7_1(c1T, LambdaT, LambdarT, Fcr, .Depth)
            Adelta = Adelta + (.Depth - beT) * .tweb
            If beT < .Depth Then
                cs = "Stem slender in axial compression (E7.)  b = d = " & (.Depth * mcvL).ToString("0.00") & _
                     "    be = de = " & (beT * mcvL).ToString("0.00")
                AddCalcDetails(cs)
            End If
        End With
    End Sub

    Private Sub GetAxialCompactness_I(ByVal Fcr As Double, ByRef Adelta As Double)
        Dim hweb, Kc, c1, webSpacinglimit, lambda, beFlange As Double
        Dim flangespacing As Double = mE_Young / mFy
        Dim fcr_e As Double = Sqrt(flangespacing)
        '
        Adelta = 0.0
        Dim Fel, bfc, bft As Double
        Dim cs As String = "Checking E7.1 for I or [."
        AddCalcDetails(cs)
        With mS
            hweb = fnc_hwebx()
            c1 = 0.22
            If .Shape = "I" Then
                'Plate girder
                If .Fabricated Then
                    Kc = fncKc(hweb, mS.tweb)
                Else
                    Kc = 1.0
                End If

                ' sqrt(kc·E/Fy). Welded example with h/tw = 64: kc = 4/8 = 0.5, sqrt(0.5 × 580) =
                ' 17.03, so the flange limit is 0.64 × 17.03 = 10.9 at Fy = 50.
                Fel = Sqrt(Kc * flangespacing)
                webSpacinglimit = If(.Fabricated, 0.64, 0.56) * Fel
                bfc = .Bflange1 / 2.0
                bft = .Tflange1
                lambda = bfc / bft
                beFlange = fnc_be_E7_1(c1, lambda, webSpacinglimit, Fcr, bfc)
                ' Top flange loss is added first. The bottom flange below reuses the same
                ' variables, so the report line shows the bottom flange values.
                Adelta = Adelta + 2 * (bfc - beFlange) * bft

                bfc = .Bflange2 / 2.0
                bft = .Tflange2
                lambda = bfc / bft
                beFlange = fnc_be_E7_1(c1, lambda, webSpacinglimit, Fcr, bfc)
                Adelta = Adelta + 2 * (bfc - beFlange) * bft
            Else
                bfc = .Bflange
                bft = .Tflange
                lambda = bfc / bft
                webSpacinglimit = 0.56 * fcr_e
                beFlange = fnc_be_E7_1(c1, lambda, webSpacinglimit, Fcr, bfc)
                Adelta = Adelta + 2 * (bfc - beFlange) * bft

            End If
            If Adelta > 0 Then
                cs = "Flange slender in axial compression (E7.)  b = " & (bfc * mcvL).ToString("0.00") & _
                   "     be = " & (beFlange * mcvL).ToString("0.00")
                AddCalcDetails(cs)
            End If

            c1 = 0.18
            lambda = hweb / .tweb

            ' A web element supported on both edges gets the larger limit, 1.49·sqrt(E/Fy), which
            ' is 35.9 at Fy = 50.
            webSpacinglimit = 1.49 * fcr_e
            beFlange = fnc_be_E7_1(c1, lambda, webSpacinglimit, Fcr, hweb)
            Adelta = Adelta + (hweb - beFlange) * .tweb

            If beFlange < hweb Then
                cs = "Web slender in axial compression (E7.)  b = h = " & (hweb * mcvL).ToString("0.00") & _
                     "    be = " & (beFlange * mcvL).ToString("0.00")
                AddCalcDetails(cs)
            End If

        End With

    End Sub
    ''' <summary>
    ''' Each pair of opposite RHS walls shares one width and thickness, so each pair adds 2·(b −
    ''' be)·t. Flat widths deduct 2t for welded tubes and 3t for rolled ones. Both pairs use c1 =
    ''' 0.2 and one limit: 1.49·sqrt(E/Fy) welded or 1.4·sqrt(E/Fy) rolled.
    ''' </summary>
    Private Sub GetAxialCompactness_RHS(ByVal Fcr As Double, ByRef Adelta As Double)
        Dim c1RHS, LambdarRHS, LambdaRHS, beRHS As Double
        Dim flangespacing As Double = mE_Young / mFy
        Dim fcr_e As Double = Sqrt(flangespacing)
        '
        Adelta = 0.0
        c1RHS = 0.2
        Dim btRHS, bwRHS As Double
        Dim cs As String
        cs = "Checking TableB4.1a, cases 6 and 8 for HSS (RHS)."
        AddCalcDetails(cs)
        With mS
            If .Fabricated Then
                LambdarRHS = 1.49 * fcr_e
                bwRHS = mS.Depth - 2 * mS.Tflange
                btRHS = mS.Bflange - 2 * mS.tweb
            Else
                LambdarRHS = 1.4 * fcr_e
                bwRHS = mS.Depth - 3 * mS.tweb
                btRHS = mS.Bflange - 3 * mS.tweb
            End If

            '   'flange RHS
            LambdaRHS = btRHS / .Tflange
            beRHS = fnc_be_E7_1(c1RHS, LambdaRHS, LambdarRHS, Fcr, btRHS)
            Adelta = Adelta + 2 * (btRHS - beRHS) * .Tflange

            If beRHS < btRHS Then
                cs = "Flange slender in axial compression (E7.)  b = " & (btRHS * mcvL).ToString("0.00") & _
                   "     be = " & (beRHS * mcvL).ToString("0.00")
                AddCalcDetails(cs)
            End If

            '   'Web RHS
            LambdaRHS = bwRHS / .tweb
            beRHS = fnc_be_E7_1(c1RHS, LambdaRHS, LambdarRHS, Fcr, bwRHS)
            Adelta = Adelta + 2 * (bwRHS - beRHS) * .tweb
            If beRHS < bwRHS Then
                cs = "Web slender in axial compression (E7.) b = h = " & (bwRHS * mcvL).ToString("0.00") & _
                     "    be = " & (beRHS * mcvL).ToString("0.00")
                AddCalcDetails(cs)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Applies the E3 curve to any elastic stress: 0.658^(Fy/Fe)·Fy when Fy/Fe &lt;= 2.25, else
    ''' 0.877Fe. With Fy = 50: Fe = 100 gives 0.658^0.5 × 50 = 40.6, and Fe = 20 gives Fy/Fe = 2.5,
    ''' hence 0.877 × 20 = 17.5. The choice is also logged.
    ''' </summary>
    Private Function fncFcr(ByVal lFe As Double) As Double
        Dim lfcr As Double
        Dim cs As String

        If mFy / lFe <= 2.25 Then
            lfcr = 0.658 ^ (mFy / lFe) * mFy
            cs = "Fcr using (E3-2)"
            AddCalcDetails(cs)
        Else
            lfcr = 0.877 * lFe
            cs = "Fcr using (E3-3)"
            AddCalcDetails(cs)
        End If
        Return lfcr
    End Function

    ''' <summary>
    ''' Effective width of one element. It returns the full width while λ &lt;= λr·sqrt(Fy/Fcr), so
    ''' a lower governing Fcr raises the limit. Beyond that, be = b(1 −
    ''' c1·sqrt(Fel/Fcr))·sqrt(Fel/Fcr), with Fel = (c2·λr/λ)²·Fy. All arguments are ByRef but only
    ''' read.
    ''' </summary>
    Private Function fnc_be_E7_1(ByRef c1 As Double, ByRef Lambda As Double, ByRef Lambda_r As Double, ByRef Fcr As Double, ByRef B_or_h As Double) As Double
        'E7.1 gets effective width of slender elements
        'c1 is a value taken from table E7.1
        Dim c2 As Double
        Dim fcrw As Double

        ' c2 = (1 − sqrt(1 − 4c1))/(2c1), which gives 1.485 for c1 = 0.22, 1.382 for 0.2 and 1.308
        ' for 0.18.
        c2 = (1 - Sqrt(1 - 4 * c1)) / (2 * c1)
        If Lambda <= Lambda_r * Sqrt(mFy / Fcr) Then
            Return B_or_h
        End If
        ' Example: c1 = 0.22, Fy = Fcr = 50, λr = 13.49, λ = 20. Fel = (1.485 × 13.49/20)² × 50 ≈
        ' 50.2, the root is about 1.0016, and be ≈ (1 − 0.2204) × 1.0016·b ≈ 0.78b.
        fcrw = (c2 * Lambda_r / Lambda) ^ 2 * mFy
        Return B_or_h * (1.0 - c1 * Sqrt(fcrw / Fcr)) * Sqrt(fcrw / Fcr)
    End Function
    Private Sub Chapt_F()
        Dim MnxTFY, MxLTB_A, Mx_YLD, MxFLB, MnyFLB, MnyY, MnLB_Y, MnLB, Mn_F7 As Double
        Dim cc1, cc_1, cs As String

        Chapt_B()    'flexural compactness
        cs = "Chapter F Flexure"
        AddCalcDetails(cs)

        Select Case mS.Shape
            Case "I", "["
                If mS.IsSingleSymmetricI Then
                    If mWebXisSL = False Then
                        'Flexural strength governed by F4
                        F4_(Mx_YLD, MxLTB_A, MxFLB, MnxTFY)
                        mMnx = Min(Min(Mx_YLD, MxLTB_A), Min(MxFLB, MnxTFY))
                    Else
                        'Flexural strength governed by F5
                        F5_(Mx_YLD, MxLTB_A, MxFLB, MnxTFY)
                        mMnx = Min(Min(Mx_YLD, MxLTB_A), Min(MxFLB, MnxTFY))
                    End If
                Else
                    ' The branches are tested in order, so a compact flange with a compact web
                    ' stops at F2 even though the F4 test below would also match.
                    If mFlangeXisC And mWebXisC Then
                        'Flexural strength given by F2
                        mFlexCompactness = "C"
                        F2_(Mx_YLD, MxLTB_A)
                        mMnx = Min(Mx_YLD, MxLTB_A)

                    ElseIf (mFlangeXisNC Or mFlangeXisSL) And mWebXisC Then
                        mFlexCompactness = "NC"
                        'Flexural strength given by F3
                        F3_(MxLTB_A, MxFLB)
                        mMnx = Min(MxLTB_A, MxFLB)

                    ElseIf (mFlangeXisC Or mFlangeXisNC Or mFlangeXisSL) And (mWebXisC Or mWebXisNC) Then
                        'Flexural strength given by F4
                        F4_(Mx_YLD, MxLTB_A, MxFLB, MnxTFY)
                        mMnx = Min(Min(Mx_YLD, MxLTB_A), Min(MxFLB, MnxTFY))

                    ElseIf (mFlangeXisC Or mFlangeXisNC Or mFlangeXisSL) And mWebXisSL Then
                        'Flexural strength given by F5
                        F5_(Mx_YLD, MxLTB_A, MxFLB, MnxTFY)
                        mMnx = Min(Min(Mx_YLD, MxLTB_A), Min(MxFLB, MnxTFY))
                    End If
                End If
                F6_(MnyY, MnyFLB)
                mMny = Min(MnyY, MnyFLB)

            ' F7_ handles RHS one axis at a time and sets the x-x or y-y equation label itself.
            Case "[]"
                cs = "X"
                F7_(cs, Mn_F7)
                mMnx = Mn_F7
                cs = "Y"
                F7_(cs, Mn_F7)
                mMny = Mn_F7
            Case "O"
                'F8. (CHS)
                F8_(MnLB_Y, MnLB)
                mMnx = Min(MnLB_Y, MnLB)
                mMny = mMnx
            Case "T"
                F9_(Mx_YLD, MnyY)
                mMnx = Mx_YLD
                mMny = MnyY
            Case Else
        End Select
        ' LRFD multiplies by phi_b and ASD divides by omega_b. Chapter H reads these _cap values.
        If mIsLRFD Then
            mMnx_cap = mPhi_b * mMnx
            cc1 = "Mcx = " & mchrPhi & "b.Mnx  = "
            mMny_cap = mPhi_b * mMny
            cc_1 = "Mcy = " & mchrPhi & "b.Mny = "
        Else
            mMnx_cap = mMnx / mOmega_b
            cc1 = "Mcx = Mnx/" & mchrOmega & "  = "
            mMny_cap = mMny / mOmega_b
            cc_1 = "Mcy = Mny/" & mchrOmega & "  = "
        End If

        cs = vbCrLf & "Mnx = " & Format$(mMnx * mcvM, "0.00")
        AddCalcDetails(cs)
        cs = cc1 & Format$(mMnx_cap * mcvM, "0.00") & vbCrLf
        AddCalcDetails(cs)

        cs = "Mny = " & Format$(mMny * mcvM, "0.00")
        AddCalcDetails(cs)
        cs = cc_1 & Format$(mMny_cap * mcvM, "0.00") & vbCrLf
        AddCalcDetails(cs)

    End Sub
    Private Sub F2_(ByRef lMnxY As Double, ByRef lMnxLTB As Double)
        Dim eqn_text As String = ""

        Dim cs As String = "Using F2."
        AddCalcDetails(cs)
        'Part (a) get My
        lMnxY = mFy * mS.Sxx

        cs = "Mn Yield (F2-1) = " & Format$(lMnxY * mcvM, "0.00")
        AddCalcDetails(cs)
        If mLb = 0 Then
            lMnxLTB = lMnxY

            mFcr_F2_4 = mFy
            mChaptF_eqn = "F2-1"
            cs = "Lb=0, LTB not considered"
            AddCalcDetails(cs)
        Else
            F2_2(lMnxLTB, eqn_text)
            mChaptF_eqn = eqn_text

        End If

    End Sub
    ''' <summary>
    ''' Computes Lp, and Lr from rts, J, c and the elastic modulus, plus the elastic LTB stress. Lb
    ''' then picks the plateau, linear or elastic range, and both non-plateau ranges are capped at
    ''' Fy·Sxx. Called from F2_, and from F3_ only when Lb &gt; Lp.
    ''' </summary>
    Private Sub F2_2(ByRef lMnxLTB As Double, ByRef eqn As String)
        Dim Cc2 As Double
        Dim Mxmax, Fcr, rtsy, hw As Double
        Dim Lr_nom, fL_b, Lr_rad As Double
        Dim cs As String

        cs = "Using F2.2"
        AddCalcDetails(cs)
        Mxmax = mFy * mS.Sxx
        'Lp
        mLp = fncLpF2_5()
        ' Distance between flange centroids, taken as Depth − Tflange for a section with equal
        ' flanges.
        hw = mS.Depth - mS.Tflange
        ' rts = sqrt(sqrt(Iy·Cw)/Zxx), using the elastic modulus.
        rtsy = Sqrt(Sqrt(mS.Iyy * mS.Iwarping) / mS.Zxx)
        Select Case mS.Shape
            Case "I"
                Cc2 = 1.0
            Case "["
                Cc2 = hw / 2.0 * Sqrt(mS.Iyy / mS.Iwarping)
        End Select
        'Lr
        Lr_nom = 1.95 * rtsy * mE_Young / (0.7 * mFy)
        fL_b = mS.Jtorsion * Cc2 / (mS.Zxx * hw)
        Lr_rad = Sqrt(fL_b + Sqrt(fL_b ^ 2 + 6.76 * (0.7 * mFy / mE_Young) ^ 2))
        mLr = Lr_nom * Lr_rad

        'Fcr for the LTB moment
        If mLb = 0 Then
            Fcr = mFy
            mChaptF_eqn = "F2-0"
        Else
            ' Fcr = Cb·π²E/(Lb/rts)² · sqrt(1 + 0.078·J·c/(Zx·ho)·(Lb/rts)²). The root raises the
            ' stress for sections with more torsional stiffness.
            Dim numerator As Double = mCb * mPi ^ 2 * mE_Young / (mLb / rtsy) ^ 2
            Dim Crad As Double = 1.0 + 0.078 * mS.Jtorsion * Cc2 / (mS.Zxx * hw) * (mLb / rtsy) ^ 2
            Fcr = numerator * Sqrt(Crad)
        End If
        cs = "F2.2"
        AddCalcDetails(cs)
        cs = "Lp = " & Format$(mLp * mcvL, "0.00")
        AddCalcDetails(cs)
        cs = "Lr = " & Format$(mLr * mcvL, "0.00")
        AddCalcDetails(cs)
        If mCb > 1.0 Then
            cs = "Default Cb = 1.0 has been overwritten"
            AddWarning(cs)
        End If
        If mLb <= mLp Then
            lMnxLTB = Mxmax

            'Part b
        ElseIf mLp < mLb And mLb <= mLr Then
            ' Linear range example: Cb = 1, Fy = 50, Sxx = 100, Zxx = 88, with Lb halfway between
            ' Lp and Lr, gives 5000 − (5000 − 3080) × 0.5 = 4040 kip-in.
            lMnxLTB = mCb * (Mxmax - (Mxmax - 0.7 * mFy * mS.Zxx) * _
             (mLb - mLp) / (mLr - mLp))
            cs = "F2.2(b) Mn = " & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            lMnxLTB = Min(lMnxLTB, Mxmax)
            cs = "Mn used = " & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            eqn = "F2-2"

            'part c
        Else
            lMnxLTB = Fcr * mS.Zxx
            cs = "Fcr = " & Format$(Fcr * mcvF, "0.00")
            AddCalcDetails(cs)
            cs = "F2.2(c) Mn = " & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            lMnxLTB = Min(lMnxLTB, Mxmax)
            cs = "Mn used = " & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            eqn = "F2-3"
        End If
        ' On the plateau, the label is forced to F2-1, because the earlier branch did not set one.
        If mLb <= mLp Then
            cs = "Lb<=Lp, LTB not considered"
            AddCalcDetails(cs)
            eqn = "F2-1"
        Else
            cs = "Mnx LTB = " & Format$(lMnxLTB * mcvM, "0.00") & "    " & eqn
            AddCalcDetails(cs)
        End If
        ' The elastic Fcr is stored whichever range governed. Fcr_F2_4 returns it.
        mFcr_F2_4 = Fcr
    End Sub
    ''' <summary>
    ''' Lp = 1.76·ry·sqrt(E/Fy). Example: ry = 2, Fy = 50 gives 1.76 × 2 × 24.08 = 84.8 in.
    ''' </summary>
    Private Function fncLpF2_5() As Double
        Return (1.76 * mS.ryy * msqrE_Fy)
    End Function
    ''' <summary>
    ''' LTB comes from F2_2, or equals Fy·Sxx when Lb &lt;= Lp. FLB is interpolated between λpf and
    ''' λrf for a non-compact flange, or taken from the elastic kc formula for a slender one. The
    ''' smaller of the two sets the label, and Chapt_F takes the minimum value.
    ''' </summary>
    Private Sub F3_(ByRef lMnxLTB As Double, ByRef lMnxFLB As Double)

        Dim Mx_YLD, Lambda_pf, Lambda, Lamdbda_rf As Double
        Dim eqn_text As String = ""
        Dim eqn_flb As String = ""
        Dim cs As String

        'LTB uses F2, flange local buckling uses F3
        cs = "F3."
        AddCalcDetails(cs)
        cs = "LTB, uses (F2-2)."
        AddCalcDetails(cs)
        If mLb <= fncLpF2_5() Then
            cs = "Lb<=Lp, LTB not considered"
            AddCalcDetails(cs)
            lMnxLTB = mS.Sxx * mFy
            mFcr_F2_4 = mFy
        Else
            F2_2(lMnxLTB, eqn_text)
        End If
        cs = "FLB"
        AddCalcDetails(cs)

        Mx_YLD = mS.Sxx * mFy
        ' Half flange width over thickness, read from Bflange and Tflange.
        Lambda = 0.5 * mS.Bflange / mS.Tflange
        Lambda_pf = fncLambda10_11_p()
        Lamdbda_rf = fncLambda10_11_r()
        If mFlangeXisNC Then
            ' Linear drop from Fy·Sxx at λpf to 0.7·Fy·Zxx at λrf. With λ halfway between them, Mn
            ' = Mp − 0.5·(Mp − 0.7FyZx).
            lMnxFLB = Mx_YLD - (Mx_YLD - 0.7 * mFy * mS.Zxx) * _
                (Lambda - Lambda_pf) / (Lamdbda_rf - Lambda_pf)
            eqn_flb = "F3-1"
        ElseIf mFlangeXisSL Then
            ' The elastic FLB strength uses kc from fncKc on the clear web height, so a thinner
            ' web lowers kc and the strength.
            lMnxFLB = 26100 * fncKc(fnc_hwebx(), mS.tweb) * mS.Zxx / Lambda ^ 2
            eqn_flb = "F3-2"
        Else
            MsgBox("sub F3, flange compactness not found.", MsgBoxStyle.Critical)
        End If
        cs = "MnxFLB = " & Format$(lMnxFLB * mcvM, "0.00")
        AddCalcDetails(cs)
        If lMnxLTB < lMnxFLB Then
            mChaptF_eqn = eqn_text
        Else
            mChaptF_eqn = eqn_flb
        End If
    End Sub
    Private Sub F4_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, _
                    ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        Dim Rpc, Rpt As Double
        Dim rt, hc1, aw, Myc, Myt, Mx_YLD, MxLTBb, cTor As Double
        Dim Lambda_FLB, Lambda_pfFLB, Lambda_rfFLB As Double
        Dim htw_lambda_pw, htw_lambda_rw As Double
        Dim Sxc, Sxt, FL As Double
        Dim Af, Bb1, tf1 As Single
        Dim eqn As String = ""
        Dim eqn_flb As String = ""
        Dim eqny_text As String = ""
        Dim cs As String

        ' Any value other than 1 is treated as bottom flange in compression.
        Select Case mS.CompressionFlangeIs
            Case 1
                Sxc = mS.ZmajorTop
                Sxt = mS.ZmajorBot
                Af = mS.Bflange1 * mS.Tflange1
                Bb1 = mS.Bflange1
                tf1 = mS.Tflange1
                hc1 = mS.AISC2005_hc1
            Case Else
                Sxc = mS.ZmajorBot
                Sxt = mS.ZmajorTop
                Af = mS.Bflange2 * mS.Tflange2
                Bb1 = mS.Bflange2
                tf1 = mS.Tflange2
                hc1 = mS.AISC2005_hc2
        End Select

        ' Inertia of the compression flange alone about y, later compared with Iminor to decide
        ' whether J enters the elastic LTB stress.
        Dim Iyc As Double = tf1 * Bb1 ^ 3 / 12.0
        ' FL depends on the ratio of tension to compression elastic modulus; see fncFL.
        FL = fncFL(Sxt, Sxc)

        'Compression flange yielding (CFY) in bending about the x-axis
        cs = "F4."
        AddCalcDetails(cs)
        cs = "Compression flange yield"
        AddCalcDetails(cs)

        Myc = mFy * Sxc
        ' Mp = min(Fy·Sxx, 1.6·Fy·Sxc). Example: Sxx = 120, Sxc = 70, Fy = 50 gives min(6000,
        ' 5600) = 5600.
        Mx_YLD = Min(mS.Sxx * mFy, 1.6 * Sxc * mFy)
        ' aw holds hc/tw, the web slenderness used in the Rpc and Rpt interpolation.
        aw = hc1 / mS.tweb
        If mS.IsSingleSymmetricI Then
            htw_lambda_pw = fncLambda16_pw()
            htw_lambda_rw = fncLambda16_rw()

        Else
            htw_lambda_pw = fncLambda15_pw()
            htw_lambda_rw = fncLambda15_rw()
        End If
        cs = "Myc = " & Format$(Myc * mcvM, "0.00") & "     Mp = " & Format$(Mx_YLD * mcvM, "0.00")
        AddCalcDetails(cs)
        'Web is compact
        If hc1 / mS.tweb <= htw_lambda_pw Then
            Rpc = Mx_YLD / Myc
        Else
            Rpc = Mx_YLD / Myc - (Mx_YLD / Myc - 1.0) * _
                            (aw - htw_lambda_pw) / (htw_lambda_rw - htw_lambda_pw)
            cs = "Rpc = " & Format$(Rpc, "0.00")
            AddCalcDetails(cs)
            If Rpc > Mx_YLD / Myc Then
                Rpc = Mx_YLD / Myc
            End If
            cs = "Rpc used = " & Format$(Rpc, "0.00")
            AddCalcDetails(cs)

        End If
        lMnxY = Rpc * Myc

        mChaptF_eqn = "F4-1"
        cs = "Mnx yield (F4-1) = " & Format$(lMnxY * mcvM, "0.00")
        AddCalcDetails(cs)

        'LTB, rt (F4-11)
        cs = "LTB F4.2"
        AddCalcDetails(cs)
        Dim d As Double = mS.Depth
        ' Distance between flange centroids, averaging the two flange thicknesses.
        Dim hf1 As Double = d - (mS.Tflange1 + mS.Tflange2) / 2
        Dim hc As Double = fnc_hwebx()
        Dim aweb As Double = hc1 * mS.tweb / Af

        ' Effective radius rt from the compression flange width, the web-to-flange area ratio and
        ' the depths. A larger web share lowers rt, and with it Lp and Lr.
        rt = Bb1 / Sqrt(12.0 * (hf1 / d + aweb * hc ^ 2 / (6 * hf1 * d)))

        ' Lp = 1.1·rt·sqrt(E/Fy).
        mLp = 1.1 * rt * msqrE_Fy

        Dim Lr_nom As Double = 1.95 * rt * mE_Young / FL
        Dim Crad As Double = Sqrt(mS.Jtorsion / (Sxc * hf1))
        Dim Cc2 As Double = 1 + 6.76 * ((FL * Sxc * hf1 / (mE_Young * mS.Jtorsion)) ^ 2)
        ' Lr combines 1.95·rt·E/FL with sqrt(J/(Sxc·hf)) and a nested root that grows with
        ' FL·Sxc·hf/(E·J).
        mLr = Lr_nom * Crad * Sqrt(1 + Sqrt(Cc2))

        cs = "rt = " & Format$(rt * mcvL, "0.00")
        AddCalcDetails(cs)

        cs = "Lr = " & Format$(mLr * mcvL, "0.00")
        AddCalcDetails(cs)
        cs = "Lp = " & Format$(mLp * mcvL, "0.00")
        AddCalcDetails(cs)
        If mLb <= mLp Then
            lMnxLTB = lMnxY
            cs = "Lb<=Lp, LTB not considered"
            AddCalcDetails(cs)

        ElseIf mLb <= mLr Then

            lMnxLTB = mCb * (Rpc * Myc - (Rpc * Myc - FL * Sxc) * (mLb - mLp) / (mLr - mLp))
            cs = "Mn LTB = " & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            If lMnxLTB > Rpc * Myc Then
                lMnxLTB = Rpc * Myc
            End If
            cs = "Mn LTB used = (F4-2) =" & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            eqn = "F4-2"
        Else
            ' J is dropped from the elastic LTB stress when Iyc/Iy < 0.23.
            If Iyc / mS.Iminor < 0.23 Then
                cTor = 0.0
            Else
                cTor = mS.Jtorsion
            End If
            Dim fcr4 As Double = mCb * mPi ^ 2 * mE_Young / (mLb / rt) ^ 2 * Sqrt(1 + 0.078 * cTor / (Sxc * hf1) * (mLb / rt) ^ 2)
            lMnxLTB = fcr4 * Sxc
            cs = "Mn LTB = " & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            If lMnxLTB > Rpc * Myc Then
                lMnxLTB = Rpc * Myc
            End If
            cs = "Mn LTB used = (F4-3) =" & Format$(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(cs)
            eqn = "F4-3"
        End If
        'Lowest of either lMnxLTB or lMnxY
        MxLTBb = lMnxY
        mChaptF_eqn = "F4-1"

        If mLb <= mLp Then
        ElseIf lMnxLTB < lMnxY Then
            MxLTBb = lMnxLTB
            mChaptF_eqn = eqn

        End If
        ' Flange local buckling
        Lambda_FLB = 0.5 * Bb1 / tf1
        Lambda_pfFLB = fncLambda10_11_p()
        Lambda_rfFLB = fncLambda10_11_r(FL)

        If mFlangeXisC Then
            lMnxFLB = lMnxY
        ElseIf mFlangeXisNC Then
            ' Interpolates from Rpc·Myc at λpf down to FL times the elastic modulus at λrf, with
            ' λrf computed from this FL.
            lMnxFLB = Rpc * Myc - (Rpc * Myc - FL * mS.Zxx) * (Lambda_FLB - Lambda_pfFLB) / (Lambda_rfFLB - Lambda_pfFLB)
            eqn_flb = "F4-12"
        ElseIf mFlangeXisSL Then
            lMnxFLB = 26100 * fncKc(hc, mS.tweb) * Sxc / Lambda_FLB ^ 2
            eqn_flb = "F4-13"
        End If
        If mFlangeXisC Then
            cs = "Flange is compact, FLB not considered"
            AddCalcDetails(cs)
        Else
            cs = "Mnx FLB = " & Format$(lMnxFLB * mcvM, "0.00") & "    " & eqn_flb
            AddCalcDetails(cs)
        End If

        If mFlangeXisC Then
        ElseIf lMnxFLB < MxLTBb Then
            MxLTBb = lMnxFLB
            mChaptF_eqn = eqn_flb
        End If

        'Tension flange yielding
        If Sxt >= Sxc Then
            cs = "F4.4. Sxt >= Sxc. Tension flange yielding not considered"
            AddCalcDetails(cs)
            lMnxTFY = lMnxY
        Else
            cs = "Tension flange yielding F4.4"
            AddCalcDetails(cs)
            Myt = mFy * Sxt
            cs = "Myt = " & Format$(Myt * mcvM, "0.00")
            AddCalcDetails(cs)
            If hc1 / mS.tweb <= htw_lambda_pw Then
                Rpt = Mx_YLD / Myt
            Else
                Rpt = Mx_YLD / Myt - (Mx_YLD / Myt - 1.0) * _
                                (aw - htw_lambda_pw) / (htw_lambda_rw - htw_lambda_pw)
                cs = " hc/tw > L_pw, Rpt = " & Format$(Rpt, "0.00")
                AddCalcDetails(cs)
                If Rpt > Mx_YLD / Myt Then
                    Rpt = Mx_YLD / Myt
                End If
                cs = "Rpt used = " & Format$(Rpt, "0.00")
                AddCalcDetails(cs)
            End If
            lMnxTFY = Rpt * Myt
            eqny_text = "F4-14"
            cs = "Mnx TFY = " & Format$(lMnxTFY * mcvM, "0.00") & "    " & eqny_text
            AddCalcDetails(cs)
        End If
        If Sxt >= Sxc Then

        ElseIf lMnxTFY < MxLTBb Then
            MxLTBb = lMnxTFY
            mChaptF_eqn = eqny_text
        End If

    End Sub

    ''' <summary>
    ''' FL = 0.7Fy when Sxt/Sxc &gt;= 0.7, 0.5Fy when &lt;= 0.5, and otherwise (Sxt/Sxc)·Fy.
    ''' Example: a ratio of 0.6 at Fy = 50 gives 30 ksi. The defaults of 1.0 give 0.7Fy, and callers
    ''' pass the tension-side modulus first.
    ''' </summary>
    Private Function fncFL(Optional ByRef Sxt As Double = 1.0, Optional ByRef Sxc As Double = 1.0) As Double
        If Sxt / Sxc >= 0.7 Then
            Return 0.7 * mFy
        ElseIf Sxt / Sxc <= 0.5 Then
            Return 0.5 * mFy
        Else
            Return Sxt / Sxc * mFy
        End If
    End Function

    Private Sub F5_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, _
                    ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        Dim aw_f5_5 As Double
        Dim Rpg As Double     'F5-6
        Dim hc, hf, rt, d, hw As Double
        Dim Lambda_rFLB, Lambda, Lambda_pf As Double
        Dim FcrF5_3 As Double
        Dim eqn_flb As String = ""
        Dim eqn_text As String = ""
        Dim MxFLY As Double
        Dim eqny_text As String = ""
        Dim Sxc, Sxt As Double
        Dim Af, bfi, tf As Single
        Dim cs As String

        If mS.CompressionFlangeIs = 1 Then
            Sxc = mS.ZmajorTop
            Sxt = mS.ZmajorBot
            Af = mS.Bflange1 * mS.Tflange1
            bfi = mS.Bflange1
            tf = mS.Tflange1
            hc = mS.AISC2005_hc1
        Else
            Sxc = mS.ZmajorBot
            Sxt = mS.ZmajorTop
            Af = mS.Bflange2 * mS.Tflange2
            bfi = mS.Bflange2
            tf = mS.Tflange2
            hc = mS.AISC2005_hc2
        End If
        cs = "F5."
        AddCalcDetails(cs)
        'Compression flange yield
        aw_f5_5 = hc * mS.tweb / Af  'F5-5
        If aw_f5_5 > 10 Then
            aw_f5_5 = 10.0
        End If
        ' Rpg = 1 − aw/(1200 + 300aw)·(hc/tw − 5.7·sqrt(E/Fy)). Example: aw = 2, hc/tw = 160, Fy =
        ' 50 gives 1 − (2/1800) × 22.7 = 0.975. The cap below stops stocky webs raising it above
        ' 1.
        Rpg = 1.0 - aw_f5_5 / (1200.0 + 300.0 * aw_f5_5) * (hc / mS.tweb - 5.7 * msqrE_Fy)  'F5-6

        cs = "Rpg calc = " & Format$(Rpg, "0.00")
        AddCalcDetails(cs)
        If Rpg > 1.0 Then
            Rpg = 1.0
        End If
        cs = "Rpg used = " & Format$(Rpg, "0.00")
        AddCalcDetails(cs)
        lMnxY = Rpg * mFy * Sxc
        cs = "Mnx Yield = " & Format$(lMnxY * mcvM, "0.00")
        AddCalcDetails(cs)
        d = mS.Depth
        hf = d - (mS.Tflange1 + mS.Tflange2) / 2
        hw = fnc_hwebx()

        aw_f5_5 = hc * mS.tweb / Af
        rt = bfi / Sqrt(12.0 * (hf / d + aw_f5_5 * hw ^ 2 / (6 * hf * d)))
        mLp = 1.1 * rt * msqrE_Fy

        ' Lr = π·rt·sqrt(E/(0.7Fy)), the length at which the elastic stress falls to 0.7Fy.
        mLr = mPi * rt * Sqrt(mE_Young / (0.7 * mFy))
        cs = "rt = " & Format$(rt * mcvL, "0.00")
        AddCalcDetails(cs)
        cs = "Lp = " & Format$(mLp * mcvL, "0.00")
        AddCalcDetails(cs)
        cs = "Lr = " & Format$(mLr * mcvL, "0.00")
        AddCalcDetails(cs)
        If mLb <= mLp Then
            FcrF5_3 = mFy
            cs = "Lb<=Lp, LTB not considered"
            AddCalcDetails(cs)
        ElseIf mLb <= mLr Then
            FcrF5_3 = mCb * (mFy - 0.3 * mFy * _
             (mLb - mLp) / (mLr - mLp))
            If FcrF5_3 > mFy Then
                FcrF5_3 = mFy
            End If
            eqn_text = "F5-3"

        ElseIf mLb > mLr Then
            FcrF5_3 = mCb * mPi ^ 2 * mE_Young / (mLb / rt) ^ 2
            If FcrF5_3 > mFy Then
                FcrF5_3 = mFy
            End If
            eqn_text = "F5-4"
        Else
            MsgBox("cAISC2010, fall through in F5, LTB", MsgBoxStyle.Critical)
        End If
        ' Rpg applies to LTB as well as yield, so a slender web lowers every range.
        lMnxLTB = Rpg * FcrF5_3 * Sxc
        If mLb > mLp Then
            cs = "Mnx LTB = " & Format$(lMnxLTB * mcvM, "0.00") & "    " & eqn_text
            AddCalcDetails(cs)
        End If

        MxFLY = lMnxY
        mChaptF_eqn = "F5-1"
        If mLb <= mLp Then
        Else
            If lMnxLTB < MxFLY Then
                MxFLY = lMnxLTB
                mChaptF_eqn = eqn_text
            End If
            MxFLY = lMnxLTB
            mChaptF_eqn = eqn_text
        End If

        'FLB limit state
        Lambda = 0.5 * bfi / tf
        Lambda_pf = fncLambda10_11_p()
        Lambda_rFLB = fncLambda10_11_r(fncFL(Sxt, Sxc))

        If mFlangeXisC Then
            FcrF5_3 = mFy
            eqn_flb = "F5-07"
        ElseIf mFlangeXisNC Then
            ' Linear drop from Fy at λpf to 0.7Fy at λrf. Example: halfway gives 0.85Fy.
            FcrF5_3 = mFy - 0.3 * mFy * _
                 (Lambda - Lambda_pf) / (Lambda_rFLB - Lambda_pf)
            eqn_flb = "F5-8"
        ElseIf mFlangeXisSL Then
            FcrF5_3 = 26100 * fncKc(hw, mS.tweb) / Lambda ^ 2
            eqn_flb = "F5-9"
        Else
            MsgBox("cAISC2010, fall through in F5, FLB", MsgBoxStyle.Critical)
        End If
        lMnxFLB = Rpg * FcrF5_3 * Sxc
        If mFlangeXisC Then
            cs = "Flange is compact, FLB not considered"
            AddCalcDetails(cs)
        Else
            cs = "Mnx FLB = " & Format$(lMnxFLB * mcvM, "0.00") & "    " & eqn_flb
            AddCalcDetails(cs)
            If lMnxFLB < MxFLY Then
                mChaptF_eqn = eqn_flb
            End If
        End If


        If Sxt >= Sxc Then
            cs = "Sxt >= Sxc. Tension flange yielding not considered"
            AddCalcDetails(cs)
            lMnxTFY = lMnxY
        Else
            cs = "Tension flange yielding F5.10"
            AddCalcDetails(cs)
            lMnxTFY = mFy * Sxt
            eqny_text = "F5-10"
            cs = "Mnx TFY = " & Format$(lMnxTFY * mcvM, "0.00")
            AddCalcDetails(cs)
        End If
        If Sxt >= Sxc Then
        ElseIf lMnxTFY < MxFLY Then
            MxFLY = lMnxTFY
            mChaptF_eqn = eqny_text
        End If
    End Sub

    Private Sub F6_(ByRef lMnyY As Double, ByRef lMnyFLB As Double)
        'Flexural strength about the y-axis: yielding and flange local buckling
        Dim Lambda_pfFLB, Lambda_FLB, Lambda_rfFLB As Double

        Dim eqny_text As String = ""
        Dim bf1, bf2, eb1, ebMax, eb2 As Single
        Dim cs As String

        cs = "F6. minor axis bending"
        AddCalcDetails(cs)

        cs = "F6.1 yielding  (F6-1)"
        AddCalcDetails(cs)

        lMnyY = mFy * mS.Syy
        cs = "Mny yield (Fy*Plastic mod (y-y)) = " & Format$(lMnyY * mcvM, "0.00")
        AddCalcDetails(cs)
        cs = "1.6*Fy*Elastic mod (y-y) = " & Format$(1.6 * mFy * mS.Zyy * mcvM, "0.00")
        AddCalcDetails(cs)
        ' Example: Syy = 30, Zyy = 20, Fy = 50 gives 1500 against a cap of 1600, so 1500 is kept.
        If lMnyY > 1.6 * mFy * mS.Zyy Then
            lMnyY = 1.6 * mFy * mS.Zyy
        End If


        cs = "Mny yield used = " & Format$(lMnyY * mcvM, "0.00")
        AddCalcDetails(cs)

        If mS.Shape = "I" Then
            bf1 = mS.Bflange1 / 2
            bf2 = mS.Bflange2 / 2
            eb1 = bf1 / mS.Tflange1
            eb2 = bf2 / mS.Tflange2
            If eb1 > eb2 Then
                ebMax = eb1
            Else
                ebMax = eb2
            End If
        Else
            bf1 = mS.Bflange1
            ebMax = bf1 / mS.Tflange1  'single flange
        End If
        Lambda_FLB = ebMax
        Lambda_pfFLB = fncLambda10_11_p()
        Lambda_rfFLB = fncLambda10_11_r()

        cs = mchrLambda & " = " & Format$(Lambda_FLB, "0.00")
        AddCalcDetails(cs)
        cs = mchrLambda & ".pf = " & Format$(Lambda_pfFLB, "0.00")
        AddCalcDetails(cs)
        cs = mchrLambda & ".rf = " & Format$(Lambda_rfFLB, "0.00")
        AddCalcDetails(cs)

        If mFlangeYisC Then
            lMnyFLB = lMnyY
        ElseIf mFlangeYisNC Then
            ' Linear drop from the yield value at λpf to 0.7·Fy·Zyy at λrf.
            lMnyFLB = lMnyY - (lMnyY - 0.7 * mFy * mS.Zyy) * (Lambda_FLB - Lambda_pfFLB) / (Lambda_rfFLB - Lambda_pfFLB)
            eqny_text = "(F6-2)"
        ElseIf mFlangeYIsSL Then
            lMnyFLB = 20300 / Lambda_FLB ^ 2 * mS.Zyy
            eqny_text = "(F6-3)"
        Else
            MsgBox("cAISC2010, fall through in F6, FLB", MsgBoxStyle.Critical)
        End If
        If mFlangeYisC Then
            cs = "flange is compact, FLB not considered, use (F6-1)"
            AddCalcDetails(cs)
            mChaptF_eqnY = "(F6-1)"
        Else
            cs = "Mny FLB = " & Format$(lMnyFLB * mcvM, "0.00") & "    " & eqny_text
            AddCalcDetails(cs)
            ' The label changes only when FLB is below yield. Otherwise it keeps whatever was
            ' there.
            If lMnyFLB < lMnyY Then
                mChaptF_eqnY = eqny_text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rectangular HSS bent about "X" or "Y". For "Y", the flange and web roles swap: widths and
    ''' thicknesses come from the other pair of walls, and the y-y flags are read. Yield, FLB, WLB
    ''' and, for x-x only, LTB are found, and their minimum returns through Mn_returned. When both
    ''' elements are slender, a message is shown and no value is assigned.
    ''' </summary>
    Private Sub F7_(ByRef axisX_Y As String, ByRef Mn_returned As Double)
        Dim Sx, Zx, ZxMod As Double
        Dim Flange_is_compact, Flange_is_noncompact, Flange_is_SL As Boolean
        Dim web_is_compact, web_is_noncompact, web_is_SL As Boolean
        Dim MnxFLB_q, MnxWLB_q, MnxLTB As Double
        Dim eqnFLB, eqnWLB, eqnLTB As String
        Dim ZxLTB, ee_delta, db, c, ts, Mx_YLD As Double
        Dim Lp_F7_8, Lr_F7_8, mu, MxCFY As Double
        Dim compact_section As Boolean = False
        Dim eqn1 As String
        Dim cs As String

        cs = "F7. Flexure axis is " & axisX_Y
        AddCalcDetails(cs)
        Select Case UCase(axisX_Y)
            Case "X"
                Sx = mS.Sxx
                Zx = mS.Zxx
                ZxMod = mS.EffZxx

                ' Flat widths deduct 2t for welded tubes and 3t for rolled ones, matching the
                ' compactness ratios in GetFlexuralCompactness_RHS.
                If mS.Fabricated Then
                    db = mS.Bflange - 2 * mS.tweb
                    ts = mS.Depth - 2 * mS.Tflange
                Else
                    db = mS.Bflange - 3 * mS.tweb
                    ts = mS.Depth - 3 * mS.Tflange
                End If
                c = mS.Tflange
                ee_delta = mS.tweb
                Flange_is_compact = mFlangeXisC
                Flange_is_noncompact = mFlangeXisNC
                Flange_is_SL = mFlangeXisSL
                web_is_compact = mWebXisC
                web_is_noncompact = mWebXisNC
                web_is_SL = mWebXisSL
            Case "Y"
                Sx = mS.Syy
                Zx = mS.Zyy
                ZxMod = mS.EffZyy
                If mS.Fabricated Then
                    db = mS.Depth - 2 * mS.Tflange
                    ts = mS.Bflange - 2 * mS.tweb
                Else
                    db = mS.Depth - 3 * mS.Tflange
                    ts = mS.Bflange - 3 * mS.tweb
                End If
                c = mS.tweb
                ee_delta = mS.Tflange
                Flange_is_compact = mFlangeYisC
                Flange_is_noncompact = mFlangeYisNC
                Flange_is_SL = mFlangeYIsSL
                web_is_compact = mWebYisC
                web_is_noncompact = mWebYisNC
                web_is_SL = mWebYisSL
        End Select
        If Flange_is_SL And web_is_SL Then
            MsgBox("F7. Both the flange and web are slender. No solution" _
            & " is possible (see note for (F7-7)", MsgBoxStyle.Critical)
        Else
            ' yield
            MxCFY = mFy * Sx
            Mx_YLD = MxCFY
            eqn1 = "F7-1"
            If Flange_is_compact And web_is_compact Then
                compact_section = True
                cs = "Section is compact, FLB and WLB are not considered"
                AddCalcDetails(cs)
            End If

            ' Flange local buckling
            If Flange_is_compact Then
                MnxFLB_q = MxCFY
            ElseIf Flange_is_noncompact Then
                Dim bt_F7 As Double = db / c
                Dim lambda_pf As Double = 1.12 * Sqrt(mE_Young / mFy)
                Dim lambda_rf As Double = 1.4 * Sqrt(mE_Young / mFy)
                ' Linear drop from Fy·S (plastic) at λp to Fy·Z (elastic) at λr, capped at the
                ' yield value.
                MnxFLB_q = Mx_YLD - (Mx_YLD - mFy * Zx) * (bt_F7 - lambda_pf) / (lambda_rf - lambda_pf)
                If MnxFLB_q > Mx_YLD Then
                    MnxFLB_q = Mx_YLD
                End If
                eqnFLB = "F7-2"
            ElseIf Flange_is_SL Then
                ' A slender flange uses the effective elastic modulus that Chapt_B obtained from
                ' Zeff_RHS.
                MnxFLB_q = mFy * ZxMod
                eqnFLB = "F7-3"
            Else
                MsgBox("cAISC2022, fall through in F7, FLB", MsgBoxStyle.Critical)
            End If

            ' Web local buckling
            If web_is_compact Then
                MnxWLB_q = MxCFY
            ElseIf web_is_noncompact Then
                Dim htw_F7 As Double = ts / ee_delta
                Dim lambda_pw As Double = 2.42 * Sqrt(mE_Young / mFy)
                Dim lambda_rw As Double = 5.7 * Sqrt(mE_Young / mFy)
                MnxWLB_q = Mx_YLD - (Mx_YLD - mFy * Zx) * (htw_F7 - lambda_pw) / (lambda_rw - lambda_pw)
                If MnxWLB_q > Mx_YLD Then
                    MnxWLB_q = Mx_YLD
                End If
                eqnWLB = "F7-6"
            ElseIf web_is_SL Then
                ' A slender web takes an Rpg reduction built like F5's, from hc and the bottom
                ' flange area.
                Dim hc As Double = mS.AISC2005_hc1
                Dim Afc As Double = mS.Bflange2 * mS.Tflange2
                Dim aw As Double = 2 * hc * mS.tweb / Afc
                Dim Rpg As Double = 1.0 - aw / (1200.0 + 300.0 * aw) * (hc / mS.tweb - 5.7 * msqrE_Fy)
                cs = "Rpg calc = " & Format$(Rpg, "0.00")
                AddCalcDetails(cs)
                If Rpg > 1.0 Then
                    Rpg = 1.0
                End If
                cs = "Rpg used = " & Format$(Rpg, "0.00")
                AddCalcDetails(cs)
                MnxWLB_q = Rpg * mFy * Zx
                eqnWLB = "F7-7"
            Else
                MsgBox("cAISC2022, fall through in F7, FLB", MsgBoxStyle.Critical)
            End If

            'LTB (F7-8, F7-9)
            If axisX_Y = "X" Then
                Sx = mS.Sxx
                ZxLTB = mS.Zxx
                mu = mFy * Sx
                ' Lp and Lr both scale with ry·sqrt(J·A). Lp divides by the yield moment, and Lr
                ' divides by 0.7·Fy times the elastic modulus.
                Lp_F7_8 = 3770 * mS.ryy * Sqrt(mS.Jtorsion * mS.Area) / mu
                Lr_F7_8 = 58000 * mS.ryy * Sqrt(mS.Jtorsion * mS.Area) / (0.7 * mFy * ZxLTB)

                If mLb <= Lp_F7_8 Then
                    MnxLTB = mu
                    eqnLTB = "F7-1"
                ElseIf mLb <= Lr_F7_8 Then
                    MnxLTB = mCb * (mu - (mu - 0.7 * mFy * mS.EffSxx) _
                        * (mLb - Lp_F7_8) / (Lr_F7_8 - Lp_F7_8))
                    If MnxLTB > mu Then
                        MnxLTB = mu
                    End If
                    eqnLTB = "F7-8"
                ElseIf mLb > Lr_F7_8 Then
                    ' Beyond Lr the strength falls inversely with Lb/ry and is capped at the yield
                    ' moment.
                    MnxLTB = 58000 * mCb * Sqrt(mS.Jtorsion * mS.Area) / (mLb / mS.ryy)
                    MnxLTB = Min(mu, MnxLTB)
                    eqnLTB = "F7-9"
                Else
                    MsgBox("Fall through in sub F7_, LTB", MsgBoxStyle.Critical, "ERROR")
                End If
            Else
                ' y-y bending of the tube takes no LTB reduction.
                MnxLTB = MxCFY
            End If

            ' With a compact section only yielding and LTB enter Mn. Otherwise yielding, FLB, WLB
            ' and LTB are taken in turn, and the equation label follows each new minimum.
            If compact_section Then
                Mn_returned = Min(MxCFY, MnxLTB)
                If MnxLTB < MxCFY Then
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = eqnLTB
                        Case "Y"
                            mChaptF_eqnY = eqnLTB
                    End Select
                Else
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = eqn1
                        Case "Y"
                            mChaptF_eqnY = eqn1
                    End Select
                End If
            Else
                Mn_returned = Min(MxCFY, MnxFLB_q)  'flange buckling
                If MnxFLB_q < MxCFY Then
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = eqnFLB
                        Case "Y"
                            mChaptF_eqnY = eqnFLB
                    End Select
                Else
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = eqn1
                        Case "Y"
                            mChaptF_eqnY = eqn1
                    End Select
                End If

                'Web buckling
                If MnxWLB_q < Mn_returned Then
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = eqnWLB
                        Case "Y"
                            mChaptF_eqnY = eqnWLB
                    End Select
                End If
                Mn_returned = Min(Mn_returned, MnxWLB_q)

                'LTB
                If MnxLTB < Mn_returned Then
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = eqnLTB
                        Case "Y"
                            mChaptF_eqnY = eqnLTB
                    End Select
                End If
                Mn_returned = Min(Mn_returned, MnxLTB)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Round HSS: yield Fy·Sxx, and local buckling chosen by the D/t class from Chapt_B. The lower
    ''' label is copied to both axes, because Chapt_F uses the same Mn for both.
    ''' </summary>
    Private Sub F8_(ByRef lMnY As Double, ByRef lMnLB As Double)
        Dim bt_F8 As Double
        Dim lmncalc As Double
        Dim eqn As String = ""
        Dim cs As String
        '
        cs = "F8. Round HSS, (CHS)"
        AddCalcDetails(cs)
        lMnY = mFy * mS.Sxx
        mChaptF_eqn = "F8-1"
        bt_F8 = mS.Depth / mS.tweb
        'Local buckling
        If mFlangeXisC Then
            ' A compact wall makes local buckling equal to yield, so yield governs.
            lMnLB = lMnY
        ElseIf mFlangeXisNC Then
            ' Non-compact strength rises as D/t falls. Both branches scale the elastic modulus
            ' Zxx.
            lMnLB = (609 / bt_F8 + mFy) * mS.Zxx
            eqn = "F8-2"
        Else
            lmncalc = 9570 / bt_F8
            lMnLB = lmncalc * mS.Zxx
            eqn = "F8-3"
        End If

        If mFlangeXisC Then
            cs = "Section is compact, LB not considered"
            AddCalcDetails(cs)
        Else
            cs = "MnLB = " & Format$(lMnLB * mcvM, "0.00") & "    " & eqn
            AddCalcDetails(cs)
            If lMnLB < lMnY Then
                mChaptF_eqn = eqn
            End If
        End If
        mChaptF_eqnY = mChaptF_eqn
    End Sub

    ''' <summary>
    ''' F9 tees. Each applicable limit state goes into obj_col as a description and value pair, and
    ''' the smallest value wins. A value of -1 marks a limit state as not applicable and keeps it
    ''' out. The flange bent about y-y gets F6 with the half-flange b/t of F9.3.
    ''' </summary>
    Private Sub F9_(ByRef lMn_xx As Double, ByRef lMn_yy As Double)

        'Tee sections bent about the major axis x-x, and about y-y.

        Dim Mp_F9_1 As Double
        ' F9 limit-state results. A value of −1 keeps a state out of the collection.
        Dim MnLTB_F9, MnxFLB_F9, MnxSTB_F9 As Double
        Dim lLr_F9, lLp_F9 As Double
        Dim cs As String

        Dim obj9 As cLimitStatePair
        Dim obj_col As New Collection
        Dim i As Integer

        cs = "F9. Tee section"
        AddCalcDetails(cs)
        ' Positive Mxx takes Fy·Zxx. Zero or negative takes the smaller of Fy·Sxx and 1.6·Fy·Zxx.
        If mMux > 0 Then
            'stem in compression
            Mp_F9_1 = mFy * mS.Zxx
            cs = "F9.1 +ve Mxx. Stem in compression"
            AddCalcDetails(cs)
        Else
            'stem in tension
            Mp_F9_1 = Min(mFy * mS.Sxx, 1.6 * mFy * mS.Zxx)
            cs = "F9.1 -ve Mxx. Stem always in tension"
            AddCalcDetails(cs)
        End If

        cs = "F9.1   MnYLD = " & Format$(Mp_F9_1 * mcvM, "0.00")
        AddCalcDetails(cs)
        obj9 = New cLimitStatePair
        obj9.Description = "F9.1 Yield "
        obj9.Value = Mp_F9_1
        obj_col.Add(obj9)


        'Part 2 LTB
        lLp_F9 = 1.76 * mS.ryy * Sqrt(mE_Young / mFy)
        lLr_F9 = 1.95 * (mE_Young / mFy) * Sqrt(mS.Iyy * mS.Jtorsion) / mS.Zxx * _
          Sqrt(2.36 * (mFy / mE_Young) * mS.Depth * mS.Zxx / mS.Jtorsion + 1.0)

        Dim d_lamdadash, c_lambdadash As Double
        ' The B term 2.3·(d/Lb)·sqrt(Iy/J) drives the elastic LTB moment on the next line. Lb must
        ' be nonzero here.
        d_lamdadash = 2.3 * mS.Depth / mLb * Sqrt(mS.Iyy / mS.Jtorsion)
        c_lambdadash = 56550 / mLb * Sqrt(mS.Iyy * mS.Jtorsion) * (d_lamdadash + Sqrt(1 + (d_lamdadash ^ 2)))
        Dim MpF9_1, MlF9_2 As Double
        MpF9_1 = mFy * mS.Sxx
        MlF9_2 = mFy * mS.Zxx

        ' Zero or negative Mxx uses the plateau, linear and elastic ranges. Positive Mxx flips the
        ' sign of B and caps the result at Fy·Zxx.
        If mMux <= 0 Then
            If mLb <= lLp_F9 Then
                'LTB does not apply
                MnLTB_F9 = -1.0
                cs = "MnLTB not applicable. Lb <= Lp.   Lp = " & (lLp_F9 * mcvL).ToString("0.00")
                AddCalcDetails(cs)
            ElseIf mLb <= lLr_F9 Then
                ' Linear drop from Fy·Sxx at Lp to Fy·Zxx at Lr.
                MnLTB_F9 = MpF9_1 - (MpF9_1 - MlF9_2) * (mLb - lLp_F9) / (lLr_F9 - lLp_F9)
            Else
                MnLTB_F9 = c_lambdadash
            End If
        Else

            d_lamdadash = -d_lamdadash
            c_lambdadash = 56550 / mLb * Sqrt(mS.Iyy * mS.Jtorsion) * (d_lamdadash + Sqrt(1 + (d_lamdadash ^ 2)))

            MnLTB_F9 = Min(c_lambdadash, MlF9_2)
        End If

        ' Only a real LTB value is reported and added as a candidate.
        If MnLTB_F9 > -1 Then
            cs = "F9.2   MnLTB = " & Format$(MnLTB_F9 * mcvM, "0.00") & "        Lb = " & (mLb * mcvL).ToString("0.00") & ",   Lp = " & (lLp_F9 * mcvL).ToString("0.00") & _
                 ",   Lr = " & (lLr_F9 * mcvL).ToString("0.00")
            AddCalcDetails(cs)
            obj9 = New cLimitStatePair
            obj9.Description = "F9.2 LTB "
            obj9.Value = MnLTB_F9
            obj_col.Add(obj9)
        End If

        'part 3 FLB
        Dim lambda_F9_3, lambdaR_F9_3 As Double
        lambda_F9_3 = 0.5 * mS.Bflange1 / mS.Tflange1
        lambdaR_F9_3 = 0.38 * Sqrt(mE_Young / mFy)
        Dim mrF9_3 As Double = 1.0 * Sqrt(mE_Young / mFy)
        Dim MpF9_3, MlF9_3, ZxcF9_3 As Double
        MpF9_3 = mFy * mS.Sxx
        MlF9_3 = mFy * mS.Zxx
        ZxcF9_3 = mS.Zxxt
        ' Flange slenderness is half the flange width over its thickness. Below 0.38·sqrt(E/Fy)
        ' FLB is left out; up to 1.0·sqrt(E/Fy) it is interpolated and capped at 1.6·Fy·Zxx;
        ' beyond that the elastic form applies.
        If lambda_F9_3 <= lambdaR_F9_3 Then
            MnxFLB_F9 = -1.0
            cs = "F9.3   FLB not applicable.   " & mchrLambda & " <= " & mchrLambda & "pf. ( " & lambda_F9_3.ToString("0.00") & " <= " & lambdaR_F9_3.ToString("0.00") & ")"
            AddCalcDetails(cs)
        ElseIf lambda_F9_3 < mrF9_3 Then
            MnxFLB_F9 = MpF9_3 - (MpF9_3 - 0.7 * mFy * ZxcF9_3) * (lambda_F9_3 - lambdaR_F9_3) / (mrF9_3 - lambdaR_F9_3)
            MnxFLB_F9 = Min(MnxFLB_F9, 1.6 * MlF9_3)
        Else
            MnxFLB_F9 = 20300 * ZxcF9_3 / (lambda_F9_3 ^ 2)
        End If

        If MnxFLB_F9 > -1 Then
            cs = "F9.3   MnFLB = " & Format$(MnxFLB_F9 * mcvM, "0.00") & "        " & mchrLambda & " = " & lambda_F9_3.ToString("0.0") & _
                    ",   " & mchrLambda & "pf. = " & lambdaR_F9_3.ToString("0.00") & ",   " & mchrLambda & "rf = " & mrF9_3.ToString("0.00")
            AddCalcDetails(cs)


            obj9 = New cLimitStatePair
            obj9.Description = "F9.3 FLB "
            obj9.Value = MnxFLB_F9
            obj_col.Add(obj9)

        End If
        'y-y: F6-1 yield, F6-2 and F6-3 flange local buckling
        lMn_yy = Min(mFy * mS.Syy, 1.6 * mFy * mS.Zyy)
        mChaptF_eqnY = "(F6-1)"
        If lambda_F9_3 > mrF9_3 Then
            lMn_yy = 20300 / lambda_F9_3 ^ 2 * mS.Zyy
            mChaptF_eqnY = "(F6-3)"
        ElseIf lambda_F9_3 > lambdaR_F9_3 Then
            lMn_yy = lMn_yy - (lMn_yy - 0.7 * mFy * mS.Zyy) * (lambda_F9_3 - lambdaR_F9_3) / (mrF9_3 - lambdaR_F9_3)
            mChaptF_eqnY = "(F6-2)"
        End If
        'Part 4. Stem local buckling
        Dim Fcr_F9_4, a_lambda_F9_4, lambda_pw_F9_4 As Double
        a_lambda_F9_4 = Sqrt(mE_Young / mFy)
        lambda_pw_F9_4 = mS.Depth / mS.tweb

        ' Stem stress ranges set by d/tw. Example at Fy = 50: the limits are 20.2 and 36.6, and
        ' d/tw = 28 gives (1.43 − 0.515 × 28/24.08) × 50 = 41.6 ksi.
        If lambda_pw_F9_4 <= 0.84 * a_lambda_F9_4 Then
            Fcr_F9_4 = mFy
        ElseIf lambda_pw_F9_4 <= 1.52 * a_lambda_F9_4 Then
            Fcr_F9_4 = (1.43 - 0.515 * lambda_pw_F9_4 * 1.0 / a_lambda_F9_4) * mFy
        Else
            Fcr_F9_4 = 44080 / lambda_pw_F9_4 ^ 2
        End If

        ' Stem local buckling always applies, so the collection holds at least yield and this
        ' state.
        MnxSTB_F9 = Fcr_F9_4 * mS.Zxx
        cs = "F9.4   MnSLB = " & Format$(MnxSTB_F9 * mcvM, "0.00") & "        Fcr = " & (Fcr_F9_4 * mcvF).ToString("0.00")
        AddCalcDetails(cs)

        obj9 = New cLimitStatePair
        obj9.Description = "F9.4 SLB "
        obj9.Value = MnxSTB_F9
        obj_col.Add(obj9)


        ' Starts from the first pair, yield, and keeps only strictly smaller values. A tie
        ' therefore keeps the earlier description as the label.
        obj9 = New cLimitStatePair
        obj9 = obj_col.Item(1)
        lMn_xx = obj9.Value
        mChaptF_eqn = obj9.Description
        For i = 2 To obj_col.Count
            obj9 = New cLimitStatePair
            obj9 = obj_col.Item(i)
            If obj9.Value < lMn_xx Then
                lMn_xx = obj9.Value
                mChaptF_eqn = obj9.Description
            End If
        Next
        ' Debug.Print writes only in builds with DEBUG defined and does not affect the result.
        For Each obj9 In obj_col
            Debug.Print("sp   value= " & (obj9.Value * mcvF).ToString("0.00") & "   Desc " & obj9.Description)

        Next

    End Sub
    ''' <summary>
    ''' Case 15 compact web limit 3.76·sqrt(E/Fy), which is 90.5 at Fy = 50.
    ''' </summary>
    Private Function fncLambda15_pw() As Double
        Return 3.76 * msqrE_Fy
    End Function
    ''' <summary>
    ''' Case 15 slender web limit 5.7·sqrt(E/Fy), which is 137.3 at Fy = 50.
    ''' </summary>
    Private Function fncLambda15_rw() As Double
        Return (5.7 * msqrE_Fy)
    End Function
    ''' <summary>
    ''' Flange compact limit 0.38·sqrt(E/Fy), which is 9.15 at Fy = 50.
    ''' </summary>
    Private Function fncLambda10_11_p() As Double
        Return (0.38 * msqrE_Fy)
    End Function
    ''' <summary>
    ''' Welded sections give 0.95·sqrt(kc·E/FL), and rolled ones give sqrt(E/Fy). Examples: rolled
    ''' at Fy = 50 gives 24.08; welded with kc = 0.5 and FL = 35 gives 0.95 × sqrt(414.3) = 19.3. FL
    ''' is ByRef, so a caller passing a zero variable gets 0.7Fy written back.
    ''' </summary>
    Private Function fncLambda10_11_r(Optional ByRef FL As Double = 0.0) As Double
        'Lambda_r = 0.95*sqrt(kc*E/FL) for fabricated sections, sqrt(E/Fy) for rolled.
        'When FL = 0 use 0.7Fy.
        If FL = 0.0 Then
            FL = 0.7 * mFy
        End If

        If mS.Fabricated = True Then
            Return 0.95 * Sqrt(fncKc(fnc_hwebx(), mS.tweb) * mE_Young / FL)
        Else
            Return 1.0 * msqrE_Fy
        End If

    End Function
    ''' <summary>
    ''' Returns (hc/hp)·sqrt(E/Fy)/(0.54·Sxx/Z − 0.09)², capped at the case 16 slender limit, where
    ''' Z is the compression-side elastic modulus. Example: hc/hp = 1, Sxx/Z = 1.12 gives
    ''' 24.08/0.265 = 90.9. A CompressionFlangeIs other than 1 or 2 shows a message.
    ''' </summary>
    Private Function fncLambda16_pw() As Double
        Dim temp_1, temp_2, Z As Double
        If mS.CompressionFlangeIs = 1 Then
            temp_1 = mS.AISC2005_hc1 / mS.AISC2005_hp1 * msqrE_Fy
            Z = mS.ZmajorTop
        ElseIf mS.CompressionFlangeIs = 2 Then
            temp_1 = mS.AISC2005_hc2 / mS.AISC2005_hp2 * msqrE_Fy
            Z = mS.ZmajorBot
        Else
            MsgBox("fncLambda16_pw, fall through", MsgBoxStyle.Critical)
        End If

        temp_2 = (0.54 * mS.Sxx / Z - 0.09) ^ 2
        If temp_1 / temp_2 > fncLambda16_rw() Then
            Return fncLambda16_rw()
        Else
            Return temp_1 / temp_2
        End If
    End Function
    Private Function fncLambda16_rw() As Double
        Return 5.7 * msqrE_Fy
    End Function

    ''' <summary>
    ''' Clears all twelve flags, then lets the shape routine set them. Tees set none, because F9
    ''' handles their local buckling directly.
    ''' </summary>
    Private Sub Chapt_B()
        Dim cs As String
        cs = "Table B4.1 Local buckling in flexure"

        AddCalcDetails(cs)
        mFlangeXisC = False
        mFlangeXisNC = False
        mFlangeXisSL = False
        mWebXisC = False
        mWebXisNC = False
        mWebXisSL = False

        mFlangeYisC = False
        mFlangeYisNC = False
        mFlangeYIsSL = False
        mWebYisC = False
        mWebYisNC = False
        mWebYisSL = False
        Select Case mS.Shape
            Case "I", "["
                Call GetFlexuralCompactness_I()
            Case "[]"
                Call GetFlexuralCompactness_RHS()
            Case "O"
                Call GetFlexuralCompactness_CHS()
            Case "T"
                cs = "Local buckling in flexure is covered in F9."
                AddCalcDetails(cs)
            Case Else
        End Select
        cs = ""
        AddCalcDetails(cs)
    End Sub
    ''' <summary>
    ''' For x-x, the flange b/t is compact up to 1.12·sqrt(E/Fy), non-compact up to 1.4, and slender
    ''' beyond, which also triggers the effective modulus. The web h/t uses limits of 2.42 and 5.7.
    ''' For y-y the two wall ratios swap roles. Example at Fy = 46: 28.1, 35.2, 60.8 and 143.1.
    ''' </summary>
    Private Sub GetFlexuralCompactness_RHS()
        Dim metreRHS_flange, metreRHS_web As Double
        Dim cs As String

        If mS.Fabricated Then
            metreRHS_flange = (mS.Bflange - 2 * mS.tweb) / mS.Tflange
            metreRHS_web = (mS.Depth - 2 * mS.Tflange) / mS.tweb
        Else
            metreRHS_flange = (mS.Bflange - 3 * mS.tweb) / mS.Tflange
            metreRHS_web = (mS.Depth - 3 * mS.Tflange) / mS.tweb
        End If

        'flange
        If metreRHS_flange <= 1.12 * msqrE_Fy Then
            mFlangeXisC = True
            cs = "Flange is compact in flexure x-x"
            AddCalcDetails(cs)
        ElseIf metreRHS_flange <= 1.4 * msqrE_Fy Then
            mFlangeXisNC = True
            cs = "Flange is non compact in flexure x-x"
            AddCalcDetails(cs)
        Else
            mFlangeXisSL = True
            cs = "Flange is SL in flexure (x-x). Get reduced elastic modulus"
            AddCalcDetails(cs)
            'Get reduced elastic modulus
            With mS
                ' Depth, width, flange and web thickness are passed as Single, and the returned
                ' effective modulus is stored on the section for F7_.
                .EffZxx = Zeff_RHS(CSng(mS.Depth), CSng(mS.Bflange), CSng(mS.Tflange), CSng(mS.tweb))
                cs = "Mod x-x eff = " & Format$(mS.EffZxx * mcvL ^ 3, "#,0.00") & "      [ Mod x-x = " & Format$(mS.Zxx * mcvL ^ 3, "#,0.00") & " ]" & vbCrLf
                AddCalcDetails(cs)

            End With
        End If

        'web
        If metreRHS_web <= 2.42 * msqrE_Fy Then
            mWebXisC = True
            cs = "Web is compact in flexure x-x"
            AddCalcDetails(cs)
        ElseIf metreRHS_web <= 5.7 * msqrE_Fy Then
            mWebXisNC = True
            cs = "Flange is non compact in flexure x-x"
            AddCalcDetails(cs)
        Else
            mWebXisSL = True
            cs = "Flange is slender in flexure x-x"
            AddCalcDetails(cs)

        End If
        ' y-y bending
        If mS.Fabricated Then
            metreRHS_web = (mS.Bflange - 2 * mS.tweb) / mS.Tflange
            metreRHS_flange = (mS.Depth - 2 * mS.Tflange) / mS.tweb
        Else
            metreRHS_web = (mS.Bflange - 3 * mS.tweb) / mS.Tflange
            metreRHS_flange = (mS.Depth - 3 * mS.Tflange) / mS.tweb
        End If
        'flange

        If metreRHS_flange <= 1.12 * msqrE_Fy Then
            mFlangeYisC = True
            cs = "Flange is compact in flexure y-y"
            AddCalcDetails(cs)
        ElseIf metreRHS_flange <= 1.4 * msqrE_Fy Then
            mFlangeYisNC = True
            cs = "Flange is non compact in flexure y-y"
            AddCalcDetails(cs)
        Else
            mFlangeYIsSL = True
            cs = "Flange is SL in flexure (y-y). Get reduced elastic modulus"
            AddCalcDetails(cs)
            cs = "Modulus y-y"
            AddCalcDetails(cs)
            'Get reduced elastic modulus
            With mS
                ' For y-y the arguments are swapped, so the side walls act as the compression
                ' flange.
                .EffZyy = Zeff_RHS(CSng(mS.Bflange), CSng(mS.Depth), CSng(mS.tweb), CSng(mS.Tflange))
                cs = "Mod y-y eff = " & Format$(mS.EffZyy * mcvL ^ 3, "#,0.00") & "      [ Mod y-y = " & Format$(mS.Zyy * mcvL ^ 3, "#,0.00") & " ]" & vbCrLf
                AddCalcDetails(cs)
            End With

        End If


        'web of RHS
        If metreRHS_web <= 2.42 * msqrE_Fy Then
            mWebYisC = True
            cs = "Web of RHS is compact in flexure y-y"
            AddCalcDetails(cs)
        ElseIf metreRHS_web <= 5.7 * msqrE_Fy Then
            mWebYisNC = True
            cs = "Web is non compact in flexure y-y"
            AddCalcDetails(cs)
        Else
            mWebYisSL = True
            cs = "Web is slender in flexure y-y"
            AddCalcDetails(cs)
        End If
    End Sub

    ''' <summary>
    ''' The x-x flange class comes from the compression flange half-width b/t; channels use full b/t
    ''' with kc fixed at 0.76. The y-y class comes from the larger of the two half-flange ratios.
    ''' The web uses case 16 for singly symmetric sections and case 15 otherwise.
    ''' </summary>
    Private Sub GetFlexuralCompactness_I()
        Dim bt_f_top, bt_f_bot, hw, kc, bt_f, htw As Double
        Dim cs As String
        cs = "Flanges of I beams, channels. flex compactness, bending about x-x and y-y "
        AddCalcDetails(cs)

        hw = fnc_hwebx()
        If mS.Shape = "I" Then
            If mS.IsSingleSymmetricI Then
                If mS.CompressionFlangeIs = 1 Then
                    bt_f = 0.5 * mS.Bflange1 / mS.Tflange1
                Else
                    bt_f = 0.5 * mS.Bflange2 / mS.Tflange2
                End If
            Else
                bt_f = 0.5 * mS.Bflange1 / mS.Tflange1
            End If
            ' kc only matters for welded sections in B4_Cases_10_11.
            kc = fncKc(hw, mS.tweb)
        Else
            bt_f = mS.Bflange1 / mS.Tflange1
            kc = 0.76
        End If
        'flange

        B4_Cases_10_11(bt_f, kc, "X")
        cs = "flange b/t C flange =" & Format$(bt_f, "0.00")
        AddCalcDetails(cs)
        bt_f_top = 0.5 * mS.Bflange1 / mS.Tflange1
        bt_f_bot = 0.5 * mS.Bflange2 / mS.Tflange2
        bt_f = Max(bt_f_top, bt_f_bot)
        B4_Cases_10_11(bt_f, kc, "Y")
        cs = "flange b/t (max) =" & Format$(bt_f, "0.00")
        AddCalcDetails(cs)
        'web
        htw = hw / mS.tweb

        cs = "web h/t =" & Format$(htw, "0.00")
        AddCalcDetails(cs)
        If mS.IsSingleSymmetricI Then
            B4_cases_16(htw)
        Else
            B4_cases_15(htw)
        End If

    End Sub
    Private Sub GetFlexuralCompactness_CHS()
        Dim t_D As Double = mS.Depth / mS.tweb
        Dim cs As String = "D/t =" & Format$(t_D, "0.00")

        AddCalcDetails(cs)

        ' Compact up to 0.07E/Fy, non-compact up to 8990/Fy. At Fy = 50 these are D/t of 40.6 and
        ' 179.8. Only the x-x flags are set, and F8_ reads them.
        If t_D <= 0.07 * mE_Young / mFy Then
            mFlangeXisC = True
            cs = "Section is compact in bending"
            AddCalcDetails(cs)
        ElseIf t_D <= 8990 / mFy Then
            mFlangeXisNC = True
            cs = "Section is noncompact in bending"
            AddCalcDetails(cs)
        Else
            mFlangeXisSL = True
            cs = "Section is slender in bending"
            AddCalcDetails(cs)
        End If

    End Sub
    ''' <summary>
    ''' Welded sections: compact up to 0.38·sqrt(E/Fy), non-compact up to 0.95·sqrt(kc·E/FL), and
    ''' slender beyond, setting only the flags of the requested axis. Rolled sections ignore the
    ''' axis and set x-x and y-y together, with limits of 0.38 and 1.0·sqrt(E/Fy). Flags here are
    ''' only ever set to True.
    ''' </summary>
    Private Sub B4_Cases_10_11(ByRef B_T As Double, ByRef kc As Double, Optional ByRef BendingAxis As String = "X")
        Dim Sxt_, Sxb_, fl_ As Double
        Dim cs As String

        If mS.IsSingleSymmetricI Then
            If mS.CompressionFlangeIs = 1 Then

                Sxt_ = mS.ZmajorTop
                Sxb_ = mS.ZmajorBot
            Else
                Sxt_ = mS.ZmajorBot
                Sxb_ = mS.ZmajorTop
            End If
            ' FL from the tension-to-compression elastic modulus ratio. Equal moduli in the other
            ' branch give 0.7Fy.
            fl_ = fncFL(Sxb_, Sxt_)
        Else
            'Does not matter because table F3.1 applies.
            fl_ = fncFL(1.0, 1.0)
        End If

        If mS.Fabricated Then
            cs = "kc (table B4.1) = " & Format$(kc, "0.00")
            AddCalcDetails(cs)
            If B_T <= 0.38 * msqrE_Fy Then
                If BendingAxis = "X" Then
                    mFlangeXisC = True
                    cs = "Welded, C flange is compact in flexure, table B4.1 case 11"
                    AddCalcDetails(cs)
                Else
                    mFlangeYisC = True
                End If
            ElseIf B_T <= 0.95 * Sqrt(kc * mE_Young / fl_) Then
                If BendingAxis = "X" Then
                    mFlangeXisNC = True
                    cs = "Welded, C flange is non-compact in flexure, table B4.1 case 11"
                    AddCalcDetails(cs)
                Else
                    mFlangeYisNC = True
                End If
                cs = "FL/Fy = " & Format$(fl_ / mFy, "0.00") & "   (table B4.1, note [b])"
                AddCalcDetails(cs)
            Else
                If BendingAxis = "X" Then
                    mFlangeXisSL = True
                    cs = "welded, C flange SL in flexure (case 11). b/t = " & Format$(B_T, "0.0")
                    AddCalcDetails(cs)
                Else
                    mFlangeYIsSL = True
                    cs = "b/t is SL y-y flexure table B4.1, case 11"
                    AddWarning(cs)
                End If
            End If
        Else
            If B_T <= 0.38 * msqrE_Fy Then
                mFlangeXisC = True
                mFlangeYisC = True
                cs = "Rolled, flange is compact in flexure, table B4.1, case 10"
                AddCalcDetails(cs)
            ElseIf B_T <= 1.0 * msqrE_Fy Then
                mFlangeXisNC = True
                mFlangeYisNC = True
                cs = "Rolled, flange is non-compact in flexure, table B4.1, case 10"
                AddCalcDetails(cs)
            Else
                mFlangeXisSL = True
                mFlangeYIsSL = True
                cs = "b/t is SL flexure table B4.1, case 1"
                AddWarning(cs)
                cs = "Rolled, flange SL in flexure (case 10). b/t = " & Format$(B_T, "0.0")
                AddCalcDetails(cs)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Classifies web h/tw against the case 15 limits. A slender web also adds a warning.
    ''' </summary>
    Private Sub B4_cases_15(ByRef B_T As Double)
        Dim cs As String
        'web h/t
        If B_T <= fncLambda15_pw() Then
            mWebXisC = True
            cs = "web is compact, table B4.1 case 15"
            AddCalcDetails(cs)
        ElseIf B_T <= fncLambda15_rw() Then
            mWebXisNC = True
            cs = "web is non-compact, table B4.1 case 15"
            AddCalcDetails(cs)
        Else
            mWebXisSL = True
            cs = "web is slender, table B4.1 case 15"
            AddCalcDetails(cs)
            cs = "web is SL flexure table B4.1, case 15"
            AddWarning(cs)
        End If

    End Sub

    ''' <summary>
    ''' The same classification with the case 16 compact limit, which depends on the
    ''' compression-flange geometry.
    ''' </summary>
    Private Sub B4_cases_16(ByRef h_tw As Double)
        Dim cs As String
        If h_tw <= fncLambda16_pw() Then
            mWebXisC = True
            cs = "h_tw <= " & Format$(fncLambda16_pw(), "0.00") & "  singly-symm, web is compact in flexure, table B4.1, case 16"
            AddCalcDetails(cs)
        ElseIf h_tw <= fncLambda16_rw() Then
            mWebXisNC = True
            cs = "h_tw <= " & Format$(fncLambda16_rw(), "0.00") & "  singly-symm, web is non-compact in flexure, table B4.1, case 16"
            AddCalcDetails(cs)
        Else
            mWebXisSL = True
            cs = "h_tw > " & Format$(fncLambda16_rw(), "0.00") & "   singly-symm, web is slender in flexure, table B4.1, case 16"
            AddCalcDetails(cs)
            cs = "web is SL flexure table B4.1, case 16"
            AddWarning(cs)
        End If
    End Sub
    ''' <summary>
    ''' Computes shear area and Vn by shape: G2 for I, channel and tee, G4 for RHS, G5 for CHS. It
    ''' then factors Vn and stores the ratio Vr/Vcap, limited to 99.99. It sets the mVc_eqn label.
    ''' </summary>
    Private Sub Chapt_G()
        Dim shearArea_General, cv2, Fcr_temp As Double
        Dim kV, h_tw, Aweb, cPhi_vv, cv2_G, G5_D_over_t, G5_Lv_over_d, Fcr As Double
        Dim cs, crc As String

        crc = ""
        cs = "Chapter G Shear."
        AddCalcDetails(cs)
        mIR10 = 0.0
        Select Case mS.Shape
            Case "I", "[", "T"
                ' I, channel and tee use the full depth times the web thickness. RHS use two webs
                ' of flat height, and CHS use the gross area, halved later in Vn.
                shearArea_General = mS.Depth * mS.tweb
                cs = "Shear, G2"
                AddCalcDetails(cs)
            Case "[]"
                If mS.Fabricated Then
                    shearArea_General = 2.0 * mS.tweb * (mS.Depth - 2 * mS.Tflange)
                Else 'rolled
                    shearArea_General = 2.0 * mS.tweb * (mS.Depth - 3 * mS.tweb)
                End If
                cs = "Shear, G4"
                AddCalcDetails(cs)
            Case "O"
                shearArea_General = mS.Area
                Fcr_temp = (mS.Depth / mS.tweb)
                cs = "shear area G5-1"
                AddCalcDetails(cs)
            Case Else
                ' After the message, End stops the whole application.
                MsgBox("Fall through in calculating shear area")
                End
        End Select


        mFv = mVuy / shearArea_General
        cs = "Shear area = " & Format$(shearArea_General * mcvA, "0.00") & ".   Shear stress = Vu/Av = " & (mFv * mcvF).ToString("0.00")
        AddCalcDetails(cs)
        'Equations G2-1, G4-1, G5-1


        Select Case mS.Shape
            Case "I", "["
                Aweb = fnc_hwebx()
                h_tw = Aweb / mS.tweb

                ' a/h from the stiffener spacing and clear web height. Zero spacing or a/h > 3
                ' gives kv = 5.34.
                cPhi_vv = mS.WebStiffenerCentres / Aweb
                If mS.WebStiffenerCentres = 0 Then
                    kV = 5.34
                Else
                    If cPhi_vv > 3.0 Then
                        kV = 5.34
                    Else
                        ' kv = 5 + 5/(a/h)². Example: a/h = 2 gives 6.25.
                        kV = 5.0 + 5.0 / (cPhi_vv ^ 2)
                    End If
                End If

                cs = "h/tw  = " & Format$(h_tw, "0.00") & "   kv = " & Format$(kV, "0.00")
                AddCalcDetails(cs)
                If (mS.Shape = "I") And (mS.Fabricated = False) And (h_tw <= 2.24 * msqrE_Fy) Then
                    cv2 = 1.0
                    mPhi_v = 1.0
                    mOmega_v = 1.5
                    mVc_eqn = "G2-2"
                    cs = "G2.1.(a) is used, " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                    AddCalcDetails(cs)
                Else
                    cs = "G2.1.(b) is used, " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                    AddCalcDetails(cs)

                    ' Cv2 = 1 up to 1.1·sqrt(kv·E/Fy). Example: kv = 5.34, Fy = 50 gives 1.1 ×
                    ' 55.65 = 61.2, and a more slender web takes the ratio form.
                    If h_tw <= 1.1 * Sqrt(kV * mE_Young / mFy) Then
                        cv2 = 1.0
                        mVc_eqn = "G2-3"
                    Else
                        cv2 = 1.1 * Sqrt(kV * mE_Young / mFy) / h_tw
                        mVc_eqn = "G2-4"
                    End If

                End If
                ' Vn = 0.6·Fy·Aw·Cv2.
                mVn = 0.6 * mFy * shearArea_General * cv2
            Case "[]"
                kV = 5.0
                h_tw = mS.Depth / mS.tweb
                cv2_G = fnc_G2_cv2(kV, h_tw)
                mVn = 0.6 * mFy * shearArea_General * cv2_G
                cs = "(G4-1)  kv = 5.   h/tw  = " & h_tw.ToString("0.00") & "   Cv2 = " & cv2_G.ToString("0.00")
                AddCalcDetails(cs)
            Case "T"
                cs = "Tee. " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                AddCalcDetails(cs)
                kV = 1.2
                h_tw = mS.Depth / mS.tweb
                cv2_G = fnc_G2_cv2(kV, h_tw)

                mVn = 0.6 * mFy * shearArea_General * cv2_G
            Case "O"
                cs = "Tube/pipe. " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                AddCalcDetails(cs)

                ' Two elastic buckling stresses: one depends on Lv/D and D/t, the other on D/t
                ' alone. The larger governs, capped at 0.6Fy.
                G5_Lv_over_d = 46400.0 / ((Sqrt(mG5_Lv / mS.Depth)) * (mS.Depth / mS.tweb) ^ 1.25)
                cs = "(G5-2a) = " & Format$(G5_Lv_over_d * mcvF, "0.00")
                AddCalcDetails(cs)
                G5_D_over_t = 22620.0 / (Fcr_temp ^ 1.5)
                cs = "(G5-2b) = " & Format$(G5_D_over_t * mcvF, "0.00")
                AddCalcDetails(cs)

                If G5_Lv_over_d > G5_D_over_t Then
                    mVc_eqn = "G5-2a"
                Else
                    mVc_eqn = "G5-2b"
                End If

                Fcr = Max(G5_Lv_over_d, G5_D_over_t)
                If Fcr > 0.6 * mFy Then
                    mVc_eqn = "G5. 0.6Fy"
                End If
                Fcr = Min(Fcr, 0.6 * mFy)
                ' Only half the tube area counts as shear area.
                mVn = Fcr * shearArea_General / 2.0
                cs = "Fcr used = " & Format$(Fcr * mcvF, "0.00") & "  equation = " & mVc_eqn
                AddCalcDetails(cs)
            Case Else
                MsgBox(" Fall through in Shear force (Vn) calculation")
                End
        End Select

        If mIsLRFD Then
            mVn_cap = mPhi_v * mVn
            crc = mchrPhi & "v.Vn  = Vcap ="
        Else
            mVn_cap = mVn / mOmega_v
            crc = "Vn/" & mchrOmega & "  = Vcap = "
        End If
        cs = "Vn = " & Format$(mVn * mcvP, "0.00")
        AddCalcDetails(cs)
        cs = crc & Format$(mVn_cap * mcvP, "0.00")
        AddCalcDetails(cs)

        ' A zero Vn gives the capped ratio directly, without dividing.
        If mVn = 0 Then
            mIR10 = 99.99
        Else
            mIR10 = mVuy / mVn_cap
        End If
        cs = "Vr/Vcap = " & Format$(mVuy / mVn_cap, "0.00") & vbCrLf
        AddCalcDetails(cs)
        If mIR10 > 99.99 Then  'prevents spreadsheet overflow error
            mIR10 = 99.99
        End If

    End Sub
    ''' <summary>
    ''' Cv2 for kv and h/tw. Example with kv = 5, Fy = 50: the limits are 59.2 and 73.8. h/tw = 65
    ''' gives 59.2/65 = 0.911, and h/tw = 80 gives 1.51 × 5 × 29000/(6400 × 50) = 0.684.
    ''' </summary>
    Private Function fnc_G2_cv2(ByVal kv As Double, ByVal h_tw As Double)
        Dim cv2 As Double

        If h_tw <= 1.1 * Sqrt(kv * mE_Young / mFy) Then
            cv2 = 1.0
        ElseIf h_tw <= 1.37 * Sqrt(kv * mE_Young / mFy) Then
            cv2 = 1.1 * Sqrt(kv * mE_Young / mFy) / h_tw
        Else
            cv2 = 1.51 * kv * mE_Young / (h_tw ^ 2 * mFy)
        End If
        Return cv2
    End Function
    ''' <summary>
    ''' Combined check. Rectangular or round HSS with nonzero torsion use H3 in place of H1. Every
    ''' other case uses H1.
    ''' </summary>
    Private Sub Chapt_H()
        Dim cs As String
        cs = "Chapter H"
        AddCalcDetails(cs)


        ' Only RHS and CHS carrying a nonzero torsion take the H3 route, and H3_ may still fall
        ' back to H1_.
        If mS.Shape = "[]" Or mS.Shape = "O" Then
            If mMuz <> 0 Then
                H3_()
            Else
                H1_()
            End If
        Else
            H1_()
        End If

    End Sub
    ''' <summary>
    ''' Alternative dispatch: tees whose flange carries more than 90% of Iy take H2, and everything
    ''' else takes H1, adding H3 for HSS with positive torsion.
    ''' </summary>
    Private Sub Chapt_H_nu()
        Dim cs As String
        cs = "Chapter H"
        AddCalcDetails(cs)
        If mS.Shape = "T" Then
            If (mS.Tflange1 * mS.Bflange1 ^ 3 / 12) / mS.Iyy > 0.9 Then
                H2_()
            Else
                H1_()
            End If
        Else
            H1_()
            If mS.Shape = "[]" Or mS.Shape = "O" Then
                If mMuz > 0 Then
                    H3_()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Combined axial and bending ratios. Tension compares against Pnt_cap, and compression against
    ''' Pnc_cap.
    ''' </summary>
    Private Sub H1_()
        Dim cs As String
        Dim absPu As Double
        Dim cPcap As Double

        absPu = Abs(mPu)


        If mPu < 0 Then
            cPcap = mPnt_cap
        Else

            cPcap = mPnc_cap
        End If

        cs = "H1."
        AddCalcDetails(cs)
        cs = "Pr/Pc = " & Format$(absPu / cPcap, "0.00")
        AddCalcDetails(cs)

        ' Example: P = 100 and Pc = 400 give 0.25 >= 0.2, so IR1 = 0.25 and Mrx/Mcx = 0.5 becomes
        ' 8/9 × 0.5 = 0.444. With P = 40 the ratio is 0.1 and IR1 = 0.05.
        If absPu / cPcap >= 0.2 Then
            mIR1 = absPu / cPcap
            mIR2 = Abs(8 / 9 * mB1_Mux / mMnx_cap)
            mIR3 = Abs(8 / 9 * mB1_Muy / mMny_cap)
            mChaptH_eqn = "H1-1a"
            cs = "Pr/Pc >= 0.2. IRs are;"
            AddCalcDetails(cs)
            cs = "Pr/Pc = " & Format$(mIR1, "0.000")
            AddCalcDetails(cs)
            cs = "8/9 * Mrx/Mcx = " & Format$(mIR2, "0.000")
            AddCalcDetails(cs)
            cs = "8/9 * Mry/Mcy = " & Format$(mIR3, "0.000")
            AddCalcDetails(cs)
            cs = "sum = " & Format$(mIR1 + mIR2 + mIR3, "0.000")
            AddCalcDetails(cs)
        Else
            mIR1 = absPu / (2.0 * cPcap)
            mIR2 = Abs(mB1_Mux / mMnx_cap)
            mIR3 = Abs(mB1_Muy / mMny_cap)
            mChaptH_eqn = "H1-1b"
            cs = "Pr/Pc < 0.2. IRs are;"
            AddCalcDetails(cs)
            cs = "Pr/2.Pc = " & Format$(mIR1, "0.000")
            AddCalcDetails(cs)
            cs = "Mrx/Mcx = " & Format$(mIR2, "0.000")
            AddCalcDetails(cs)
            cs = "Mry/Mcy = " & Format$(mIR3, "0.000")
            AddCalcDetails(cs)
            cs = "sum = " & Format$(mIR1 + mIR2 + mIR3, "0.000") & vbCrLf
            AddCalcDetails(cs)
        End If
    End Sub


    ''' <summary>
    ''' Stress-form check: each required stress is divided by the available stress, and the three
    ''' ratios are summed. Both bending stresses use the smaller elastic modulus of their axis.
    ''' </summary>
    Private Sub H2_()
        'H2 (Iyc/Iy > 0.9)
        'Available stresses (F) and required stresses (f) are used for the code check.
        Dim fra, frbw, frbz As Double        'required stresses for compression and bending
        Dim Fca, Fcbw, Fcbz As Double        'available stresses
        Dim cs As String

        fra = mPu / mS.Area

        frbw = Abs(mB1_Mux / Min(mS.ZmajorTop, mS.ZmajorBot))
        ' The minor-axis stress keeps its sign, unlike the major-axis one.
        frbz = mB1_Muy / Min(mS.ZminorLeft, mS.ZminorRight)

        If mPu < 0 Then
            Fca = Abs(mPnt_cap / mS.Area)
        Else
            Fca = Abs(mPnc_cap / mS.Area)
        End If
        Fcbw = mMnx_cap / Min(mS.ZmajorTop, mS.ZmajorBot)
        Fcbz = mMny_cap / Min(mS.ZminorLeft, mS.ZminorRight)


        cs = "H2. (Iyc/Iy > 0.9)"
        AddCalcDetails(cs)
        cs = "Required stresses."
        AddCalcDetails(cs)


        cs = "fra = " & Format$(fra * mcvF, "0.00")
        AddCalcDetails(cs)
        cs = "frbw = " & Format$(frbw * mcvF, "0.00")
        AddCalcDetails(cs)
        cs = "frbz = " & Format$(frbz * mcvF, "0.00")
        AddCalcDetails(cs)

        cs = "Available stresses."
        AddCalcDetails(cs)
        cs = "Fca = " & Format$(Fca * mcvF, "0.00")
        AddCalcDetails(cs)
        cs = "Fcbw = " & Format$(Fcbw * mcvF, "0.00")
        AddCalcDetails(cs)
        cs = "Fcbz = " & Format$(Fcbz * mcvF, "0.00")
        AddCalcDetails(cs)

        mIR1 = fra / Fca
        mIR2 = frbw / Fcbw
        mIR3 = frbz / Fcbz
        mChaptH_eqn = "H2-1"
        cs = "fra/Fca = " & Format$(mIR1, "0.000")
        AddCalcDetails(cs)
        cs = "rfbw/Fcbw = " & Format$(mIR2, "0.000")
        AddCalcDetails(cs)
        cs = "frbz/Fcbz = " & Format$(mIR3, "0.000")
        AddCalcDetails(cs)
        cs = "sum = " & Format$(mIR1 + mIR2 + mIR3, "0.000")
        AddCalcDetails(cs)
    End Sub


    ''' <summary>
    ''' Torsion of round and rectangular HSS. It finds Fcr and the torsional constant C, giving Tn =
    ''' Fcr·C, factors it, and then either falls back to H1 when Tr/Tc &lt;= 0.2 or sums the
    ''' interaction terms.
    ''' </summary>
    Private Sub H3_()
        Dim crc As String
        Dim Fcr, fcrH3, fcrH3b, CS_DEPTH, CS_TWEB, Lcolz, gJ, lby_H3, Lambda_lb, alambda As Double
        Dim MuzTorsion As Double = Abs(mMuz)
        Dim CS_CA, CS_CT As Double
        Dim absPu As Double = Abs(mPu)
        Dim cPcap As Double
        Dim lSection As String
        Dim cs As String

        If mPu < 0 Then
            cPcap = mPnt_cap
        Else
            cPcap = mPnc_cap
        End If
        lSection = mS.Shape
        If lSection = "O" OrElse lSection = "[]" Then
            cs = "Section H3 Torsion."
            AddCalcDetails(cs)
            CS_DEPTH = mS.Depth
            CS_TWEB = mS.tweb

            Lcolz = mLcolz

            ' gJ = 1.5t enters only the rolled RHS area reduction below.
            gJ = 1.5 * CS_TWEB

            If mS.Shape = "O" Then
                ' Two elastic torsional buckling stresses for round HSS. The larger governs,
                ' capped at 0.6Fy.
                fcrH3 = 35670 / (Sqrt(Lcolz / CS_DEPTH) * (CS_DEPTH / CS_TWEB) ^ 1.25)
                fcrH3b = 17400 / ((CS_DEPTH / CS_TWEB) ^ 1.5)
                Fcr = Max(fcrH3, fcrH3b)
                Fcr = Min(Fcr, 0.6 * mFy)

                'Get C
                CS_CT = Pi * (CS_DEPTH - CS_TWEB) ^ 2 * CS_TWEB / 2
                CS_CA = Pi * (CS_DEPTH - CS_TWEB) ^ 2 / 4
                cs = "Fcr (H3-2a) = " & (fcrH3 * mcvF).ToString("0.0")
                AddCalcDetails(cs)
                cs = "Fcr (H3-2b) = " & (fcrH3b * mcvF).ToString("0.0")
                AddCalcDetails(cs)

            Else
                'RHS HSS
                If mS.Fabricated Then
                    lby_H3 = Max(mS.Depth - 2 * CS_TWEB, mS.Bflange - 2 * CS_TWEB)
                Else
                    lby_H3 = Max(mS.Depth - 3 * CS_TWEB, mS.Bflange - 3 * CS_TWEB)
                End If
                Lambda_lb = lby_H3 / CS_TWEB
                alambda = Sqrt(mE_Young / mFy)
                cs = "h/t for web = " & Lambda_lb.ToString("0.00")
                AddCalcDetails(cs)
                ' The larger flat width over t sets the range. At Fy = 50 the limits are 59.0 and
                ' 73.9, and the elastic form runs up to 260.
                If Lambda_lb <= 2.45 * alambda Then
                    Fcr = 0.6 * mFy
                    cs = "Fcr from (H3-3)"
                    AddCalcDetails(cs)
                ElseIf Lambda_lb <= 3.07 * alambda Then
                    Fcr = 0.6 * mFy * 2.45 * alambda / Lambda_lb
                    cs = "Fcr from (H3-4)"
                    AddCalcDetails(cs)
                ElseIf Lambda_lb < 260 Then
                    Fcr = 0.458 * Pi ^ 2 * mE_Young / Lambda_lb ^ 2
                    cs = "Fcr from (H3-5)"
                    AddCalcDetails(cs)
                Else
                    Fcr = 0
                    cs = "h/t > 260, Fcr=0. (H3-5)"
                    AddCalcDetails(cs)
                End If

                'torsional constant C
                CS_CT = 2 * (mS.Bflange - CS_TWEB) * (CS_DEPTH - CS_TWEB) * _
                        CS_TWEB - 4.5 * (4 - Pi) * CS_TWEB ^ 3
                CS_CA = (CS_DEPTH - CS_TWEB) * (mS.Bflange - CS_TWEB)
                If mS.Fabricated Then
                Else
                    CS_CA = CS_CA - 4 * gJ ^ 2 * ((4 - Pi) / 4)
                End If
            End If
            mS.C_AISCtorsion = CS_CT
            ' Shear stress from torsion over twice the enclosed area times the wall thickness.
            mfv_tor = mMuz / (2 * CS_CA * CS_TWEB)
            cs = "Torsion shear stress = " & Format$(mfv_tor * mcvF, "0.00")
            AddCalcDetails(cs)


            'Tn
            mTn = Fcr * CS_CT

            cs = "Fcr = " & (Fcr * mcvF).ToString("0.0")
            AddCalcDetails(cs)
            cs = "C   = " & (CS_CT * mcvL ^ 3).ToString("0.0")
            AddCalcDetails(cs)
            cs = "Tn  = " & Format$(mTn * mcvM, "0.00")
            AddCalcDetails(cs)
            If mIsLRFD Then
                mT_cap = mPhi_tor * mTn
                crc = mchrPhi & "T.Tn  = Tc ="
            Else
                mT_cap = mTn / mOmega_tor
                crc = "Tn/" & mchrOmega & ".T = Tc = "
            End If

            cs = crc & Format$(mT_cap * mcvM, "0.00") & vbCrLf
            AddCalcDetails(cs)

            ' Small torsion, Tr/Tc <= 0.2, lets H1 decide and overwrites the IR fields with its
            ' terms.
            If MuzTorsion / mT_cap <= 0.2 Then
                cs = "Tr/Tc <= 0.2. Neglect torsion check. Use H1"
                AddCalcDetails(cs)
                H1_()

            Else
                ' Axial and both bending ratios add linearly, while the shear and torsion ratios
                ' add first and are then squared.
                mIR1 = absPu / cPcap
                mIR2 = Abs(mB1_Mux / mMnx_cap) + Abs(mB1_Muy / mMny_cap)
                mIR3 = (mVuy / mVn_cap + MuzTorsion / mT_cap) ^ 2
                mChaptH_eqn = "H3-6"
                cs = "(H3-6)  =  (Pr/Pc + Mrx/Mcx + Mry/Mcy) + (Vr/Vc + Tr/Tc)^2 <= 1.0"
                AddCalcDetails(cs)
                cs = "Pr/Pc = " & Format$(mIR1, "0.000")
                AddCalcDetails(cs)
                cs = "Mrx/Mcx = " & Format$(mB1_Mux / mMnx_cap, "0.000")
                AddCalcDetails(cs)
                cs = "Mry/Mcy= " & Format$(mB1_Muy / mMny_cap, "0.000")
                AddCalcDetails(cs)
                cs = "Vr/Vc  = " & Format$(mVuy / mVn_cap, "0.000")
                AddCalcDetails(cs)
                cs = "Tr/Tc = " & Format$(mMuz / mT_cap, "0.000")
                AddCalcDetails(cs)
                cs = "(Pr/Pc + Mrx/Mcx + Mry/Mcy) = " & Format$(mIR1 + mIR2, "0.000")
                AddCalcDetails(cs)
                cs = "(Vr/Vc +Tr/Tc)^2  = " & Format$(mIR3, "0.000")
                AddCalcDetails(cs)
                cs = "sum = " & Format$(mIR1 + mIR2 + mIR3, "0.000")
                AddCalcDetails(cs)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Flexural-torsional buckling stress for singly symmetric shapes. It finds x0 for channels
    ''' (from a channel built with equal flanges) or y0 otherwise, then r0², H, and Fe = (Fey +
    ''' Fez)/(2H)·(1 − sqrt(1 − 4·Fey·Fez·H/(Fey + Fez)²)). The symmetry-axis term uses Lcolx for
    ''' channels and Lcoly otherwise.
    ''' </summary>
    Private Function fncFe_E4_3() As Double
        Dim csp1 As cSectionProperties
        Dim ro_sqr, eminor, ccey, Hstar, evec, eeo, Pel_y, Pel_t, Pel_z, Pel_temp, sqrTerm As Double
        Dim Lcollimit, cL As Double
        Dim cs As String
        cs = "E4, (E4-3)"
        AddCalcDetails(cs)
        If mS.Shape = "[" Then
            csp1 = New cSectionProperties
            csp1.SetDimensionsByShape("[", mS.Depth, mS.Bflange, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb)
            eminor = csp1.ShearCentreChannelMajor
            Lcollimit = mLcolx
            cL = mS.rxx
            cs = "Axis of symmetry is x-x"
            AddCalcDetails(cs)
        Else
            eminor = 0.0
            Lcollimit = mLcoly
            cL = mS.ryy
            cs = "Axis of symmetry is y-y"
            AddCalcDetails(cs)
        End If

        evec = mS.Depth - mS.Tflange1 / 2 - mS.Tflange2 / 2
        ' Shear-centre height, weighting the flange centroid spacing by the Bf³ share of the top
        ' flange. Equal flanges place it at mid-spacing plus Tf2/2.
        eeo = evec * ((mS.Bflange1 ^ 3) / ((mS.Bflange1 ^ 3) + (mS.Bflange2 ^ 3))) + mS.Tflange2 / 2
        ccey = eeo - mS.xbar
        ' r0² = x0² + y0² + (Ix + Iy)/A, which is why H stays below 1 for any offset shear centre.
        ro_sqr = eminor ^ 2 + ccey ^ 2 + (mS.Ixx + mS.Iyy) / mS.Area

        Hstar = 1.0 - (eminor ^ 2 + ccey ^ 2) / ro_sqr

        ' A zero symmetry-axis length is replaced by 0.01 in, which makes that buckling stress
        ' very large, so it does not govern.
        If Lcollimit = 0.0 Then
            Pel_y = mPi ^ 2 * mE_Young / (0.01 / cL) ^ 2
            cs = "K.L = 0, so a small value of K.L = 0.01 is assumed"

            AddCalcDetails(cs)
        Else
            Pel_y = mPi ^ 2 * mE_Young / (Lcollimit / cL) ^ 2
        End If
        ' Fez uses Lcolz, which is known to exceed Lb here.
        Pel_t = ((mPi ^ 2 * mE_Young * mS.Iwarping / mLcolz ^ 2) + (mGshear * mS.Jtorsion)) / (mS.Area * ro_sqr)

        cs = "xo = " & Format$(eminor * mcvL, "0.00") & "           yo = " & Format$(ccey * mcvL, "0.00") & _
                       "       ro^2=" & Format$(ro_sqr * mcvA, "0.00")
        AddCalcDetails(cs)
        cs = "H = " & Format$(Hstar, "0.00")
        AddCalcDetails(cs)
        cs = "Fey = " & Format$(Pel_y * mcvF, "0.00") & "        Fez=" & Format$(Pel_t * mcvF, "0.00")
        AddCalcDetails(cs)

        Pel_temp = (Pel_y + Pel_t) / (2 * Hstar)
        sqrTerm = 1 - Sqrt(1 - 4 * Pel_y * Pel_t * Hstar / ((Pel_y + Pel_t) ^ 2))

        Pel_z = (Pel_y + Pel_t) / (2 * Hstar) * (1 - Sqrt(1 - 4 * Pel_y * Pel_t * Hstar / ((Pel_y + Pel_t) ^ 2)))

        Return Pel_z

    End Function
    ''' <summary>
    ''' Appends one line and a CRLF to the report.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub
    ''' <summary>
    ''' kc = 4/sqrt(h/t), clamped to 0.35 to 0.76. Examples: h/t = 100 gives 0.4, h/t = 16 gives 1.0
    ''' clamped to 0.76, and h/t = 200 gives 0.283 clamped to 0.35.
    ''' </summary>
    Private Function fncKc(ByRef h As Double, ByRef t As Double) As Single
        Dim k As Single
        k = 4 / (Sqrt(h / t))
        If k < 0.35 Then
            k = 0.35
        End If
        If k > 0.76 Then
            k = 0.76
        End If
        Return k
    End Function

    ''' <summary>
    ''' Effective elastic modulus of an RHS whose compression flange is slender. It replaces that
    ''' flange with width be, finds the new centroid and inertia, and returns the modulus to the
    ''' compression flange. Example for be (rolled, Tf = 0.25, Fy = 50, b/t = 40): 11.56 × (1 −
    ''' 9.15/40) = 8.91.
    ''' </summary>
    Private Function Zeff_RHS(ByRef d1 As Single, ByRef B1 As Single, ByRef Tf As Single, ByRef tw As Single) As Double
        'Effective elastic modulus of an RHS with a slender compression flange (F7-4, F7-5)
        Dim t1, Bm As Double
        Dim a1, a2, a3, Agross, y_c As Double
        Dim Ix_c As Double
        Dim Zxc, Zxt As Double
        Dim H As Double
        Dim be As Double
        Dim cs As String
        If mS.Fabricated Then
            t1 = 2 * tw
        Else
            t1 = 3 * tw
        End If

        Bm = B1 - t1
        H = Bm / Tf


        cs = "Using F7.2 (F7-4 and F7-5) to get effective elastic modulus of RHS"
        AddCalcDetails(cs)
        If mS.Fabricated = False Then
            be = 1.92 * Tf * msqrE_Fy * (1.0 - (0.38 * msqrE_Fy / H))
        Else
            be = 1.92 * Tf * msqrE_Fy * (1.0 - (0.34 * msqrE_Fy / H))
        End If

        a1 = 2 * d1 * tw
        a2 = (B1 - 2 * tw) * Tf
        a3 = be * Tf
        Agross = (a1 + a2 + a3)
        ' Centroid measured from the tension-flange side, where the full tension flange sits at
        ' Tf/2 and the effective flange at d1 − Tf/2.
        y_c = (2 * tw * d1 ^ 2 / 2 + B1 * Tf ^ 2 / 2 + be * Tf * (d1 - Tf / 2)) / Agross
        Ix_c = 2 * tw * d1 ^ 3 / 12 + a1 * (d1 / 2 - y_c) ^ 2 + a2 * Tf ^ 2 / 12 + a2 * (Tf / 2 - y_c) ^ 2 + a3 * Tf ^ 2 / 12 + a3 * (d1 - Tf / 2 - y_c) ^ 2
        Zxc = Ix_c / (d1 - y_c)
        Zxt = Ix_c / y_c


        cs = "Be (F7-4) = " & Format$(be * mcvL, "0.00")
        AddCalcDetails(cs)
        cs = "Modulus to comp flange = " & Format$(Zxc * mcvL ^ 3, "0.00")
        AddCalcDetails(cs)
        cs = "Modulus to tension flange = " & Format$(Zxt * mcvL ^ 3, "0.00")
        AddCalcDetails(cs)
        cs = "Modulus returned = " & Format$(Zxc * mcvL ^ 3, "0.00") & vbCrLf
        AddCalcDetails(cs)
        Return Zxc
    End Function

    ''' <summary>
    ''' Stores gross-section stresses with compression positive. The top fibre takes +Mx/Ztop and
    ''' the bottom −Mx/Zbot, the y-y stress is added to one side and subtracted from the other, and
    ''' the axial stress is added to both. Example: Mx 1000, Z 100, My 200, Zyy 20, P 100, A 10
    ''' gives fmax 30 and fmin −10. Tees get no values.
    ''' </summary>
    Private Sub CalcSectionStresses()
        Dim fby1, fby2 As Double
        Dim f1, f2, ix_fby, iy_fby As Double
        Dim cs As String
        cs = vbCrLf & vbCrLf
        AddCalcDetails(cs)
        cs = "Get section stresses"
        AddCalcDetails(cs)

        mfac = mPu / mS.Area
        Select Case mS.Shape
            Case "I", "[]", "["
                If mS.IsSingleSymmetricI Then
                    ix_fby = mS.Iyy / (mS.Bflange1 / 2)
                    iy_fby = mS.Iyy / (mS.Bflange2 / 2)
                    fby1 = mMuy / ix_fby
                    fby2 = mMuy / iy_fby
                    If mS.CompressionFlangeIs = 1 Then
                        mfbx1 = mMux / mS.ZmajorTop
                        mfbx2 = -mMux / mS.ZmajorBot
                        f1 = mfbx1 + fby1
                        f2 = mfbx2 - fby2
                        cs = "Singly symmetric, top flange in compression"
                        AddCalcDetails(cs)
                        cs = "fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00")
                        AddCalcDetails(cs)
                        cs = "fby1 = " & (f1 * mcvF).ToString("0.00") & ".    fby2 = " & (f2 * mcvF).ToString("0.00")
                        AddCalcDetails(cs)
                    Else
                        mfbx1 = -mMux / mS.ZmajorTop
                        mfbx2 = mMux / mS.ZmajorBot
                        f1 = mfbx1 - fby1
                        f2 = mfbx2 + fby2
                        cs = "Singly symmetric, bottom flange in compression"
                        AddCalcDetails(cs)
                        cs = "fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00")
                        AddCalcDetails(cs)
                        cs = "fby1 = " & (f1 * mcvF).ToString("0.00") & ".    fby2 = " & (f2 * mcvF).ToString("0.00")
                        AddCalcDetails(cs)
                    End If
                Else
                    mfbx1 = mMux / mS.ZmajorTop
                    mfbx2 = -mMux / mS.ZmajorBot
                    mfby = mMuy / mS.Zyy
                    fby1 = mfby
                    fby2 = mfby
                    f1 = mfbx1 + fby1
                    f2 = mfbx2 - fby2
                    cs = "top flange in compression"
                    AddCalcDetails(cs)
                    cs = "fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00")
                    AddCalcDetails(cs)
                    cs = "fby1 = " & (f1 * mcvF).ToString("0.00") & ".    fby2 = " & (f2 * mcvF).ToString("0.00")
                    AddCalcDetails(cs)
                End If
                mf_max = Max(f1 + mfac, (f2 + mfac))
                mf_min = Min(f1 + mfac, f2 + mfac)
            Case "O"

                ' A round tube uses the resultant of both moments over one elastic modulus.
                mfbx1 = Sqrt(mMux ^ 2 + mMuy ^ 2) / mS.Zxx
                mfbx2 = -mfbx1
                mf_max = Max(mfbx1 + mfac, mfbx2 + mfac)
                mf_min = Min(mfbx2 + mfac, mfbx2 + mfac)
        End Select

        If mS.Shape <> "T" Then
            cs = "Axial stress = " & (mfac * mcvF).ToString("0.00")
            AddCalcDetails(cs)
            cs = "Max/Min stresses"
            AddCalcDetails(cs)
            cs = "fmax = " & (mf_max * mcvF).ToString("0.00") & ".    fmin = " & (mf_min * mcvF).ToString("0.00")
            AddCalcDetails(cs)
            cs = "fmax/Fy = " & (mf_max / mFy).ToString("0.00") & ".    fmin/Fy = " & (mf_min / mFy).ToString("0.00")
            AddCalcDetails(cs)

        End If


    End Sub
    ''' <summary>
    ''' Boxes the text in stcMessage and adds it to the warnings collection.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)

        Dim en As stcMessage
        en.Message = wng
        mcWarnings.Add(en)
    End Sub
    ''' <summary>
    ''' Boxes the text in stcMessage and adds it to the errors collection.
    ''' </summary>
    Private Sub AddError(ByRef e As String)

        Dim en As stcMessage
        en.Message = e
        mcErrors.Add(en)

    End Sub

End Class
End Namespace
