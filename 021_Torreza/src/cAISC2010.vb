' Checks a steel member under axial force, two moments and shear against the chapter equations of
' the AISC specification named in the title, producing strengths, interaction ratios and a text
' report. Callers set the section, Fy, loads, lengths, factors and design basis through
' properties, then call Codecheck. Codecheck runs the F13_ limits, optional Appendix_8
' amplification, Chapt_D to Chapt_H in order, and then CalcSectionStresses. Chapters share fields:
' the Chapt_B flags feed the F-methods, and H1_ and H2_ read the capacities stored by Chapt_D,
' Chapt_E and Chapt_F. Each step appends report lines and messages, and results are read through
' properties that apply unit factors.
Option Explicit On


''' <summary>
''' All inputs, intermediate values and report text live in instance fields. Codecheck overwrites
''' results chapter by chapter but never clears mCalcDetails, mcWarnings or mcErrors, so a reused
''' instance keeps adding report text and messages. After an F13_ failure, values from the skipped
''' chapters keep their earlier contents.
''' </summary>
Class cAISC2010

    ''' <summary>
    ''' Section under check. Codecheck reads it on its first report lines, so Section has to be
    ''' assigned before Codecheck is called. GetFlexuralCompactness_RHS also writes EffZxx and
    ''' EffZyy back into this same object.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Yield stress, stored exactly as set and used with E = 29000 in every formula, so it is in
    ''' ksi. It is the divisor in msqrE_Fy and in many limits, so a zero value makes those ratios
    ''' infinite.
    ''' </summary>
    Private mFy As Single
    Private mCmx As Single
    ''' <summary>
    ''' Moment gradient factor that multiplies the inelastic and elastic LTB strengths in F2_2, F4_
    ''' and F5_. The field starts at zero, so the caller sets it before Codecheck; F2_2 adds a
    ''' warning when it is above 1.
    ''' </summary>
    Private mCb As Single
    Private mCmy As Single
    ''' <summary>
    ''' Effective column lengths Kx.L, Ky.L and Kz.L. A zero x or y length makes Chapt_E take Fcr =
    ''' Fy and makes Appendix_8 take B1 = 1 for that axis; mLcolz is only printed.
    ''' </summary>
    Private mLcolx As Single
    ''' <summary>
    ''' Unbraced length. Besides lateral-torsional buckling in the F-methods, it is the length in
    ''' the torsional terms of fncFe_E4_4 and fncFe_E4_5. A zero value makes Chapt_E use Fcr = Fy
    ''' for torsion and makes F2_ skip LTB.
    ''' </summary>
    Private mLb As Single
    Private mLcoly As Single
    Private mLcolz As Single
    Private mMuy As Single
    Private mPu As Single
    Private mMux As Single
    Private mVuy As Single
    ''' <summary>
    ''' When True, Codecheck calls Appendix_8 to amplify the moments; otherwise the raw moments are
    ''' copied to mB1_Mux and mB1_Muy.
    ''' </summary>
    Private mUseAppx8 As Boolean
    ''' <summary>
    ''' Moments after B1 amplification (or unchanged), and the only moments the Chapter H
    ''' interaction uses. CalcSectionStresses and the report's gross stresses still use mMux and
    ''' mMuy.
    ''' </summary>
    Private mB1_Mux As Single
    Private mB1_Muy As Single
    ''' <summary>
    ''' Chooses the report unit text; InputUnits sets it together with the five factors below.
    ''' </summary>
    Private mLoadUnits As String = "US"

    ''' <summary>
    ''' Multipliers applied only when values leave the class, on report lines and read-only
    ''' properties: length, area, force, stress and moment. They are 1 for US. Calculations never
    ''' divide by them, so inputs stay in kip and inch.
    ''' </summary>
    Private mcvL As Single = 1.0
    Private mcvA As Single = 1.0
    Private mcvP As Single = 1.0
    Private mcvF As Single = 1.0
    Private mcvM As Single = 1.0

    ''' <summary>
    ''' After a recognised DesignBasis assignment exactly one of these two is True. Each chapter
    ''' then takes phi times nominal when mIsLRFD is True and nominal over omega otherwise.
    ''' </summary>
    Private mIsLRFD As Boolean = True
    Private mIsASD As Boolean = False
    ''' <summary>
    ''' Text exactly as passed to DesignBasis, printed in the report header. Unrecognised text is
    ''' still stored here, while the two flags stay unchanged.
    ''' </summary>
    Private mDesignMethod As String

    Private mPhiFactersAreSetToOne As Boolean = False    'Were code-defined phi factors modified to be 1?
    Private mUseFullPlasticMoment As Boolean = False

    'LRFD
    Private mPhi_t As Single = 0.9
    ''' <summary>
    ''' LRFD resistance factors that multiply nominal strengths. Chapt_G replaces mPhi_v with 1.0
    ''' for the G2.1(a) case and restores the entry value before it returns.
    ''' </summary>
    Private mPhi_c As Single = 0.9
    Private mPhi_b As Single = 0.9
    Private mPhi_v As Single = 0.9
    'ASD
    Private mOmega_t As Single = 1.67
    ''' <summary>
    ''' ASD safety factors that divide nominal strengths. Inside Chapt_G, mOmega_v is likewise
    ''' switched to 1.5 (or 1.0) and then restored.
    ''' </summary>
    Private mOmega_c As Single = 1.67
    Private mOmega_b As Single = 1.67
    Private mOmega_v As Single = 1.67

    'Variables specific to the section
    Private mFlangeXisC As Boolean   'is the section compact
    ''' <summary>
    ''' x-x element classes from Chapt_B, reset to False at the start of each Chapt_B call. The
    ''' F-methods branch on these flags, and several of them show a message box when no class of an
    ''' element is set.
    ''' </summary>
    Private mFlangeXisNC As Boolean   'is the section non-compact
    Private mFlangeXisSL As Boolean   'is the section slender
    Private mWebXisC As Boolean   'is the section compact
    Private mWebXisNC As Boolean   'is the section non-compact
    Private mWebXisSL As Boolean   'is the section slender

    Private mFlangeYisC As Boolean   'is the flange y-y compact
    Private mFlangeYisNC As Boolean
    Private mFlangeYIsSL As Boolean
    Private mWebYisC As Boolean
    Private mWebYisNC As Boolean
    Private mWebYisSL As Boolean

    ''' <summary>
    ''' Slender-element reduction factors from Chapt_E. mQ_s comes from unstiffened elements
    ''' (flanges, tee stem) and mQ_a from stiffened ones or the round-tube formula; both start at 1
    ''' in each Chapt_E.
    ''' </summary>
    Private mQ_a As Double
    Private mQ_s As Double
    ''' <summary>
    ''' Holds Qs*Qa clipped to at most 1. It scales Fy inside fncFcr, and
    ''' SectionIsSlenderInCompression reports True whenever it is below 1.
    ''' </summary>
    Private mQ_sa As Double      'Reduction factor when designing for Pr<0.2
    ''' <summary>
    ''' Each strength is kept as a nominal value and a _cap value. The _cap value is the available
    ''' strength: phi times nominal for LRFD, or nominal divided by omega for ASD.
    ''' </summary>
    Private mPnt As Double
    Private mPnt_cap As Double
    Private mFcrx As Double
    Private mFcr As Double
    Private mFcry As Double
    Private mPnc As Double
    Private mPnc_cap As Double
    Private mPncx As Double
    Private mPncx_cap As Double
    Private mPncy As Double
    Private mPncy_cap As Double
    Private mMnx As Double
    Private mMnx_cap As Double
    Private mMny As Double
    Private mMny_cap As Double
    Private mVn As Double
    Private mVn_cap As Double
    Private mShearFlowTopFlange As Double    'kips-in/in
    Private mShearFlowBottomFlange As Double    'kips-in/in
    ''' <summary>
    ''' Working stresses from CalcSectionStresses, all computed from unamplified loads. Compressive
    ''' axial stress is positive because mPu is positive in compression.
    ''' </summary>
    Private mfac As Double
    Private mfbx1 As Double
    Private mfbx2 As Double
    Private mfby As Double
    ''' <summary>
    ''' Vu divided by the shear area that Chapt_G picks for the shape.
    ''' </summary>
    Private mFv As Double      'Shear stress
    Private mf_max As Double
    Private mf_min As Double

    ''' <summary>
    ''' Labels of the governing equation for each check, set by the F-methods, Chapt_G and the H
    ''' methods, and returned through the equation properties for display.
    ''' </summary>
    Private mChaptF_eqn As String
    Private mChaptF_eqnY As String
    Private mChaptH_eqn As String
    Private mVc_eqn As String
    ''' <summary>
    ''' Limiting unbraced lengths, written by whichever of F2_2, F4_ or F5_ ran last. The box, round
    ''' and tee checks do not write them.
    ''' </summary>
    Private mLp As Double
    Private mLr As Double
    Private mHaveF13error As Boolean
    ''' <summary>
    ''' Interaction ratios. mIR1 to mIR3 are the axial term and the two bending terms from H1_ or
    ''' H2_; mIR10 is the shear ratio from Chapt_G, capped at 99.99.
    ''' </summary>
    Private mIR2 As Single
    Private mIR1 As Single
    Private mIR3 As Single
    Private mIR5 As Single
    Private mIR4 As Single
    Private mIR6 As Single
    Private mIR8 As Single
    Private mIR7 As Single
    Private mIR10 As Single

    ''' <summary>
    ''' Header line of the report; DesignBasis replaces it with an LRFD or ASD variant.
    ''' </summary>
    Private mTitle As String = "Code check to ANSI/AISC 360-10 : 2010"
    ''' <summary>
    ''' Report text built by AddCalcDetails, one CRLF-terminated line per call; nothing in the class
    ''' clears it.
    ''' </summary>
    Private mCalcDetails As String
    Public ReadOnly Property title As String
        Get
            Return mTitle
        End Get
    End Property
    ''' <summary>
    ''' Collections of stcMessage values added by AddWarning and AddError. The F13_ limit failures
    ''' go to mcErrors, slenderness findings to mcWarnings.
    ''' </summary>
    Private mcErrors As New Collection
    Private mcWarnings As New Collection

    Private mchrOmega As String = "Ω"   'Greek letter
    Private mchrPhi As String = "Φ"      'Greek letter
    Private mchrdelta As String = "δ"

    'Constants
    'NOTE does this constant exist in section properties ? any other code?
    Private Const mE_Young As Double = 29000
    ''' <summary>
    ''' Shear modulus in ksi, used with Jtorsion in the torsional buckling terms.
    ''' </summary>
    Private Const mGshear As Double = 11200
    ''' <summary>
    ''' Pi to eight decimals, used in most buckling formulas; fncFe_E4_2 and F9_ use Math.PI
    ''' instead.
    ''' </summary>
    Private Const mPi As Double = 3.14159265
    'Shared
    Dim msqrE_Fy As Double '=(E/Fy)^0.5

    ''' <summary>
    ''' Only switches Appendix_8 on or off; the B1 values also need Cmx, Cmy, Lcolx and Lcoly.
    ''' </summary>
    Public WriteOnly Property UseAppendix_8() As Boolean
        Set(ByVal value As Boolean)
            mUseAppx8 = value
        End Set
    End Property
    ''' <summary>
    ''' Each factor can be set on its own. A later assignment to PhiOmegaFactorsSetToOne overwrites
    ''' all eight factors, so per-factor values have to be set after it.
    ''' </summary>
    Public Property PhiAISC_t() As Single
        Get
            Return mPhi_t
        End Get
        Set(ByVal value As Single)
            mPhi_t = value
        End Set
    End Property
    Public Property PhiAISC_c() As Single
        Get
            Return mPhi_c
        End Get
        Set(ByVal value As Single)
            mPhi_c = value
        End Set
    End Property
    Public Property PhiAISC_b() As Single
        Get
            Return mPhi_b
        End Get
        Set(ByVal value As Single)
            mPhi_b = value
        End Set
    End Property
    Public Property PhiAISC_v() As Single
        Get
            Return mPhi_v
        End Get
        Set(ByVal value As Single)
            mPhi_v = value
        End Set
    End Property
    Public Property Omega_t() As Single
        Get
            Return mOmega_t
        End Get
        Set(ByVal value As Single)
            mOmega_t = value
        End Set
    End Property
    Public Property Omega_c() As Single
        Get
            Return mOmega_c
        End Get
        Set(ByVal value As Single)
            mOmega_c = value
        End Set
    End Property
    Public Property Omega_b() As Single
        Get
            Return mOmega_b
        End Get
        Set(ByVal value As Single)
            mOmega_b = value
        End Set
    End Property
    Public Property Omega_v() As Single
        Get
            Return mOmega_v
        End Get
        Set(ByVal value As Single)
            mOmega_v = value
        End Set
    End Property
    ''' <summary>
    ''' The getter tests LRFD first, so it returns LRFD whenever mIsLRFD is True. The setter
    ''' compares case-insensitively and, for LRFD or ASD, sets the two flags and the title; any
    ''' other text changes only mDesignMethod.
    ''' </summary>
    Public Property DesignBasis_LRFDorASD() As String
        Get
            Select Case True
                Case mIsLRFD = True
                    Return "LRFD"
                Case mIsASD = True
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
                    mTitle = "Code check to ANSI/AISC 360-10 : 2010 (LRFD)"
                Case "ASD"
                    mIsLRFD = False
                    mIsASD = True
                    mTitle = "Code check to ANSI/AISC 360-10 : 2010 (ASD)"
                Case Else
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Values passed to the other setters are never converted here; this property only sets the
    ''' output multipliers. US in any letter case gives factors of 1. Every other string takes the
    ''' metric factors from a cCodeUnitConvert instance and labels the report SI.
    ''' </summary>
    Public WriteOnly Property InputUnits() As String
        'Input unit is US or SI
        Set(ByVal value As String)
            Dim uc As New cCodeUnitConvert
            Select Case UCase(value)
                Case "US"
                    mcvL = 1
                    mcvA = 1
                    mcvP = 1
                    mcvF = 1
                    mcvM = 1
                    mLoadUnits = "US"
                Case Else           'SI or MKS
                    mcvL = uc.inch_mm
                    mcvA = uc.inch2_mm2
                    mcvP = uc.kip_kN
                    mcvF = uc.ksi_MPa
                    mcvM = uc.kipin_kNm
                    mLoadUnits = "SI"
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Stores the reference. The class reads properties on this same object and, for box shapes,
    ''' writes to it.
    ''' </summary>
    Public WriteOnly Property Section As cSectionProperties
        Set(ByVal value As cSectionProperties)
            mS = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the constant in ksi without applying mcvF.
    ''' </summary>
    Public ReadOnly Property YoungsModulus() As Double
        Get
            Return mE_Young
        End Get
    End Property
    ''' <summary>
    ''' Get returns Fy scaled by mcvF, while Set stores the raw value. With SI factors, a value read
    ''' back therefore differs from the one assigned.
    ''' </summary>
    Public Property Fy() As Single
        Get
            Return mFy * mcvF
        End Get
        Set(ByVal value As Single)
            mFy = value
        End Set
    End Property
    ''' <summary>
    ''' Axial load in kips, positive for compression and negative for tension. Appendix_8 sets B1 =
    ''' 1 for negative values, and H1_ and H2_ then compare against the tension capacity.
    ''' </summary>
    Public WriteOnly Property Paxial() As Double
        Set(ByVal value As Double)
            mPu = value
        End Set
    End Property
    ''' <summary>
    ''' Major-axis moment in kip-in. For tees its sign selects the F9_ branch, and in
    ''' CalcSectionStresses it sets which fibre is compressive.
    ''' </summary>
    Public WriteOnly Property Mxx() As Double
        Set(ByVal value As Double)
            mMux = value
        End Set
    End Property
    Public WriteOnly Property Myy() As Double
        Set(ByVal value As Double)
            mMuy = value
        End Set
    End Property
    ''' <summary>
    ''' Shear in kips along y, used by Chapt_G and by the flange shear flows.
    ''' </summary>
    Public WriteOnly Property Vshear() As Double
        Set(ByVal value As Double)
            mVuy = value
        End Set
    End Property
    Public WriteOnly Property Lb() As Single
        Set(value As Single)
            mLb = value
        End Set
    End Property
    Public WriteOnly Property Lcolx() As Single
        Set(value As Single)
            mLcolx = value
        End Set
    End Property
    Public WriteOnly Property Lcoly() As Single
        Set(value As Single)
            mLcoly = value
        End Set
    End Property
    Public WriteOnly Property Lcolz() As Single
        Set(value As Single)
            mLcolz = value
        End Set
    End Property
    Public WriteOnly Property Cb() As Single
        Set(value As Single)
            mCb = value
        End Set
    End Property
    Public WriteOnly Property Cmx() As Single
        Set(value As Single)
            mCmx = value
        End Set
    End Property
    Public WriteOnly Property Cmy() As Single
        Set(value As Single)
            mCmy = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning False also drops earlier custom values: it restores 0.9 and 1.67 to all eight
    ''' factors. Chapt_G reads the stored flag to keep mOmega_v at 1.0 in its G2.1(a) branch.
    ''' </summary>
    Public WriteOnly Property PhiOmegaFactorsSetToOne As Boolean
        'Set  resistance and safety factors to be 1
        'On initialization  or any time these are set to 0.9/1.67
        Set(value As Boolean)
            mPhiFactersAreSetToOne = value
            If value = True Then
                mPhi_t = 1.0
                mPhi_c = 1.0
                mPhi_b = 1.0
                mPhi_v = 1.0
                mOmega_t = 1.0
                mOmega_c = 1.0
                mOmega_b = 1.0
                mOmega_v = 1.0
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
    Public ReadOnly Property PhiFactorsSetToOne As Boolean
        Get
            Return mPhiFactersAreSetToOne
        End Get
    End Property
    Public Property UseFullPlasticMoment As Boolean
        Set(ByVal value As Boolean)
            mUseFullPlasticMoment = value
        End Set
        Get
            Return mUseFullPlasticMoment
        End Get
    End Property
    ''' <summary>
    ''' Amplified moments from the last Codecheck, scaled to reporting moment units.
    ''' </summary>
    Public ReadOnly Property B1_Mux() As Double
        Get
            Return (mB1_Mux * mcvM)
        End Get
    End Property
    Public ReadOnly Property B1_Muy() As Double
        Get
            Return (mB1_Muy * mcvM)
        End Get
    End Property
    ''' <summary>
    ''' Extreme combined stresses from CalcSectionStresses, scaled by mcvF.
    ''' </summary>
    Public ReadOnly Property FmaxStress() As Double
        Get
            Return (mf_max * mcvF)
        End Get
    End Property
    Public ReadOnly Property FminStress() As Double
        Get
            Return (mf_min * mcvF)
        End Get
    End Property
    Public ReadOnly Property FbxTopActual() As Double
        Get
            Return (mfbx1 * mcvF)
        End Get
    End Property
    Public ReadOnly Property FbxBottomActual() As Double
        Get
            Return (mfbx2 * mcvF)
        End Get
    End Property
    Public ReadOnly Property FbyActual() As Double
        Get
            Return (mfby * mcvF)
        End Get
    End Property
    Public ReadOnly Property FcActual() As Double
        Get
            Return (mfac * mcvF)
        End Get
    End Property
    Public ReadOnly Property FvyActual() As Double
        Get
            Return (mFv * mcvF)
        End Get
    End Property
    ''' <summary>
    ''' Nominal strengths from the last Codecheck. Each getter applies the force or moment factor
    ''' when it is read, so changing InputUnits afterwards changes the values returned.
    ''' </summary>
    Public ReadOnly Property Pnc() As Double
        Get
            Return (mPnc * mcvP)
        End Get
    End Property
    Public ReadOnly Property Pncx() As Double
        Get
            Return (mPncx * mcvP)
        End Get
    End Property
    Public ReadOnly Property Pncy() As Double
        Get
            Return (mPncy * mcvP)
        End Get
    End Property
    Public ReadOnly Property Pnt() As Double
        Get
            Return (mPnt * mcvP)
        End Get
    End Property
    Public ReadOnly Property Mnx() As Double
        Get
            Return (mMnx * mcvM)
        End Get
    End Property
    Public ReadOnly Property Mny() As Double
        Get
            Return (mMny * mcvM)
        End Get
    End Property
    Public ReadOnly Property Pncx_cap() As Double
        Get
            Return (mPncx_cap * mcvP)
        End Get
    End Property
    Public ReadOnly Property Pncy_cap() As Double
        Get
            Return (mPncy_cap * mcvP)
        End Get
    End Property
    Public ReadOnly Property Pnc_cap() As Double
        Get
            Return (mPnc_cap * mcvP)
        End Get
    End Property
    Public ReadOnly Property Pnt_cap() As Double
        Get
            Return (mPnt_cap * mcvP)
        End Get
    End Property
    Public ReadOnly Property Mnx_cap() As Double
        Get
            Return (mMnx_cap * mcvM)
        End Get
    End Property
    Public ReadOnly Property Mny_cap() As Double
        Get
            Return (mMny_cap * mcvM)
        End Get
    End Property
    ''' <summary>
    ''' Available shear strength, converted with the force factor.
    ''' </summary>
    Public ReadOnly Property Vn_cap() As Double
        Get
            Return (mVn_cap * mcvP)
        End Get
    End Property
    ''' <summary>
    ''' Converted to reporting length and narrowed from Double to Single.
    ''' </summary>
    Public ReadOnly Property Lp() As Single
        Get
            Return (mLp * mcvL)
        End Get
    End Property
    Public ReadOnly Property Lr() As Single
        Get
            Return (mLr * mcvL)
        End Get
    End Property
    Public ReadOnly Property FlexureEquationXX() As String
        Get
            Return (mChaptF_eqn)
        End Get
    End Property
    Public ReadOnly Property FlexureEquationYY() As String
        Get
            Return (mChaptF_eqnY)
        End Get
    End Property
    Public ReadOnly Property CodeCheckEquation() As String
        Get
            Return (mChaptH_eqn)
        End Get
    End Property
    Public ReadOnly Property Vc_eqn() As String
        Get
            Return (mVc_eqn)
        End Get
    End Property
    ''' <summary>
    ''' Raw ratios; no unit factor applies.
    ''' </summary>
    Public ReadOnly Property ir1() As Single
        Get
            Return mIR1
        End Get
    End Property
    Public ReadOnly Property ir2() As Single
        Get
            Return mIR2
        End Get
    End Property
    Public ReadOnly Property ir3() As Single
        Get
            Return mIR3
        End Get
    End Property
    Public ReadOnly Property ir4() As Single
        Get
            Return mIR4
        End Get
    End Property
    Public ReadOnly Property ir5() As Single
        Get
            Return mIR5
        End Get
    End Property
    Public ReadOnly Property ir6() As Single
        Get
            Return mIR6
        End Get
    End Property
    Public ReadOnly Property IR7() As Single
        Get
            Return mIR7
        End Get
    End Property
    Public ReadOnly Property IR8() As Single
        Get
            Return mIR8
        End Get
    End Property
    Public ReadOnly Property ir10() As Single
        Get
            Return mIR10
        End Get
    End Property
    Public ReadOnly Property CalculationDetails() As String
        Get
            Return (mCalcDetails)
        End Get
    End Property
    ''' <summary>
    ''' True when F13_ found a proportion limit violated; in that case the strength chapters were
    ''' skipped.
    ''' </summary>
    Public ReadOnly Property HaveF13error() As Boolean
        Get
            Return mHaveF13error
        End Get
    End Property
    ''' <summary>
    ''' Returns the live collection, so items the caller adds or removes change the instance's own
    ''' list.
    ''' </summary>
    Public ReadOnly Property WarningsCollection() As Collection
        Get
            Return mcWarnings
        End Get
    End Property
    Public ReadOnly Property ErrorsCollection() As Collection
        Get
            Return mcErrors
        End Get
    End Property
    ''' <summary>
    ''' Tests the clipped Q. Before any Codecheck the field is zero, so this returns True.
    ''' </summary>
    Public ReadOnly Property SectionIsSlenderInCompression() As Boolean
        Get
            If mQ_sa < 1.0 Then Return True Else Return False
        End Get
    End Property
    ''' <summary>
    ''' Shear flow is stress times length, hence both mcvF and mcvL.
    ''' </summary>
    Public ReadOnly Property ShearFlowTopFlange() As Double
        Get
            Return (mShearFlowTopFlange * mcvF * mcvL)
        End Get
    End Property
    Public ReadOnly Property ShearFlowBottomFlange() As Double
        Get
            Return (mShearFlowBottomFlange * mcvF * mcvL)
        End Get
    End Property
    Public Sub Codecheck()

        AddCalcDetails(mTitle)
        AddCalcDetails("Design method: " & mDesignMethod)
        AddCalcDetails("Units are: " & mLoadUnits)
        ' Only US reports get the units note; SI reports show factor-scaled numbers without one.
        If mLoadUnits = "US" Then AddCalcDetails("kip, inch. Within these code check calcs moment = kip-in")
        AddCalcDetails("Design loads")
        AddCalcDetails("P = " & Format(mPu * mcvP, "0.00"))
        AddCalcDetails("Mx = " & Format(mMux * mcvM, "0.00"))
        AddCalcDetails("My = " & Format(mMuy * mcvM, "0.00"))
        AddCalcDetails("V = " & Format(mVuy * mcvP, "0.00"))
        AddCalcDetails("Section = " & mS.UserDescription & "  Fy=" & Format(mFy * mcvF, "0"))
        If mS.Fabricated Then AddCalcDetails("Welded") Else AddCalcDetails("Rolled")
        If (mS.Shape = "O") Then
            AddCalcDetails("Dia. = " & Format(mS.Depth * mcvL, "0.00") & "  tw = " & Format(mS.tweb * mcvL, "0.00"))
        ElseIf ((mS.Shape = "I") And (mS.IsSingleSymmetricI = True)) Then
            AddCalcDetails("Singly-symmetric I shape")
            AddCalcDetails("D = " & Format(mS.Depth * mcvL, "0.00") & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
            ' Flange 1 is the top flange; only the values 1 and 2 print flange lines.
            Select Case mS.CompressionFlangeIs
                Case 1
                    AddCalcDetails("Bend comp flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00"))
                    AddCalcDetails("Bend tens flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00"))
                Case 2
                    AddCalcDetails("Bend tens flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00"))
                    AddCalcDetails("Bend comp flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00"))
            End Select
        ElseIf (mS.Shape = "T") Then
            AddCalcDetails("Tee shape.  D = " & Format(mS.Depth * mcvL, "0.00") & "   B = " & Format(mS.Bflange * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange * mcvL, "0.00") & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
        Else
            AddCalcDetails("D = " & Format(mS.Depth * mcvL, "0.00") & "   B = " & Format(mS.Bflange * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange * mcvL, "0.00") & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
        End If
        If mPhiFactersAreSetToOne = True Then AddCalcDetails("phi and omega factors = 1")
        AddCalcDetails("Lb = " & Format(mLb * mcvL, "0.00") & "   Kx.L = " & Format(mLcolx * mcvL, "0.00") & "   Ky.L = " & Format(mLcoly * mcvL, "0.00"))
        AddCalcDetails("")
        ' Only the factors of the active design basis are printed.
        If mIsLRFD = True Then
            AddCalcDetails("Resistance factors")
            AddCalcDetails(mchrPhi & ".t = " & mPhi_t & "   " & mchrPhi & ".c = " & mPhi_c & "   " & mchrPhi & ".f = " & mPhi_b & "   " & mchrPhi & ".v = " & mPhi_v)
        Else
            AddCalcDetails("Safety factors")
            AddCalcDetails(mchrOmega & ".t = " & mOmega_t & "   " & mchrOmega & ".c = " & mOmega_c & "   " & mchrOmega & ".f = " & mOmega_b & "   " & mchrOmega & ".v = " & mOmega_v)

        End If
        AddCalcDetails("")
        AddCalcDetails("Gross section stresses under design loads")
        ' These gross stresses use the unamplified moments and the moduli ZmajorTop, ZmajorBot and
        ' Zminor, before any B1 factor is known.
        AddCalcDetails(" fa = " & Format(mPu / mS.Area * mcvF, "0.00"))
        AddCalcDetails(" fbx top = " & Format(mMux / mS.ZmajorTop * mcvF, "0.00"))
        AddCalcDetails(" fbx bot = " & Format(mMux / mS.ZmajorBot * mcvF, "0.00"))
        AddCalcDetails(" fby = " & Format(mMuy / mS.Zminor * mcvF, "0.00") & vbCrLf)
        ' Has to come before F13_ and every chapter, since all of them read msqrE_Fy. For Fy = 50
        ' it is sqrt(580), about 24.08.
        msqrE_Fy = Math.Sqrt(mE_Young / mFy)
        ' F13_ records its own errors; a True result skips all strength chapters.
        mHaveF13error = F13_()
        If mHaveF13error = True Then
            ' F13_ has no tee case, so a T shape never reaches this branch.
            Select Case mS.Shape
                Case "I"
                    AddCalcDetails(" The section proportions are outside limits set in F13.2")
                Case "["
                    AddCalcDetails(" The channel must be compact (Table F1.1 and F2)")
                Case "[]"
                    AddCalcDetails(" Web is slender in flexure, Lambda> lambda_r")
                Case "O"
                    AddCalcDetails(" D/t > 0.45E/Fy")
            End Select
        Else
            'Determine the stresses which act on the section
            If mUseAppx8 Then
                ' Appendix_8 writes mB1_Mux and mB1_Muy itself. The Else branch copies the raw
                ' moments, so Chapt_H can always read these two fields.
                Appendix_8()
            Else
                mB1_Mux = mMux
                mB1_Muy = mMuy
            End If

            ' Order matters. Chapt_D and Chapt_E set mPnt_cap and mPnc_cap, and Chapt_F calls
            ' Chapt_B and sets mMnx_cap and mMny_cap. Chapt_H divides by all four, so it has to
            ' run after them. Chapt_G reads none of their results.
            Chapt_D()
            Chapt_E()
            Chapt_F()
            Chapt_G()
            Chapt_H()
            CalcSectionStresses()

            If (mS.Shape = "I") Or (mS.Shape = "[") Then
                ' q = V*Af*y/Ixx, where y for the top flange is Depth - xbar - Tflange1/2, so xbar
                ' is measured from the bottom face. Example: V = 50, an 8 x 0.5 flange, y = 7.75
                ' and Ixx = 500 give 50*4*7.75/500 = 3.1 kip/in.
                mShearFlowTopFlange = (mVuy * mS.Bflange1 * mS.Tflange1 * (mS.Depth - mS.xbar - (mS.Tflange1 / 2))) / mS.Ixx
                mShearFlowBottomFlange = (mVuy * mS.Bflange2 * mS.Tflange2 * (mS.xbar - (mS.Tflange2) / 2)) / mS.Ixx
                If mLoadUnits = "US" Then
                    AddCalcDetails(vbCrLf & "Shear flow top flange/web (kip/in) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00"))
                    AddCalcDetails("Shear flow bottom flange/web (kip/in) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbCrLf)
                Else
                    AddCalcDetails(vbCrLf & "Shear flow top flange/web (N/mm) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00"))
                    AddCalcDetails("Shear flow bottom flange/web (N/mm) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbCrLf)
                End If

            End If
        End If
    End Sub
    Private Function F13_() As Boolean
        Dim Aflange As Single
        Dim Aweb As Single
        Dim Bcomp As Single
        Dim tcomp As Single
        Dim Iycomp As Double
        Dim haveerror As Boolean = False
        Dim h_T, latbraced_over_r As Single   'h/Tw  , web slenderness
        haveerror = False
        ' fnc_hwebx gives the clear web height, held in latbraced_over_r; h_T is that height over
        ' the web thickness.
        latbraced_over_r = fnc_hwebx()
        h_T = latbraced_over_r / mS.tweb
        Select Case mS.Shape
            Case "I"
                'make certain it does not go over the limits of F13.
                If mS.IsSingleSymmetricI = True Then
                    ' Iyc treats only the compression flange as a rectangle, t*b^3/12, while
                    ' Iminor belongs to the whole section. The ratio is therefore the compression
                    ' flange's share of minor-axis inertia.
                    If mS.CompressionFlangeIs = 1 Then
                        Bcomp = mS.Bflange1
                        tcomp = mS.Tflange1
                    ElseIf mS.CompressionFlangeIs = 2 Then
                        Bcomp = mS.Bflange2
                        tcomp = mS.Tflange2
                    End If
                    Iycomp = tcomp * Bcomp ^ 3 / 12
                    Aflange = tcomp * Bcomp
                    ' Iyc/Iy must lie within 0.1 to 0.9 inclusive; for example, 0.05 or 0.95 sets
                    ' the error.
                    If (0.1 <= Iycomp / mS.Iminor And Iycomp / mS.Iminor <= 0.9) Then
                        'F13-1 OK
                    Else
                        haveerror = True
                        AddError("Iyc/Iy=" & Format(Iycomp / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)")
                        AddCalcDetails("Iyc/Iy=" & Format(Iycomp / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)")
                    End If
                Else
                    Aflange = mS.Bflange * mS.Tflange
                End If
                'Calc stiffener
                Dim a_rw, c As Single
                ' A stricter h/tw limit is built only when stiffeners exist and the web is
                ' slender, above 5.7*sqrt(E/Fy) (137.3 at Fy = 50). Stiffener spacing over clear
                ' web height of at most 1.5 gives 12*sqrt(E/Fy), 289 at Fy = 50. Wider spacing
                ' gives 11600/Fy, 232 at Fy = 50. Otherwise 260 is used.
                If mS.WebStiffenerCentres > 0 And h_T > fncLambda15_rw() Then
                    c = mS.WebStiffenerCentres
                    If c / latbraced_over_r <= 1.5 Then
                        a_rw = 12 * msqrE_Fy
                    Else
                        a_rw = 11600 / mFy
                    End If
                Else
                    'Since the web is not slender, then the code value is large enough to ignore
                    a_rw = 260
                End If
                If h_T > a_rw Then
                    haveerror = True
                    AddError("h/tw > lim (F13.2)")
                    AddCalcDetails("h/tw > lim (F13.2)")
                End If
                ' Web area is clear height times thickness, compared with one flange area; a ratio
                ' above 10 fails.
                Aweb = latbraced_over_r * mS.tweb
                'Get F13-2 limit
                If Aweb / Aflange > 10 Then
                    haveerror = True
                    AddError("aw/af > 10 (F13.2)")
                    AddCalcDetails("aw/af > 10 (F13.2)")
                End If
            Case "["
                'see Table F1.1.
                'NOTE do I just auto-round a bit?
                'Example: flange 6.1 / 0.3 =20.33 while the limit is 20.3
                If mS.Bflange / mS.Tflange > fncLambda10_11_p() Then
                    haveerror = True
                    AddError("[ must have Compact flanges, F2")
                    AddCalcDetails("Section must have Compact flanges, Table F1.1 and F2")
                ElseIf fnc_hwebx() / mS.tweb > fncLambda15_pw() Then
                    haveerror = True
                    AddError("[ must have Compact web, F2")
                    AddCalcDetails("Section must have Compact web, Table F1.1 and F2")
                End If
            Case "[]"
                ' The box web height here comes from fnc_hwebx: depth less both flange thicknesses
                ' and two radii. The limit is 137.3 at Fy = 50.
                If h_T > 5.7 * msqrE_Fy Then
                    haveerror = True
                    AddError("h/tw >5.7.sqr(E/Fy). Slender.")
                    AddCalcDetails("h/tw >5.7.sqr(E/Fy). Slender.")
                End If
            Case "O"
                ' Round tubes use D/t with tweb as the wall thickness; at Fy = 50 the limit
                ' 13050/Fy is 261.
                If (mS.Depth) / (mS.tweb) > (13050 / mFy) Then
                    haveerror = True
                    AddError("D/t > 0.45E/Fy (F8.)")
                    AddCalcDetails("D/t > 0.45E/Fy (F8.)")
                End If
        End Select
        Return haveerror
    End Function
    ''' <summary>
    ''' Clear web depth: total depth less both flange thicknesses and two root radii. Example: D =
    ''' 12, flanges of 0.5 each and radius 0.3 give 12 - 1.6 = 10.4. Many checks divide by this
    ''' value, and it reads Tflange1, Tflange2 and radius even for shapes described by a single
    ''' Tflange.
    ''' </summary>
    Private Function fnc_hwebx() As Double
        Return (mS.Depth - (mS.Tflange1 + mS.Tflange2 + (2 * mS.radius)))
    End Function
    ''' <summary>
    ''' Computes B1 for each axis as max(Cm/(1 - alpha*Pr/Pe1), 1), with alpha = 1 for LRFD and 1.6
    ''' for ASD, and stores the amplified moments; B2 is not used. Pe1 uses E = 29000, the axis
    ''' inertia and the same axis's effective length. Example for LRFD: Cm = 1, Pr = 100 and Pe1 =
    ''' 1000 give 1/0.9 = 1.11. For ASD the same loads give 1/0.84 = 1.19.
    ''' </summary>
    Private Sub Appendix_8()
        AddCalcDetails("Appendix 8. 8.2.1 Multiplier B1 for P-" & mchrdelta & " effects")
        AddCalcDetails("Get B1. B2 is taken as zero")
        Dim alpha As Single
        Dim B1xx, B1yy, Pe_x, Pe_y As Double
        If mIsLRFD Then alpha = 1.0 Else alpha = 1.6
        ' Tension (negative Pr) gets no P-delta amplification, so both B1 values are 1 and the Pe
        ' lines are not printed.
        If mPu < 0 Then
            B1xx = 1
            B1yy = 1
        Else
            ' A zero length would divide by zero in Pe1, so B1 is 1 and Pe_x stays 0 in the
            ' report.
            If mLcolx = 0 Then
                B1xx = 1.0
            Else
                Pe_x = 29000 * 9.86960440108936 * mS.Ixx / mLcolx ^ 2
                ' Math.Max keeps B1 at 1 or more, so a small Cm never reduces the moment.
                B1xx = Math.Max(mCmx / (1 - alpha * mPu / Pe_x), 1.0)
            End If
            If mLcoly = 0 Then
                B1yy = 1.0
            Else
                Pe_y = 29000 * 9.86960440108936 * mS.Iyy / mLcoly ^ 2
                B1yy = Math.Max(mCmy / (1 - alpha * mPu / Pe_y), 1.0)
            End If
            AddCalcDetails("Pel x=" & Format(Pe_x * mcvP, "0.00"))
            AddCalcDetails("Pel y=" & Format(Pe_y * mcvP, "0.00"))
        End If

        ' These amplified moments feed only Chapt_H.
        mB1_Mux = B1xx * mMux
        mB1_Muy = B1yy * mMuy
        AddCalcDetails("B1 (x)=" & Format(B1xx, "0.00"))
        AddCalcDetails("B1 (y)=" & Format(B1yy, "0.00"))
        AddCalcDetails("M(x)= Mrx =" & Format(mB1_Mux * mcvM, "0.00"))
        AddCalcDetails("M(y)= Mry =" & Format(mB1_Muy * mcvM, "0.00") & vbCrLf)
    End Sub
    Private Sub Chapt_C_nu()
        AddCalcDetails("Chapter C")
        AddCalcDetails("Get B1. B2 is taken as zero")
        Dim alpha As Single
        Dim Pe1_x, Pe1_y, B1_x, B1_y As Double
        If mIsLRFD Then alpha = 1.0 Else alpha = 1.6
        If mPu < 0 Then
            B1_x = 1
            B1_y = 1
        Else
            If mLcolx = 0 Then
                B1_x = 1.0
            Else
                Pe1_x = 29000 * mPi ^ 2 * mS.Ixx / mLcolx ^ 2
                B1_x = Math.Max(mCmx / (1 - alpha * mPu / Pe1_x), 1.0)
            End If
            If mLcoly = 0 Then
                B1_y = 1.0
            Else
                Pe1_y = 29000 * mPi ^ 2 * mS.Iyy / mLcoly ^ 2
                B1_y = Math.Max(mCmy / (1 - alpha * mPu / Pe1_y), 1.0)
            End If
            AddCalcDetails("Pe1 x=" & Format(Pe1_x * mcvP, "0.00"))
            AddCalcDetails("Pe1 y=" & Format(Pe1_y * mcvP, "0.00"))
        End If

        AddCalcDetails("B1 (x)=" & Format(B1_x, "0.00"))
        AddCalcDetails("B1 (y)=" & Format(B1_y, "0.00"))
        AddCalcDetails("M(x)= Mrx =" & Format(mB1_Mux * mcvM, "0.00"))
        AddCalcDetails("M(y)= Mry =" & Format(mB1_Muy * mcvM, "0.00") & vbCrLf)

    End Sub
    ''' <summary>
    ''' Tensile yielding on the gross area, Pn = Fy*Ag. Example: Fy = 50 and A = 10 give 500. LRFD
    ''' with phi 0.9 gives 450; ASD gives 500/1.67 = 299.4.
    ''' </summary>
    Private Sub Chapt_D()
        mPnt = mFy * mS.Area
        Dim s As String
        If mIsLRFD Then
            mPnt_cap = mPhi_t * mPnt
            s = mchrPhi & "t.Pn  = "
        Else
            mPnt_cap = mPnt / mOmega_t
            s = "Pnt/" & mchrOmega & " = "
        End If
        AddCalcDetails("Chapter D tension member.")
        AddCalcDetails("Pnt = " & Format(mPnt * mcvP, "0.00"))
        AddCalcDetails(s & Format(mPnt_cap * mcvP, "0.00") & vbCrLf)


    End Sub
    ''' <summary>
    ''' Compression strength. First it finds Q from the shape's slender-element routine. Next it
    ''' computes flexural buckling Fcr about each axis with fncFcr, plus a torsional or
    ''' flexural-torsional Fcr, and for each axis takes the lesser of that axis value and the
    ''' torsional value. Each axis gives Pn = Fcr*Ag; mPnc is the smaller of the two, and the _cap
    ''' values apply phi or omega. For box and round shapes, a Q = 1 Fcr block is printed first as
    ''' reference values.
    ''' </summary>
    Private Sub Chapt_E()
        Dim Fcrx, Fcry, Fe, Fcr As Double
        Dim lLcol As Double
        Dim s As String

        AddCalcDetails("Chapter E compression members.")
        AddCalcDetails("Kx.L/rx = " & Format(mLcolx / mS.rxx, "0.00"))
        AddCalcDetails("Ky.L/ry = " & Format(mLcoly / mS.ryy, "0.00"))
        AddCalcDetails("Kz.L  = " & Format(mLcolz, "0.00"))

        'Warping is important and so is when the x-x buckling is greater than the "LTB"
        If mS.Shape = "[]" Or mS.Shape = "O" Then
            ' Box and round shapes get Q = 1 Fcr values from the larger slenderness ratio and from
            ' E4-4 (round tubes take Fy), and the smaller one is printed. The strength below is
            ' computed again with the actual Q.
            lLcol = Math.Max(mLcolx / mS.rxx, mLcoly / mS.ryy)
            Dim FcrOneFourEq As Double
            Dim FeBuckle As Double
            Dim Fcrmin As Double
            'The effective width approach assumes that the flange/web is
            'slender, even for short spans. Get Fcr at Q=1 for use in E7.2
            If lLcol = 0 Then
                FcrOneFourEq = mFy
            Else
                'E7.2 is based on a multiplied Fcr. Get Fcr at Q=1 for flange/web
                FeBuckle = 29000 * mPi ^ 2 / (lLcol) ^ 2
                FcrOneFourEq = fncFcr(FeBuckle, 1.0)
            End If
            If mLb = 0 Then
                Fcr = mFy
            ElseIf mS.Shape = "O" Then
                'Tubulars unaffected
                Fcr = mFy
            Else
                Fe = fncFe_E4_4(mLb)
                Fcr = fncFcr(Fe, 1.0)
            End If
            Fcrmin = Math.Min(FcrOneFourEq, Fcr)
            AddCalcDetails("Get Fcr for Q=1 in case section is slender (E7.2 (b) uses Fcr based on Q=1)")
            AddCalcDetails("Fcr(E3. buckle) for Q=1 = " & Format(FcrOneFourEq * mcvF, "0.00"))
            AddCalcDetails("Fcr(E4. flex-tor) for Q=1 = " & Format(Fcr * mcvF, "0.00"))
            AddCalcDetails("Fcr(min) for Q=1 = " & Format(Fcrmin * mcvF, "0.00"))
        End If
        ' Reset before the shape routines, so shapes without a routine keep a factor of 1. Tees
        ' set only Qs, so their Qa also stays 1.
        mQ_s = 1.0
        mQ_a = 1.0
        'Get Q (from components)
        Select Case mS.Shape
            Case "I", "["
                GetAxialCompactness_I()
            Case "[]"
                GetAxialCompactness_RHS_iterated()
            Case "O"
                ' Qa applies only from D/t >= 0.11E/Fy, which is 63.8 for Fy = 50.
                If (mS.Depth / mS.tweb) >= (0.11 * mE_Young / mFy) Then
                    ' For round tubes above the limit, Qa falls as D/t rises. Example at Fy = 50
                    ' and D/t = 64: 1102/3200 + 0.667 = 1.011, which the clip below brings back to
                    ' 1.
                    mQ_a = ((1102.0 / (mFy * (mS.Depth / mS.tweb))) + (2 / 3))
                End If
                mQ_s = 1.0
            Case "T"
                GetAxialCompactness_T()
        End Select
        ' Q is clipped to 1 after being printed, so the report shows both the raw and the used
        ' value.
        mQ_sa = mQ_s * mQ_a
        AddCalcDetails("Q = Qs * Qa = " & Format(mQ_sa, "0.000"))
        If mQ_sa > 1.0 Then mQ_sa = 1.0
        AddCalcDetails("Q used = " & Format(mQ_sa, "0.000") & vbCrLf)

        'calculate Fcr for x-x
        Dim Fex, Fey As Double

        AddCalcDetails("Axial, x-x  E3.")
        ' A zero Kx.L means no x-x buckling; Fcr is then Fy without the Q reduction.
        If mLcolx = 0 Then
            Fcrx = mFy
            AddCalcDetails(" Kx.L=0, set Fcrx = Fy = " & Format(mFy * mcvF, "0.00"))
        Else
            ' Elastic buckling stress pi^2*E/(KL/r)^2. For example, KL/r = 100 gives
            ' 29000*9.87/10000, about 28.6 ksi.
            Fex = 29000 * mPi ^ 2 / (mLcolx / mS.rxx) ^ 2
            Fcrx = fncFcr(Fex, mQ_sa)
            AddCalcDetails("Fex = " & Format(Fex * mcvF, "0.00") & "  Fcrx = " & Format(Fcrx * mcvF, "0.00"))
        End If

        'calculate Fcr for y-y
        AddCalcDetails("Axial, y-y  E3.")
        If mLcoly = 0 Then
            Fcry = mFy
            AddCalcDetails(" Ky.L=0, set Fcry = Fy = " & Format(mFy * mcvF, "0.00"))
        Else
            Fey = 29000 * mPi ^ 2 / (mLcoly / mS.ryy) ^ 2
            Fcry = fncFcr(Fey, mQ_sa)
            AddCalcDetails("Fey = " & Format(Fey * mcvF, "0.00") & "  Fcry = " & Format(Fcry * mcvF, "0.00"))
        End If

        'calculate Fcr for torsion / flex-tor
        AddCalcDetails("Flex-torsion  E4.")
        ' A zero Lb is taken as no torsional buckling, with Fcr = Fy.
        If mLb = 0 Then
            Fcr = mFy
            AddCalcDetails(" Kz.L = 0, set Fcr = Fy = " & Format(mFy * mcvF, "0.00"))
        Else
            If mS.Shape = "O" Then
                Fcr = mFy
                AddCalcDetails(" Section is tubular, set Fcr = Fy = " & Format(mFy * mcvF, "0.00"))
            Else
                Select Case mS.Shape
                    Case "I"
                        If mS.IsSingleSymmetricI = True Then
                            Fe = fncFe_E4_5()
                        Else
                            'symmetric is I-H or Wide-flange
                            Fe = fncFe_E4_4(mLb)
                        End If
                    Case "[]"
                        Fe = fncFe_E4_4(mLb)
                    Case "["
                        Fe = fncFe_E4_5()
                    Case "T"
                        Fe = fncFe_E4_2()
                End Select
                Fcr = fncFcr(Fe, mQ_sa)
                AddCalcDetails("Fe (flex-tor)= " & Format(Fe * mcvF, "0.00") & "  Fcr (flex-tor)= " & Format(Fcr * mcvF, "0.00"))
            End If
        End If

        '----------------------------------------------------
        'Get controlling Fcr
        mFcrx = Math.Min(Fcrx, Fcr)
        ' The torsional Fcr caps both axes, so a low torsional value governs Pn about x-x as well
        ' as y-y.
        AddCalcDetails("Fcr(x-x) = " & Format(mFcrx * mcvF, "0.00"))
        mFcry = Math.Min(Fcry, Fcr)
        AddCalcDetails("Fcr(y-y) = " & Format(mFcry * mcvF, "0.00"))
        'Get Pn (nominal compression strength) for each axis
        mPncx = mFcrx * mS.Area
        ' Gross area multiplies Fcr because Q already carries the slender-element reduction.
        mPncy = mFcry * mS.Area
        'Returned capacity is smallest of both axes
        mPnc = Math.Min(mPncx, mPncy)
        ' Per-axis capacities are kept for the Pncx_cap and Pncy_cap properties; Chapt_H uses only
        ' mPnc_cap.
        If mIsLRFD Then
            mPnc_cap = mPhi_c * mPnc
            mPncx_cap = mPhi_c * mPncx
            mPncy_cap = mPhi_c * mPncy
            s = mchrPhi & "c.Pn  = Pc = "
        Else
            mPnc_cap = mPnc / mOmega_c
            mPncx_cap = mPncx / mOmega_c
            mPncy_cap = mPncy / mOmega_c
            s = "Pn/" & mchrOmega & "  = Pc = "
        End If
        AddCalcDetails("Pnx = " & Format(mPncx * mcvP, "0.00") & "   Pny  = " & Format(mPncy * mcvP, "0.00"))
        AddCalcDetails("Pnc = " & Format(mPnc * mcvP, "0.00"))
        AddCalcDetails(s & Format(mPnc_cap * mcvP, "0.00") & vbCrLf)

    End Sub 'Chapter E members
    ''' <summary>
    ''' Flexural-torsional Fe for tees by E4-2. xo is the distance from the centroid to the flange
    ''' mid-thickness, with xbar measured from the face opposite flange 1; ro^2 = xo^2 + (Ix + Iy)/A
    ''' and H = 1 - xo^2/ro^2. The flexural term, held in the local Fex, uses Ky.L/ry. Fez =
    ''' GJ/(A*ro^2) has no warping term. The result is (Fey + Fez)/(2H)*(1 - sqrt(1 -
    ''' 4*Fey*Fez*H/(Fey + Fez)^2)).
    ''' </summary>
    Private Function fncFe_E4_2() As Double
        'Calc Fe for Tee -sections
        'Eq E4-2
        Dim xo, H, Fex, Fez, ro_pow2 As Double
        xo = mS.Depth - (mS.Tflange1 / 2) - mS.xbar
        ro_pow2 = xo ^ 2 + (mS.Ixx + mS.Iyy) / mS.Area
        H = 1 - xo ^ 2 / ro_pow2
        Fex = 29000 * Math.PI ^ 2 / (mLcoly / mS.ryy) ^ 2
        Fez = mGshear * mS.Jtorsion / (mS.Area * ro_pow2)
        fncFe_E4_2 = (Fex + Fez) / (2 * H)
        fncFe_E4_2 = fncFe_E4_2 * (1 - Math.Sqrt(1 - 4 * Fex * Fez * H / (Fex + Fez) ^ 2))
        AddCalcDetails("E4.(b), Eq(E4-2).")
        AddCalcDetails("xo = " & Format(xo * mcvL, "0.00") & "   H = " & Format(H, "0.00"))
        AddCalcDetails("Fcry = " & Format(Fex * mcvF, "0.00") & "   Fcrz = " & Format(Fez * mcvF, "0.00"))
    End Function
    ''' <summary>
    ''' Elastic torsional buckling stress of doubly symmetric members by E4-4: (pi^2*E*Cw/L^2 +
    ''' GJ)/(Ix + Iy), with L the unbraced length passed in. L = 0 would divide by zero, and every
    ''' caller checks Lb = 0 first.
    ''' </summary>
    Private Function fncFe_E4_4(ByRef columnL As Single) As Double
        'Eq (E4-4), doubly symmetric members
        Return (29000 * mPi ^ 2 * mS.Iwarping / (columnL ^ 2) + mGshear * mS.Jtorsion) / (mS.Ixx + mS.Iyy)
    End Function
    ''' <summary>
    ''' Qs for tees from E7.1. The flange uses half its width over its thickness, with limits 0.56
    ''' and 1.03*sqrt(E/Fy). The stem uses full depth over tweb, with limits 0.75 and
    ''' 1.03*sqrt(E/Fy). mQ_s is the smaller result. Example at Fy = 50 with flange b/t = 16, which
    ''' lies between 13.5 and 24.8: Qs = 1.415 - 0.74*16/24.08 = 0.92.
    ''' </summary>
    Private Sub GetAxialCompactness_T()
        'Checking E7.1 to get Q for flange and stem of T.
        Dim b_Tf, DivA As Single
        Dim TeeStemOverTf, Qa_Flange, d_Tw, Qa_Stem As Double

        AddCalcDetails("Checking E7.1 to get Q for flange and stem of T.")

        With mS
            b_Tf = .Bflange1 / 2
            TeeStemOverTf = b_Tf / .Tflange1
            If TeeStemOverTf < (0.56 * Math.Sqrt(mE_Young / mFy)) Then
                Qa_Flange = 1.0
            ElseIf TeeStemOverTf < (1.03 * Math.Sqrt(mE_Young / mFy)) Then
                Qa_Flange = (1.415 - (0.74 * TeeStemOverTf * Math.Sqrt((mFy / mE_Young))))
            Else
                Qa_Flange = 20010 / (mFy * (TeeStemOverTf ^ 2))
            End If
            'Stem has same failure mode as web
            DivA = .Depth
            ' Stem height is taken as the full section depth, flange thickness included.
            d_Tw = DivA / .tweb
            If d_Tw < (0.75 * Math.Sqrt(mE_Young / mFy)) Then
                Qa_Stem = 1.0
            ElseIf d_Tw < (1.03 * Math.Sqrt(mE_Young / mFy)) Then
                Qa_Stem = (1.908 - (1.22 * d_Tw * Math.Sqrt((mFy / mE_Young))))
            Else
                Qa_Stem = 20010 / (mFy * (d_Tw ^ 2))
            End If
        End With
        'Get Q from the two parts
        mQ_s = Math.Min(Qa_Flange, Qa_Stem)
        AddCalcDetails("Flange b/t = " & Format(TeeStemOverTf, "0.00") & "   Qs_f = " & Format(Qa_Flange, "0.00"))
        AddCalcDetails("Stem b/t = " & Format(d_Tw, "0.00") & "   Qs_s = " & Format(Qa_Stem, "0.00"))
    End Sub

    Private Sub GetAxialCompactness_I()
        'Table B4.1
        'Flanges are unstiffened
        'Webs are stiffened
        Dim QsFlange2, QsFlange1 As Double
        Dim Be, Ae As Single          ' effective width(s) of web
        Dim sL As Single
        Dim AeTemp, hw As Double
        Dim flange1_Top_r As Double   'b/t of flange
        Dim flange2_Bot_r As Double   'b/t of flange
        Dim kc As Double
        AddCalcDetails("Checking Table B4.1, cases 1, 2 and 5 for I or [.")
        With mS
            hw = fnc_hwebx()
            ' kc is computed from the web for every section, but fncQs_B4_Cases_1_2 uses it only
            ' when Fabricated is True.
            kc = fncKc(hw, .tweb)
            If .Shape = "I" Then
                'Bisected width is used
                sL = .Bflange1 / 2
                Dim sL2 As Single
                sL2 = .Bflange2 / 2
                flange1_Top_r = sL / .Tflange1
                flange2_Bot_r = sL2 / .Tflange2
                QsFlange1 = fncQs_B4_Cases_1_2(flange1_Top_r, kc)
                QsFlange2 = fncQs_B4_Cases_1_2(flange2_Bot_r, kc)
                AddCalcDetails("flange 1 (top) b/t =" & Format(flange1_Top_r, "0.00") & "  Qs1 = " & Format(QsFlange1, "0.000"))
                AddCalcDetails("flange 2 (bot) b/t =" & Format(flange2_Bot_r, "0.00") & "  Qs2 = " & Format(QsFlange2, "0.000"))
                mQ_s = Math.Min(QsFlange1, QsFlange2)
            Else
                'For channels, assume this section is slender only in the sense of one unstiffened slender-element
                sL = .Bflange
                ' Channels use the full flange width and only the thickness of flange 1.
                flange1_Top_r = sL / .Tflange1
                AddCalcDetails("flange  b/t =" & Format(flange1_Top_r, "0.00"))
                mQ_s = fncQs_B4_Cases_1_2(flange1_Top_r, kc)
            End If
            Dim web_h_t As Double
            web_h_t = hw / .tweb
            AddCalcDetails("web h/t =" & Format(web_h_t, "0.00"))
            '------------------ get Qa ---------------------
            'NOTE all elements have different formulae for deciding when the full width is used
            'For now, make everything follow Cases 2, 7
            If web_h_t >= 1.49 * msqrE_Fy Then
                ' Starts from the gross-area stress, which is positive in compression because mPu
                ' is.
                Dim FtempX As Double
                FtempX = mPu / mS.Area
                Be = fncBe_E7_17(FtempX, hw, .tweb)
                ' A Be equal to hw means the web is fully effective at this stress.
                If Be >= hw Then
                    'use full width for Q = 1
                    AddCalcDetails("Web axial stress is low, Be = h, Qa = 1")
                    mQ_a = 1.0
                Else
                    ' Each pass removes the ineffective strip (hw - Be)*tw from the gross area,
                    ' recomputes f = P/Aeff and finds a new width. It ends when two successive
                    ' widths agree within 1% either way.
                    While True
                        AeTemp = .Area - ((hw - Be) * .tweb)
                        FtempX = mPu / AeTemp
                        Ae = fncBe_E7_17(FtempX, hw, .tweb)
                        If Ae / Be > 0.99 And Ae / Be < 1.01 Or Be / Ae > 0.99 And Be / Ae < 1.01 Then
                            Be = Ae
                            Exit While
                        End If
                        Be = Ae
                    End While
                    ' Qa is the ratio of effective to gross area. For example, A = 20, hw = 30, tw
                    ' = 0.4 and Be = 25 give (20 - 2)/20 = 0.90.
                    mQ_a = (.Area - ((hw - Be) * .tweb)) / .Area
                    AddCalcDetails("Web of I is slender in uniform compression ")
                    AddCalcDetails("Stress iterated, f = Pr/Aeff = " & Format(FtempX * mcvF, "0.00"))
                    AddCalcDetails("Be=" & Format(Be * mcvL, "0.00") & "     Qa = " & Format(mQ_a, "0.000"))
                    AddWarning("Web is slender in uniform compression")

                End If
            Else
                mQ_a = 1.0
                AddCalcDetails("Web of I, [ is non compact in uniform compression")
            End If

        End With
    End Sub
    ''' <summary>
    ''' Qa for box sections. Fabricated boxes deduct two thicknesses from the outside width and
    ''' height, rolled boxes three. Equal flange and web thickness is treated as square: elements
    ''' are classified by 1.12 and 1.4*sqrt(E/Fy) and sized by E7-18. Otherwise classification uses
    ''' the stress-based limit 1.49*sqrt(E/f) and sizing uses E7-17. If either element is slender,
    ''' the effective area is iterated and Qa = Aeff/Ag; mQ_s is left alone.
    ''' </summary>
    Private Sub GetAxialCompactness_RHS_iterated()
        'Table B4.1
        'Flanges are unstiffened
        'Webs are stiffened
        Dim b_t, flange_h_t, web_h_t, A_eff As Double
        Dim hw, dA_flange, dA_web, fWebcomp As Double
        Dim Aeff_temp, test As Double
        Dim is_Qa_web_SL As Boolean = False
        Dim is_Qa_flange_SL As Boolean = False
        Dim BeFlange, Bew, Bef As Double
        AddCalcDetails("Checking TableB4.1, cases 12 and 14 for HSS (RHS).")
        With mS
            If .Fabricated Then
                Bef = .Bflange - (2 * .Tflange)
                hw = .Depth - (2 * .Tflange)
            Else
                'rolled RHS or RHS - special case
                Bef = .Bflange - (3 * .Tflange)
                hw = .Depth - (3 * .Tflange)
            End If
            b_t = Bef / mS.Tflange
            flange_h_t = b_t
            web_h_t = hw / mS.tweb
            ' The gross-area stress starts the check. A negative value (tension) keeps both
            ' elements fully effective in the rectangle branch.
            fWebcomp = mPu / .Area      'Start with gross load
            'Flange
            If (.Tflange = .tweb) Then
                'SHS
                If (flange_h_t <= 1.12 * msqrE_Fy) Then
                    AddCalcDetails("Flange (x-x) is compact in uniform compression")
                ElseIf (flange_h_t <= 1.4 * msqrE_Fy) Then
                    AddCalcDetails("Flange (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Flange (x-x) of HSS (RHS) is slender in uniform compression")
                    is_Qa_flange_SL = True
                End If
                If (web_h_t <= 1.12 * msqrE_Fy) Then
                    AddCalcDetails("Web (x-x) is compact in uniform compression")
                ElseIf (web_h_t <= 1.4 * msqrE_Fy) Then
                    AddCalcDetails("Web (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Web (x-x) of HSS (RHS) is slender in uniform compression")
                    is_Qa_web_SL = True
                End If
            Else
                'Rectangle
                If (fWebcomp < 0) OrElse (flange_h_t <= 1.49 * Math.Sqrt(mE_Young / fWebcomp)) Then
                    ' For a rectangle the limit depends on the acting stress; for example, f = 20
                    ' ksi gives 1.49*sqrt(29000/20) = 56.7.
                    AddCalcDetails("Flange (x-x) is compact in uniform compression (E7.2(a))")
                Else
                    AddCalcDetails("Flange (x-x) of HSS (RHS) is slender in uniform compression")
                    is_Qa_flange_SL = True
                End If
                If (fWebcomp < 0) OrElse (web_h_t <= 1.49 * Math.Sqrt(mE_Young / fWebcomp)) Then
                    AddCalcDetails("Web (x-x) is compact in uniform compression (E7.2(a)")
                Else
                    AddCalcDetails("Web (x-x) of HSS (RHS) is slender in uniform compression")
                    is_Qa_web_SL = True
                End If
            End If

            ' The parenthesised Or is evaluated before the comparison with True, so either slender
            ' element starts the iteration.
            If (is_Qa_flange_SL Or is_Qa_web_SL) = True Then
                'Find Be/b or Be/h
                A_eff = .Area
                'As soon as the nominal Be changes the actual compressive
                'stress on the section changes and so does Be, so iterate.
                While (True)
                    ' Both elements are resized at the current stress on every pass, including one
                    ' classified as not slender; the width functions return the full width when it
                    ' is effective.
                    If (.Tflange = .tweb) Then
                        'SHS & gross
                        BeFlange = fncBe_E7_18(fWebcomp, Bef, .Tflange)
                        Bew = fncBe_E7_18(fWebcomp, hw, .tweb)
                    Else
                        'Rectangle & gross
                        BeFlange = fncBe_E7_17(fWebcomp, Bef, .Tflange)
                        Bew = fncBe_E7_17(fWebcomp, hw, .tweb)
                    End If
                    'For the calc below, get dA (flange and web) instead of "Aeff".
                    dA_flange = (2 * (Bef - BeFlange)) * .Tflange
                    ' Two flanges and two webs each lose (b - be)*t.
                    dA_web = (2 * (hw - Bew)) * .tweb
                    'Now get the value of the new Aeff
                    Aeff_temp = .Area - dA_flange - dA_web
                    ' test compares this pass's effective area with the previous one, which is the
                    ' gross area on the first pass. The loop stops when they differ by less than
                    ' 1%.
                    test = Aeff_temp / A_eff
                    'debugging print out for iteration
                    Debug.Print("Beff= " & BeFlange.ToString("0.00") & "    heff= " & Bew.ToString("0.00"))
                    Debug.Print("dAf= " & (dA_flange).ToString("0.00") & "    dAw= " & dA_web.ToString("0.00"))
                    Debug.Print("Atemp= " & (Aeff_temp).ToString("0.00") & "   test= " & (test).ToString("0.00"))
                    If test > 0.99 And test < 1.01 Or test > 0.99 And test < 1.01 Then
                        ' Qa uses the previous pass's area, which the test shows is within 1% of
                        ' the new one; fWebcomp keeps the final stress for the report.
                        mQ_a = A_eff / .Area
                        A_eff = Aeff_temp
                        fWebcomp = mPu / Aeff_temp
                        Exit While
                    Else
                        fWebcomp = mPu / Aeff_temp
                        A_eff = Aeff_temp
                    End If
                End While
                AddCalcDetails("Stress iterated, f = Pr/Aeff = " & Format(fWebcomp * mcvF, "0.00"))
                AddCalcDetails("Qa = " & Format(mQ_a, "0.000"))
                AddWarning("Web is slender in uniform compression")
            End If
        End With
    End Sub
    Private Sub GetAxialCompactness_RHS(ByRef lFcr As Double)
        'Table B4.1
        'Flanges are unstiffened
        'Webs are stiffened
        Dim b, b_t, flange_h_t, web_h_t As Double
        Dim hw, dA_flange, dA_web As Double
        AddCalcDetails("Checking TableB4.1, cases 12 and 14 for HSS (RHS).")
        With mS
            If .Fabricated Then
                b = .Bflange - (2 * .Tflange)
                hw = .Depth - (2 * .Tflange)
            Else
                'rolled RHS or RHS - special case
                b = .Bflange - (3 * .Tflange)
                hw = .Depth - (3 * .Tflange)
            End If
            dA_flange = 0.0 'var initialization
            dA_web = 0.0
            b_t = b / mS.Tflange
            flange_h_t = b_t
            AddCalcDetails("flange h/t =" & Format(flange_h_t, "0.00"))
            If .Tflange = .tweb Then
                'Square SHS
                If flange_h_t <= (1.12 * msqrE_Fy) Then
                    AddCalcDetails("Flange (x-x) is compact in uniform compression")
                ElseIf (flange_h_t <= (1.4 * msqrE_Fy)) Then
                    AddCalcDetails("Flange (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Flange (x-x) of HSS (RHS) is slender in uniform compression")
                    dA_flange = .Tflange * .Bflange - (.Tflange * fncBe_E7_18(lFcr, b, .Tflange))
                    AddWarning("Flange (x-x) is SL in uniform comp.")
                End If
            Else
                'Rectangular
                If flange_h_t <= 1.49 * msqrE_Fy Then
                    AddCalcDetails("Flange (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Flange (x-x) is slender in uniform compression")
                    dA_flange = .Tflange * .Bflange - mS.Tflange * fncBe_E7_17(lFcr, b, .Tflange)
                    AddWarning("Flange (x-x) is SL in uniform comp.")
                End If
            End If
            web_h_t = hw / .tweb
            AddCalcDetails("web h/t =" & Format(web_h_t, "0.00"))

            '-------------------------------------------------------
            If .Tflange = .tweb Then
                'SHS
                If web_h_t <= 1.12 * msqrE_Fy Then
                    AddCalcDetails("Web (x-x) is compact in uniform compression")
                ElseIf (web_h_t <= 1.4 * msqrE_Fy) Then
                    AddCalcDetails("Web (x-x) is non compact in uniform compression")
                Else
                    dA_web = (hw * .tweb) - (.tweb * fncBe_E7_18(lFcr, hw, .tweb))
                    AddCalcDetails("Web (x-x) is slender in uniform compression")
                    AddWarning("Web (x-x) is SL in uniform compression")
                End If
            Else
                'Rectangular
                If (web_h_t <= 1.49 * msqrE_Fy) Then
                    AddCalcDetails("Web (x-x) is non compact in uniform compression")
                Else
                    AddCalcDetails("Web (x-x) is slender in uniform compression")
                    dA_web = hw * .tweb - .tweb * fncBe_E7_17(lFcr, hw, .tweb)
                    AddWarning("Web (x-x) is SL in uniform compression")
                End If
            End If
            mQ_s = 1.0
            mQ_a = (.Area - (2 * dA_flange) - (2 * dA_web)) / .Area
        End With
    End Sub
    ''' <summary>
    ''' Critical stress by E3-2/E3-3, or by E7-2/E7-3 when Q &lt; 1. When Fe &gt;= 0.44*Q*Fy it is
    ''' inelastic, Fcr = Q*0.658^(Q*Fy/Fe)*Fy; otherwise it is elastic, 0.877*Fe. Example with Fy =
    ''' 50 and Q = 1: Fe = 100 gives 50*0.658^0.5 = 40.6. Fe = 20, below 22, gives 17.5. Fe = 0
    ''' gives 0.
    ''' </summary>
    Private Function fncFcr(ByRef lFe As Double, ByRef Q As Double) As Double
        If lFe >= 0.44 * Q * mFy Then
            fncFcr = Q * (0.658 ^ (Q * mFy / lFe)) * mFy
            AddCalcDetails("Fcr using (E3-2), (E7-2)")
        Else
            fncFcr = 0.877 * lFe
            AddCalcDetails("Fcr using (E3-3), (E7-3)")
        End If
    End Function
    ''' <summary>
    ''' Qs for unstiffened flanges in compression. Welded sections use kc, with limits 0.64 and
    ''' 1.17*sqrt(kc*E/Fy) and the E7-8/E7-9 forms named in the report. Rolled sections use 0.56 and
    ''' 1.03*sqrt(E/Fy) with the E7-5/E7-6 forms. Example, welded with kc = 0.5 and Fy = 50: the
    ''' limits are 10.9 and 19.9, and b/t = 15 gives Qs = 1.415 - 0.65*15/17.03 = 0.84.
    ''' </summary>
    Private Function fncQs_B4_Cases_1_2(ByRef B_T As Double, ByRef kc As Double) As Double
        Dim Qs As Double
        AddCalcDetails("Getting slender element Q for I or [. (Table B4.1 and E7.1)")
        'Table B4.1 Case 1 (I-I sections, [ channels, RS)
        'Table B4.1 Case 2 (I-R sections, [ channels, RS)
        'kc (table B4.1)
        If mS.Fabricated Then
            AddCalcDetails("kc (table B4.1) = " & Format(kc, "0.00"))
            If B_T <= (0.64 * Math.Sqrt(kc * mE_Young / mFy)) Then
                Qs = 1.0
                AddCalcDetails("Welded, flange is noncompact, table B4.1 case 2")
            ElseIf B_T < (1.17 * Math.Sqrt(kc * mE_Young / mFy)) Then
                'E7.1 (a) (i)
                Qs = (1.415 - (0.65 * B_T * Math.Sqrt(mFy / (mE_Young * kc))))
                AddCalcDetails("welded,  b/t = " & Format(B_T, "0.0") & " < 1.17/(E.kc/Fy)^0.5  (E7-8)")
            ElseIf B_T >= (1.17 * Math.Sqrt(kc * mE_Young / mFy)) Then
                Qs = (26200 * kc / (mFy * (B_T ^ 2)))
                AddCalcDetails("welded,  b/t = " & Format(B_T, "0.00") & " > 1.17*(E.kc/Fy)^0.5  (E7-9)")
            Else
                AddCalcDetails("welded,  b/t = " & Format(B_T, "0.00") & " fncQs_B4_Cases_1_2, compactness not set")
            End If
        Else
            If B_T <= (0.56 * msqrE_Fy) Then
                Qs = 1.0
                AddCalcDetails("Rolled, flange is compact, table B4.1 case 1")
            ElseIf B_T < 1.03 * msqrE_Fy Then
                Qs = (1.415 - (0.74 * B_T * Math.Sqrt(mFy / mE_Young)))
                AddCalcDetails("Rolled,  b/t = " & Format(B_T, "0.0") & " < 1.03*(E/Fy)^0.5  (E7-5)")
            ElseIf B_T >= 1.03 * msqrE_Fy Then
                Qs = (20010 / (mFy * (B_T ^ 2)))
                AddCalcDetails("Rolled,  b/t = " & Format(B_T, "0.00") & " > 1.03*(E/Fy)^0.5  (E7-6)")
            Else
                AddCalcDetails("Rolled,  b/t = " & Format(B_T, "0.00") & "  compactness not set")
            End If
        End If
        fncQs_B4_Cases_1_2 = Qs
        AddCalcDetails("Qs = " & Format(Qs, "0.00"))
    End Function
    ''' <summary>
    ''' Flexural strengths about both axes. Chapt_B first classifies the elements. The shape then
    ''' picks the F-method or methods, and the least of the returned limit-state moments is taken.
    ''' Phi or omega turns mMnx and mMny into the _cap values that Chapt_H uses. Each F-method also
    ''' writes the governing equation label.
    ''' </summary>
    Private Sub Chapt_F()
        'Flexural calcs
        'Flexure compactness is worked out on same basis as axial compactness
        'But the equations for Q slender elements differ
        Dim Mnx_Y, Mnx_LTB, Mnx_FLB, Mnx_TFY, Mnx_WLB, Mnx_LB, Mny_Y, Mny_FLB As Double
        Dim s, swithYY As String
        '----------------------- Chapt B -----------------------
        'Get mFlangeIsC,mFlangeIsNC, mFlangeIsS . . .
        Chapt_B()
        AddCalcDetails("Chapter F Flexure")
        Select Case mS.Shape
            Case "I", "["
                'Note check for singly-symmetric
                If mS.IsSingleSymmetricI = True Then
                    If mWebXisSL = False Then
                        F4_(Mnx_Y, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_Y, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    Else
                        F5_(Mnx_Y, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_Y, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    End If
                Else
                    If mFlangeXisC = True And mWebXisC = True Then
                        F2_(Mnx_Y, Mnx_LTB)
                        mMnx = Math.Min(Mnx_Y, Mnx_LTB)
                    ElseIf (mFlangeXisNC = True Or mFlangeXisSL = True) And mWebXisC = True Then
                        'Flange Non-compact or Slender
                        F3_(Mnx_LTB, Mnx_FLB)
                        mMnx = Math.Min(Mnx_LTB, Mnx_FLB)
                    ElseIf (mFlangeXisC = True Or mFlangeXisNC = True Or mFlangeXisSL = True) And (mWebXisC = True Or mWebXisNC = True) Then
                        F4_(Mnx_Y, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_Y, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    ElseIf (mFlangeXisC = True Or mFlangeXisNC = True Or mFlangeXisSL = True) And (mWebXisSL = True) Then
                        'Switch to F5 when web is slender
                        F5_(Mnx_Y, Mnx_LTB, Mnx_FLB, Mnx_TFY)
                        mMnx = Math.Min(Math.Min(Mnx_Y, Mnx_LTB), Math.Min(Mnx_FLB, Mnx_TFY))
                    End If
                End If
                'Chapt F6 minor axis bending
                F6_(Mny_Y, Mny_FLB)
                mMny = Math.Min(Mny_Y, Mny_FLB)
            Case "[]"
                'determine whether the web or flange is slender, then get Fcr.
                F7_("X", Mnx_Y, Mnx_FLB, Mnx_WLB)
                ' F7_ is called once per axis with the same locals; mMnx is taken before the y-y
                ' call overwrites them.
                mMnx = Math.Min(Math.Min(Mnx_Y, Mnx_FLB), Mnx_WLB)
                F7_("Y", Mnx_Y, Mnx_FLB, Mnx_WLB)
                mMny = Math.Min(Math.Min(Mnx_Y, Mnx_FLB), Mnx_WLB)
            Case "O"
                ' Round tubes have no weak axis, so the same strength serves both axes.
                F8_(Mnx_Y, Mnx_LB)
                mMnx = Math.Min(Mnx_Y, Mnx_LB)
                mMny = mMnx 'tubulars
            Case "T"
                'code F9, T-sections
                F9_(Mnx_Y, Mny_Y)
                ' F9_ already returns the least x-x limit state.
                mMnx = Mnx_Y
                mMny = Mny_Y
        End Select
        ' Phi multiplies and omega divides; for example, Mn = 4000 gives 3600 for LRFD and 2395
        ' for ASD.
        If mIsLRFD Then
            mMnx_cap = mPhi_b * mMnx
            s = mchrPhi & "b.Mnx  = Mcx = "
            mMny_cap = mPhi_b * mMny
            swithYY = mchrPhi & "b.Mny  = Mcy = "
        Else
            mMnx_cap = mMnx / mOmega_b
            s = "Mnx/" & mchrOmega & "  = Mcx = "
            mMny_cap = mMny / mOmega_b
            swithYY = "Mny/" & mchrOmega & "  = Mcy = "
        End If
        AddCalcDetails(vbCrLf & "Mnx = " & Format(mMnx * mcvM, "0.00"))
        AddCalcDetails(s & Format(mMnx_cap * mcvM, "0.00") & vbCrLf)

        AddCalcDetails("Mny = " & Format(mMny * mcvM, "0.00"))
        AddCalcDetails(swithYY & Format(mMny_cap * mcvM, "0.00") & vbCrLf)

    End Sub
    Private Sub F2_(ByRef lMnxY As Double, ByRef lMnxLTB As Double)
        '-----------------------------------------------------------------------
        'AISC F2 : Symmetrical shape bent about one axis (so I, H here)
        Dim Eqn As String = ""
        AddCalcDetails("Using F2.")
        'F2-1 (YIELDING)
        lMnxY = mFy * mS.Sxx
        AddCalcDetails("Mn Yield (F2-1) = " & Format(lMnxY * mcvM, "0.00"))
        'if LTB is not considered then just return yielding
        If mLb = 0 Then
            lMnxLTB = lMnxY
            mChaptF_eqn = "F2-1"
            AddCalcDetails("Lb=0, LTB not considered")
            Exit Sub
        End If
        'F2-2 (lateral-torsional-buckling)
        F2_2(lMnxLTB, Eqn)
        mChaptF_eqn = Eqn
    End Sub
    Private Sub F2_2(ByRef lMnxLTB As Double, ByRef eqn As String)
        'lateral torsional buckling
        'F2-2 (lateral-torsional-buckling)
        '--------------------------------------------------------
        'First  = Get L-torsional Buckling length (Lp and Lr)
        Dim Mp, ho, rts, JcXh, Fcr As Double
        Dim term1, term2, term3 As Double
        AddCalcDetails("Using F2.2")
        Mp = mFy * mS.Sxx                    'F2-1 plastic moment
        mLp = fncLpF2_5()                    'F2-5
        '----------------------------------------------------------
        ' Next calc's get Lr (Limiting Laterally Unbraced length
        '   for inelastic lateral torsional buckling)
        ho = mS.Depth - mS.Tflange           'distance between flange centroids
        ' rts^2 = sqrt(Iy*Cw)/Zxx. ho is depth minus one flange thickness, the spacing of the
        ' flange centroids for equal flanges.
        rts = Math.Sqrt(Math.Sqrt(mS.Iyy * mS.Iwarping) / mS.Zxx)   'Get rts (to use in LTB)
        Select Case mS.Shape
            Case "I"
                JcXh = 1   '  c from F2.2 (I sec)
            Case "["
                JcXh = (ho / 2) * Math.Sqrt(mS.Iyy / mS.Iwarping)   ' c from F2.2 (channel case)
        End Select
        ' Lr = 1.95*rts*E/(0.7Fy)*sqrt(Jc/(Zxx*ho) + sqrt((Jc/(Zxx*ho))^2 + 6.76*(0.7Fy/E)^2)),
        ' split into three terms.
        term1 = 1.95 * rts * mE_Young / (0.7 * mFy)
        term2 = mS.Jtorsion * JcXh / (mS.Zxx * ho)
        term3 = Math.Sqrt(term2 + Math.Sqrt(term2 ^ 2 + 6.76 * ((0.7 * mFy / mE_Young) ^ 2)))
        mLr = term1 * term3

        '--------------------------------------------------------
        ' get Fcr and consider when LTB occurs
        If mLb = 0 Then
            Fcr = mFy
            mChaptF_eqn = "F2-0"
        Else
            'Critical elastic stress (F2-4)
            term1 = mCb * mPi ^ 2 * mE_Young / (mLb / rts) ^ 2
            ' Fcr = Cb*pi^2*E/(Lb/rts)^2*sqrt(1 + 0.078*Jc/(Zxx*ho)*(Lb/rts)^2).
            term2 = 1 + 0.078 * mS.Jtorsion * JcXh / (mS.Zxx * ho) * ((mLb / rts) ^ 2)
            Fcr = term1 * Math.Sqrt(term2)
        End If
        AddCalcDetails("F2.2")
        AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
        AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))
        ' Only a warning; the supplied Cb is still used.
        If mCb > 1 Then AddWarning("Default Cb = 1.0 has been overwritten")
        ' Inelastic example: Mp = 5000, 0.7*Fy*Zxx = 3150 (Fy = 50, Zxx = 90), Lp = 80, Lr = 240,
        ' Lb = 160 and Cb = 1 give 5000 - 1850*0.5 = 4075.
        If mLb <= mLp Then
            lMnxLTB = Mp
        ElseIf mLp < mLb And mLb <= mLr Then
            'F2-2. Section F2.2 (b) : inelastic buckling
            lMnxLTB = mCb * (Mp - (Mp - 0.7 * mFy * mS.Zxx) * (mLb - mLp) / (mLr - mLp))
            AddCalcDetails("F2.2(b) Mn = " & Format(lMnxLTB * mcvM, "0.00"))
            lMnxLTB = Math.Min(lMnxLTB, Mp)
            AddCalcDetails("Mn used = " & Format(lMnxLTB * mcvM, "0.00"))
            eqn = "F2-2"
        Else
            ' Elastic range, with Lb beyond Lr.
            lMnxLTB = Fcr * mS.Zxx                                        'elastic LTB
            AddCalcDetails("Fcr = " & Format(Fcr * mcvF, "0.00"))
            AddCalcDetails("F2.2(c) Mn = " & Format(lMnxLTB * mcvM, "0.00"))
            lMnxLTB = Math.Min(lMnxLTB, Mp)
            AddCalcDetails("Mn used = " & Format(lMnxLTB * mcvM, "0.00"))
            eqn = "F2-3"
        End If
        ' When Lb is within Lp, yielding is reported as governing with the label F2-1.
        If mLb <= mLp Then
            AddCalcDetails("Lb<=Lp, LTB not considered")
            eqn = "F2-1"
        Else
            AddCalcDetails("Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & eqn)
        End If

    End Sub
    ''' <summary>
    ''' Lp = 1.76*ry*sqrt(E/Fy); ry = 2 at Fy = 50 gives 84.8.
    ''' </summary>
    Private Function fncLpF2_5() As Double
        fncLpF2_5 = 1.76 * mS.ryy * msqrE_Fy
    End Function
    Private Sub F3_(ByRef lMnxLTB As Double, ByRef lMnxFLB As Double)
        Dim LTBEqn As String = ""
        Dim FLBEqn As String = ""
        Dim Mnc_FLB2, lamda, lambda_pc, lamda_rc As Double

        '---------------------------------------
        AddCalcDetails("F3.")
        'LTB is same formulae as F2.2 (doubly symmetric i-Beams)
        AddCalcDetails("LTB, uses (F2-2).")
        If mLb <= fncLpF2_5() Then
            AddCalcDetails("Lb<=Lp, LTB not considered")
            lMnxLTB = mS.Sxx * mFy
        Else
            F2_2(lMnxLTB, LTBEqn)
        End If
        AddCalcDetails("FLB")
        Mnc_FLB2 = mS.Sxx * mFy
        lamda = 0.5 * mS.Bflange / mS.Tflange
        lambda_pc = fncLambda10_11_p()
        lamda_rc = fncLambda10_11_r()
        ' Example: Mp = 5000, 0.7*Fy*Zxx = 3150, lambda_p = 9.15, lambda_r = 24.08 and lambda = 12
        ' give 5000 - 1850*(2.85/14.93) = 4647.
        If mFlangeXisNC = True Then
            lMnxFLB = Mnc_FLB2 - (Mnc_FLB2 - 0.7 * mFy * mS.Zxx) * (lamda - lambda_pc) / (lamda_rc - lambda_pc)
            FLBEqn = "F3-1"
        ElseIf mFlangeXisSL Then
            lMnxFLB = 26100 * fncKc(fnc_hwebx(), mS.tweb) * mS.Zxx / (lamda ^ 2)
            FLBEqn = "F3-2"
        Else
            MsgBox("sub F3, flange compactness not found.", MsgBoxStyle.Critical)
        End If
        AddCalcDetails("MnxFLB = " & Format(lMnxFLB * mcvM, "0.00"))
        'Find controlling limit state
        If lMnxLTB < lMnxFLB Then
            mChaptF_eqn = LTBEqn
        Else
            mChaptF_eqn = FLBEqn
        End If
    End Sub
    Private Sub F4_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        Dim A_fc, Bf, comppressionTf As Single
        Dim hs, Zcomp, Zten, Iyc As Double
        Dim LTBEqn As String = ""
        Dim FLBEqn As String = ""
        Dim TFEqj As String = ""    '(F4-14)

        '-------------------------------------------------------------------
        ' get F4.1 Yielding
        '-------------------------------------------------------------------
        'Get compression zone and tension zone elastic modulus
        'hc is twice the distance of the centroid to the
        'inner face of the compression flange
        If mS.CompressionFlangeIs = 1 Then
            ' Flange 1 in compression selects the top moduli and flange dimensions; any other
            ' value is treated as flange 2. hs holds hc from the section object.
            Zcomp = mS.ZmajorTop
            Zten = mS.ZmajorBot
            A_fc = mS.Bflange1 * mS.Tflange1
            Bf = mS.Bflange1
            comppressionTf = mS.Tflange1
            hs = mS.AISC2005_hc1
        Else
            Zcomp = mS.ZmajorBot
            Zten = mS.ZmajorTop
            A_fc = mS.Bflange2 * mS.Tflange2
            Bf = mS.Bflange2
            comppressionTf = mS.Tflange2
            hs = mS.AISC2005_hc2
        End If
        'F4.4 Iyc
        Iyc = comppressionTf * (Bf ^ 3) / 12

        Dim FL As Double   'F_L in F4.2
        ' FL depends on Sxt/Sxc through fncFL and lies between 0.5 and 0.7 Fy.
        FL = fncFL(Zten, Zcomp)
        AddCalcDetails("F4.")

        '--------------------------------------------------------------------------------
        '---------------Get lMnxY -------------------------------------------------------
        '--------------------------------------------------------------------------------
        AddCalcDetails("Compression flange yield")
        Dim MycY, MpcY, lamda, lambda_pw, lambda_rw As Double
        Dim Rpc As Double
        MycY = mFy * Zcomp
        ' Mp is capped at 1.6*Fy*Sxc. For example, Sxx = 110 and Zcomp = 100 at Fy = 50 give
        ' min(5500, 8000) = 5500.
        MpcY = Math.Min(mS.Sxx * mFy, 1.6 * Zcomp * mFy)
        lamda = hs / mS.tweb
        ' Singly symmetric webs use the case 16 limits, doubly symmetric webs the case 15 limits.
        If mS.IsSingleSymmetricI = True Then
            lambda_pw = fncLambda16_pw()
            lambda_rw = fncLambda16_rw()
        Else
            lambda_pw = fncLambda15_pw()
            lambda_rw = fncLambda15_rw()
        End If
        'F4-9 and F4-10
        AddCalcDetails("Myc = " & Format(MycY * mcvM, "0.00") & "     Mp = " & Format(MpcY * mcvM, "0.00"))
        ' Rpc = Mp/Myc for a compact web; otherwise it falls linearly to 1 at lambda_rw. Example:
        ' Mp/Myc = 1.1, lambda_pw = 90.5, lambda_rw = 137.3 and hc/tw = 113.9 give 1.1 - 0.1*0.5 =
        ' 1.05.
        If hs / mS.tweb <= lambda_pw Then
            'F4-9
            Rpc = MpcY / MycY
        Else
            'F4-10
            Rpc = MpcY / MycY - (MpcY / MycY - 1) * (lamda - lambda_pw) / (lambda_rw - lambda_pw)
            AddCalcDetails("Rpc = " & Format(Rpc, "0.00"))
            If Rpc > (MpcY / MycY) Then
                Rpc = MpcY / MycY
            End If
            AddCalcDetails("Rpc used = " & Format(Rpc, "0.00"))
        End If

        lMnxY = Rpc * MycY
        mChaptF_eqn = "F4-1"

        AddCalcDetails("Mnx yield (F4-1) = " & Format(lMnxY * mcvM, "0.00"))


        '--------------------------------------------------------------------------------
        ' Get Lateral-Torsional-Buckling  F4.2
        '--------------------------------------------------------------------------------
        AddCalcDetails("LTB F4.2")
        Dim Sterm, J, r_ts, R_pw, c_section, re As Double
        Dim h_o As Double
        h_o = mS.Depth
        ' Sterm is h0, the distance between flange centroids; h_o holds the total depth d used in
        ' F4-11.
        Sterm = h_o - (mS.Tflange1 + mS.Tflange2) / 2
        J = fnc_hwebx()                                         ' web clear depth, not torsion J
        ' aw = hc*tw/(bfc*tfc).
        R_pw = hs * mS.tweb / A_fc
        '-----------------------------------------
        r_ts = Bf / (Math.Sqrt(12 * (Sterm / h_o + (R_pw * (J ^ 2) / (6 * Sterm * h_o)))))    'F4-11
        ' Lp = 1.1*rt*sqrt(E/Fy); rt = 2.5 at Fy = 50 gives 66.2.
        mLp = 1.1 * r_ts * msqrE_Fy                                                           'F4-7
        '-----------------------------------------
        c_section = 1.95 * r_ts * mE_Young / FL
        ' re is sqrt(J/(Sxc*h0)), so c_section*re gives the leading factor of F4-8.
        re = Math.Sqrt(mS.Jtorsion / (Zcomp * Sterm))
        mLr = c_section * re * Math.Sqrt(1 + Math.Sqrt(1 + 6.76 * ((FL * Zcomp * Sterm / (mE_Young * mS.Jtorsion)) ^ 2)))     'F4-8
        AddCalcDetails("rt = " & Format(r_ts * mcvL, "0.00"))
        AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))
        AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
        Dim Fcr, J_stiff As Double
        ' Three LTB ranges. Up to Lp the strength is the yield moment. Up to Lr it drops linearly
        ' from Rpc*Myc toward FL*Sxc, times Cb. Beyond Lr it is Fcr*Sxc. Both buckling results are
        ' capped at Rpc*Myc.
        If mLb <= mLp Then
            lMnxLTB = lMnxY
            AddCalcDetails("Lb<=Lp, LTB not considered")
        ElseIf mLb <= mLr Then
            lMnxLTB = mCb * (Rpc * MycY - (Rpc * MycY - FL * Zcomp) * (mLb - mLp) / (mLr - mLp))
            AddCalcDetails("Mn LTB = " & Format(lMnxLTB * mcvM, "0.00"))
            If lMnxLTB > (Rpc * MycY) Then
                lMnxLTB = (Rpc * MycY)
            End If
            AddCalcDetails("Mn LTB used = (F4-2) =" & Format(lMnxLTB * mcvM, "0.00"))
            LTBEqn = "F4-2"
        Else
            ' F4-5: J is taken as zero when Iyc/Iy is below 0.23.
            If Iyc / mS.Iminor < 0.23 Then
                J_stiff = 0
            Else
                J_stiff = mS.Jtorsion
            End If
            Fcr = mCb * mPi ^ 2 * mE_Young / ((mLb / r_ts) ^ 2) * Math.Sqrt(1 + 0.078 * J_stiff / (Zcomp * Sterm) * ((mLb / r_ts) ^ 2))
            lMnxLTB = Fcr * Zcomp
            AddCalcDetails("Mn LTB = " & Format(lMnxLTB * mcvM, "0.00"))
            If lMnxLTB > (Rpc * MycY) Then
                lMnxLTB = (Rpc * MycY)
            End If
            AddCalcDetails("Mn LTB used = (F4-3) =" & Format(lMnxLTB * mcvM, "0.00"))
            LTBEqn = "F4-3"
        End If
        '--------------------------------------------------------------------------------
        ' MnxFLB is F4.3 Flange local buckling
        '--------------------------------------------------------------------------------
        Dim flambda, lambda_p, lamda_r, L_FLB_yield As Double
        ' L_FLB_yield carries the least moment found so far, and mChaptF_eqn its label.
        L_FLB_yield = lMnxY
        mChaptF_eqn = "F4-1"
        If mLb <= mLp Then
            'LTB not applicable, yielding governs so far
        ElseIf lMnxLTB < lMnxY Then
            L_FLB_yield = lMnxLTB
            mChaptF_eqn = LTBEqn
        End If
        flambda = 0.5 * Bf / comppressionTf
        lambda_p = fncLambda10_11_p()
        ' lambda_r for the flange uses FL, so the welded limit becomes 0.95*sqrt(kc*E/FL).
        lamda_r = fncLambda10_11_r(FL)
        ' A compact flange makes FLB equal to yielding. A noncompact flange drops linearly from
        ' Rpc*Myc to FL*Sxx over lambda_p to lambda_r (F4-12). A slender flange uses the kc form
        ' F4-13, with kc taken from the clear web depth held in J.
        If mFlangeXisC = True Then
            'AISC F4.3.(a), Table B4.1 case 10
            'Flange compact
            lMnxFLB = lMnxY
        ElseIf mFlangeXisNC Then
            'AISC F4.3.(b), Table B4.1 case 10
            lMnxFLB = Rpc * MycY - (Rpc * MycY - FL * mS.Zxx) * (flambda - lambda_p) / (lamda_r - lambda_p)
            FLBEqn = "F4-12"
        ElseIf mFlangeXisSL Then
            'AISC F4.3.(c), Table B4.1 case 10
            lMnxFLB = 26100 * fncKc(J, mS.tweb) * Zcomp / (flambda ^ 2)
            FLBEqn = "F4-13"
        End If
        If mFlangeXisC = True Then
            AddCalcDetails("Flange is compact, FLB not considered")
        Else
            AddCalcDetails("Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & FLBEqn)
        End If
        'Find controlling limit state
        If mFlangeXisC = True Then
            'Flange is compact so FLB is not applicable
        ElseIf lMnxFLB < L_FLB_yield Then
            L_FLB_yield = lMnxFLB
            mChaptF_eqn = FLBEqn
        End If

        '--------------------------------------------------------------------------------
        ' Get Mnx tension flange Yielding F4.4
        '--------------------------------------------------------------------------------
        Dim Mnt, Rpt As Double
        ' Tension-flange yielding applies only when Sxt < Sxc; otherwise this limit state equals
        ' yielding and cannot govern.
        If Zten >= Zcomp Then
            AddCalcDetails("F4.4. Sxt >= Sxc. Tension flange yielding not considered")
            lMnxTFY = lMnxY
        Else
            AddCalcDetails("Tension flange yielding F4.4")
            Mnt = mFy * Zten
            AddCalcDetails("Myt = " & Format(Mnt * mcvM, "0.00"))
            'F4-15, F4-16
            If hs / mS.tweb <= lambda_pw Then
                ' Rpt mirrors Rpc, with Myt = Fy*Sxt in place of Myc.
                Rpt = MpcY / Mnt
            Else
                Rpt = MpcY / Mnt - (MpcY / Mnt - 1) * (lamda - lambda_pw) / (lambda_rw - lambda_pw)
                AddCalcDetails(" hc/tw>lam_pw, Rpt = " & Format(Rpt, "0.00"))
                If Rpt > (MpcY / Mnt) Then
                    Rpt = MpcY / Mnt
                End If
                AddCalcDetails("Rpt used = " & Format(Rpt, "0.00"))
            End If
            lMnxTFY = Rpt * Mnt
            TFEqj = "F4-14"
            AddCalcDetails("Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00") & "    " & TFEqj)
        End If

        '---------------------------------------------------------------------------------
        ' Get least Nominal flexural strength for F4 Singly symm I-beams
        '---------------------------------------------------------------------------------
        If Zten >= Zcomp Then Exit Sub
        ' Reached only when tension-flange yielding applies.
        If lMnxTFY < L_FLB_yield Then
            L_FLB_yield = lMnxTFY
            mChaptF_eqn = TFEqj
        End If

    End Sub
    ''' <summary>
    ''' FL from F4-6, based on Sxt/Sxc: 0.7Fy at or above 0.7, 0.5Fy at or below 0.5, and ratio*Fy
    ''' between. For example, 0.6 at Fy = 50 gives 30. With arguments omitted the ratio is 1, giving
    ''' 0.7Fy.
    ''' </summary>
    Private Function fncFL(Optional ByRef Sxt As Double = 1, Optional ByRef Sxc As Double = 1) As Double
        'F_L from F4-6
        If (Sxt / Sxc >= 0.7) Then
            fncFL = 0.7 * mFy
        ElseIf (Sxt / Sxc <= 0.5) Then
            fncFL = 0.5 * mFy
        Else
            fncFL = ((Sxt / Sxc) * mFy)
        End If
    End Function
    Private Sub F5_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        Dim A_fc, Bf, comppressionTf As Single
        Dim hs As Double
        Dim Rpg, RPG_K As Double  'F5-6
        Dim Zcomp, Zten As Double
        Dim EqnLTB As String = ""
        Dim EqnFLB As String = ""
        Dim TFYLimitState As String = ""
        '-------------------------------------------------------------------
        ' get F5.1 Yielding
        '-------------------------------------------------------------------
        If mS.CompressionFlangeIs = 1 Then
            Zcomp = mS.ZmajorTop
            Zten = mS.ZmajorBot
            A_fc = mS.Bflange1 * mS.Tflange1
            Bf = mS.Bflange1
            comppressionTf = mS.Tflange1
            hs = mS.AISC2005_hc1
        Else
            Zcomp = mS.ZmajorBot
            Zten = mS.ZmajorTop
            A_fc = mS.Bflange2 * mS.Tflange2
            Bf = mS.Bflange2
            comppressionTf = mS.Tflange2
            hs = mS.AISC2005_hc2
        End If
        AddCalcDetails("F5.")
        'Get Rpg (F5-6), aw not to exceed 10
        RPG_K = hs * mS.tweb / A_fc
        ' aw is capped at 10 before use.
        If RPG_K > 10 Then RPG_K = 10
        ' Rpg = 1 - aw/(1200 + 300aw)*(hc/tw - 5.7*sqrt(E/Fy)), at most 1. Example at Fy = 50 with
        ' aw = 2 and hc/tw = 160: 1 - (2/1800)*22.7 = 0.975.
        Rpg = 1 - (RPG_K / (1200 + 300 * RPG_K) * (hs / mS.tweb - (5.7 * msqrE_Fy)))
        AddCalcDetails("Rpg calc = " & Format(Rpg, "0.00"))
        If Rpg > 1.0 Then
            Rpg = 1.0
        End If
        AddCalcDetails("Rpg used = " & Format(Rpg, "0.00"))

        lMnxY = Rpg * mFy * Zcomp
        AddCalcDetails("Mnx Yield = " & Format(lMnxY * mcvM, "0.00"))

        '--------------------------------------------------------------------------------
        ' Get Mcrx, Lateral-Torsional-Buckling
        '--------------------------------------------------------------------------------
        Dim F_temp As Double
        Dim rts, J, R_pw, Sterm, h_o As Double
        h_o = mS.Depth
        Sterm = h_o - (mS.Tflange1 + mS.Tflange2) / 2
        J = fnc_hwebx()
        R_pw = hs * mS.tweb / A_fc
        rts = Bf / (Math.Sqrt(12 * (Sterm / h_o + (R_pw * (J ^ 2) / (6 * Sterm * h_o)))))
        mLp = 1.1 * rts * msqrE_Fy
        ' Lr = pi*rt*sqrt(E/0.7Fy); rt = 2.5 at Fy = 50 gives 2.5*pi*28.8 = 226.
        mLr = mPi * rts * Math.Sqrt(mE_Young / (0.7 * mFy))
        AddCalcDetails("rt = " & Format(rts * mcvL, "0.00"))
        AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
        AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))
        ' Fcr is Fy up to Lp, then drops linearly by 0.3Fy up to Lr (F5-3, times Cb), then follows
        ' elastic F5-4; both forms are capped at Fy.
        If mLb <= mLp Then
            F_temp = mFy
            AddCalcDetails("Lb<=Lp, LTB not considered")
        ElseIf mLb <= mLr Then
            'F5-3. inelastic lateral-torsional buckling
            F_temp = mCb * (mFy - 0.3 * mFy * (mLb - mLp) / (mLr - mLp))
            If F_temp > mFy Then F_temp = mFy
            EqnLTB = "F5-3"
        ElseIf mLb > mLr Then
            'F5-4. elastic lateral-torsional buckling
            F_temp = mCb * mPi ^ 2 * mE_Young / (mLb / rts) ^ 2
            If F_temp > mFy Then F_temp = mFy
            EqnLTB = "F5-4"
        Else
            MsgBox("cAISC2010, fall through in F5, LTB", MsgBoxStyle.Critical)
        End If
        ' With Lb <= Lp this equals yielding, Rpg*Fy*Sxc.
        lMnxLTB = Rpg * F_temp * Zcomp
        If mLb > mLp Then AddCalcDetails("Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & EqnLTB)

        '--------------------------------------------------------------------------------
        ' MnxFLB is F5.3 Flange local buckling
        '--------------------------------------------------------------------------------
        Dim flambda As Double
        Dim lambda_pf, lamda_rf As Double
        Dim L_FLB_yield As Double
        L_FLB_yield = lMnxY
        'F5-1
        mChaptF_eqn = "F5-1"
        If mLb <= mLp Then
            'LTB not applicable
        Else
            If lMnxLTB < L_FLB_yield Then
                L_FLB_yield = lMnxLTB
                mChaptF_eqn = EqnLTB
            End If
            L_FLB_yield = lMnxLTB
            mChaptF_eqn = EqnLTB
        End If
        'Now do the flb
        flambda = 0.5 * Bf / comppressionTf
        lambda_pf = fncLambda10_11_p()
        ' lambda_r for the flange uses FL from the same pair of moduli.
        lamda_rf = fncLambda10_11_r(fncFL(Zten, Zcomp))
        ' FLB Fcr: Fy for a compact flange, a linear drop of up to 0.3Fy over lambda_p to lambda_r
        ' for a noncompact one (F5-8), and the kc form for a slender one (F5-9).
        If mFlangeXisC = True Then
            'Flange compact
            F_temp = mFy
            EqnFLB = "F5-07"
        ElseIf mFlangeXisNC = True Then
            F_temp = mFy - 0.3 * mFy * (flambda - lambda_pf) / (lamda_rf - lambda_pf)
            EqnFLB = "F5-8"
        ElseIf mFlangeXisSL = True Then
            F_temp = 26100 * fncKc(J, mS.tweb) / (flambda ^ 2)
            EqnFLB = "F5-9"
        Else
            MsgBox("cAISC2010, fall through in F5, FLB", MsgBoxStyle.Critical)
        End If

        lMnxFLB = Rpg * F_temp * Zcomp
        If mFlangeXisC = True Then
            AddCalcDetails("Flange is compact, FLB not considered")
        Else
            AddCalcDetails("Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & EqnFLB)
            If lMnxFLB < L_FLB_yield Then mChaptF_eqn = EqnFLB
        End If


        '--------------------------------------------------------------------------------
        ' Get Mnx tension flange Yielding F5.10
        '--------------------------------------------------------------------------------
        If Zten >= Zcomp Then
            AddCalcDetails("Sxt >= Sxc. Tension flange yielding not considered")
            lMnxTFY = lMnxY
        Else
            AddCalcDetails("Tension flange yielding F5.10")
            ' F5-10 takes Fy*Sxt with no Rpt factor.
            lMnxTFY = mFy * Zten
            TFYLimitState = "F5-10"
            AddCalcDetails("Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00"))
        End If

        '---------------------------------------------------------------------------------
        ' Get least Nominal flexural strength for F5 Singly symm I-beams
        '---------------------------------------------------------------------------------
        If Zten >= Zcomp Then Exit Sub
        If lMnxTFY < L_FLB_yield Then
            L_FLB_yield = lMnxTFY
            mChaptF_eqn = TFYLimitState
        End If
    End Sub
    Private Sub F6_(ByRef lMnyY As Double, ByRef lMnyFLB As Double)
        'F6, minor axis
        Dim Bof As Single
        Dim Bofc1, Bofc2, Bof1, Bof2 As Single
        Dim lambda_p, lamda_r As Double
        Dim string_a As String = ""
        AddCalcDetails("F6. minor axis bending")

        'F6.1 yielding
        AddCalcDetails("F6.1 yeilding  (F6-1)")

        lMnyY = mFy * mS.Syy
        AddCalcDetails("Mny yield (Fy*Plastic mod (y-y)) = " & Format(lMnyY * mcvM, "0.00"))
        AddCalcDetails("1.6*Fy*Elastic mod (y-y) = " & Format(1.6 * mFy * mS.Zyy * mcvM, "0.00"))
        'Yield limit not to exceed 1.6*Fy*Sy
        If lMnyY > 1.6 * mFy * mS.Zyy Then lMnyY = 1.6 * mFy * mS.Zyy
        ' Example: Syy = 30, Zyy = 18 and Fy = 50 give 1500 against 1.6*50*18 = 1440, so 1440 is
        ' used.
        AddCalcDetails("Mny yield used = " & Format(lMnyY * mcvM, "0.00"))
        'F6.2 Flange local buckling (FLB)
        If mS.Shape = "I" Then
            Bofc1 = mS.Bflange1 / 2
            Bofc2 = mS.Bflange2 / 2
            Bof1 = Bofc1 / mS.Tflange1
            Bof2 = Bofc2 / mS.Tflange2
            If Bof1 > Bof2 Then
                Bof = Bof1
            Else
                Bof = Bof2
            End If
        Else
            'Channel bent about y-y
            Bofc1 = mS.Bflange1
            Bof = Bofc1 / mS.Tflange1
        End If
        ' lambda_p and lambda_r are the same flange limits as for x-x, with lambda_r using the
        ' default FL of 0.7Fy.
        lambda_p = fncLambda10_11_p()
        lamda_r = fncLambda10_11_r()
        AddCalcDetails("lam = " & Format(Bof, "0.00"))
        AddCalcDetails("lam_pf = " & Format(lambda_p, "0.00"))
        AddCalcDetails("lam_rf = " & Format(lamda_r, "0.00"))
        If mFlangeYisC Then
            'Compact
            lMnyFLB = lMnyY
        ElseIf mFlangeYisNC Then
            'Non compact
            lMnyFLB = lMnyY - (lMnyY - 0.7 * mFy * mS.Zyy) * (Bof - lambda_p) / (lamda_r - lambda_p)
            string_a = "(F6-2)"
        ElseIf mFlangeYIsSL Then
            lMnyFLB = 20010 / (Bof ^ 2) * mS.Zyy
            string_a = "(F6-3)"
        Else
            MsgBox("cAISC2010, fall through in F6, FLB", MsgBoxStyle.Critical)
        End If
        'Get limit state
        If mFlangeYisC Then
            AddCalcDetails("flange is compact, FLB not considered, use (F6-1)")
            mChaptF_eqnY = "(F6-1)"
        Else
            AddCalcDetails("Mny FLB = " & Format(lMnyFLB * mcvM, "0.00") & "    " & string_a)
            If lMnyFLB < lMnyY Then mChaptF_eqnY = string_a
        End If
    End Sub
    ''' <summary>
    ''' Box-section flexure about one axis. For Y, flange and web swap roles: width and depth trade
    ''' places, and the thicknesses and class flags switch to the y-y set. Yielding is Fy times the
    ''' plastic modulus. A noncompact flange uses F7-2, a slender flange Fy times the effective
    ''' modulus from Zeff_RHS (F7-3), and a noncompact web F7-5, each capped at yielding. The label
    ''' goes to mChaptF_eqn or mChaptF_eqnY.
    ''' </summary>
    Private Sub F7_(ByRef axisX_Y As String, ByRef lMnY As Double, ByRef lMnFLB As Double, ByRef lMnWLB As Double)
        Dim eqnF7_6a As String = ""
        Dim stringc As String = ""
        Dim stringb As Double
        Dim hc, c, tw, tf, Sx, Ze, Se As Double
        Dim Mnc_FLB2 As Double
        Dim wchFlangeIsC, wchFlangeIsNC, wchFlangeIsSL As Boolean
        Dim wchWebIsC, wchWebIsNC, wchWebIsSL As Boolean

        AddCalcDetails("F7. Flexure axis is " & axisX_Y)
        Select Case UCase(axisX_Y)
            Case "X"
                Sx = mS.Sxx
                Ze = mS.Zxx
                Se = mS.EffZxx
                ' pass flange and web widths into vars "c" and "hc"
                If mS.Fabricated Then
                    ' Fabricated boxes deduct two wall thicknesses and rolled ones three to get
                    ' the flat widths.
                    c = mS.Bflange - 2 * mS.tweb
                    hc = mS.Depth - 2 * mS.Tflange
                Else
                    c = mS.Bflange - 3 * mS.tweb
                    hc = mS.Depth - 3 * mS.Tflange
                End If
                tf = mS.Tflange
                tw = mS.tweb
                wchFlangeIsC = mFlangeXisC
                wchFlangeIsNC = mFlangeXisNC
                wchFlangeIsSL = mFlangeXisSL
                wchWebIsC = mWebXisC
                wchWebIsNC = mWebXisNC
                wchWebIsSL = mWebXisSL
            Case "Y"
                Sx = mS.Syy
                Ze = mS.Zyy
                Se = mS.EffZyy
                If mS.Fabricated Then
                    c = mS.Depth - 2 * mS.Tflange
                    hc = mS.Bflange - 2 * mS.tweb
                Else
                    c = mS.Depth - 3 * mS.Tflange
                    hc = mS.Bflange - 3 * mS.tweb
                End If
                tf = mS.tweb
                tw = mS.Tflange
                wchFlangeIsC = mFlangeYisC
                wchFlangeIsNC = mFlangeYisNC
                wchFlangeIsSL = mFlangeYIsSL
                wchWebIsC = mWebYisC
                wchWebIsNC = mWebYisNC
                wchWebIsSL = mWebYisSL
        End Select
        lMnY = mFy * Sx
        Mnc_FLB2 = lMnY
        eqnF7_6a = "F7-1"
        ' With both elements compact, all three limit states equal yielding.
        If wchFlangeIsC = True And wchWebIsC = True Then
            AddCalcDetails("Section is compact, FLB and WLB are not considered")
            Select Case UCase(axisX_Y)
                Case "X"
                    mChaptF_eqn = "F7-1"
                Case "Y"
                    mChaptF_eqnY = "F7-1"
            End Select
            lMnFLB = lMnY
            lMnWLB = lMnY
        Else
            '---------------- Get local buckling FLB-------------------
            If wchFlangeIsC = True Then
                lMnFLB = lMnY                   '(F7-1)
            ElseIf wchFlangeIsNC = True Then
                'F7-2 = Non-compact flange
                lMnFLB = Mnc_FLB2 - (Mnc_FLB2 - mFy * Ze) * (3.57 * (c / tf) * Math.Sqrt(mFy / mE_Young) - 4)
                ' F7-2 example: c/tf = 32 at Fy = 50 gives 3.57*32/24.08 - 4 = 0.744. With Mp =
                ' 1000 and Fy*S = 850, Mn = 1000 - 150*0.744 = 888. The cap keeps Mn at Mp when
                ' the bracket turns negative.
                If lMnFLB > Mnc_FLB2 Then lMnFLB = Mnc_FLB2
                eqnF7_6a = "F7-2"
            ElseIf wchFlangeIsSL = True Then
                'Slender flange, effective section modulus
                lMnFLB = mFy * Se      'F7-3
                eqnF7_6a = "F7-3"
            Else
                MsgBox("cAISC2010, fall through in F7, FLB", MsgBoxStyle.Critical)
            End If
            ' stringb holds the smaller of FLB and yielding, so the web check below can tell
            ' whether WLB governs.
            If wchFlangeIsC = True Then
                AddCalcDetails("Flange is compact, FLB not applied")
                stringb = Mnc_FLB2
                stringc = "F7-1"
            ElseIf lMnFLB < lMnY Then
                stringb = lMnFLB
                stringc = eqnF7_6a
            Else
                stringb = lMnY
                stringc = "F7-1"
            End If
            '-------------------------------------------------
            'Do the web

            If wchWebIsC = True Then
                lMnWLB = lMnY
            ElseIf wchWebIsNC = True Then
                ' F7-5: Mp - (Mp - Fy*S)*(0.305*(h/tw)*sqrt(Fy/E) - 0.738), capped at Mp.
                lMnWLB = Mnc_FLB2 - (Mnc_FLB2 - mFy * Ze) * (0.305 * (hc / tw) * Math.Sqrt(mFy / mE_Young) - 0.738)
                If lMnWLB > Mnc_FLB2 Then lMnWLB = Mnc_FLB2
                eqnF7_6a = "F7-5"
            ElseIf wchWebIsSL = True Then
                MsgBox("cAISC2010, F7, WLB. Web is SL.", MsgBoxStyle.Critical)
            Else
                MsgBox("cAISC2010, fall through in F7, FLB", MsgBoxStyle.Critical)
            End If
            If wchWebIsC = True Then
                AddCalcDetails("Web is compact, FLB not applied")
            ElseIf lMnWLB < stringb Then
                stringc = "F7-5"
            End If
            Select Case UCase(axisX_Y)
                Case "X"
                    mChaptF_eqn = stringc
                Case "Y"
                    mChaptF_eqnY = stringc
            End Select


        End If

    End Sub
    ''' <summary>
    ''' Round-tube flexure. Yielding is Fy*Sxx. Noncompact walls use (609/(D/t) + Fy)*Zxx (F8-2) and
    ''' slender walls 9570/(D/t)*Zxx (F8-3), chosen by the flags from GetFlexuralCompactness_CHS.
    ''' Both axis labels are set equal.
    ''' </summary>
    Private Sub F8_(ByRef lMnY As Double, ByRef lMnLB As Double)
        Dim d_t As Double
        Dim EquationF8_3 As Double
        Dim string_a As String = ""

        AddCalcDetails("F8. Round HSS, (CHS)")
        lMnY = mFy * mS.Sxx
        mChaptF_eqn = "F8-1"
        d_t = mS.Depth / mS.tweb
        If mFlangeXisC Then
            lMnLB = lMnY
        ElseIf mFlangeXisNC Then
            lMnLB = (609 / d_t + mFy) * mS.Zxx
            string_a = "F8-2"
        Else
            EquationF8_3 = (9570 / d_t)
            lMnLB = EquationF8_3 * mS.Zxx
            string_a = "F8-3"
        End If
        If mFlangeXisC Then
            AddCalcDetails("Section is compact, LB not considered")
        Else
            AddCalcDetails("MnLB = " & Format(lMnLB * mcvM, "0.00") & "    " & string_a)
            If lMnLB < lMnY Then mChaptF_eqn = string_a
        End If
        mChaptF_eqnY = mChaptF_eqn      'same for rnd tubes
    End Sub
    ''' <summary>
    ''' Tee flexure. Yielding depends on the sign of the moment. LTB uses F9-4 with B from F9-5, and
    ''' B takes a sign that follows the stem stress. FLB uses lambda = bf/(2tf) with a critical
    ''' stress that also gives the y-y strength as Fcr*Zyy. The x-x strength is the least of
    ''' yielding, LTB and FLB, and both labels take the governing one.
    ''' </summary>
    Private Sub F9_(ByRef lMn_xx As Double, ByRef lMn_yy As Double)
        Dim BeamB, lambda_FLB As Double
        Dim fcr, FY_lMn_xx, Mu_LTB, FLB_MnY, lMnLB As Double
        Dim string_a As String = ""

        AddCalcDetails("F9. Tee section")

        ' A positive Mux uses Fy times the elastic modulus Zxx; a negative one uses min(Fy*Sxx,
        ' 1.6*Fy*Zxx).
        If mMux > 0.0 Then
            FY_lMn_xx = mFy * mS.Zxx
            AddCalcDetails("F9.1 +ve Mxx. Stem in compression")
        Else
            FY_lMn_xx = Math.Min(mFy * mS.Sxx, 1.6 * mFy * mS.Zxx)
            AddCalcDetails("F9.1 -ve Mxx. Stem always in tension")
        End If
        AddCalcDetails("Mny = " & Format(FY_lMn_xx * mcvM, "0.00") & "    " & string_a)
        mChaptF_eqn = "F9-1"
        '--------------------- lateral-torsional buckling --------------
        If (mLb = 0) Then
            ' With Lb = 0, a fixed expression in J and depth stands in for F9-4, which would
            ' divide by zero.
            Mu_LTB = 12296 * mS.Jtorsion / mS.Depth
            AddCalcDetails("MnLTB (Lb=0) = " & Format(Mu_LTB * mcvM, "0.00"))
        Else
            ' B = 2.3*(d/Lb)*sqrt(Iy/J). The stem-compression case subtracts B, which lowers the
            ' buckling moment.
            BeamB = 2.3 * (mS.Depth / mLb) * Math.Sqrt(mS.Iyy / mS.Jtorsion)                         'F9-5
            Mu_LTB = Math.PI * Math.Sqrt(mE_Young * mS.Iyy * mGshear * mS.Jtorsion) / mLb          'F9-4
            If mMux > 0.0 Then
                Mu_LTB = Mu_LTB * (-BeamB + Math.Sqrt(1 + BeamB ^ 2))
            Else
                Mu_LTB = Mu_LTB * (BeamB + Math.Sqrt(1 + BeamB ^ 2))
            End If
            AddCalcDetails("MnLTB = " & Format(Mu_LTB * mcvM, "0.00"))
        End If
        string_a = "F9-4"
        If Mu_LTB < FY_lMn_xx Then
            mChaptF_eqn = string_a
            lMnLB = Mu_LTB
        Else
            lMnLB = FY_lMn_xx
        End If
        '----------------- Flange local buckling FLB -------------------------
        lambda_FLB = 0.5 * mS.Bflange1 / mS.Tflange1
        ' FLB stress: Fy below 0.38*sqrt(E/Fy) (9.15 at Fy = 50), a linear form below sqrt(E/Fy)
        ' (24.08), and 20010/lambda^2 beyond that. Example: lambda = 12 gives 50*(1.19 -
        ' 0.5*12/24.08) = 47.0.
        If lambda_FLB < 0.38 * Math.Sqrt(mE_Young / mFy) Then
            fcr = mFy
        ElseIf lambda_FLB < 1 * Math.Sqrt(mE_Young / mFy) Then
            fcr = mFy * (1.19 - 0.5 * lambda_FLB * Math.Sqrt(mFy / mE_Young))
        Else
            fcr = 20010 / (lambda_FLB ^ 2)
        End If
        FLB_MnY = fcr * mS.Zxx
        ' The minor-axis strength comes straight from the flange critical stress times the elastic
        ' Zyy.
        lMn_yy = fcr * mS.Zyy

        AddCalcDetails("MnFLB = " & Format(FLB_MnY * mcvM, "0.00"))


        string_a = "F9-6"
        If FLB_MnY < lMnLB Then
            lMnLB = FLB_MnY
            mChaptF_eqn = string_a
        End If
        lMn_xx = lMnLB
        mChaptF_eqnY = mChaptF_eqn
    End Sub
    ''' <summary>
    ''' Web limits of Table B4.1 case 15: 3.76 and 5.7*sqrt(E/Fy), which are 90.5 and 137.3 at Fy =
    ''' 50.
    ''' </summary>
    Private Function fncLambda15_pw() As Double
        fncLambda15_pw = 3.76 * msqrE_Fy
    End Function
    Private Function fncLambda15_rw() As Double
        fncLambda15_rw = 5.7 * msqrE_Fy
    End Function
    ''' <summary>
    ''' Flange compact limit 0.38*sqrt(E/Fy), 9.15 at Fy = 50.
    ''' </summary>
    Private Function fncLambda10_11_p() As Double
        fncLambda10_11_p = 0.38 * msqrE_Fy
    End Function
    ''' <summary>
    ''' Flange noncompact limit. Welded sections use 0.95*sqrt(kc*E/FL) with kc from the clear web;
    ''' rolled ones use sqrt(E/Fy) and ignore FL. An omitted or zero FL means 0.7Fy. Example, welded
    ''' with kc = 0.5 and Fy = 50: 0.95*sqrt(0.5*29000/35) = 19.3.
    ''' </summary>
    Private Function fncLambda10_11_r(Optional ByRef FL As Double = 0) As Double
        If FL = 0 Then FL = 0.7 * mFy
        If mS.Fabricated Then
            fncLambda10_11_r = 0.95 * Math.Sqrt(fncKc(fnc_hwebx, mS.tweb) * mE_Young / FL)
        Else
            fncLambda10_11_r = 1.0 * msqrE_Fy
        End If

    End Function
    Private Function fncLambda16_pw() As Double
        Dim a As Double
        Dim hc_hp As Double
        Dim c As Double
        ' Flange 1 or 2 selects hc, hp and the compression-side modulus from the section object.
        If mS.CompressionFlangeIs = 1 Then
            hc_hp = mS.AISC2005_hc1 / mS.AISC2005_hp1 * msqrE_Fy
            c = mS.ZmajorTop
        ElseIf mS.CompressionFlangeIs = 2 Then
            hc_hp = mS.AISC2005_hc2 / mS.AISC2005_hp2 * msqrE_Fy
            c = mS.ZmajorBot
        Else
            MsgBox("fncLambda16_pw, fall through", MsgBoxStyle.Critical)
        End If
        a = ((0.54 * mS.Sxx / c - 0.09) ^ 2)
        If (hc_hp / a) > fncLambda16_rw() Then
            fncLambda16_pw = fncLambda16_rw()
        Else
            fncLambda16_pw = hc_hp / a
        End If
    End Function
    Private Function fncLambda16_rw() As Double
        fncLambda16_rw = 5.7 * msqrE_Fy
    End Function
    ''' <summary>
    ''' Clears all twelve class flags, then lets the shape's routine set them. Tees set none,
    ''' because F9_ carries its own local buckling limits.
    ''' </summary>
    Private Sub Chapt_B()
        'Worked out for bending about x-x
        AddCalcDetails("Table B4.1 Local buckling in flexure")
        'Get whether class is compact, non-compact or slender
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
                GetFlexuralCompactness_I()
            Case "[]"
                GetFlexuralCompactness_RHS()
            Case "O"
                GetFlexuralCompactness_CHS()

            Case "T"
                AddCalcDetails("Local buckling in flexure is covered in F9.")
        End Select
        AddCalcDetails("")

    End Sub
    ''' <summary>
    ''' Box compactness in flexure. Flange limits are 1.12 and 1.4*sqrt(E/Fy); web limits are 2.42
    ''' and 5.7*sqrt(E/Fy). For y-y the widths swap roles.
    ''' </summary>
    Private Sub GetFlexuralCompactness_RHS()
        'Table B4.1
        Dim b_t, d_t As Double
        With mS
            ' Flange width over Tflange and depth over tweb, after deducting two wall thicknesses
            ' (fabricated) or three (rolled). For example, a rolled 8 x 4 box with 0.25 walls
            ' gives (4 - 0.75)/0.25 = 13 and (8 - 0.75)/0.25 = 29.
            If .Fabricated Then
                b_t = (.Bflange - (2 * .tweb)) / .Tflange
                d_t = (.Depth - (2 * .Tflange)) / .tweb
            Else
                'rolled RHS or RHS - special case
                b_t = (.Bflange - (3 * .tweb)) / .Tflange
                d_t = (.Depth - (3 * .Tflange)) / .tweb
            End If
            'x-x
            If b_t <= 1.12 * msqrE_Fy Then
                mFlangeXisC = True
                AddCalcDetails("Flange is compact in flexure x-x")
            ElseIf b_t <= 1.4 * msqrE_Fy Then
                mFlangeXisNC = True
                AddCalcDetails("Flange is non compact in flexure x-x")
            Else
                mFlangeXisSL = True
                AddCalcDetails("Flange is SL in flexure (x-x). Get reduced elastic modulus")
                ' Only a slender flange computes EffZxx, which is written onto the shared section
                ' object for F7_ to read.
                .EffZxx = Zeff_RHS(.Depth, .Bflange, .Tflange, .tweb)
                AddCalcDetails("Mod x-x eff = " & Format((.EffZxx * mcvL ^ 3), "#,0.00") & "      [ Mod x-x = " & Format((.Zxx * mcvL ^ 3), "#,0.00") & " ]" & vbCrLf)
            End If
            If d_t <= 2.42 * msqrE_Fy Then
                mWebXisC = True
                AddCalcDetails("Web is compact in flexure x-x")
            ElseIf d_t <= 5.7 * msqrE_Fy Then
                mWebXisNC = True
                AddCalcDetails("Flange is non compact in flexure x-x")
            Else
                mWebXisSL = True
                AddCalcDetails("Flange is slender in flexure x-x")
            End If

            '--------------------- Get compactness for y-y ----------------
            If .Fabricated = True Then
                ' For y-y the box's depth becomes the flange width and its width becomes the web
                ' depth.
                d_t = (.Bflange - (2 * .tweb)) / .Tflange
                b_t = (.Depth - (2 * .Tflange)) / .tweb
            Else
                'rolled RHS or RHS - special case
                d_t = (.Bflange - (3 * .tweb)) / .Tflange
                b_t = (.Depth - (3 * .Tflange)) / .tweb
            End If
            'y-y
            If b_t <= 1.12 * msqrE_Fy Then
                mFlangeYisC = True
                AddCalcDetails("Flange is compact in flexure y-y")
            ElseIf b_t <= 1.4 * msqrE_Fy Then
                mFlangeYisNC = True
                AddCalcDetails("Flange is non compact in flexure y-y")
            Else
                mFlangeYIsSL = True
                AddCalcDetails("Flange is SL in flexure (y-y). Get reduced elastic modulus")
                AddCalcDetails("Modulus y-y")
                ' Zeff_RHS is called with width and depth swapped and with the two thicknesses
                ' swapped.
                .EffZyy = Zeff_RHS(.Bflange, .Depth, .tweb, .Tflange)
                AddCalcDetails("Mod y-y eff = " & Format((.EffZyy * mcvL ^ 3), "#,0.00") & "      [ Mod y-y = " & Format((.Zyy * mcvL ^ 3), "#,0.00") & " ]" & vbCrLf)
            End If
            If d_t <= 2.42 * msqrE_Fy Then
                mWebYisC = True
                AddCalcDetails("Web of RHS is compact in flexure y-y")
            ElseIf d_t <= 5.7 * msqrE_Fy Then
                mWebYisNC = True
                AddCalcDetails("Web is non compact in flexure y-y")
            Else
                mWebYisSL = True
                AddCalcDetails("Web is slender in flexure y-y")
            End If
        End With
    End Sub
    Private Sub GetFlexuralCompactness_I()
        Dim bf1_tf1, bf2_tf2, hw, h_tw As Double
        Dim kc As Double
        AddCalcDetails("Flanges of I beams, channels. flex compactness, bending about x-x and y-y ")
        'get flange b/t for I, H WF, channels, RS
        hw = fnc_hwebx()

        If mS.Shape = "I" Then
            If mS.IsSingleSymmetricI = True Then
                If mS.CompressionFlangeIs = 1 Then
                    bf1_tf1 = (0.5 * mS.Bflange1) / mS.Tflange1
                Else
                    bf1_tf1 = (0.5 * mS.Bflange2) / mS.Tflange2
                End If
            Else
                bf1_tf1 = (0.5 * mS.Bflange1) / mS.Tflange1
            End If
            kc = fncKc(hw, mS.tweb)
        Else                'is channel or rolled
            bf1_tf1 = mS.Bflange1 / mS.Tflange1
            kc = 0.76
        End If
        'Get flange slenderness class for bend about x-x
        'tables B4.1, cases 10 and 11
        B4_Cases_10_11(bf1_tf1, kc, "X")
        AddCalcDetails("flange b/t C flange =" & Format(bf1_tf1, "0.00"))
        'Now do both tables for y-y bending
        bf1_tf1 = 0.5 * mS.Bflange1 / mS.Tflange1
        bf2_tf2 = 0.5 * mS.Bflange2 / mS.Tflange2
        bf1_tf1 = Math.Max(bf1_tf1, bf2_tf2)
        B4_Cases_10_11(bf1_tf1, kc, "Y")
        AddCalcDetails("flange b/t (max) =" & Format(bf1_tf1, "0.00"))
        'Now calc web compactness for bend in x-x
        h_tw = hw / mS.tweb
        AddCalcDetails("web h/t =" & Format(h_tw, "0.00"))
        If mS.IsSingleSymmetricI = True Then
            B4_cases_16(h_tw)
        Else
            B4_cases_15(h_tw)
        End If
    End Sub
    ''' <summary>
    ''' Round-tube wall class by D/t: compact up to 0.07E/Fy (40.6 at Fy = 50), noncompact up to
    ''' 8990/Fy (179.8), slender beyond. The result goes into the x-x flange flags that F8_ reads.
    ''' </summary>
    Private Sub GetFlexuralCompactness_CHS()
        Dim d_t As Double = (mS.Depth) / mS.tweb
        AddCalcDetails("D/t =" & Format(d_t, "0.00"))
        If (d_t <= (0.07 * mE_Young / mFy)) Then
            mFlangeXisC = True
            AddCalcDetails("Section is compact in bending")
        ElseIf (d_t) <= (8990 / mFy) Then
            mFlangeXisNC = True
            AddCalcDetails("Section is noncompact in bending")
        Else
            mFlangeXisSL = True
            AddCalcDetails("Section is slender in bending")
        End If
    End Sub
    Private Sub B4_Cases_10_11(ByRef B_T As Double, ByRef kc As Double, Optional ByRef BendingAxis As String = "X")
        Dim FL As Double
        Dim a, b As Double
        If mS.IsSingleSymmetricI = True Then
            If mS.CompressionFlangeIs = 1 Then
                a = mS.ZmajorTop : b = mS.ZmajorBot
            Else
                a = mS.ZmajorBot : b = mS.ZmajorTop
            End If
            FL = fncFL(b, a)
        Else
            FL = fncFL()
        End If
        'compression flange slenderness class (Table B4.1)
        If mS.Fabricated Then
            'Table B4.1 Case 11
            AddCalcDetails("kc (table B4.1) = " & Format(kc, "0.00"))
            If (B_T <= 0.38 * msqrE_Fy) Then
                If BendingAxis = "X" Then
                    mFlangeXisC = True
                    AddCalcDetails("Welded, C flange is compact in flexure, table B4.1 case 11")
                Else
                    mFlangeYisC = True
                End If
            ElseIf B_T <= 0.95 * Math.Sqrt(kc * mE_Young / FL) Then
                If BendingAxis = "X" Then
                    mFlangeXisNC = True
                    AddCalcDetails("Welded, C flange is non-compact in flexure, table B4.1 case 11")
                Else
                    mFlangeYisNC = True
                End If
                AddCalcDetails("FL/Fy = " & Format(FL / mFy, "0.00") & "   (table B4.1, note [b])")
            Else
                '(F4-13) and (F5-9)
                If BendingAxis = "X" Then
                    mFlangeXisSL = True
                    AddCalcDetails("welded, C flange SL in flexure (case 11). b/t = " & Format(B_T, "0.0"))
                Else
                    mFlangeYIsSL = True
                    AddWarning("b/t is SL y-y flexure table B4.1, case 11")
                End If
            End If
        Else
            'rolled and special section
            If (B_T <= 0.38 * msqrE_Fy) Then
                mFlangeXisC = True
                mFlangeYisC = True
                AddCalcDetails("Rolled, flange is compact in flexure, table B4.1, case 10")
            ElseIf B_T <= msqrE_Fy Then
                mFlangeXisNC = True
                mFlangeYisNC = True
                AddCalcDetails("Rolled, flange is non-compact in flexure, table B4.1, case 10")
            Else
                mFlangeXisSL = True
                mFlangeYIsSL = True
                AddWarning("b/t is SL flexure table B4.1, case 1")
                AddCalcDetails("Rolled, flange SL in flexure (case 10). b/t = " & Format(B_T, "0.0"))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Compares h/tw with the case 15 limits and sets exactly one x-x web flag.
    ''' </summary>
    Private Sub B4_cases_15(ByRef B_T As Double)
        'this is X-X bending
        If (B_T <= fncLambda15_pw) Then
            mWebXisC = True
            AddCalcDetails("web is compact, table B4.1 case 15")
        ElseIf (B_T <= fncLambda15_rw) Then
            mWebXisNC = True
            AddCalcDetails("web is non-compact, table B4.1 case 15")
        Else
            mWebXisSL = True
            AddCalcDetails("web is slender, table B4.1 case 15")
            AddWarning("web is SL flexure table B4.1, case 15")
        End If
    End Sub
    ''' <summary>
    ''' Same check for singly symmetric webs, using the case 16 limits from fncLambda16_pw and
    ''' fncLambda16_rw.
    ''' </summary>
    Private Sub B4_cases_16(ByRef h_tw As Double)
        'singly-symmetric
        If h_tw <= fncLambda16_pw Then
            mWebXisC = True
            AddCalcDetails("h_tw <= " & Format(fncLambda16_pw(), "0.00") & "  singly-symm, web is compact in flexure, table B4.1, case 16")
        ElseIf h_tw <= fncLambda16_rw Then
            mWebXisNC = True
            AddCalcDetails("h_tw <= " & Format(fncLambda16_rw(), "0.00") & "  singly-symm, web is non-compact in flexure, table B4.1, case 16")
        Else
            mWebXisSL = True
            AddCalcDetails("h_tw > " & Format(fncLambda16_rw(), "0.00") & "   singly-symm, web is slender in flexure, table B4.1, case 16")
            AddWarning("web is SL flexure table B4.1, case 16")
        End If
    End Sub
    ''' <summary>
    ''' Effective width by E7-18 for square boxes. The full width is kept when f &lt;= 0 or b/t &lt;
    ''' 1.4*sqrt(E/f); otherwise it is 1.92*t*sqrt(E/f)*(1 - 0.38*sqrt(E/f)/(b/t)), never more than
    ''' b.
    ''' </summary>
    Private Function fncBe_E7_18(ByRef f As Double, ByRef B As Double, ByRef t As Double) As Double
        'Effective width (E7-18), square HSS
        If f <= 0 Then
            Return B
        ElseIf B / t < 1.4 * Math.Sqrt(mE_Young / f) Then
            Return B
        Else
            Return Math.Min(1.92 * t * Math.Sqrt(mE_Young / f) * (1 - 0.38 * Math.Sqrt(mE_Young / f) / (B / t)), B)
        End If
    End Function
    ''' <summary>
    ''' E7-17 form, with limit 1.49*sqrt(E/f) and coefficient 0.34. Example: f = 50, t = 0.5 and b =
    ''' 40 give b/t = 80, above 35.9, so be = 23.12*(1 - 0.34*24.08/80) = 20.8.
    ''' </summary>
    Private Function fncBe_E7_17(ByRef f As Double, ByRef B As Double, ByRef t As Double) As Double
        'Effective width (E7-17)
        If f <= 0 Then
            Return B
        ElseIf B / t < 1.49 * Math.Sqrt(mE_Young / f) Then
            Return B
        Else
            Return Math.Min(1.92 * t * Math.Sqrt(mE_Young / f) * (1 - 0.34 * Math.Sqrt(mE_Young / f) / (B / t)), B)
        End If
    End Function
    ''' <summary>
    ''' Shear strength along y. The shape sets the shear area: d*tw for I, channel and tee, 2*tw*(d
    ''' - 2tw) for boxes, half the area for round tubes. Cv then follows from h/tw and kv per G2, or
    ''' Fcr per G6 for tubes. Vn becomes mVn_cap through phi or omega, and mIR10 = Vu/Vcap. The
    ''' G2.1(a) branch changes mPhi_v and mOmega_v for the rest of this method; their entry values
    ''' are saved first and restored at the end.
    ''' </summary>
    Private Sub Chapt_G()
        Dim Aweb, kv, a_over_h, h_over_tw As Double
        Dim Cv, h0 As Double
        Dim leq As Double
        Dim ctemp0, ctemp, Fcrv As Double
        Dim stringa As String = ""
        Dim phiV_entry As Single = mPhi_v
        Dim omegaV_entry As Single = mOmega_v
        AddCalcDetails("Chapter G Shear.")
        mIR10 = 0.0

        Select Case mS.Shape
            Case "I", "[", "T"
                '-------------------------------------------------------------------
                'Shear area, G2
                '-------------------------------------------------------------------
                Aweb = mS.Depth * mS.tweb
                AddCalcDetails("Shear, G2")
            Case "[]"
                '-------------------------------------------------------------------
                'Shear area, G5
                '-------------------------------------------------------------------
                Aweb = 2 * mS.tweb * (mS.Depth - 2 * mS.tweb)
                AddCalcDetails("Shear, G5")
            Case "O"
                '-------------------------------------------------------------------
                'Shear area, G6
                '-------------------------------------------------------------------
                Aweb = (0.5 * mS.Area)
                leq = mS.Depth / mS.tweb
                AddCalcDetails("shear area G6-1")
            ' An unknown shape code shows a message, and End then terminates the whole
            ' application.
            Case Else
                MsgBox("Fall through in calculating shear area")
                End
        End Select
        'Shear stress on the shear area
        mFv = mVuy / Aweb
        AddCalcDetails("Shear area = " & Format(Aweb * mcvA, "0.00") & ".   Shear stress = Vu/Av = " & (mFv * mcvF).ToString("0.00"))
        '-------------------------------------------------------------------
        Select Case mS.Shape
            Case "I", "[", "[]"
                h0 = fnc_hwebx()    'clear depth of web
                h_over_tw = h0 / mS.tweb
                ' a/h is stiffener spacing over clear web height; a spacing of zero means no
                ' stiffeners.
                a_over_h = mS.WebStiffenerCentres / h0
                ' kv is 5 for boxes and unstiffened webs. With stiffeners it is 5 + 5/(a/h)^2,
                ' unless a/h > 3 or a/h > (260/(h/tw))^2. Example: a/h = 2 at h/tw = 100 gives 5 +
                ' 5/4 = 6.25.
                If (mS.Shape = "[]") Then
                    kv = 5
                ElseIf mS.WebStiffenerCentres = 0 Then
                    kv = 5
                Else
                    'stiffeners present
                    If (((a_over_h > 3.0) Or (a_over_h > (260 / h_over_tw) ^ 2))) Then
                        kv = 5
                    Else
                        kv = 5 + 5 / (a_over_h ^ 2)
                    End If
                End If
                AddCalcDetails("h/tw  = " & Format(h_over_tw, "0.00") & "   kv = " & Format(kv, "0.00"))
                If (mS.Shape = "I") And (mS.Fabricated = False) And (h_over_tw <= 2.24 * msqrE_Fy) Then
                    Cv = 1
                    'special case, G2.1(a): phi_v = 1.0 and omega_v = 1.5
                    mPhi_v = 1.0
                    mOmega_v = 1.5
                    If mPhiFactersAreSetToOne = True Then mOmega_v = 1.0
                    mVc_eqn = "G2-2"
                    '-------------------------------------------------------------------
                    AddCalcDetails("G2.1.(a) is used, " & mchrPhi & " = " & mPhi_v & " ,  " & mchrOmega & " = " & mOmega_v)
                    If mPhiFactersAreSetToOne = True Then
                        AddCalcDetails("Note that " & mchrPhi & " and " & mchrOmega & " factors set to be 1")
                    End If
                Else
                    '-------------------------------------------------------------------
                    AddCalcDetails("G2.1.(b) is used, " & mchrPhi & " = " & mPhi_v & " ,  " & mchrOmega & " = " & mOmega_v)
                    ' Cv is 1 up to 1.1*sqrt(kv*E/Fy), then 1.1*sqrt(kv*E/Fy)/(h/tw), then
                    ' 1.51*E*kv/((h/tw)^2*Fy). Example with kv = 5 and Fy = 50: the limits are
                    ' 59.2 and 73.8, and h/tw = 65 gives Cv = 0.91.
                    If h_over_tw <= (1.1 * Math.Sqrt(kv * mE_Young / mFy)) Then
                        Cv = 1.0
                        mVc_eqn = "G2-3"
                    ElseIf h_over_tw <= (1.37 * Math.Sqrt(kv * mE_Young / mFy)) Then
                        'inelastic web buckling
                        Cv = 1.1 * Math.Sqrt((kv * mE_Young / mFy)) / h_over_tw
                        mVc_eqn = "G2-4"
                    Else
                        'elastic web buckling
                        Cv = 1.51 * mE_Young * kv / ((h_over_tw ^ 2) * mFy)
                        mVc_eqn = "G2-5"
                    End If
                End If
                If mS.WebStiffenerCentres = 0 Then
                    If h_over_tw > 260 Then
                        AddWarning("Use stiffeners: h/tw > 260 (G2.1 (b))")
                        AddCalcDetails("WARN : Use stiffeners: h/tw > 260 (G2.1 (b))")
                        mVn = 0
                    End If
                End If
                ' Vn = 0.6*Fy*Aw*Cv (G2-1).
                mVn = 0.6 * mFy * Aweb * Cv              ' (G2-1)
            Case "T"
                AddCalcDetails("Tee. " & mchrPhi & " = " & mPhi_v & " ,  " & mchrOmega & " = " & mOmega_v)
                ' Tees use kv = 1.2 and the full depth over tweb.
                kv = 1.2
                h_over_tw = mS.Depth / mS.tweb
                If (h_over_tw <= 1.1 * Math.Sqrt(kv * mE_Young / mFy)) Then
                    Cv = 1.0
                    mVc_eqn = "G2-3"
                ElseIf (h_over_tw <= 1.37 * Math.Sqrt(kv * mE_Young / mFy)) Then
                    'inelastic web buckling
                    Cv = 1.1 * Math.Sqrt((kv * mE_Young / mFy)) / h_over_tw
                    mVc_eqn = "G2-4"
                Else
                    'elastic web buckling
                    Cv = 1.51 * mE_Young * kv / ((h_over_tw ^ 2) * mFy)
                    mVc_eqn = "G2-5"
                End If
                mVn = 0.6 * mFy * Aweb * Cv              ' (G2-1)
            Case "O"
                AddCalcDetails("Tube/pipe. " & mchrPhi & " = " & mPhi_v & " ,  " & mchrOmega & " = " & mOmega_v)
                ctemp0 = 0.0
                ' Tube Fcr is 22620/(D/t)^1.5, floored at 0 and capped at 0.6Fy. D/t = 50 gives
                ' 64.0, which is capped to 30 at Fy = 50.
                ctemp = 22620 / (leq ^ 1.5)
                Fcrv = Math.Max(ctemp0, ctemp)
                Fcrv = Math.Min(Fcrv, 0.6 * mFy)
                mVn = Fcrv * Aweb                         ' (G6-1)
                mVc_eqn = "G6-2b"
                AddCalcDetails("Fcr = " & Format(ctemp * mcvF, "0.00") & "    Fcr used = " & Format(Fcrv * mcvF, "0.00"))
            Case Else
                MsgBox(" Fall through in Shear force (Vn) calculation")
                End
        End Select
        ' The shear factors used here may be the temporary G2.1(a) values.
        If mIsLRFD Then
            mVn_cap = mPhi_v * mVn
            stringa = mchrPhi & "v.Vn  = Vcap ="
        Else
            mVn_cap = mVn / mOmega_v
            stringa = "Vn/" & mchrOmega & "  = Vcap = "
        End If
        AddCalcDetails("Vn = " & Format(mVn * mcvP, "0.00"))
        AddCalcDetails(stringa & Format(mVn_cap * mcvP, "0.00"))
        ' A zero mVn would make the ratio infinite, so 99.99 is stored instead; any larger ratio
        ' is clipped to 99.99.
        If mVn = 0 Then
            mIR10 = 99.99
        Else
            mIR10 = (mVuy / mVn_cap)
        End If
        AddCalcDetails("Vr/Vcap = " & Format((mVuy / mVn_cap), "0.00") & vbCrLf)
        If mIR10 > 99.99 Then mIR10 = 99.99
        ' Restores the factors saved on entry, so the G2.1(a) change does not carry into later
        ' checks or the next run's report.
        mPhi_v = phiV_entry
        mOmega_v = omegaV_entry
    End Sub
    Private Sub Chapt_H3() 'Round section and RHS
        Select Case mS.Shape
            Case "O" Or "[]"
            Case "I" Or "["
        End Select
    End Sub
    ''' <summary>
    ''' Picks the interaction form. Tees whose flange 1 alone gives more than 0.9 of Iy use the
    ''' stress form H2_; all other shapes use H1_.
    ''' </summary>
    Private Sub Chapt_H() 'Combined stresses
        Select Case mS.Shape
            Case "T"
                If (mS.Tflange1 * (mS.Bflange1 ^ 3) / 12 / mS.Iyy) > 0.9 Then
                    H2_()
                Else
                    H1_()
                End If
            Case Else
                H1_()
        End Select
    End Sub
    ''' <summary>
    ''' H1-1 interaction. Pr is the magnitude of the axial load; Pc is the tension capacity for
    ''' negative loads and the compression capacity otherwise. When Pr/Pc &gt;= 0.2, H1-1a adds
    ''' Pr/Pc and 8/9 of each moment ratio. Otherwise H1-1b adds Pr/(2Pc) and the plain moment
    ''' ratios. The three terms are stored separately and only their sum is printed. Example: Pr =
    ''' 50 and Pc = 200 give 0.25, so H1-1a; Pr = 20 gives 0.1 and mIR1 = 20/400 = 0.05.
    ''' </summary>
    Private Sub H1_()
        'Interaction formula
        Dim Pc As Double
        Dim Pr As Double = Math.Abs(mPu)
        If mPu < 0 Then Pc = mPnt_cap Else Pc = mPnc_cap
        AddCalcDetails("Chapt H1.")
        AddCalcDetails("Pr/Pc = " & Format(Pr / Pc, "0.00"))
        If ((Pr / Pc) >= 0.2) Then
            mIR1 = Pr / Pc                         'Interaction ratio
            ' The moments are the B1-amplified values, and Math.Abs makes the ratios independent
            ' of sign.
            mIR2 = Math.Abs(8 / 9 * mB1_Mux / mMnx_cap)
            mIR3 = Math.Abs(8 / 9 * mB1_Muy / mMny_cap)
            mChaptH_eqn = "H1-1a"
            AddCalcDetails("Pr/Pc >= 0.2. IRs are;")
            AddCalcDetails("Pr/Pc = " & Format(mIR1, "0.000"))
            AddCalcDetails("8/9 * Mrx/Mcx = " & Format(mIR2, "0.000"))
            AddCalcDetails("8/9 * Mry/Mcy = " & Format(mIR3, "0.000"))
            AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
        Else
            mIR1 = Pr / (2 * Pc)                         'Interaction ratio
            mIR2 = Math.Abs(mB1_Mux / mMnx_cap)
            mIR3 = Math.Abs(mB1_Muy / mMny_cap)
            mChaptH_eqn = "H1-1b"
            AddCalcDetails("Pr/Pc < 0.2. IRs are;")
            AddCalcDetails("Pr/2.Pc = " & Format(mIR1, "0.000"))
            AddCalcDetails("Mrx/Mcx = " & Format(mIR2, "0.000"))
            AddCalcDetails("Mry/Mcy = " & Format(mIR3, "0.000"))
            AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
        End If
    End Sub
    ''' <summary>
    ''' Stress form H2-1. Bending stresses use the smaller elastic modulus on each axis, which gives
    ''' the extreme fibre. fa, fbw and fbz are magnitudes; the available stresses are positive.
    ''' </summary>
    Private Sub H2_()
        Dim fa, fbw, fbz, Fbz_cap, Fa_cap, Fbw_cap As Double
        'Combined axial load and major/minor axis bending
        fa = Math.Abs(mPu) / mS.Area
        fbw = Math.Abs(mB1_Mux / Math.Min(mS.ZmajorTop, mS.ZmajorBot))
        fbz = Math.Abs(mB1_Muy / Math.Min(mS.ZminorLeft, mS.ZminorRight))
        ' A negative mPu is tension, so the available axial stress comes from the tension
        ' capacity.
        If mPu < 0 Then
            Fa_cap = Math.Abs(mPnt_cap / mS.Area)    'minus load is a tension load
        Else
            Fa_cap = Math.Abs(mPnc_cap / mS.Area)
        End If
        Fbw_cap = mMnx_cap / Math.Min(mS.ZmajorTop, mS.ZmajorBot)
        Fbz_cap = mMny_cap / Math.Min(mS.ZminorLeft, mS.ZminorRight)
        AddCalcDetails("Chapt H2. (Iyc/Iy > 0.9)")
        AddCalcDetails("Actual (required) stresses.")
        AddCalcDetails("fa = " & Format(fa * mcvF, "0.00"))
        AddCalcDetails("fbw = " & Format(fbw * mcvF, "0.00"))
        AddCalcDetails("fbz = " & Format(fbz * mcvF, "0.00"))
        AddCalcDetails("Available stresses.")
        AddCalcDetails("Fa = " & Format(Fa_cap * mcvF, "0.00"))
        AddCalcDetails("Fbw = " & Format(Fbw_cap * mcvF, "0.00"))
        AddCalcDetails("Fbz = " & Format(Fbz_cap * mcvF, "0.00"))

        ' As in H1_, the three ratios are stored separately and only their sum is printed.
        mIR1 = fa / Fa_cap                          'Interaction ratio
        mIR2 = fbw / Fbw_cap
        mIR3 = fbz / Fbz_cap
        mChaptH_eqn = "H2-1"
        AddCalcDetails("fa/Fa = " & Format(mIR1, "0.000"))
        AddCalcDetails("fbw/Fbw = " & Format(mIR2, "0.000"))
        AddCalcDetails("fbz/Fbz = " & Format(mIR3, "0.000"))
        AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
    End Sub
    Private Function fncFe_E4_5() As Double

        'Eq (E4-5)
        'Singly symmetric members
        Dim xbar, columnL As Double     'columnL is "column length"
        Dim Fey, Fez, r As Double
        Dim xsc, xt, hc, xo_pow, R_section As Double
        Dim RChanlDimension As cSectionProperties
        AddCalcDetails("E4, (E4-5)")
        If mS.Shape = "[" Then
            'define a channel section to get the shear centre
            RChanlDimension = New cSectionProperties
            ' Both flanges of the helper channel take the Bflange and Tflange of mS, so it has
            ' equal flanges; xsc is read from its ShearCentreChannelMajor.
            RChanlDimension.SetDimensionsByShape("[", mS.Depth, mS.Bflange, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb)
            xsc = RChanlDimension.ShearCentreChannelMajor
            columnL = mLcolx
            r = mS.rxx
            AddCalcDetails("Axis of symmetry is x-x")
        Else
            xsc = 0
            columnL = mLcoly
            r = mS.ryy
            AddCalcDetails("Axis of symmetry is y-y")
        End If
        'For single symm section, get distance to shear centre
        hc = mS.Depth - mS.Tflange1 / 2 - mS.Tflange2 / 2
        ' The shear-centre height is taken from the flange 2 mid-plane as the fraction b1^3/(b1^3
        ' + b2^3) of hc, plus half of tf2; xt is its offset from the centroid. Example: hc = 20,
        ' b1 = 12, b2 = 8 and tf2 = 1 give 20*1728/2240 + 0.5 = 15.9.
        xbar = hc * ((mS.Bflange1 ^ 3) / (mS.Bflange1 ^ 3 + mS.Bflange2 ^ 3)) + mS.Tflange2 / 2
        xt = xbar - mS.xbar
        xo_pow = xsc ^ 2 + xt ^ 2 + (mS.Ixx + mS.Iyy) / mS.Area
        R_section = 1 - (xsc ^ 2 + xt ^ 2) / xo_pow
        ' A zero effective length would divide by zero, so 0.01 in is used instead. This makes Fey
        ' very large, leaving Fez to govern.
        If columnL = 0 Then
            'This can happen for a RHS column/beam
            'so use only a very small amount . .
            Fey = 29000 * mPi ^ 2 / ((0.01 / r) ^ 2)
            AddCalcDetails("K.L = 0, so a small value of K.L = 0.01 is assumed")
        Else
            Fey = 29000 * mPi ^ 2 / (columnL / r) ^ 2
        End If
        ' Lb = 0 would divide by zero here; Chapt_E calls this method only when Lb is nonzero.
        Fez = (29000 * mPi ^ 2 * mS.Iwarping / (mLb ^ 2) +
                mGshear * mS.Jtorsion) / (mS.Area * xo_pow)
        AddCalcDetails("xo = " & Format(xsc * mcvL, "0.00") & "    ro^2=" & Format(xo_pow * mcvA, "0.00"))
        AddCalcDetails("Fey = " & Format(Fey * mcvF, "0.00") & "     Fez=" & Format(Fez * mcvF, "0.00"))
        fncFe_E4_5 = ((Fey + Fez) / (2 * R_section)) * (1 - Math.Sqrt(1 - 4 * Fey * Fez * R_section /
                                                (Fey + Fez) ^ 2))
    End Function

    ''' <summary>
    ''' Appends one line plus CRLF; passing a string that ends in vbCrLf adds a blank line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        'NOTE phase out the vbcrlf
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub
    ''' <summary>
    ''' Examples: h/tw = 64 gives 4/8 = 0.5. h/tw = 16 gives 1.0, clipped to 0.763. h/tw = 200 gives
    ''' 0.28, raised to 0.35.
    ''' </summary>
    Private Function fncKc(ByRef h As Double, ByRef t As Double) As Single
        'kc from Table B4.1 note [a]  (0.35 <= kc <= 0.763)
        fncKc = CSng(4 / Math.Sqrt(h / t))
        If fncKc < 0.35 Then fncKc = 0.35
        If fncKc > 0.763 Then fncKc = 0.763

    End Function
    ''' <summary>
    ''' Effective elastic modulus of a box whose compression flange is slender, used for F7-3. be
    ''' from F7-4 at stress Fy replaces the compression flange width. The section is rebuilt from
    ''' two full webs of height d1, a full tension flange and the effective compression flange. The
    ''' neutral axis y_offset is found from the tension face, Iz is summed by parallel axes, and the
    ''' modulus to the compression flange is returned; the tension-side modulus is only printed.
    ''' </summary>
    Private Function Zeff_RHS(ByRef d1 As Single, ByRef B1 As Single, ByRef Tf As Single, ByRef tw As Single) As Double
        'F7.2, RHS slender elements
        Dim b, b_t, Be, be_used As Double
        Dim Aw, Af, A_eff As Double           'Area of a part, effective flange area
        Dim y_offset, Iz, dTw As Double
        Dim alpha As Double
        Dim Z_comp, Z_ten As Double

        ' The flat width deducts two or three thicknesses, as elsewhere.
        If mS.Fabricated Then dTw = 2 * tw Else dTw = 3 * tw
        b = B1 - dTw
        b_t = b / Tf
        AddCalcDetails("Using F7.2 (F7-4) to get effective elastic modulus of RHS")
        ' -------------------------  Get be (eff width of flange)
        Be = 1.92 * Tf * msqrE_Fy * (1 - 0.38 * msqrE_Fy / b_t)
        ' -------------------------  Areas of webs, tension flange and effective compression flange
        Aw = (2 * d1 * tw)
        Af = ((B1 - 2 * tw) * Tf)
        A_eff = Be * Tf
        ' -------------------------  Now get effective area
        alpha = Aw + Af + A_eff
        ' y_offset is the area-weighted centroid height measured from the tension face.
        y_offset = (2 * tw * d1 ^ 2 / 2 + Af * Tf / 2 + Be * Tf * (d1 - Tf / 2)) / alpha
        Iz = 2 * tw * d1 ^ 3 / 12 + Aw * (d1 / 2 - y_offset) ^ 2 +
                    Af * Tf ^ 2 / 12 + Af * (Tf / 2 - y_offset) ^ 2 +
                    A_eff * Tf ^ 2 / 12 + A_eff * ((d1 - Tf / 2) - y_offset) ^ 2
        ' The compression modulus divides by the distance from the neutral axis to the compression
        ' face at d1.
        Z_comp = Iz / (d1 - y_offset)
        Z_ten = Iz / (y_offset)
        be_used = Z_comp
        AddCalcDetails("Be (F7-4) = " & Format(Be * mcvL, "0.00"))
        AddCalcDetails("Modulus to comp flange = " & Format(Z_comp * (mcvL ^ 3), "0.00"))
        AddCalcDetails("Modulus to tension flange = " & Format(Z_ten * (mcvL ^ 3), "0.00"))
        AddCalcDetails("Modulus returned = " & Format(Z_comp * (mcvL ^ 3), "0.00") & vbCrLf)
        Zeff_RHS = be_used
    End Function
    ''' <summary>
    ''' Combined extreme stresses from the unamplified loads. Axial stress is P/A. For I, box and
    ''' channel shapes, the x-x stresses at top and bottom, which have opposite signs, are combined
    ''' with the minor-axis stress at the flange tips. The extremes of those combinations plus the
    ''' axial stress become mf_max and mf_min. Round tubes use the resultant moment over Zxx.
    ''' </summary>
    Private Sub CalcSectionStresses()
        Dim fbx_comp_a, fbx_comp_b As Double
        Dim bwx, bwz, fbx_temp, fbz_temp As Double
        AddCalcDetails(vbCrLf & vbCrLf)
        AddCalcDetails("Get section stresses")
        mfac = mPu / mS.Area
        Select Case mS.Shape
            Case "I", "[]", "["
                If mS.IsSingleSymmetricI = True Then
                    'singly symm I bending about x-x
                    bwx = mS.Iyy / (mS.Bflange1 / 2)
                    ' Singly symmetric minor-axis stresses use each flange's own tip distance,
                    ' with modulus Iyy over half that flange's width.
                    bwz = mS.Iyy / (mS.Bflange2 / 2)
                    fbx_comp_a = mMuy / bwx
                    fbx_comp_b = mMuy / bwz
                    ' The compression flange gets the positive x-x stress plus the minor-axis
                    ' stress; the other flange gets the negative ones.
                    If mS.CompressionFlangeIs = 1 Then
                        mfbx1 = (mMux / mS.ZmajorTop)
                        mfbx2 = -(mMux / mS.ZmajorBot)
                        fbx_temp = mfbx1 + fbx_comp_a
                        fbz_temp = mfbx2 - fbx_comp_b
                        AddCalcDetails("Singly symmetric, top flange in compression")
                        AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                        AddCalcDetails("fby1 = " & (fbx_temp * mcvF).ToString("0.00") & ".    fby2 = " & (fbz_temp * mcvF).ToString("0.00"))
                    Else
                        mfbx1 = -(mMux / mS.ZmajorTop)
                        mfbx2 = (mMux / mS.ZmajorBot)
                        fbx_temp = mfbx1 - fbx_comp_a
                        fbz_temp = mfbx2 + fbx_comp_b
                        AddCalcDetails("Singly symmetric, bottom flange in compression")
                        AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                        AddCalcDetails("fby1 = " & (fbx_temp * mcvF).ToString("0.00") & ".    fby2 = " & (fbz_temp * mcvF).ToString("0.00"))
                    End If
                Else
                    'assume double symmetric series I,H.
                    mfbx1 = (mMux / mS.ZmajorTop)
                    mfbx2 = -(mMux / mS.ZmajorBot)
                    mfby = (mMuy / mS.Zyy)
                    fbx_comp_a = mfby
                    fbx_comp_b = mfby
                    ' Example: Mux = 1000, Ztop = Zbot = 100, Muy = 200, Zyy = 20, P = 100 and A =
                    ' 10 give fibre stresses of 10 + 10 = 20 and -20, so fmax = 30 and fmin = -10.
                    fbx_temp = mfbx1 + fbx_comp_a
                    fbz_temp = mfbx2 - fbx_comp_b
                    AddCalcDetails("top flange in compression")
                    AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                    AddCalcDetails("fby1 = " & (fbx_temp * mcvF).ToString("0.00") & ".    fby2 = " & (fbz_temp * mcvF).ToString("0.00"))
                End If
                mf_max = Math.Max(fbx_temp + mfac, fbz_temp + mfac)
                mf_min = Math.Min(fbx_temp + mfac, fbz_temp + mfac)
            Case "O"
                'There is no major/minor axis for a round section, use resultant moment
                mfbx1 = Math.Sqrt(mMux ^ 2 + mMuy ^ 2) / mS.Zxx
                ' The opposite fibre of a round section carries the same bending stress with the
                ' opposite sign.
                mfbx2 = -mfbx1
                mf_max = Math.Max(mfbx1 + mfac, mfbx2 + mfac)
                mf_min = Math.Min(mfbx2 + mfac, mfbx2 + mfac)
        End Select
        AddCalcDetails("Axial stress = " & (mfac * mcvF).ToString("0.00"))
        AddCalcDetails("Max/Min stresses")
        AddCalcDetails("fmax = " & (mf_max * mcvF).ToString("0.00") & ".    fmin = " & (mf_min * mcvF).ToString("0.00"))
        AddCalcDetails("fmax/Fy = " & (mf_max / mFy).ToString("0.00") & ".    fmin/Fy = " & (mf_min / mFy).ToString("0.00"))
    End Sub
    ''' <summary>
    ''' Wraps the text in a stcMessage so callers can read the Message field of each collection
    ''' item.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        Dim cStructure As New stcMessage
        cStructure.Message = wng
        mcWarnings.Add(cStructure)
    End Sub
    Private Sub AddError(ByRef e As String)
        Dim cStructure As New stcMessage
        cStructure.Message = e
        mcErrors.Add(cStructure)
    End Sub
    ''' <summary>
    ''' Single-field message record held in the warning and error collections; because it is a
    ''' Structure, each item added is a copy.
    ''' </summary>
    Public Structure stcMessage
        Public Message As String
    End Structure
End Class
