' Runs a steel member code check for one cross-section. The caller sets a cSectionProperties
' object, the yield stress, design loads, lengths and factors through write-only properties, then
' calls Codecheck. Codecheck screens proportion limits in F13_, optionally amplifies moments in
' Appendix_8, then runs Chapt_D, Chapt_E, Chapt_F, Chapt_G and Chapt_H in that order, because the
' Chapter H interaction reads the capacities the earlier steps leave in fields. All arithmetic is
' done in kip, inch and ksi, and the mcv* multipliers scale values only where they are written
' into the text report or read back through properties. Each step appends lines to the
' mCalcDetails report and pushes limit breaches into the errors and warnings collections, while
' the section's Shape string ("I", "[", "[]", "O", "T") picks the branch in most steps.
#Region "References"
Imports System.Math
Imports System.Runtime.InteropServices
#End Region
Namespace AISC_360_22
''' <summary>
''' Keeps inputs, intermediate limit-state results and outputs in fields shared by all the private
''' steps. A method's result often reaches the next step through a field written earlier in
''' Codecheck rather than through parameters, so the call order inside Codecheck is part of the
''' contract.
''' </summary>
Friend Class cAISC2016

    ''' <summary>
    ''' The section under check. Codecheck writes back into it: Chapt_E sets EffArea,
    ''' GetFlexuralCompactness_RHS sets EffZxx or EffZyy, and H3_ sets C_AISCtorsion. Because
    ''' cSectionProperties is a class, the caller's own object carries these values after the check.
    ''' </summary>
    Dim mS As cSectionProperties
    ''' <summary>
    ''' Yield stress in ksi. It must be positive before Codecheck, because msqrE_Fy, the
    ''' width-to-thickness limits and the critical-stress formulas divide by it.
    ''' </summary>
    Dim mFy As Double
    ''' <summary>
    ''' mCmx and mCmy are read only by Appendix_8. mCb multiplies the lateral-torsional strengths in
    ''' F2_2, F4_, F5_, F7_ and the F9 elastic branch. It has no default here, so Cb must be set
    ''' before Codecheck; left unset it is 0.
    ''' </summary>
    Dim mCmx, mCb, mCmy As Double
    ''' <summary>
    ''' Column lengths mLcolx and mLcoly of 0 make Chapt_E take Fcr = Fy about that axis. mLcolz is
    ''' compared with mLb to decide whether torsional buckling (E4) applies. mG5_Lv is read only by
    ''' the round-tube shear check.
    ''' </summary>
    Dim mLcolx As Double, mLb As Double, mLcoly As Double, mLcolz As Double, mG5_Lv As Double
    ''' <summary>
    ''' The sign of mPu selects tension or compression: H1_, H2_ and H3_ use the tension capacity
    ''' when mPu &lt; 0. mMuz is the torque; Chapt_H sends box and round tubes to H3_ only when it
    ''' is nonzero.
    ''' </summary>
    Dim mMuy As Double, mPu As Double, mMux As Double, mVuy As Double, mMuz As Double
    Dim mIPmoment As String
    Dim mUseAppx8 As Boolean
    ''' <summary>
    ''' Moments after the optional Appendix 8 amplification. Codecheck copies mMux and mMuy here
    ''' when Appendix 8 is off, so Chapter H always reads these two fields and never the raw
    ''' moments.
    ''' </summary>
    Dim mB1_Mux, mB1_Muy As Double
    Dim mLoadUnits As String = "US"
    ''' <summary>
    ''' Multipliers from kip, inch and ksi to the report units. They stay 1 for "US". Stored values
    ''' are never multiplied by them; only report text and property getters apply them.
    ''' </summary>
    Dim mcvL As Double = 1, mcvA As Double = 1, mcvP As Double = 1, mcvF As Double = 1, mcvM As Double = 1

    ''' <summary>
    ''' The two flags are set together by DesignBasis_LRFDorASD, and every capacity step branches on
    ''' mIsLRFD alone, with ASD as the Else.
    ''' </summary>
    Dim mIsLRFD As Boolean = True
    Dim mIsASD As Boolean = False
    Dim mDesignMethod As String
    Dim mPhiFactersAreSetToOne As Boolean = False
    Dim mUseFullPlasticMoment As Boolean = False
    Dim mPhi_t As Double = 0.9
    Dim mPhi_c As Double = 0.9
    Dim mPhi_b As Double = 0.9
    Dim mPhi_v As Double = 0.9
    Dim mPhi_tor As Double = 0.9
    Dim mOmega_t As Double = 1.67
    Dim mOmega_c As Double = 1.67
    Dim mOmega_b As Double = 1.67
    Dim mOmega_v As Double = 1.67
    Dim mOmega_tor As Double = 1.67

    ''' <summary>
    ''' Compactness flags for flanges and webs under x-x and y-y bending. Chapt_B clears all twelve,
    ''' then its helpers set them. The F-chapter routines read them to choose equations, so they are
    ''' valid only after Chapt_B in the same Codecheck run.
    ''' </summary>
    Dim mFlangeXisC, mFlangeXisNC, mFlangeXisSL, mWebXisC, mWebXisNC, mWebXisSL As Boolean
    Dim mFlangeYisC, mFlangeYisNC, mFlangeYIsSL, mWebYisC, mWebYisNC, mWebYisSL As Boolean

    ''' <summary>
    ''' Set by Chapt_E when the E7 effective area is less than the gross area.
    ''' </summary>
    Dim mHaveSlenderCompressionSection_E7 As Boolean = False

    Dim mPnt, mPnt_cap, mFcrx, mFcr, mFcry As Double
    ''' <summary>
    ''' Nominal strengths (mPn*, mMn*, mVn, mTn) and their design or allowable values (*_cap). H1_,
    ''' H2_ and H3_ divide demands by the *_cap fields, so Chapters D to G must run before Chapter
    ''' H.
    ''' </summary>
    Dim mPnc, mPnc_cap, mPncx, mPncx_cap, mPncy, mPncy_cap, mMnx, mMnx_cap, mMny, mMny_cap, mVn, mVn_cap, mTn, mT_cap As Double
    Dim mShearFlowTopFlange, mShearFlowBottomFlange As Double
    ''' <summary>
    ''' Stresses from CalcSectionStresses, plus mFv from Chapt_G and mfv_tor from H3_. They carry
    ''' the sign convention used in CalcSectionStresses: compression from positive mPu counts
    ''' positive.
    ''' </summary>
    Dim mfac, mfbx1, mfbx2, mfby, mFv, mfv_tor, mf_max, mf_min As Double
    ''' <summary>
    ''' Equation labels of the governing limit state, set by whichever routine decides the governing
    ''' case. They are exposed for display only.
    ''' </summary>
    Dim mChaptF_eqn, mChaptF_eqnY, mChaptH_eqn, mVc_eqn As String
    Dim mLp, mLr, mFcr_F2_4 As Double
    ''' <summary>
    ''' Set to "C" on the F2 path and "NC" on the F3 path in Chapt_F. Other paths leave the last
    ''' value, which starts as "SL".
    ''' </summary>
    Dim mFlexCompactness As String = "SL"
    Dim mHaveF13error As Boolean
    ''' <summary>
    ''' Interaction ratios. mIR1 to mIR3 hold the axial, x-moment and y-moment terms from H1_, H2_
    ''' or H3_; mIR10 holds the shear ratio from Chapt_G.
    ''' </summary>
    Dim mIR2, mIR1, mIR3, mIR5, mIR4, mIR6, mIR8, mIR7, mIR10 As Single

    Private mTitle As String = "Code check to ANSI/AISC 360-16 : 2016"

    ''' <summary>
    ''' The report text. AddCalcDetails only appends, and nothing in this class clears mCalcDetails,
    ''' mcErrors or mcWarnings, so a second Codecheck on the same instance adds to the first report.
    ''' </summary>
    Dim mCalcDetails As String
    Dim mcErrors As New Collection
    Dim mcWarnings As New Collection

    Dim mchrOmega As String = ChrW(&H3A9)
    Dim mchrPhi As String = ChrW(&H3A6)
    Dim mchrdelta As String = ChrW(&H3B4)
    Dim mchrLambda As String = ChrW(&H3BB)

    Public Structure stcMessage
        Dim Message As String
    End Structure

    ''' <summary>
    ''' Codecheck works in ksi, so every stress input and modulus formula assumes these values,
    ''' regardless of InputUnits.
    ''' </summary>
    Const mE_Young As Double = 29000      'ksi          29000000 psi   2040000 kg/sq cm
    Const mGshear As Double = 11200    'ksi
    ''' <summary>
    ''' A truncated pi; several formulas use Math.PI instead, so results from the two can differ in
    ''' the last digits.
    ''' </summary>
    Const mPi As Double = 3.14159265
    ''' <summary>
    ''' Square root of E/Fy, computed near the start of Codecheck before F13_. The fncLambda*
    ''' helpers read it, so they return 0-based limits if called before Codecheck sets it.
    ''' </summary>
    Dim msqrE_Fy As Double

    Sub New()
    End Sub

    ''' <summary>
    ''' Returns the title string, which DesignBasis_LRFDorASD rewrites to include "(LRFD)" or
    ''' "(ASD)".
    ''' </summary>
    Public ReadOnly Property title() As String
        Get
            Return mTitle
        End Get
    End Property

    ''' <summary>
    ''' When True, Codecheck calls Appendix_8 to amplify the moments; otherwise the moments pass
    ''' through unchanged.
    ''' </summary>
    Public WriteOnly Property UseAppendix_8() As Boolean
        Set(ByVal value As Boolean)
            mUseAppx8 = value
        End Set
    End Property

    ''' <summary>
    ''' The elastic LTB stress recorded by F2_2, or Fy when F2_ or F3_ skip LTB; converted to report
    ''' stress units.
    ''' </summary>
    Public ReadOnly Property Fcr_F2_4() As Double
        Get
            Return mFcr_F2_4 * mcvF
        End Get
    End Property

    Public ReadOnly Property FlexureCompactness() As String
        Get
            Return mFlexCompactness
        End Get
    End Property

    '********************* Safety factors ************************************
    Public Property PhiAISC_t() As Single
        Get
            ' These factor properties are typed Single over Double fields. A value set here keeps
            ' its Single rounding: 0.9 is stored as about 0.899999976.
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

    Public Property PhiAISC_Tor() As Single
        Get
            Return mPhi_tor
        End Get
        Set(ByVal value As Single)
            mPhi_tor = value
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

    Public Property Omega_tor() As Single
        Get
            Return mOmega_tor
        End Get
        Set(ByVal value As Single)
            mOmega_tor = value
        End Set
    End Property

    ''' <summary>
    ''' Reports the basis from the flags, testing LRFD first. The default state is LRFD until an
    ''' "ASD" string is assigned.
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
            ' The raw string is kept for the report even when it matches neither case. An
            ' unrecognised value leaves the flags and title as they were.
            mDesignMethod = value
            ' Matching is case-insensitive, so "lrfd" and "LRFD" act alike.
            Select Case UCase(value)
                Case "LRFD"
                    mIsLRFD = True
                    mIsASD = False
                    mTitle = "Code check to ANSI/AISC 360-16 : 2016 (LRFD)"
                Case "ASD"
                    mIsLRFD = False
                    mIsASD = True
                    mTitle = "Code check to ANSI/AISC 360-16 : 2016 (ASD)"
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Only the report and the read-back properties are scaled. Setters store values unconverted,
    ''' and mE_Young is in ksi, so loads, lengths and Fy must reach this class in kip, inch and ksi.
    ''' "US" in any letter case sets the factors to 1 and exits. Any other string selects the SI
    ''' factors.
    ''' </summary>
    Public WriteOnly Property InputUnits() As String
        Set(ByVal value As String)
            Dim C As New cCodeUnitConvert
            ' Only "US" in any case keeps unit factors; the Exit Property skips the SI assignments
            ' below.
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
            ' Every string other than "US" reaches these lines, so a typo also selects the SI
            ' factors.
            mcvL = C.inch_mm
            mcvA = C.inch2_mm2
            mcvP = C.kip_kN
            mcvF = C.ksi_MPa
            mcvM = C.kipin_kNm
            mLoadUnits = "SI"
        End Set
    End Property

    ''' <summary>
    ''' Stores a reference to the caller's section; Codecheck dereferences it in its first lines, so
    ''' it must be set first.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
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

    Public Property Fy() As Single
        Get
            ' The getter scales by mcvF but the setter stores the value unscaled, so under SI
            ' units reading Fy and assigning it back would store an MPa number in the ksi field.
            Return mFy * mcvF
        End Get
        Set(ByVal value As Single)
            mFy = value
        End Set
    End Property

    ''' <summary>
    ''' Positive values are treated as compression and negative values as tension throughout
    ''' Chapters E, H and Appendix 8.
    ''' </summary>
    Public WriteOnly Property Paxial() As Double
        Set(ByVal value As Double)
            mPu = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as kip-in. The sign matters in F9_ for tees, where it picks which part of the tee is
    ''' in compression.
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
    ''' The torque. Only box and round sections with a nonzero value are sent to the torsion
    ''' interaction in H3_.
    ''' </summary>
    Public WriteOnly Property Mzz() As Double
        Set(ByVal value As Double)
            mMuz = value
        End Set
    End Property
    ''' <summary>
    ''' The shear force in kips. Chapt_G divides it by the shear area and by the capacity, and
    ''' Codecheck uses it for the flange shear flows.
    ''' </summary>
    Public WriteOnly Property Vshear() As Double
        Set(ByVal value As Double)
            mVuy = value
        End Set
    End Property
    ''' <summary>
    ''' Sets In plane moment direction
    ''' </summary>
    Public WriteOnly Property IPmoment() As String
        Set(ByVal value As String)
            mIPmoment = value
        End Set
    End Property

    ''' <summary>
    ''' Unbraced length for lateral-torsional buckling. 0 skips LTB in F2_, and Chapt_E compares it
    ''' with Lcolz to decide whether E4 applies.
    ''' </summary>
    Public WriteOnly Property Lb() As Single
        Set(ByVal value As Single)
            mLb = value
        End Set
    End Property

    ''' <summary>
    ''' An effective length of 0 makes Chapt_E use Fcr = Fy about x-x and makes Appendix_8 take B1 =
    ''' 1 about x-x.
    ''' </summary>
    Public WriteOnly Property Lcolx() As Single
        Set(ByVal value As Single)
            mLcolx = value
        End Set
    End Property

    Public WriteOnly Property Lcoly() As Single
        Set(ByVal value As Single)
            mLcoly = value
        End Set
    End Property

    ''' <summary>
    ''' Read by Chapt_E against Lb, by fncFe_E4_2 and fncFe_E4_3 for the torsional term, and by H3_
    ''' as the round-tube length term.
    ''' </summary>
    Public WriteOnly Property Lcolz() As Single
        Set(ByVal value As Single)
            mLcolz = value
        End Set
    End Property

    ''' <summary>
    ''' Length term used only by the round-tube shear buckling formula (G5-2a) in Chapt_G.
    ''' </summary>
    Public WriteOnly Property G5_Lv() As Single
        Set(ByVal value As Single)
            mG5_Lv = value
        End Set
    End Property

    ''' <summary>
    ''' Multiplies the lateral-torsional strength. Values above 1 raise a warning in F2_2, and the
    ''' results are capped at the plastic or yield limit afterwards.
    ''' </summary>
    Public WriteOnly Property Cb() As Single
        Set(ByVal value As Single)
            mCb = value
        End Set
    End Property

    ''' <summary>
    ''' Cm for the x-x B1 factor in Appendix_8; with Pu small, B1 approaches Math.Max(Cm, 1).
    ''' </summary>
    Public WriteOnly Property Cmx() As Single
        Set(ByVal value As Single)
            mCmx = value
        End Set
    End Property
    Public WriteOnly Property Cmy() As Single
        Set(ByVal value As Single)
            mCmy = value
        End Set
    End Property
    ''' <summary>
    ''' True sets phi to 1 and Omega to 1.5 for tension, compression, bending and shear. False
    ''' restores the 0.9 and 1.67 defaults and overwrites any values set earlier through the
    ''' individual factor properties. The torsion factors are left unchanged either way, so set
    ''' custom factors after this property.
    ''' </summary>
    Public WriteOnly Property PhiOmegaFactorsSetToOne() As Boolean
        Set(ByVal value As Boolean)
            mPhiFactersAreSetToOne = value
            If value = True Then
                mPhi_t = 1
                mPhi_c = 1
                mPhi_b = 1
                mPhi_v = 1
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

    ''' <summary>
    ''' Reports the last value written to PhiOmegaFactorsSetToOne; Codecheck also prints a line when
    ''' it is True.
    ''' </summary>
    Public ReadOnly Property PhiFactorsSetToOne() As Boolean
        Get
            Return mPhiFactersAreSetToOne
        End Get
    End Property

    ''' <summary>
    ''' Stored and returned only; nothing else in this class reads it.
    ''' </summary>
    Public Property UseFullPlasticMoment() As Boolean
        Get
            Return mUseFullPlasticMoment
        End Get
        Set(ByVal value As Boolean)
            mUseFullPlasticMoment = value
        End Set
    End Property

    ''' <summary>
    ''' The moments actually used by Chapter H, after Appendix 8 when enabled, in report moment
    ''' units.
    ''' </summary>
    Public ReadOnly Property B1_Mux() As Double
        Get
            Return mB1_Mux * mcvM
        End Get
    End Property

    Public ReadOnly Property B1_Muy() As Double
        Get
            Return mB1_Muy * mcvM
        End Get
    End Property

    ''' <summary>
    ''' Largest and smallest combined axial-plus-bending fibre stress from CalcSectionStresses, in
    ''' report stress units.
    ''' </summary>
    Public ReadOnly Property FmaxStress() As Double
        Get
            Return mf_max * mcvF
        End Get
    End Property

    Public ReadOnly Property FminStress() As Double
        Get
            Return mf_min * mcvF
        End Get
    End Property

    ''' <summary>
    ''' Major-axis bending stress at the top fibre, as computed by CalcSectionStresses.
    ''' </summary>
    Public ReadOnly Property FbxTopActual() As Double
        Get
            Return mfbx1 * mcvF
        End Get
    End Property

    Public ReadOnly Property FbxBottomActual() As Double
        Get
            Return mfbx2 * mcvF
        End Get
    End Property

    Public ReadOnly Property FbyActual() As Double
        Get
            Return mfby * mcvF
        End Get
    End Property

    Public ReadOnly Property FcActual() As Double
        Get
            Return mfac * mcvF
        End Get
    End Property

    ''' <summary>
    ''' Average web shear stress V/Av from Chapt_G, not a peak stress.
    ''' </summary>
    Public ReadOnly Property FvyActual() As Double
        Get
            Return mFv * mcvF
        End Get
    End Property

    ''' <summary>
    ''' The smaller of the x-x and y-y nominal compressive strengths from Chapt_E, both taken with
    ''' the effective area.
    ''' </summary>
    Public ReadOnly Property Pnc() As Double
        Get
            Return mPnc * mcvP
        End Get
    End Property

    Public ReadOnly Property Pncx() As Double
        Get
            Return mPncx * mcvP
        End Get
    End Property

    Public ReadOnly Property Pncy() As Double
        Get
            Return mPncy * mcvP
        End Get
    End Property

    ''' <summary>
    ''' Nominal tensile yield strength Fy times the gross area; no net-section rupture check is made
    ''' here.
    ''' </summary>
    Public ReadOnly Property Pnt() As Double
        Get
            Return mPnt * mcvP
        End Get
    End Property
    Public ReadOnly Property Mnx() As Double
        Get
            Return mMnx * mcvM
        End Get
    End Property
    Public ReadOnly Property Mny() As Double
        Get
            Return mMny * mcvM
        End Get
    End Property
    ''' <summary>
    ''' Returns the nominal torsional strength from H3_, which is set only for box and round tubes
    ''' with torque.
    ''' </summary>
    Public ReadOnly Property Mnz() As Double
        Get
            Return mTn * mcvM
        End Get
    End Property
    ''' <summary>
    ''' The x-x design or allowable compressive strength, using phi or Omega from Chapt_E.
    ''' </summary>
    Public ReadOnly Property Pncx_cap() As Double
        Get
            Return mPncx_cap * mcvP
        End Get
    End Property

    Public ReadOnly Property Pncy_cap() As Double
        Get
            Return mPncy_cap * mcvP
        End Get
    End Property

    Public ReadOnly Property Pnc_cap() As Double
        Get
            Return mPnc_cap * mcvP
        End Get
    End Property

    ''' <summary>
    ''' The design or allowable tensile strength from Chapt_D; H1_ uses it as Pc when Pu is
    ''' negative.
    ''' </summary>
    Public ReadOnly Property Pnt_cap() As Double
        Get
            Return mPnt_cap * mcvP
        End Get
    End Property
    Public ReadOnly Property Mnx_cap() As Double
        Get
            Return mMnx_cap * mcvM
        End Get
    End Property

    Public ReadOnly Property Mny_cap() As Double
        Get
            Return mMny_cap * mcvM
        End Get
    End Property
    ''' <summary>
    ''' The design or allowable torsional strength from H3_, scaled as a moment.
    ''' </summary>
    Public ReadOnly Property Tor_cap() As Double
        Get
            Return mT_cap * mcvM
        End Get
    End Property

    ''' <summary>
    ''' The shear capacity from Chapt_G, scaled as a force.
    ''' </summary>
    Public ReadOnly Property Vn_cap() As Double
        Get
            Return mVn_cap * mcvP
        End Get
    End Property

    ''' <summary>
    ''' The last Lp written by F2_2, F4_ or F5_. RHS, round and tee paths do not write it, so it can
    ''' hold a value from an earlier run.
    ''' </summary>
    Public ReadOnly Property Lp() As Single
        Get
            Return mLp * mcvL
        End Get
    End Property

    Public ReadOnly Property Lr() As Single
        Get
            Return mLr * mcvL
        End Get
    End Property

    ''' <summary>
    ''' The equation label of the governing major-axis limit state, written by the F-chapter routine
    ''' that decided it.
    ''' </summary>
    Public ReadOnly Property FlexureEquationXX() As String
        Get
            Return mChaptF_eqn
        End Get
    End Property
    Public ReadOnly Property FlexureEquationYY() As String
        Get
            Return mChaptF_eqnY
        End Get
    End Property

    ''' <summary>
    ''' "H1-1a", "H1-1b", "H2-1" or "H3-6", depending on which interaction branch ran last.
    ''' </summary>
    Public ReadOnly Property CodeCheckEquation() As String
        Get
            Return mChaptH_eqn
        End Get
    End Property

    ''' <summary>
    ''' Label of the shear equation chosen in Chapt_G for I, channel and round sections.
    ''' </summary>
    Public ReadOnly Property Vc_eqn() As String
        Get
            Return mVc_eqn
        End Get
    End Property

    ''' <summary>
    ''' Axial term of the interaction: Pr/Pc in H1-1a and H3-6, and Pr/(2Pc) in H1-1b.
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
    ''' <summary>
    ''' The full accumulated report; line breaks are vbNewLine after each AddCalcDetails entry.
    ''' </summary>
    Public ReadOnly Property CalculationDetails() As String
        Get
            CalculationDetails = mCalcDetails
        End Get
    End Property

    ''' <summary>
    ''' True when F13_ found a proportion limit breach in the last Codecheck. In that case the
    ''' capacities and ratios were not computed.
    ''' </summary>
    Public ReadOnly Property HaveF13error() As Boolean
        Get
            Return mHaveF13error
        End Get
    End Property

    ''' <summary>
    ''' Each item is a boxed stcMessage; read its Message field.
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
    ''' Reflects the E7 effective-area check made in the last Chapt_E run.
    ''' </summary>
    Public ReadOnly Property SectionIsSlenderInCompression() As Boolean
        Get
            If mHaveSlenderCompressionSection_E7 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Shear flow is a stress times a length, so both mcvF and mcvL apply: kip/in for US, N/mm for
    ''' SI.
    ''' </summary>
    Public ReadOnly Property ShearFlowTopFlange() As Double
        Get
            Return mShearFlowTopFlange * mcvF * mcvL
        End Get
    End Property

    Public ReadOnly Property ShearFlowBottomFlange() As Double
        Get
            Return mShearFlowBottomFlange * mcvF * mcvL
        End Get
    End Property
    '******************** end of properties **********************
    Public Sub Codecheck()
        ' Preconditions: Section and Fy must be set and positive. The header lines below divide by
        ' Area, ZmajorTop, ZmajorBot and Zminor, so those section properties must be nonzero.
        Dim s As String


        ' The header goes in before any check, so even a run stopped by F13_ leaves a report with
        ' the inputs.
        AddCalcDetails(mTitle)
        s = "Design method: " & mDesignMethod
        AddCalcDetails(s)
        s = "Units are: " & mLoadUnits
        AddCalcDetails(s)
        ' Only US units print the unit note; SI reports say just "SI" above.
        If mLoadUnits = "US" Then
            s = "kip, inch. Within these code check calcs moment = kip-in"
            AddCalcDetails(s)
        End If
        s = "Design loads"
        AddCalcDetails(s)
        s = "P = " & Format(mPu * mcvP, "0.00")
        AddCalcDetails(s)
        s = "Mx = " & Format(mMux * mcvM, "0.00")
        AddCalcDetails(s)
        s = "My = " & Format(mMuy * mcvM, "0.00")
        AddCalcDetails(s)
        s = "Mz = " & Format(mMuz * mcvM, "0.00")
        AddCalcDetails(s)
        s = "V = " & Format(mVuy * mcvP, "0.00")
        AddCalcDetails(s)

        ' Fy is printed with no decimals in report stress units.
        s = "Section = " & mS.UserDescription & "  Fy=" & Format(mFy * mcvF, "0")
        AddCalcDetails(s)

        If mS.Fabricated = True Then
            s = "Welded"
            AddCalcDetails(s)
        Else
            s = "Rolled"
            AddCalcDetails(s)
        End If

        If mS.Shape = "O" Then
            s = "Dia. = " & Format(mS.Depth * mcvL, "0.00") & "  tw = " & Format(mS.tweb * mcvL, "0.00")
            AddCalcDetails(s)
        ElseIf mS.Shape = "I" And mS.IsSingleSymmetricI Then
            s = "Singly-symmetric I shape"
            AddCalcDetails(s)
            s = "D = " & Format(mS.Depth * mcvL, "0.00") & _
                "   tw = " & Format(mS.tweb * mcvL, "0.00")
            AddCalcDetails(s)
            ' Values other than 1 or 2 print no flange lines here.
            Select Case mS.CompressionFlangeIs
                Case 1
                    s = "Bend comp flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & _
                        "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00")
                    AddCalcDetails(s)
                    s = "Bend tens flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & _
                    "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00")
                    AddCalcDetails(s)
                Case 2
                    s = "Bend tens flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & _
                        "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00")
                    AddCalcDetails(s)
                    s = "Bend comp flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & _
                        "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00")
                    AddCalcDetails(s)
            End Select
        ElseIf mS.Shape = "T" Then
            s = "Tee shape.  D = " & Format(mS.Depth * mcvL, "0.00") & _
                "   B = " & Format(mS.Bflange * mcvL, "0.00") & _
                "   Tf = " & Format(mS.Tflange * mcvL, "0.00") & _
                "   tw = " & Format(mS.tweb * mcvL, "0.00")
            AddCalcDetails(s)
        Else
            s = "D = " & Format(mS.Depth * mcvL, "0.00") & _
                "   B = " & Format(mS.Bflange * mcvL, "0.00") & _
                "   Tf = " & Format(mS.Tflange * mcvL, "0.00") & _
                "   tw = " & Format(mS.tweb * mcvL, "0.00")
            AddCalcDetails(s)
        End If

        s = "Area = " & Format(mS.Area * mcvA, "0.00")
        AddCalcDetails(s)
        If mPhiFactersAreSetToOne Then
            s = "phi and omega factors = 1"
            AddCalcDetails(s)
        End If

        ' Lengths are printed scaled but are stored and used in inches.
        s = "Lb = " & Format(mLb * mcvL, "0.00") & _
            "   Lc.x = " & Format(mLcolx * mcvL, "0.00") & _
            "   Lc.y = " & Format(mLcoly * mcvL, "0.00") & _
            "   Lc.z = " & Format(mLcolz * mcvL, "0.00")
        AddCalcDetails(s)
        '***************************************************************
        s = ""
        AddCalcDetails(s)
        ' Only the factor set for the active basis is printed; the torsion factors are not listed.
        If mIsLRFD Then
            s = "Resistance factors"
            AddCalcDetails(s)
            s = mchrPhi & ".t = " & mPhi_t.ToString("0.00") & "   " & mchrPhi & ".c = " & mPhi_c.ToString("0.00") & "   " & mchrPhi & ".f = " & mPhi_b.ToString("0.00") & "   " & mchrPhi & ".v = " & mPhi_v.ToString("0.00")
            AddCalcDetails(s)
        Else
            s = "Safety factors"
            AddCalcDetails(s)
            s = mchrOmega & ".t = " & mOmega_t.ToString("0.00") & "   " & mchrOmega & ".c = " & mOmega_c.ToString("0.00") & "   " & mchrOmega & ".f = " & mOmega_b.ToString("0.00") & "   " & mchrOmega & ".v = " & mOmega_v.ToString("0.00")
            AddCalcDetails(s)
        End If
        '**************************************************
        s = ""
        AddCalcDetails(s)
        s = "Gross section stresses under design loads"
        AddCalcDetails(s)
        ' These gross stresses are report-only. The stress fields are filled later by
        ' CalcSectionStresses.
        s = " fa = " & Format(mPu / mS.Area * mcvF, "0.00")
        AddCalcDetails(s)
        s = " fbx top = " & Format(mMux / mS.ZmajorTop * mcvF, "0.00")
        AddCalcDetails(s)
        s = " fbx bot = " & Format(mMux / mS.ZmajorBot * mcvF, "0.00")
        AddCalcDetails(s)
        s = " fby = " & Format(mMuy / mS.Zminor * mcvF, "0.00") & vbNewLine
        AddCalcDetails(s)

        '**********************************************************
        msqrE_Fy = Math.Sqrt(mE_Young / mFy)
        ' msqrE_Fy must be set before F13_, which uses the fncLambda* helpers that read it. A True
        ' result skips every chapter check, so the capacity fields and ratios are left at their
        ' previous values.
        mHaveF13error = F13_()

        ' Prints a shape-specific reason. A "T" shape never reaches this because F13_ has no tee
        ' case.
        If mHaveF13error Then
            Select Case mS.Shape
                Case "I"
                    s = " The section proportions are outside limits set in F13.2"
                    AddCalcDetails(s)
                Case "["
                    s = " The channel must be compact (Table F1.1 and F2)"
                    AddCalcDetails(s)
                Case "[]"
                    s = " Web is slender in flexure, " & mchrLambda & " > " & mchrLambda & "r"
                    AddCalcDetails(s)
                Case "O"
                    s = " D/t > 0.45E/Fy"
                    AddCalcDetails(s)
            End Select
        Else
            ' Appendix_8 writes mB1_Mux and mB1_Muy; without it the raw moments are copied so
            ' Chapter H reads the same fields either way.
            If mUseAppx8 Then
                Appendix_8()
            Else
                mB1_Mux = mMux
                mB1_Muy = mMuy
            End If
            ' Order matters: D, E, F and G fill the *_cap fields that Chapt_H divides by, and
            ' Chapt_F calls Chapt_B to set the compactness flags it reads.
            Chapt_D()
            Chapt_E()
            Chapt_F()
            Chapt_G()
            Chapt_H()    'code chk
            ' Runs after the capacities so the report ends with stresses; it does not feed any
            ' ratio.
            CalcSectionStresses()
            ' Shear flow at each flange-web junction is V times the flange area times the flange
            ' centroid's distance from the neutral axis, over Ixx. xbar is measured from the
            ' bottom, so the top distance is Depth - xbar - Tf1/2. Example: V = 50, an 8 x 0.5 top
            ' flange, Depth 16, xbar 8 and Ixx 500 give 50*4*7.75/500 = 3.1 kip/in.
            If mS.Shape = "I" Or mS.Shape = "[" Then
                mShearFlowTopFlange = mVuy * mS.Bflange1 * mS.Tflange1 * (mS.Depth - mS.xbar - mS.Tflange1 / 2) / mS.Ixx
                mShearFlowBottomFlange = mVuy * mS.Bflange2 * mS.Tflange2 * (mS.xbar - mS.Tflange2 / 2) / mS.Ixx
                ' The stored values stay in kip/in; only the printed text is scaled and labelled
                ' for the unit system.
                If mLoadUnits = "US" Then
                    s = vbNewLine & "Shear flow top flange/web (kip/in) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00")
                    AddCalcDetails(s)
                    s = "Shear flow bottom flange/web (kip/in) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbNewLine
                    AddCalcDetails(s)
                Else
                    s = vbNewLine & "Shear flow top flange/web (N/mm) = " & (mShearFlowTopFlange * mcvF * mcvL).ToString("0.00")
                    AddCalcDetails(s)
                    s = "Shear flow bottom flange/web (N/mm) = " & (mShearFlowBottomFlange * mcvF * mcvL).ToString("0.00") & vbNewLine
                    AddCalcDetails(s)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks section proportions before any strength calculation and returns True on any breach.
    ''' Each breach adds both an error and a report line. Only I, channel, box and round shapes are
    ''' screened; other shapes return False.
    ''' </summary>
    Private Function F13_() As Boolean
        'F13.2 Proportion limits
        Dim Bf_compStiffFL As Single, Tf_compStiffFL As Single, Ifyc As Double, bf_Af As Single, h_orCritSL_t As Single, tweb_height As Single
        Dim rw_rf_ratio As Single, hx As Single
        Dim HaveF13err As Boolean = False
        Dim s As String
        ' Clear web height from fnc_hwebx, taken for every shape, so rw_rf_ratio is h/tw.
        tweb_height = fnc_hwebx()
        rw_rf_ratio = tweb_height / mS.tweb

        Select Case mS.Shape
            Case "I"
                If mS.IsSingleSymmetricI Then
                    If mS.CompressionFlangeIs = 1 Then
                        Bf_compStiffFL = mS.Bflange1
                        Tf_compStiffFL = mS.Tflange1
                    ElseIf mS.CompressionFlangeIs = 2 Then
                        Bf_compStiffFL = mS.Bflange2
                        Tf_compStiffFL = mS.Tflange2
                    End If
                    ' Iyc of the compression flange as a rectangle about the web axis; the ratio
                    ' must lie in 0.1 to 0.9. Example: Iyc/Iy = 0.95 adds the "outside limits"
                    ' error.
                    Ifyc = Tf_compStiffFL * Bf_compStiffFL ^ 3 / 12
                    bf_Af = Tf_compStiffFL * Bf_compStiffFL
                    If 0.1 <= Ifyc / mS.Iminor And Ifyc / mS.Iminor <= 0.9 Then
                        'OK
                    Else
                        HaveF13err = True
                        s = "Iyc/Iy=" & Format(Ifyc / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)"
                        AddError(s)
                        s = "Iyc/Iy=" & Format(Ifyc / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)"
                        AddCalcDetails(s)
                    End If
                Else
                    bf_Af = mS.Bflange * mS.Tflange
                End If
                '1 Get the stiffener proportions
                If mS.WebStiffenerCentres > 0 And rw_rf_ratio > fncLambda15_rw() Then
                    ' Stiffener spacing is considered only when stiffeners exist and h/tw exceeds
                    ' the case 15 slender limit. Otherwise the h/tw limit is a flat 260.
                    hx = mS.WebStiffenerCentres
                    ' With Fy = 50 the two limits are 12 x sqrt(580) = 289 for a/h up to 1.5, and
                    ' 11600/50 = 232 beyond it.
                    If hx / tweb_height <= 1.5 Then
                        h_orCritSL_t = 12 * msqrE_Fy
                    Else
                        h_orCritSL_t = 11600 / mFy
                    End If
                Else
                    h_orCritSL_t = 260
                End If
                '2 Check that relationship holds for the current shape (hweb)
                If rw_rf_ratio > h_orCritSL_t Then
                    HaveF13err = True
                    s = "h/tw > lim (F13.2)"
                    AddError(s)
                    s = "h/tw > lim (F13.2)"
                    AddCalcDetails(s)
                End If
                '3
                Dim aw As Single
                aw = tweb_height * mS.tweb
                ' Web area over compression-flange area above 10 is a breach. Example: a 14.2 x
                ' 0.3 web (4.26) with a 0.4 flange area gives 10.65 and fails.
                If aw / bf_Af > 10 Then
                    HaveF13err = True
                    s = "aw/af > 10 (F13.2)"
                    AddError(s)
                    s = "aw/af > 10 (F13.2)"
                    AddCalcDetails(s)
                End If
            Case "["
                ' Channels must have compact flanges (b/t within 0.38 sqrt(E/Fy)) and a compact
                ' web (h/tw within 3.76 sqrt(E/Fy)). The ElseIf reports only the first failure
                ' found.
                If mS.Bflange / mS.Tflange > fncLambda10_11_p() Then
                    HaveF13err = True
                    s = "[ must have Compact flanges, F2"
                    AddError(s)
                    s = "Section must have Compact flanges, Table F1.1 and F2"
                    AddCalcDetails(s)
                ElseIf fnc_hwebx() / mS.tweb > fncLambda15_pw() Then
                    HaveF13err = True
                    s = "[ must have Compact web, F2"
                    AddError(s)
                    s = "Section must have Compact web, Table F1.1 and F2"
                    AddCalcDetails(s)
                End If
            Case "[]"
                ' Box sections fail when the web is slender in flexure; with Fy = 50 the limit is
                ' 5.7 x 24.08 = 137.3.
                If rw_rf_ratio > 5.7 * msqrE_Fy Then
                    HaveF13err = True
                    s = "h/tw >5.7.sqr(E/Fy). Slender."
                    AddError(s)
                    s = "h/tw >5.7.sqr(E/Fy). Slender."
                    AddCalcDetails(s)
                End If
            Case "O"
                ' The report text labels this limit 0.45E/Fy; with Fy = 50 it is 261.
                If mS.Depth / mS.tweb > 13050 / mFy Then
                    HaveF13err = True
                    s = "D/t > 0.45E/Fy (F8.)"
                    AddError(s)
                    s = "D/t > 0.45E/Fy (F8.)"
                    AddCalcDetails(s)
                End If
        End Select
        Return HaveF13err
    End Function

    ''' <summary>
    ''' Clear web height: depth less both flange thicknesses and two fillet radii. Example: 16 -
    ''' (0.5 + 0.5 + 2 x 0.4) = 14.2.
    ''' </summary>
    Private Function fnc_hwebx() As Double
        fnc_hwebx = mS.Depth - (mS.Tflange1 + mS.Tflange2 + 2 * mS.radius)
    End Function

    ''' <summary>
    ''' Applies the B1 moment amplifier about each axis, with B2 taken as zero, and stores the
    ''' amplified moments for Chapter H.
    ''' </summary>
    Private Sub Appendix_8()
        Dim PeyColX As Double, dltX As Double
        Dim PeyColY As Double, dltY As Double
        Dim EulerFact As Single
        Dim s As String

        s = "Appendix 8. 8.2.1 Multiplier B1 for P-" & mchrdelta & " effects"
        AddCalcDetails(s)
        s = "Get B1. B2 is taken as zero"
        AddCalcDetails(s)

        ' ASD uses 1.6 on Pu in the Euler ratio; LRFD uses 1. Example: Cm = 1, Pu = 100 and Pe =
        ' 1000 give B1 = 1/0.9 = 1.11 for LRFD and 1/(1 - 0.16) = 1.19 for ASD.
        If mIsLRFD Then
            EulerFact = 1
        Else
            EulerFact = 1.6
        End If
        ' Tension gives B1 = 1 on both axes, and the elastic buckling loads are not printed.
        If mPu < 0 Then
            dltX = 1
            dltY = 1
        Else
            '4) P delta mag factor about x-x
            If mLcolx = 0 Then
                dltX = 1
            Else
                ' Euler load about x-x using Ixx and the x-x column length. A zero length skips
                ' this line and keeps B1 at 1.
                PeyColX = Math.PI ^ 2 * mE_Young * mS.Ixx / (mLcolx ^ 2)
                ' Math.Max keeps B1 from falling below 1 when Cm is less than 1 and the axial load
                ' is small.
                dltX = Math.Max(mCmx / (1 - EulerFact * mPu / PeyColX), 1)
            End If
            '5) P delta mag factor about y-y
            If mLcoly = 0 Then
                dltY = 1
            Else
                PeyColY = Math.PI ^ 2 * mE_Young * mS.Iyy / (mLcoly ^ 2)
                dltY = Math.Max(mCmy / (1 - EulerFact * mPu / PeyColY), 1)
            End If
            ' When a column length is 0 the Euler load was never computed and prints as 0.
            s = "Pel x=" & Format(PeyColX * mcvP, "0.00")
            AddCalcDetails(s)
            s = "Pel y=" & Format(PeyColY * mcvP, "0.00")
            AddCalcDetails(s)
        End If
        ' These products replace the raw moments for the whole of Chapter H.
        mB1_Mux = dltX * mMux
        mB1_Muy = dltY * mMuy
        s = "B1 (x)=" & Format(dltX, "0.00")
        AddCalcDetails(s)
        s = "B1 (y)=" & Format(dltY, "0.00")
        AddCalcDetails(s)
        s = "M(x)= Mrx =" & Format(mB1_Mux * mcvM, "0.00")
        AddCalcDetails(s)
        s = "M(y)= Mry =" & Format(mB1_Muy * mcvM, "0.00") & vbNewLine
        AddCalcDetails(s)
    End Sub

    ''' <summary>
    ''' Tension capacity from gross yielding only, Fy times gross area; phi or Omega then gives the
    ''' design or allowable value used by Chapter H for negative Pu.
    ''' </summary>
    Private Sub Chapt_D()
        Dim text_ As String
        Dim s As String

        mPnt = mFy * mS.Area
        If mIsLRFD Then
            mPnt_cap = mPhi_t * mPnt
            text_ = mchrPhi & "t.Pn  = "
        Else
            mPnt_cap = mPnt / mOmega_t
            text_ = "Pnt/" & mchrOmega & " = "
        End If
        s = "Chapter D tension member."
        AddCalcDetails(s)
        s = "Pnt = " & Format(mPnt * mcvP, "0.00")
        AddCalcDetails(s)
        s = text_ & Format(mPnt_cap * mcvP, "0.00") & vbNewLine
        AddCalcDetails(s)
    End Sub

    ''' <summary>
    ''' Finds flexural buckling stresses about x and y (E3), torsional or flexural-torsional
    ''' buckling where Lc.z exceeds Lb (E4), and the effective area (E7). It stores the nominal and
    ''' design compressive strengths. The chosen Fcr values and EffArea are written to fields and to
    ''' the section object.
    ''' </summary>
    Private Sub Chapt_E()
        ' Fact records whether E4 applies; it starts True and is cleared for the cases that skip
        ' E4.
        Dim Fey As Double, Fcroll_eq As Double, Fact As Boolean = True
        Dim FTB As Double, FTB_new As Double
        Dim lAe2 As Double
        Dim Fex As Double, Fcrx As Double, eqn As String
        Dim Fcry As Double
        Dim s As String
        s = "Chapter E compression members."
        AddCalcDetails(s)
        ' Slenderness ratios are dimensionless, so they are printed without a unit factor.
        s = "Lc.x/rx = " & Format(mLcolx / mS.rxx, "0.00")
        AddCalcDetails(s)
        s = "Lc.y/ry = " & Format(mLcoly / mS.ryy, "0.00")
        AddCalcDetails(s)
        s = "Lc.z  = " & Format(mLcolz * mcvL, "0.00")
        AddCalcDetails(s)
        '1 compute Fe x-x and Fcr (E3)
        s = "E3. Axial, x-x  "
        AddCalcDetails(s)
        ' A zero length means no buckling about that axis, so Fcr takes the yield stress.
        If ((mLcolx = 0)) Then
            Fcrx = mFy
            s = " Lc.x = 0, set Fcr.x = Fy = " & Format(mFy * mcvF, "0.00")
            AddCalcDetails(s)
        Else
            ' Euler stress. Example: L/r = 100 gives pi^2 x 29000/10000 = 28.6 ksi; with Fy = 50
            ' the ratio is 1.75, so fncFcr gives 0.658^1.75 x 50 = 24.1 ksi.
            Fex = mPi ^ 2 * mE_Young / ((mLcolx / mS.rxx) ^ 2)
            Fcrx = fncFcr(Fex)
            s = "Fex = " & Format(Fex * mcvF, "0.00") & "  Fcr.x = " & Format(Fcrx * mcvF, "0.00")
            AddCalcDetails(s)
        End If

        '2 compute Fe y-y and Fcr
        s = "E3. Axial, y-y "
        AddCalcDetails(s)
        If ((mLcoly = 0)) Then
            Fcry = mFy
            s = " Lc.y = 0, set Fcr.y = Fy = " & Format(mFy * mcvF, "0.00")
            AddCalcDetails(s)
        Else
            Fey = mPi ^ 2 * mE_Young / ((mLcoly / mS.ryy) ^ 2)
            Fcry = fncFcr(Fey)
            s = "Fey = " & Format(Fey * mcvF, "0.00") & "  Fcr.y = " & Format(Fcry * mcvF, "0.00")
            AddCalcDetails(s)
        End If
        ' The governing flexural buckling stress over both axes.
        FTB = Math.Min(Fcrx, Fcry)       'E3 flexural buckling

        '3  Get Fcr E4. FTB. if applicable
        s = "E4. Torsional and Flexural-torsional."
        AddCalcDetails(s)
        ' When the torsional length does not exceed Lb, E4 is skipped and the E3 values stand.
        If mLcolz <= mLb Then
            Fact = False
            Fcroll_eq = -1
            s = "Lc.z <= Lb, E4 not applicable"
            AddCalcDetails(s)
        Else
            Select Case mS.Shape
                Case "I"
                    If mS.IsSingleSymmetricI Then
                        Fcroll_eq = fncFe_E4_3()
                        s = " Singly symm I. Lc.z > Lb. Fe (E4-3) = " & Format(Fcroll_eq * mcvF, "0.00")
                        AddCalcDetails(s)
                    Else
                        Fcroll_eq = fncFe_E4_2(mLcolz)   'Fe
                        s = " Doubly symm I, Lc.z > Lb, Fe (E4-2) = " & Format(Fcroll_eq * mcvF, "0.00")
                        AddCalcDetails(s)
                    End If
                Case "[]"
                    Fcroll_eq = -1
                    Fact = False
                    s = " RHS/HSS, E4 not applicable"
                    AddCalcDetails(s)
                Case "["
                    Fcroll_eq = fncFe_E4_3()
                    s = " [, Lc.z > Lb, Fe (E4-3) = " & Format(Fcroll_eq * mcvF, "0.00")
                    AddCalcDetails(s)
                Case "T"
                    Fcroll_eq = fncFe_E4_3()
                    s = " Tee, Lc.z > Lb, Fe (E4-3) = " & Format(Fcroll_eq * mcvF, "0.00")
                    AddCalcDetails(s)
                Case "O"
                    Fcroll_eq = -1
                    Fact = False
                    s = " Circular section, E4 not applicable"
                    AddCalcDetails(s)
            End Select
        End If

        '4 get Fcr (E3 eqns) using Fcroll_eq
        If Fact Then
            ' The E4 elastic stress goes through the same inelastic or elastic curve as E3 to give
            ' an Fcr.
            FTB_new = fncFcr(Fcroll_eq)
            s = " E4.  Fe.FTB = " & Format(Fcroll_eq * mcvF, "0.00") & _
                "     Fcr, E3 using Fe.FTB  = " & Format(FTB_new * mcvF, "0.00")
            AddCalcDetails(s)
        Else
            ' With no E4 check, Fy is a placeholder so that the Math.Min below picks the E3 value.
            FTB_new = mFy
        End If

        '5 check for slender shape
        Dim FETeffArea As Double

        ' The lower of the E3 and E4 stresses drives the E7 effective-width reduction, since lower
        ' Fcr widens the slenderness limit in fnc_be_E7_1.
        FETeffArea = Math.Min(FTB, FTB_new)
        Chapt_E_E7(FETeffArea, lAe2)    'get slenderness and effective area

        ' EffArea is written back to the section; it equals the gross area when nothing is
        ' slender.
        If lAe2 < mS.Area Then
            mHaveSlenderCompressionSection_E7 = True
            mS.EffArea = lAe2
        Else
            mHaveSlenderCompressionSection_E7 = False
            mS.EffArea = mS.Area
        End If
        '6. Get Fcr
        If Fact Then
            s = "E4 is applicable"
            AddCalcDetails(s)
            s = "E3. Fcr.x =" & Format(Fcrx * mcvF, "0.000")
            AddCalcDetails(s)
            s = "E3. Fcr.y =" & Format(Fcry * mcvF, "0.000")
            AddCalcDetails(s)
            s = "E4. Fcr.FTB =" & Format(FTB_new * mcvF, "0.000")
            AddCalcDetails(s)
            ' When E4 governs, its single stress replaces both axis values, so Pncx and Pncy come
            ' out equal.
            If FTB < FTB_new Then    'E3 governs
                mFcrx = Fcrx
                mFcry = Fcry
            Else                            'E4 governs
                mFcrx = FTB_new
                mFcry = FTB_new
            End If
        Else
            s = "E4 is not applicable"
            AddCalcDetails(s)
            s = "E3. Fcr.x =" & Format(Fcrx * mcvF, "0.000")
            AddCalcDetails(s)
            s = "E3. Fcr.y =" & Format(Fcry * mcvF, "0.000")
            AddCalcDetails(s)
            mFcrx = Fcrx
            mFcry = Fcry
        End If


        ' Strength is Fcr times Ae, with Ae from Chapt_E_E7, and the Ae/Ag ratio is printed for
        ' the slender case.
        If mHaveSlenderCompressionSection_E7 Then
            s = "Section is slender in compression, E7."
            AddCalcDetails(s)
            s = "The section geometric area = " & (mS.Area * mcvA).ToString("0") & ".   The effective area, Ae = " & (lAe2 * mcvA).ToString("0.0") & _
                "   Ae/Ag = " & (lAe2 / mS.Area).ToString("0.00")
            AddCalcDetails(s)
            s = "Compressive strength is calculated as Pn = Fcr(E3, E4).Ae "
            AddCalcDetails(s)
        End If

        '7  Get Pnc
        mPncx = mFcrx * mS.EffArea
        mPncy = mFcry * mS.EffArea
        ' Governing nominal compression is the smaller axis value. Both use the same EffArea, so
        ' only Fcr differs between them.
        mPnc = Math.Min(mPncx, mPncy)
        If mIsLRFD Then
            mPnc_cap = mPhi_c * mPnc
            mPncx_cap = mPhi_c * mPncx
            mPncy_cap = mPhi_c * mPncy
            eqn = mchrPhi & "c.Pn  = Pc = "
        Else
            mPnc_cap = mPnc / mOmega_c
            mPncx_cap = mPncx / mOmega_c
            mPncy_cap = mPncy / mOmega_c
            eqn = "Pn/" & mchrOmega & "  = Pc = "
        End If

        ' The branch only changes which lines are printed; the capacity arithmetic above is the
        ' same either way.
        If Fact Then
            s = "E4 FLB governs."
            AddCalcDetails(s)
            s = "Pnc = " & Format(mPnc * mcvP, "0.00")
            AddCalcDetails(s)
        Else
            s = "Pnx = " & Format(mPncx * mcvP, "0.00") & vbTab & "  Pny  = " & Format(mPncy * mcvP, "0.00")
            AddCalcDetails(s)
            s = "Pnc = " & Format(mPnc * mcvP, "0.00")
            AddCalcDetails(s)
        End If
        s = eqn & Format(mPnc_cap * mcvP, "0.00") & vbNewLine
        AddCalcDetails(s)
    End Sub

    ''' <summary>
    ''' Returns the effective area through Ae for the stress Fcr, by shape. I, channel, tee and box
    ''' sections subtract the area lost in slender elements from the gross area; round sections use
    ''' the direct D/t formula.
    ''' </summary>
    Private Sub Chapt_E_E7(ByVal Fcr As Double, ByRef Ae As Double)
        Dim Adelta As Double
        Dim lLamdar As Double
        Dim ratioD_tweb As Double
        Dim s As String

        s = vbNewLine & "Check local element compactness to get Ae using E7."
        AddCalcDetails(s)
        Adelta = 0              'slender area of element/shape
        ' E/Fy, used in the round-tube limits. With Fy = 50 it is 580.
        lLamdar = mE_Young / mFy
        Select Case mS.Shape
            Case "I", "["
                GetAxialCompactness_I(Fcr, Adelta)
                Ae = mS.Area - Adelta      'get effective area
            Case "[]"
                GetAxialCompactness_RHS(Fcr, Adelta)
                Ae = mS.Area - Adelta      'get effective area
            Case "O"           'gives Ae
                ratioD_tweb = mS.Depth / mS.tweb
                ' Round tubes are fully effective up to D/t = 0.11E/Fy (63.8 at Fy = 50). Example:
                ' D/t = 80 gives Ae = (0.038 x 580/80 + 2/3)Ag = 0.942Ag.
                If ratioD_tweb <= 0.11 * lLamdar Then
                    Ae = mS.Area
                Else
                    Ae = (0.038 * lLamdar / ratioD_tweb + 2 / 3) * mS.Area
                End If
            Case "T"
                GetAxialCompactness_T(Fcr, Adelta)
                Ae = mS.Area - Adelta      'get effective area
        End Select

        ' The report line depends on Adelta, which the round-tube branch does not set.
        If Adelta = 0 Then
            s = "Section not SL in axial compression"
            AddCalcDetails(s)
        Else
            s = "Ag = " & (mS.Area * mcvA).ToString("0.00") & _
                "   Ae = " & (Ae * mcvA).ToString("0.00")
            AddCalcDetails(s)
        End If
        s = ""
        AddCalcDetails(s)
    End Sub

    ''' <summary>
    ''' Elastic torsional buckling stress for doubly symmetric members: (pi^2 E Cw/L^2 + G J)/(Ixx +
    ''' Iyy), with the torsional length passed in.
    ''' </summary>
    Private Function fncFe_E4_2(ByRef columnL As Double) As Double
        fncFe_E4_2 = _
            (mPi ^ 2 * mE_Young * mS.Iwarping / (columnL ^ 2) + mGshear * mS.Jtorsion) _
            / (mS.Ixx + mS.Iyy)
    End Function

    ''' <summary>
    ''' Accumulates into Adelta the area lost to local buckling of a tee's flange and stem at stress
    ''' Fcr. Adelta starts at 0, so a fully effective tee returns 0.
    ''' </summary>
    Private Sub GetAxialCompactness_T(ByVal Fcr As Double, ByRef Adelta As Double)
        'Adelta = amount of area 'lost' due to slenderness
        Dim Lambda_r_flange As Double, be As Double, Lambda As Double, c11 As Double
        Dim tflange, bflange_half As Double
        Dim sqrE_Fy As Double
        Dim s As String

        sqrE_Fy = Math.Sqrt(mE_Young / mFy)
        Adelta = 0


        s = "Checking E7.1 for I or [."
        AddCalcDetails(s)
        With mS
            '1. Get effective area of FLANGE(s) due to slenderness
            c11 = 0.22
            ' Flange outstand is half of Bflange1, so the factor 2 below counts both halves of the
            ' flange.
            bflange_half = .Bflange1 / 2
            tflange = .Tflange1
            Lambda = bflange_half / tflange
            Lambda_r_flange = 0.56 * sqrE_Fy
            be = fnc_be_E7_1(c11, Lambda, Lambda_r_flange, Fcr, bflange_half)
            Adelta = Adelta + 2 * (bflange_half - be) * tflange
            If Adelta > 0 Then      'flange is SL
                s = "Flange slender in axial compression (E7.)  b = " & (bflange_half * mcvL).ToString("0.00") & _
                    "     be = " & (be * mcvL).ToString("0.00")
                AddCalcDetails(s)
            End If

            '2. Get effective area of STEM
            Lambda_r_flange = 0.75 * sqrE_Fy
            ' The stem is checked over the full depth as its width, with the same c1 as the
            ' flange.
            Lambda = .Depth / .tweb               'stem dimen
            ' The stem width passed in is the full depth, and the area lost is (depth - be) times
            ' tw.
            be = fnc_be_E7_1(c11, Lambda, Lambda_r_flange, Fcr, .Depth)
            Adelta = Adelta + (.Depth - be) * .tweb
            If be < .Depth Then
                s = "Stem slender in axial compression (E7.)  b = d = " & (.Depth * mcvL).ToString("0.00") & _
                    "    be = de = " & (be * mcvL).ToString("0.00")
                AddCalcDetails(s)
            End If
        End With     'stem

    End Sub

    Private Sub GetAxialCompactness_I(ByVal Fcr As Double, ByRef Adelta As Double)
        'Adelta = amount of area 'lost' due to slenderness
        Dim Lambda_r_flange As Double, be As Double, Lambda As Double, Lambda_r As Double, c11 As Double
        Dim tflange, bflange_half As Double
        Dim k_v As Double
        Dim sqrE_Fy As Double
        Dim kc As Double, hw As Double
        Dim s As String

        sqrE_Fy = Math.Sqrt(mE_Young / mFy)
        Adelta = 0

        '*****************************************************

        s = "Checking E7.1 for I or [."
        AddCalcDetails(s)
        With mS
            'web calcs
            hw = fnc_hwebx()
            ' Flanges use c1 = 0.22 in fnc_be_E7_1; the web below switches to 0.18.
            c11 = 0.22
            If .Shape = "I" Then
                If .Fabricated Then
                    kc = fncKc(hw, .tweb)      'E7-15
                Else
                    kc = 1
                End If
                k_v = Math.Sqrt(kc * mE_Young / mFy)
                ' The factor 0.64 for welded or 0.56 for rolled times sqrt(kc E/Fy) gives the
                ' flange limit. Example: rolled with Fy = 50 gives 0.56 x 24.08 = 13.5.
                Lambda_r_flange = If(.Fabricated, 0.64, 0.56) * k_v      'E7-4
                'Get flange(s) effective area
                '1.  flange 1
                bflange_half = .Bflange1 / 2
                tflange = .Tflange1
                Lambda = bflange_half / tflange
                be = fnc_be_E7_1(c11, Lambda, Lambda_r_flange, Fcr, bflange_half)
                Adelta = Adelta + 2 * (bflange_half - be) * tflange

                '2.  flange 2
                bflange_half = .Bflange2 / 2
                tflange = .Tflange2
                Lambda = bflange_half / tflange
                be = fnc_be_E7_1(c11, Lambda, Lambda_r_flange, Fcr, bflange_half)
                Adelta = Adelta + 2 * (bflange_half - be) * tflange

                'Channel
            Else        '.shape=["
                ' Channels use the full flange width as the outstand, and the factor 2 then counts
                ' the two flanges.
                bflange_half = .Bflange
                tflange = .Tflange
                Lambda = bflange_half / tflange
                Lambda_r_flange = 0.56 * sqrE_Fy      'E7-4
                be = fnc_be_E7_1(c11, Lambda, Lambda_r_flange, Fcr, bflange_half)
                Adelta = Adelta + 2 * (bflange_half - be) * tflange
            End If
            If Adelta > 0 Then      'flange is SL
                s = "Flange slender in axial compression (E7.)  b = " & (bflange_half * mcvL).ToString("0.00") & _
                    "     be = " & (be * mcvL).ToString("0.00")
                AddCalcDetails(s)
            End If

            ' With c1 = 0.18 the E7-3 constant is (1 - sqrt(0.28))/0.36 = 1.31. The web limit is
            ' 1.49 sqrt(E/Fy), which is 35.9 at Fy = 50.
            c11 = 0.18
            Lambda = hw / .tweb
            Lambda_r = 1.49 * sqrE_Fy            'E7-7
            be = fnc_be_E7_1(c11, Lambda, Lambda_r, Fcr, hw)
            Adelta = Adelta + (hw - be) * .tweb
            If be < hw Then
                s = "Web slender in axial compression (E7.)  b = h = " & (hw * mcvL).ToString("0.00") & _
                    "    be = " & (be * mcvL).ToString("0.00")
                AddCalcDetails(s)
            End If
        End With     'stem

    End Sub

    ''' <summary>
    ''' Accumulates into Adelta the area lost in both flanges and both webs of a box section at
    ''' stress Fcr, with c1 = 0.2 for all walls.
    ''' </summary>
    Private Sub GetAxialCompactness_RHS(ByVal Fcr As Double, ByRef Adelta As Double)
        Dim b As Double, Lambda_r_flange As Double, be As Double, Lambda As Double, c11 As Double
        Dim hstem As Double
        Dim sqrE_Fy As Double
        Dim s As String

        sqrE_Fy = Math.Sqrt(mE_Young / mFy)
        Adelta = 0

        c11 = 0.2
        s = "Checking TableB4.1a, cases 6 and 8 for HSS (RHS)."
        AddCalcDetails(s)
        With mS
            ' Welded boxes deduct 2 thicknesses from the outside size and use a limit of 1.49
            ' sqrt(E/Fy). Rolled boxes deduct 3 thicknesses and use 1.4 sqrt(E/Fy).
            If .Fabricated = True Then
                Lambda_r_flange = 1.49 * sqrE_Fy      'E7-4
                hstem = mS.Depth - 2 * mS.Tflange
                b = mS.Bflange - 2 * mS.tweb
            Else
                Lambda_r_flange = 1.4 * sqrE_Fy      'E7-4
                hstem = mS.Depth - 3 * mS.tweb
                b = mS.Bflange - 3 * mS.tweb
            End If
            ' The flange slenderness is the flat width over Tflange; the loss is doubled for the
            ' two flanges.
            Lambda = b / .Tflange
            be = fnc_be_E7_1(c11, Lambda, Lambda_r_flange, Fcr, b)
            Adelta = Adelta + 2 * (b - be) * .Tflange
            If be < b Then
                s = "Flange slender in axial compression (E7.)  b = " & (b * mcvL).ToString("0.00") & _
                    "     be = " & (be * mcvL).ToString("0.00")
                AddCalcDetails(s)
            End If

            ' The web uses the same limit and c1 as the flange; the loss is doubled for the two
            ' webs.
            Lambda = hstem / .tweb
            be = fnc_be_E7_1(c11, Lambda, Lambda_r_flange, Fcr, hstem)
            Adelta = Adelta + 2 * (hstem - be) * .tweb
            If be < hstem Then
                s = "Web slender in axial compression (E7.) b = h = " & (hstem * mcvL).ToString("0.00") & _
                    "    be = " & (be * mcvL).ToString("0.00")
                AddCalcDetails(s)
            End If

        End With     'stem

    End Sub

    ''' <summary>
    ''' Converts an elastic buckling stress into a critical stress. Example with Fy = 50: Fe = 100
    ''' gives Fy/Fe = 0.5 and 0.658^0.5 x 50 = 40.6 ksi; Fe = 20 gives 2.5, above 2.25, so 0.877 x
    ''' 20 = 17.5 ksi.
    ''' </summary>
    Private Function fncFcr(ByVal lFe As Double) As Double
        Dim s As String
        ' A zero Fe makes Fy/Fe infinite, which takes the elastic branch and returns 0.
        If mFy / lFe <= 2.25 Then
            fncFcr = (0.658) ^ (mFy / lFe) * mFy    'E3-2
            s = "Fcr using (E3-2)"
            AddCalcDetails(s)
        Else
            fncFcr = 0.877 * lFe    'E3-3
            s = "Fcr using (E3-3)"
            AddCalcDetails(s)
        End If
    End Function

    Private Function fnc_be_E7_1(ByRef c1 As Double, ByRef Lambda As Double, ByRef Lambda_r As Double, ByRef Fcr As Double, ByRef B_or_h As Double) As Double
        Dim C As Double, bv As Double

        ' Returns the effective width of one plate element at stress Fcr. C is the E7-3 constant
        ' from c1: c1 = 0.22 gives (1 - sqrt(0.12))/0.44 = 1.49.
        C = (1 - Math.Sqrt(1 - 4 * c1)) / (2 * c1)    'E7-3
        ' The slenderness limit grows as Fcr falls below Fy. Example: Fcr = 25 and Fy = 50
        ' multiply Lambda_r by sqrt(2) = 1.41.
        If Lambda <= Lambda_r * Math.Sqrt(mFy / Fcr) Then
            fnc_be_E7_1 = B_or_h       'is fully effective
        Else        'element has local buckling. slender
            'effective width
            bv = ((C * Lambda_r / Lambda) ^ 2) * mFy       'E7-5
            ' Example: c1 = 0.22, Fy = Fcr = 50, Lambda_r = 13.49 and Lambda = 20 give bv/Fcr =
            ' 1.0038, so be = b x (1 - 0.22 x 1.0019) x 1.0019 = 0.78b.
            fnc_be_E7_1 = B_or_h * (1 - c1 * Math.Sqrt(bv / Fcr)) * Math.Sqrt(bv / Fcr)     'E7-6 & E7-8
        End If
    End Function

    ''' <summary>
    ''' Sets compactness through Chapt_B, then picks the flexure routine by shape and compactness.
    ''' It stores the nominal moments about both axes and converts them to design or allowable
    ''' values with phi_b or Omega_b.
    ''' </summary>
    Private Sub Chapt_F()
        'Flexure, chapter F

        Dim lMnxY As Double, lMnxLTB As Double, lMnxFLB As Double, lMnxTFY As Double
        Dim lMnx As Double, lMnyY As Double, lMny As Double
        Dim eqn_used_x As String, eqn_used_y As String
        Dim s As String

        ' Chapt_B must run first: it clears and sets the flags read by every routine below.
        Chapt_B()

        s = "Chapter F Flexure"
        AddCalcDetails(s)
        Select Case mS.Shape
            Case "I", "["
                If mS.IsSingleSymmetricI Then
                    If Not mWebXisSL Then
                        F4_(lMnxY, lMnxLTB, lMnxFLB, lMnxTFY)
                        mMnx = Math.Min(Math.Min(lMnxY, lMnxLTB), _
                            Math.Min(lMnxFLB, lMnxTFY))
                    Else
                        F5_(lMnxY, lMnxLTB, lMnxFLB, lMnxTFY)
                        mMnx = Math.Min(Math.Min(lMnxY, lMnxLTB), _
                            Math.Min(lMnxFLB, lMnxTFY))
                    End If
                Else
                    If (mFlangeXisC = True) And (mWebXisC = True) Then
                        mFlexCompactness = "C"
                        F2_(lMnxY, lMnxLTB)
                        mMnx = Math.Min(lMnxY, lMnxLTB)
                    ElseIf (mFlangeXisNC = True Or mFlangeXisSL = True) And mWebXisC = True Then
                        mFlexCompactness = "NC"
                        F3_(lMnxLTB, lMnxFLB)
                        mMnx = Math.Min(lMnxLTB, lMnxFLB)
                    ElseIf (mFlangeXisC Or mFlangeXisNC Or mFlangeXisSL) And (mWebXisC Or mWebXisNC) Then
                        'use general F4 clauses
                        F4_(lMnxY, lMnxLTB, lMnxFLB, lMnxTFY)
                        mMnx = Math.Min(Math.Min(lMnxY, lMnxLTB), _
                            Math.Min(lMnxFLB, lMnxTFY))
                    ElseIf (mFlangeXisC = True Or mFlangeXisNC = True Or mFlangeXisSL = True) And mWebXisSL = True Then
                        'use general F5 clauses
                        F5_(lMnxY, lMnxLTB, lMnxFLB, lMnxTFY)
                        mMnx = Math.Min(Math.Min(lMnxY, lMnxLTB), _
                            Math.Min(lMnxFLB, lMnxTFY))
                    End If
                End If

                F6_(lMnyY, lMny)
                mMny = Math.Min(lMnyY, lMny)
            Case "[]"           'RHS, bend about x-x and y-y
                ' F7 is called once per axis, reusing lMnx as the output for both.
                F7_("X", lMnx)
                mMnx = lMnx

                F7_("Y", lMnx)
                mMny = lMnx
            Case "O"           'round HSS, flexure about x-x and y-y both
                ' Round tubes have no preferred axis, so the y-y strength copies the x-x one.
                F8_(lMnxY, lMnxLTB)
                mMnx = Math.Min(lMnxY, lMnxLTB)
                mMny = mMnx
            Case "T"           'Tee Bent in plane of stem
                ' F9 returns both axes for tees, including the y-y flange case.
                F9_(lMnxY, lMny)
                mMnx = lMnxY
                mMny = lMny
        End Select
        '**************** Now calc safety/resistance factors

        If mIsLRFD Then
            ' Phi or Omega for bending applies to both axes alike.
            mMnx_cap = mPhi_b * mMnx
            eqn_used_x = "Mcx = " & mchrPhi & "b.Mnx  = "
            mMny_cap = mPhi_b * mMny
            eqn_used_y = "Mcy = " & mchrPhi & "b.Mny = "
        Else
            mMnx_cap = mMnx / mOmega_b
            eqn_used_x = "Mcx = Mnx/" & mchrOmega & "  = "
            mMny_cap = mMny / mOmega_b
            eqn_used_y = "Mcy = Mny/" & mchrOmega & "  = "
        End If

        s = vbNewLine & "Mnx = " & Format(mMnx * mcvM, "0.00")
        AddCalcDetails(s)
        s = eqn_used_x & Format(mMnx_cap * mcvM, "0.00") & vbNewLine
        AddCalcDetails(s)
        s = "Mny = " & Format(mMny * mcvM, "0.00")
        AddCalcDetails(s)
        s = eqn_used_y & Format(mMny_cap * mcvM, "0.00") & vbNewLine
        AddCalcDetails(s)

    End Sub

    Private Sub F2_(ByRef lMnxY As Double, ByRef lMnxLTB As Double)
        'Returns Mn for a compact section
        '1 Get Mnxy
        Dim sequation As String = ""
        Dim s As String
        s = "Using F2."
        AddCalcDetails(s)
        ' As the F6 report labels show, S-named moduli serve as plastic moduli and Z-named ones as
        ' elastic moduli throughout this class.
        lMnxY = mFy * mS.Sxx
        s = "Mn Yield (F2-1) = " & Format(lMnxY * mcvM, "0.00")
        AddCalcDetails(s)
        '2 Get Mnx (LTB)
        If mLb = 0 Then
            lMnxLTB = lMnxY
            mFcr_F2_4 = mFy
            mChaptF_eqn = "F2-1"
            s = "Lb=0, LTB not considered"
            AddCalcDetails(s)
        Else
            F2_2(lMnxLTB, sequation)
            mChaptF_eqn = sequation
        End If
    End Sub

    Private Sub F2_2(ByRef lMnxLTB As Double, ByRef eqn As String)
        Dim Mn_uplimit As Double, Fcr_elast As Double, rts As Double, Torsion_fact As Double
        Dim hov2 As Double, Cw As Double
        Dim s As String

        s = "Using F2.2"
        AddCalcDetails(s)
        ' Upper limit is the plastic moment; both LTB branches are capped to it after applying Cb.
        Mn_uplimit = mFy * mS.Sxx
        ' Lp from fncLpF2_5. Example: ry = 2 and Fy = 50 give 1.76 x 2 x 24.08 = 84.8 in.
        mLp = fncLpF2_5()                   'F2-5
        ' Distance between flange centroids from the single Tflange value, which assumes equal
        ' flanges.
        hov2 = mS.Depth - mS.Tflange  'dist between flange c of g's
        ' rts from Iy and the warping constant, over the elastic modulus Zxx.
        rts = Math.Sqrt(Math.Sqrt(mS.Iyy * mS.Iwarping) / mS.Zxx)
        If mS.Shape = "I" Then
            Cw = 1
        ElseIf mS.Shape = "[" Then
            Cw = hov2 / 2 * Math.Sqrt(mS.Iyy / mS.Iwarping)
        End If
        ' Lr uses 0.7Fy as the stress at the end of inelastic buckling.
        mLr = (1.95 * rts * mE_Young / (0.7 * mFy)) * Math.Sqrt((mS.Jtorsion * Cw / (mS.Zxx * hov2)) + Math.Sqrt((mS.Jtorsion * Cw / (mS.Zxx * hov2)) ^ 2 + 6.76 * (0.7 * mFy / mE_Young) ^ 2))
        If mLb = 0 Then
            Fcr_elast = mFy
            mChaptF_eqn = "F2-0"
        Else
            ' The square root of this factor adds torsional stiffness to the elastic LTB stress;
            ' it grows with (Lb/rts)^2.
            Torsion_fact = (1 + 0.078 * mS.Jtorsion * Cw / (mS.Zxx * hov2) * (mLb / rts) ^ 2)
            Fcr_elast = (mCb * mPi ^ 2 * mE_Young / ((mLb / rts) ^ 2)) * Math.Sqrt(Torsion_fact)      'F2-4
        End If

        s = "F2.2"
        AddCalcDetails(s)
        s = "Lp = " & Format(mLp * mcvL, "0.00")
        AddCalcDetails(s)
        s = "Lr = " & Format(mLr * mcvL, "0.00")
        AddCalcDetails(s)

        ' A Cb above 1 is kept but flagged in the warnings collection.
        If mCb > 1 Then
            s = "Default Cb = 1.0 has been overwritten"
            AddWarning(s)
        End If

        ' Three ranges: up to Lp no LTB, Lp to Lr straight-line interpolation, beyond Lr elastic
        ' Fcr. Example with Cb = 1 and Lb midway between Lp and Lr: Mn = Mp - 0.5(Mp - 0.7 Fy
        ' Zxx).
        If mLb <= mLp Then
            lMnxLTB = Mn_uplimit 'no LTB
        ElseIf mLp < mLb And mLb <= mLr Then
            'F2-2
            lMnxLTB = mCb * (Mn_uplimit - (Mn_uplimit - 0.7 * mFy * mS.Zxx) * (mLb - mLp) / (mLr - mLp))
            ' The value before the cap is printed so Cb's effect can be seen.
            s = "F2.2(b) Mn = " & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            lMnxLTB = Math.Min(lMnxLTB, Mn_uplimit)
            s = "Mn used = " & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            eqn = "F2-2"
        Else
            lMnxLTB = Fcr_elast * mS.Zxx
            s = "Fcr = " & Format(Fcr_elast * mcvF, "0.00")
            AddCalcDetails(s)
            s = "F2.2(c) Mn = " & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            lMnxLTB = Math.Min(lMnxLTB, Mn_uplimit)
            s = "Mn used = " & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            eqn = "F2-3"
        End If

        ' Reports "F2-1" whenever Lb is not beyond Lp, overriding any label set in the range
        ' block.
        If mLb <= mLp Then
            s = "Lb<=Lp, LTB not considered"
            AddCalcDetails(s)
            eqn = "F2-1"
        Else
            s = "Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & eqn
            AddCalcDetails(s)
        End If
        ' Stored even when this elastic stress did not govern, for the Fcr_F2_4 property.
        mFcr_F2_4 = Fcr_elast
    End Sub

    Private Function fncLpF2_5() As Double
        ' Compact-limit unbraced length: 1.76 ry sqrt(E/Fy). It depends on msqrE_Fy being set.
        Return 1.76 * mS.ryy * msqrE_Fy
    End Function

    ''' <summary>
    ''' Noncompact or slender flange with a compact web. LTB follows F2.2 beyond Lp, and flange
    ''' local buckling interpolates for noncompact flanges or uses the kc formula for slender ones.
    ''' The label follows whichever is lower.
    ''' </summary>
    Private Sub F3_(ByRef lMnxLTB As Double, ByRef lMnxFLB As Double)
        'CFLB/WLB

        Dim c10_1 As Double, c10_2 As Double, C As Double, bt_ As Double
        Dim eqnF3_LTB As String, eqnF3_FLB As String
        Dim s As String

        eqnF3_LTB = "" : eqnF3_FLB = ""

        s = "F3."
        AddCalcDetails(s)
        '************************ LTB,
        'Mnx (LTB)
        s = "LTB, uses (F2-2)."
        AddCalcDetails(s)
        ' Below Lp the LTB strength is the plastic moment and Fcr_F2_4 is set to Fy.
        If mLb <= fncLpF2_5() Then
            s = "Lb<=Lp, LTB not considered"
            AddCalcDetails(s)
            lMnxLTB = mS.Sxx * mFy
            mFcr_F2_4 = mFy
        Else
            F2_2(lMnxLTB, eqnF3_LTB)
        End If
        s = "FLB"
        AddCalcDetails(s)
        'get Mnx (FLB)
        c10_1 = mS.Sxx * mFy : bt_ = 0.5 * mS.Bflange / mS.Tflange
        ' Flange b/t limits from Table B4.1 helpers. The r limit depends on kc for welded
        ' sections.
        c10_2 = fncLambda10_11_p()
        C = fncLambda10_11_r()
        ' Straight-line interpolation from Mp at lambda_p to 0.7 Fy Zxx at lambda_r. Example: b/t
        ' halfway between the limits gives Mn = Mp - 0.5(Mp - 0.7 Fy Zxx).
        If mFlangeXisNC Then
            lMnxFLB = c10_1 - (c10_1 - 0.7 * mFy * mS.Zxx) * (bt_ - c10_2) / (C - c10_2)    'F3-1
            eqnF3_FLB = "F3-1"
        ElseIf mFlangeXisSL Then
            ' Slender flange strength falls with (b/t)^2 and scales with kc from the clear web
            ' height.
            lMnxFLB = 26100 * fncKc(fnc_hwebx(), mS.tweb) * mS.Zxx / bt_ ^ 2     'F3-2
            eqnF3_FLB = "F3-2"
        Else
            MsgBox("sub F3, flange compactness not found.", vbCritical)
        End If
        s = "MnxFLB = " & Format(lMnxFLB * mcvM, "0.00")
        AddCalcDetails(s)
        ' A tie goes to the flange label.
        If lMnxLTB < lMnxFLB Then
            mChaptF_eqn = eqnF3_LTB       'use eqn used for LTB
        Else
            mChaptF_eqn = eqnF3_FLB       'use FLB
        End If

    End Sub

    ''' <summary>
    ''' General I-shape flexure with compact or noncompact webs, also used for singly symmetric
    ''' sections. Returns compression-flange yielding, LTB, flange local buckling and tension-flange
    ''' yielding through four ByRef outputs. The caller takes their minimum; the local lMnx only
    ''' tracks which label to report.
    ''' </summary>
    Private Sub F4_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        'I-shapes with compact or noncompact webs
        Dim Fmoy As Double, FL_FLB As Double
        Dim lamp As Double, lamr As Double, lamw As Double
        Dim eqnF4_LTB As String, eqnF4_FLB As String, eqnF4_TFY As String
        Dim s As String

        eqnF4_LTB = "" : eqnF4_FLB = "" : eqnF4_TFY = ""
        Dim Moy As Double, AGss4 As Double, C_cf4 As Double
        Dim hc_4 As Double, Rpcg_4 As Double, Rpt_4 As Double, lMnx As Double
        Dim Af_4 As Single, Bc_4 As Single, Tc_4 As Single, Sxc As Double, Sxt As Double

        ' Only the value 1 selects the top flange as compression; any other value uses the bottom
        ' flange.
        If mS.CompressionFlangeIs = 1 Then
            Sxc = mS.ZmajorTop
            Sxt = mS.ZmajorBot
            Af_4 = mS.Bflange1 * mS.Tflange1
            Bc_4 = mS.Bflange1
            Tc_4 = mS.Tflange1
            hc_4 = mS.AISC2005_hc1
        Else
            Sxc = mS.ZmajorBot
            Sxt = mS.ZmajorTop
            Af_4 = mS.Bflange2 * mS.Tflange2
            Bc_4 = mS.Bflange2
            Tc_4 = mS.Tflange2
            hc_4 = mS.AISC2005_hc2
        End If
        ' Minor-axis inertia of the compression flange alone, used below for the J = 0 rule.
        C_cf4 = Tc_4 * (Bc_4 ^ 3) / 12
        ' FL depends on the tension-to-compression modulus ratio through fncFL.
        FL_FLB = fncFL(Sxt, Sxc)

        '1 Compression flange yielding
        s = "F4."
        AddCalcDetails(s)
        s = "Compression flange yield"
        AddCalcDetails(s)
        ' Myc is yield at the compression fibre, and Mp is capped at 1.6 times Sxc Fy.
        Moy = mFy * Sxc
        AGss4 = Math.Min(mS.Sxx * mFy, 1.6 * Sxc * mFy)
        lamw = hc_4 / mS.tweb
        ' Singly symmetric shapes use the case 16 web limit; doubly symmetric ones use case 15.
        If mS.IsSingleSymmetricI Then
            lamp = fncLambda16_pw()
            lamr = fncLambda16_rw()
        Else
            lamp = fncLambda15_pw()
            lamr = fncLambda15_rw()
        End If
        s = "Myc = " & Format(Moy * mcvM, "0.00") & "     Mp = " & Format(AGss4 * mcvM, "0.00")
        AddCalcDetails(s)
        ' The plastification factor is Mp/Myc for compact webs and interpolated down toward 1 for
        ' noncompact webs. Example: Mp/Myc = 1.2 with lamw halfway between the limits gives Rpc =
        ' 1.2 - 0.2 x 0.5 = 1.1.
        If hc_4 / mS.tweb <= lamp Then
            Rpcg_4 = AGss4 / Moy
        Else
            Rpcg_4 = (AGss4 / Moy) - ((AGss4 / Moy) - 1) * (lamw - lamp) / (lamr - lamp)
            s = "Rpc = " & Format(Rpcg_4, "0.00")
            AddCalcDetails(s)
            If Rpcg_4 > (AGss4 / Moy) Then Rpcg_4 = (AGss4 / Moy)
            s = "Rpc used = " & Format(Rpcg_4, "0.00")
            AddCalcDetails(s)
        End If
        lMnxY = Rpcg_4 * Moy
        mChaptF_eqn = "F4-1"
        s = "Mnx yield (F4-1) = " & Format(lMnxY * mcvM, "0.00")
        AddCalcDetails(s)

        '2 LTB 4.2
        s = "LTB F4.2"
        AddCalcDetails(s)
        ' rt is built from the compression flange width, ho/d and the web-to-flange area ratio.
        Dim h_ma As Double, ho_4 As Double, re As Double
        h_ma = mS.Depth
        ho_4 = h_ma - (mS.Tflange1 + mS.Tflange2) / 2
        Dim c_h As Double, ar_ As Double, Cfm_4 As Double
        c_h = fnc_hwebx()
        ar_ = (hc_4 * mS.tweb) / Af_4
        re = Bc_4 / (Math.Sqrt(12 * ((ho_4 / h_ma) + (((ar_ * c_h ^ 2) / (6 * ho_4 * h_ma))))))
        ' Lp is 1.1 rt sqrt(E/Fy), and Lr uses FL in place of 0.7Fy.
        mLp = 1.1 * re * msqrE_Fy
        Cfm_4 = 1.95 * re * mE_Young / (FL_FLB)
        Dim dyby As Double, Bmd As Double
        ' dyby is sqrt(J/(Sxc ho)), and Bmd is 1 + 6.76(FL Sxc ho/(E J))^2; Lr combines both.
        dyby = Math.Sqrt(mS.Jtorsion / (Sxc * ho_4))
        Bmd = 1 + 6.76 * ((FL_FLB * Sxc * ho_4 / (mE_Young * mS.Jtorsion)) ^ 2)
        mLr = (Cfm_4 * dyby) * (Math.Sqrt(1 + Math.Sqrt(Bmd)))
        s = "rt = " & Format(re * mcvL, "0.00")
        AddCalcDetails(s)
        s = "Lr = " & Format(mLr * mcvL, "0.00")
        AddCalcDetails(s)
        s = "Lp = " & Format(mLp * mcvL, "0.00")
        AddCalcDetails(s)
        Dim J_F4 As Double, Fcr_4 As Double
        ' Same three ranges as F2, with Rpc Myc as the plateau and FL Sxc at Lr. Both results are
        ' capped at Rpc Myc.
        If mLb <= mLp Then
            lMnxLTB = lMnxY
            s = "Lb<=Lp, LTB not considered"
            AddCalcDetails(s)
        ElseIf mLb <= mLr Then
            'Direct Interpolation
            lMnxLTB = mCb * (Rpcg_4 * Moy - (Rpcg_4 * Moy - FL_FLB * Sxc) * (mLb - mLp) / (mLr - mLp))
            s = "Mn LTB = " & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            If lMnxLTB > Rpcg_4 * Moy Then lMnxLTB = Rpcg_4 * Moy
            s = "Mn LTB used = (F4-2) =" & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            eqnF4_LTB = "F4-2"
        Else
            ' When Iyc/Iy is below 0.23, J is taken as 0, dropping the torsional term from the
            ' elastic stress.
            If C_cf4 / mS.Iminor < 0.23 Then
                J_F4 = 0
            Else
                J_F4 = mS.Jtorsion
            End If
            Fcr_4 = mCb * mPi ^ 2 * mE_Young / ((mLb / re) ^ 2) * Math.Sqrt(1 + 0.078 * J_F4 / (Sxc * ho_4) * (mLb / re) ^ 2)
            lMnxLTB = Fcr_4 * Sxc
            s = "Mn LTB = " & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            If lMnxLTB > Rpcg_4 * Moy Then lMnxLTB = Rpcg_4 * Moy
            s = "Mn LTB used = (F4-3) =" & Format(lMnxLTB * mcvM, "0.00")
            AddCalcDetails(s)
            eqnF4_LTB = "F4-3"
        End If

        '3 FLB section F4.3 (compression flange)
        Dim bt_4 As Double, t_bf_ista4 As Double, lamr_4 As Double

        ' lMnx and mChaptF_eqn track which limit state is smallest, for the label only.
        lMnx = lMnxY : mChaptF_eqn = "F4-1"

        If mLb <= mLp Then
            'NA
        Else
            If lMnxLTB < lMnxY Then
                lMnx = lMnxLTB
                mChaptF_eqn = eqnF4_LTB
            End If
        End If

        'get Mnx (FLB)- F4 version
        bt_4 = 0.5 * Bc_4 / Tc_4
        ' Flange limits for FLB use FL in the r limit, so a singly symmetric section's lambda_r
        ' reflects its modulus ratio.
        t_bf_ista4 = fncLambda10_11_p()
        lamr_4 = fncLambda10_11_r(FL_FLB)
        If mFlangeXisC Then
            lMnxFLB = lMnxY 'NA
        ElseIf mFlangeXisNC Then
            ' Noncompact flanges interpolate from Rpc Myc down to FL times Zxx.
            lMnxFLB = Rpcg_4 * Moy - (Rpcg_4 * Moy - FL_FLB * mS.Zxx) * (bt_4 - t_bf_ista4) / (lamr_4 - t_bf_ista4)    'F4-12
            eqnF4_FLB = "F4-12"
        ElseIf mFlangeXisSL Then
            ' Slender flanges use kc from the clear web height and Sxc.
            lMnxFLB = 26100 * fncKc(c_h, mS.tweb) * Sxc / (bt_4 ^ 2)    'F4-13
            eqnF4_FLB = "F4-13"
        End If
        If mFlangeXisC Then
            s = "Flange is compact, FLB not considered"
            AddCalcDetails(s)
        Else
            s = "Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & eqnF4_FLB
            AddCalcDetails(s)
        End If

        If mFlangeXisC Then
            'NA
        Else
            If lMnxFLB < lMnx Then
                lMnx = lMnxFLB
                mChaptF_eqn = eqnF4_FLB
            End If
        End If

        '4 TFY - F4 Version
        If Sxt >= Sxc Then      'TFY not relevant
            ' Tension-flange yielding is checked only when the tension modulus is smaller than the
            ' compression one.
            s = "F4.4. Sxt >= Sxc. Tension flange yielding not considered"
            AddCalcDetails(s)
            lMnxTFY = lMnxY 'NA
        Else
            'get Mnx (TFY)
            s = "Tension flange yielding F4.4"
            AddCalcDetails(s)
            ' Myt with an Rpt factor built the same way as Rpc but about the tension side.
            Fmoy = mFy * Sxt
            s = "Myt = " & Format(Fmoy * mcvM, "0.00")
            AddCalcDetails(s)
            If (hc_4 / mS.tweb) <= lamp Then
                Rpt_4 = AGss4 / Fmoy
            Else
                Rpt_4 = (AGss4 / Fmoy) - ((AGss4 / Fmoy) - 1) * (lamw - lamp) / (lamr - lamp)
                s = " hc/tw > L_pw, Rpt = " & Format(Rpt_4, "0.00")
                AddCalcDetails(s)
                If Rpt_4 > (AGss4 / Fmoy) Then Rpt_4 = (AGss4 / Fmoy)
                s = "Rpt used = " & Format(Rpt_4, "0.00")
                AddCalcDetails(s)
            End If
            lMnxTFY = Rpt_4 * Fmoy
            eqnF4_TFY = "F4-14"
            s = "Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00") & "    " & eqnF4_TFY
            AddCalcDetails(s)
        End If

        'check if any less than mnx and if so use it
        If Sxt >= Sxc Then
            'NA
        ElseIf lMnxTFY < lMnx Then
            ' Only changes the label; the tension value itself reaches the caller through lMnxTFY.
            lMnx = lMnxTFY
            mChaptF_eqn = eqnF4_TFY
        End If

    End Sub

    ''' <summary>
    ''' Returns the nominal flexural stress FL from the modulus ratio Sxt/Sxc: 0.7Fy at 0.7 or
    ''' above, 0.5Fy at 0.5 or below, and the ratio times Fy between. Example: 0.6 gives 0.6Fy. The
    ''' defaults of 1 give 0.7Fy.
    ''' </summary>
    Private Function fncFL(Optional ByRef Sxt As Double = 1, Optional ByRef Sxc As Double = 1) As Double
        Dim RV As Double

        If Sxt / Sxc >= 0.7 Then   'F4.4
            RV = 0.7 * mFy
        ElseIf Sxt / Sxc <= 0.5 Then
            RV = 0.5 * mFy
        Else
            RV = (Sxt / Sxc) * mFy
        End If
        fncFL = RV
    End Function

    ''' <summary>
    ''' I-shape flexure with a slender web. Returns yield, LTB, flange local buckling and
    ''' tension-flange yielding strengths, each scaled by Rpg, through ByRef outputs. Chapt_F takes
    ''' their minimum.
    ''' </summary>
    Private Sub F5_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
        'I-shapes with slender webs
        Dim Rpg5 As Double, ao_5 As Double
        Dim Fcr_f5 As Double
        Dim lamr_5 As Double

        Dim eqnF5_LTB As String
        Dim Mnx_f5 As Double, eqnF5_FLB As String, eqnF5_TFY As String
        Dim s As String

        eqnF5_LTB = ""
        eqnF5_FLB = "" : eqnF5_TFY = ""
        Dim hc_5 As Double
        Dim Af_5 As Single, Bc_5 As Single, Tc_5 As Single, Sxc As Double, Sxt As Double

        If mS.CompressionFlangeIs = 1 Then
            Sxc = mS.ZmajorTop
            Sxt = mS.ZmajorBot
            Af_5 = mS.Bflange1 * mS.Tflange1
            Bc_5 = mS.Bflange1
            Tc_5 = mS.Tflange1
            hc_5 = mS.AISC2005_hc1
        Else
            Sxc = mS.ZmajorBot
            Sxt = mS.ZmajorTop
            Af_5 = mS.Bflange2 * mS.Tflange2
            Bc_5 = mS.Bflange2
            Tc_5 = mS.Tflange2
            hc_5 = mS.AISC2005_hc2
        End If

        '1 MnxY (F5-1)
        s = "F5."
        AddCalcDetails(s)
        ' The web-to-flange area ratio is capped at 10 before use.
        ao_5 = hc_5 * mS.tweb / Af_5
        If ao_5 > 10 Then ao_5 = 10
        ' Example: ao = 2, hc/tw = 160 and Fy = 50 give 1 - (2/1800)(160 - 137.3) = 0.975. Rpg is
        ' capped at 1 just below.
        Rpg5 = 1 - (ao_5 / (1200 + 300 * ao_5)) * (hc_5 / mS.tweb - (5.7 * msqrE_Fy))
        s = "Rpg calc = " & Format(Rpg5, "0.00")
        AddCalcDetails(s)
        If Rpg5 > 1 Then Rpg5 = 1
        s = "Rpg used = " & Format(Rpg5, "0.00")
        AddCalcDetails(s)

        lMnxY = Rpg5 * mFy * Sxc
        s = "Mnx Yield = " & Format(lMnxY * mcvM, "0.00")
        AddCalcDetails(s)

        '2 LTB 5.2
        Dim h_ma As Double, ho_5 As Double, re As Double
        h_ma = mS.Depth
        ho_5 = h_ma - (mS.Tflange1 + mS.Tflange2) / 2
        Dim c_h As Double, ar_ As Double

        c_h = fnc_hwebx()
        ar_ = (hc_5 * mS.tweb) / Af_5

        ' rt and Lp as in F4; Lr here is pi rt sqrt(E/0.7Fy).
        re = Bc_5 / (Math.Sqrt(12 * ((ho_5 / h_ma) + (((ar_ * c_h ^ 2) / (6 * ho_5 * h_ma))))))
        mLp = 1.1 * re * msqrE_Fy
        mLr = (mPi * re * Math.Sqrt(mE_Young / (0.7 * mFy)))
        s = "rt = " & Format(re * mcvL, "0.00")
        AddCalcDetails(s)
        s = "Lp = " & Format(mLp * mcvL, "0.00")
        AddCalcDetails(s)
        s = "Lr = " & Format(mLr * mcvL, "0.00")
        AddCalcDetails(s)
        ' The critical stress is Fy up to Lp, falls linearly by 0.3Fy at Lr, and is elastic beyond
        ' Lr; each branch is capped at Fy.
        If mLb <= mLp Then    'LTB not considered
            Fcr_f5 = mFy
            s = "Lb<=Lp, LTB not considered"
            AddCalcDetails(s)
        ElseIf mLb <= mLr Then
            Fcr_f5 = mCb * (mFy - 0.3 * mFy * (mLb - mLp) / (mLr - mLp))    'F5-3
            If Fcr_f5 > mFy Then Fcr_f5 = mFy
            eqnF5_LTB = "F5-3"
        ElseIf mLb > mLr Then
            Fcr_f5 = mCb * mPi ^ 2 * mE_Young / (mLb / re) ^ 2     'F5-4
            If Fcr_f5 > mFy Then Fcr_f5 = mFy
            eqnF5_LTB = "F5-4"
        Else
            MsgBox("cAISC2010, fall through in F5, LTB", vbCritical)
        End If
        ' LTB strength is Rpg times Fcr times Sxc.
        lMnxLTB = Rpg5 * Fcr_f5 * Sxc
        If mLb > mLp Then
            s = "Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & eqnF5_LTB
            AddCalcDetails(s)
        End If

        ' Mnx_f5 and mChaptF_eqn choose the label reported as governing. The strength used is the
        ' minimum of the four ByRef outputs taken in Chapt_F.
        Mnx_f5 = lMnxY : mChaptF_eqn = "F5-1"

        If mLb <= mLp Then
            'NA
        Else
            If lMnxLTB < Mnx_f5 Then
                Mnx_f5 = lMnxLTB
                mChaptF_eqn = eqnF5_LTB
            End If
            Mnx_f5 = lMnxLTB
            mChaptF_eqn = eqnF5_LTB
        End If

        '3 FLB- F5 Version
        Dim bt_5 As Double, bt_FL As Double
        Dim FL As Double

        ' FL feeds the flange lambda_r limit used in the noncompact interpolation.
        FL = fncFL(Sxt, Sxc)
        bt_5 = 0.5 * Bc_5 / Tc_5
        bt_FL = fncLambda10_11_p()
        lamr_5 = fncLambda10_11_r(FL)
        ' Compact flanges give Fcr = Fy. Noncompact flanges lose up to 0.3Fy across the b/t range,
        ' and slender flanges use the kc formula.
        If mFlangeXisC Then
            Fcr_f5 = mFy : eqnF5_FLB = "F5-07"
        ElseIf mFlangeXisNC Then
            Fcr_f5 = mFy - (0.3 * mFy) * (bt_5 - bt_FL) / (lamr_5 - bt_FL)
            eqnF5_FLB = "F5-8"
        ElseIf mFlangeXisSL Then
            Fcr_f5 = 26100 * fncKc(c_h, mS.tweb) / (bt_5 ^ 2)     'F5-9
            eqnF5_FLB = "F5-9"
        Else
            MsgBox("cAISC2010, fall through in F5, FLB", vbCritical)
        End If

        lMnxFLB = Rpg5 * Fcr_f5 * Sxc
        If mFlangeXisC Then
            s = "Flange is compact, FLB not considered"
            AddCalcDetails(s)
        Else
            s = "Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & eqnF5_FLB
            AddCalcDetails(s)
            If lMnxFLB < Mnx_f5 Then
                mChaptF_eqn = eqnF5_FLB
            End If
        End If

        '4 TFY F5 version
        If Sxt >= Sxc Then
            ' The tension-flange limit is Fy Sxt and is checked only when Sxt is smaller than Sxc.
            s = "Sxt >= Sxc. Tension flange yielding not considered"
            AddCalcDetails(s)
            lMnxTFY = lMnxY   'NA
        Else
            s = "Tension flange yielding F5.10"
            AddCalcDetails(s)
            lMnxTFY = mFy * Sxt     'F5-10
            eqnF5_TFY = "F5-10"
            s = "Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00")
            AddCalcDetails(s)
        End If

        'check if any less than mnx and if so use it
        If Sxt >= Sxc Then
            'NA
        ElseIf lMnxTFY < Mnx_f5 Then
            Mnx_f5 = lMnxTFY
            mChaptF_eqn = eqnF5_TFY
        End If

    End Sub

    Private Sub F6_(ByRef lMnyY As Double, ByRef lMnyFLB As Double)
        Dim bt6 As Single, lamp6 As Double, lamr6 As Double
        Dim eqnF6_FLB As String
        Dim bftf1, bftf2, lamf1, lamf2 As Single
        Dim s As String

        eqnF6_FLB = ""
        s = "F6. minor axis bending"
        AddCalcDetails(s)
        'F6.1 yield only
        s = "F6.1 yielding  (F6-1)"
        AddCalcDetails(s)
        ' Example: Fy Syy = 300 and 1.6 Fy Zyy = 280 give a yield strength of 280.
        lMnyY = mFy * mS.Syy
        s = "Mny yield (Fy*Plastic mod (y-y)) = " & Format(lMnyY * mcvM, "0.00")
        AddCalcDetails(s)
        s = "1.6*Fy*Elastic mod (y-y) = " & Format(1.6 * mFy * mS.Zyy * mcvM, "0.00")
        AddCalcDetails(s)
        If lMnyY > 1.6 * mFy * mS.Zyy Then
            lMnyY = 1.6 * mFy * mS.Zyy     'F6-1
        End If
        s = "Mny yield used = " & Format(lMnyY * mcvM, "0.00")
        AddCalcDetails(s)

        '2 FLB F6.2
        If mS.Shape = "I" Then

            bftf1 = mS.Bflange1 / 2
            bftf2 = mS.Bflange2 / 2
            lamf1 = bftf1 / mS.Tflange1
            lamf2 = bftf2 / mS.Tflange2
            If lamf1 > lamf2 Then
                bt6 = lamf1
            Else
                bt6 = lamf2
            End If

        Else        'channel
            ' Channels use the full flange width as the outstand.
            bftf1 = mS.Bflange1
            bt6 = bftf1 / mS.Tflange1
        End If
        lamp6 = fncLambda10_11_p()
        lamr6 = fncLambda10_11_r()
        s = mchrLambda & " = " & Format(bt6, "0.00")
        AddCalcDetails(s)
        s = mchrLambda & ".pf = " & Format(lamp6, "0.00")
        AddCalcDetails(s)
        s = mchrLambda & ".rf = " & Format(lamr6, "0.00")
        AddCalcDetails(s)

        'flange compactness
        If mFlangeYisC Then
            ' Compact flanges keep the yield value; noncompact interpolate down to 0.7 Fy Zyy;
            ' slender flanges fall with (b/t)^2.
            lMnyFLB = lMnyY 'NA
        ElseIf mFlangeYisNC Then
            lMnyFLB = lMnyY - ((lMnyY - 0.7 * mFy * mS.Zyy) * (bt6 - lamp6) / (lamr6 - lamp6))    'F6-2
            eqnF6_FLB = "(F6-2)"
        ElseIf mFlangeYIsSL Then
            lMnyFLB = 20010 / bt6 ^ 2 * mS.Zyy     'F6-3
            eqnF6_FLB = "(F6-3)"
        Else
            MsgBox("cAISC2010, fall through in F6, FLB", vbCritical)
        End If
        ' The y-y label changes only when FLB is lower than yield or the flange is compact.
        If mFlangeYisC Then
            s = "flange is compact, FLB not considered, use (F6-1)"
            AddCalcDetails(s)
            mChaptF_eqnY = "(F6-1)"
        Else
            s = "Mny FLB = " & Format(lMnyFLB * mcvM, "0.00") & "    " & eqnF6_FLB
            AddCalcDetails(s)
            If lMnyFLB < lMnyY Then
                mChaptF_eqnY = eqnF6_FLB
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rectangular HSS flexure about "X" or "Y". The moduli, flat widths and compactness flags are
    ''' swapped for "Y". The yield, flange local buckling, web local buckling and x-x LTB strengths
    ''' are combined into Mn_returned, and the governing label goes into the matching axis field.
    ''' </summary>
    Private Sub F7_(ByRef axisX_Y As String, ByRef Mn_returned As Double)
        'Rectangular HSS (RHS) flexure, F7
        Dim eqn As String
        Dim mp As Double, mn As Double, Mn_wlb As Double
        Dim ncflb_eq As String, ncwlb_eq As String
        Dim Lp31 As Double, Lr31 As Double, Mn_elast As Double, eqn_elast As String
        Dim Flb_compact As Boolean, Flb_noncompact As Boolean, Flb_slender As Boolean
        Dim Wlb_compact As Boolean, Wlb_noncompact As Boolean, Wlb_slender As Boolean
        Dim Compact_section As Boolean
        Dim S_Area As Double, Z_Area As Double, EffS_Area As Double
        Dim bX As Double, hX As Double, tfX As Double, twX As Double
        Dim Fmoy As Double, Fmoy_ltb As Double, Z_ltb As Double
        Dim s As String

        ' Reset each call so that only both-compact walls mark the section compact.
        Compact_section = False
        s = "F7. Flexure axis is " & axisX_Y
        AddCalcDetails(s)
        ' For y-y the webs act as flanges, so depth and width, and the two thicknesses, change
        ' roles.
        Select Case UCase(axisX_Y)
            Case "X"
                S_Area = mS.Sxx
                Z_Area = mS.Zxx
                EffS_Area = mS.EffZxx
                ' Welded boxes deduct 2 wall thicknesses for the flat width; rolled ones deduct 3.
                If mS.Fabricated = True Then
                    bX = (mS.Bflange - 2 * mS.tweb)
                    hX = (mS.Depth - 2 * mS.Tflange)
                Else
                    bX = (mS.Bflange - 3 * mS.tweb)
                    hX = (mS.Depth - 3 * mS.Tflange)
                End If
                tfX = mS.Tflange
                twX = mS.tweb
                Flb_compact = mFlangeXisC
                Flb_noncompact = mFlangeXisNC
                Flb_slender = mFlangeXisSL
                Wlb_compact = mWebXisC
                Wlb_noncompact = mWebXisNC
                Wlb_slender = mWebXisSL
            Case "Y"
                S_Area = mS.Syy
                Z_Area = mS.Zyy
                EffS_Area = mS.EffZyy
                If mS.Fabricated = True Then
                    bX = mS.Depth - 2 * mS.Tflange
                    hX = mS.Bflange - 2 * mS.tweb
                Else
                    bX = mS.Depth - 3 * mS.Tflange
                    hX = mS.Bflange - 3 * mS.tweb
                End If
                tfX = mS.tweb
                twX = mS.Tflange
                Flb_compact = mFlangeYisC
                Flb_noncompact = mFlangeYisNC
                Flb_slender = mFlangeYIsSL
                Wlb_compact = mWebYisC
                Wlb_noncompact = mWebYisNC
                Wlb_slender = mWebYisSL
        End Select
        '*********************************************************************************
        'F7.1 Yield
        Fmoy = mFy * S_Area
        ' Plastic moment Fy times the plastic modulus, the upper bound for every branch.
        mp = Fmoy
        eqn = "F7-1"

        If Flb_compact And Wlb_compact Then
            Compact_section = True
            s = "Section is compact, FLB and WLB are not considered"
            AddCalcDetails(s)
        End If

        '2 FLB F7.2
        If Flb_compact Then
            ' Compact flanges keep the plastic moment.
            mn = Fmoy
        ElseIf Flb_noncompact Then
            ' The bracket is 0 at b/t = 1.12 sqrt(E/Fy) (3.57 x 1.12 - 4 = 0) and about 1 at 1.4
            ' sqrt(E/Fy), so Mn moves from Mp to Fy times the elastic modulus.
            mn = mp - (mp - mFy * Z_Area) * (3.57 * bX / tfX * Math.Sqrt(mFy / mE_Young) - 4)     'F7-2
            If mn > mp Then mn = mp
            ncflb_eq = "F7-2"
        ElseIf Flb_slender Then
            ' Slender flanges use the effective modulus from Zeff_RHS, computed in
            ' GetFlexuralCompactness_RHS.
            mn = mFy * EffS_Area      'F7-3
            ncflb_eq = "F7-3"
        Else
            MsgBox("cAISC2016, fall through in F7, FLB", vbCritical)
        End If

        '3 WLB F7.3
        If Wlb_compact Then     'the section is compact
            ' Compact webs keep the plastic moment.
            Mn_wlb = Fmoy
        ElseIf Wlb_noncompact Then
            ' The bracket is 0 at h/t = 2.42 sqrt(E/Fy) (0.305 x 2.42 = 0.738) and 1 at 5.7
            ' sqrt(E/Fy).
            Mn_wlb = mp - (mp - mFy * Z_Area) * (0.305 * hX / twX * Math.Sqrt(mFy / mE_Young) - 0.738) 'F7-6
            If Mn_wlb > mp Then Mn_wlb = mp
            ncwlb_eq = "F7-6"
        ElseIf Wlb_slender Then
            MsgBox("cAISC2016, F7, WLB. Web is SL.", vbCritical)
        Else
            MsgBox("cAISC2016, fall through in F7, FLB", vbCritical)
        End If

        '4 LTB (x-x bending only)
        If axisX_Y = "X" Then
            ' LTB applies only to x-x bending; y-y takes the plastic moment as its LTB value.
            S_Area = mS.Sxx
            Z_ltb = mS.Zxx
            Fmoy_ltb = mFy * S_Area
            ' Lp and Lr for boxes come from ry and sqrt(J A), divided by the plastic and by the
            ' 0.7Fy elastic moment respectively.
            Lp31 = 3770 * mS.ryy * Math.Sqrt(mS.Jtorsion * mS.Area) / Fmoy_ltb
            Lr31 = (58000 * mS.ryy * (Math.Sqrt(mS.Jtorsion * mS.Area))) / (0.7 * mFy * Z_ltb)
            If mLb <= Lp31 Then
                Mn_elast = Fmoy_ltb
                eqn_elast = "F7-1"
            ElseIf mLb <= Lr31 Then
                ' Between Lp and Lr the strength interpolates to 0.7 Fy times EffSxx, then is
                ' capped at the plastic moment.
                Mn_elast = mCb * (Fmoy_ltb - (Fmoy_ltb - 0.7 * mFy * mS.EffSxx) * (mLb - Lp31) / (Lr31 - Lp31))
                If Mn_elast > Fmoy_ltb Then Mn_elast = Fmoy_ltb
                eqn_elast = "F7-10"
            ElseIf mLb > Lr31 Then
                ' Beyond Lr the elastic strength falls as 1/(Lb/ry) and is capped at the plastic
                ' moment.
                Mn_elast = (58000 * mCb * Math.Sqrt((mS.Jtorsion * mS.Area)) / (mLb / mS.ryy))
                Mn_elast = Math.Min(Fmoy_ltb, Mn_elast)
                eqn_elast = "F7-11"
            Else
                MsgBox("Fall through in sub F7_, LTB", vbCritical, "ERROR")
            End If
        Else
            Mn_elast = Fmoy
        End If

        '5 Get governing value
        If Compact_section Or Flb_compact Then
            ' With a compact flange only yield and LTB compete.
            Mn_returned = Math.Min(Fmoy, Mn_elast)
            If Mn_elast < Fmoy Then      'LTB governs
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = eqn_elast
                    Case "Y"
                        mChaptF_eqnY = eqn_elast
                End Select
            Else    'yield governs
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = eqn
                    Case "Y"
                        mChaptF_eqnY = eqn
                End Select
            End If
        Else
            ' Otherwise FLB, then WLB, then LTB are compared in turn, and each smaller value
            ' replaces the result and its label.
            Mn_returned = Math.Min(Fmoy, mn)
            If mn < Fmoy Then      'FLB governs
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = ncflb_eq
                    Case "Y"
                        mChaptF_eqnY = ncflb_eq
                End Select
            Else    'yield governs
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = eqn
                    Case "Y"
                        mChaptF_eqnY = eqn
                End Select
            End If
            If Mn_wlb < Mn_returned Then
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = ncwlb_eq
                    Case "Y"
                        mChaptF_eqnY = ncwlb_eq
                End Select
            End If
            Mn_returned = Math.Min(Mn_returned, Mn_wlb)
            If Mn_elast < Mn_returned Then  'LTB governs
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = eqn_elast
                    Case "Y"
                        mChaptF_eqnY = eqn_elast
                End Select
            End If
            Mn_returned = Math.Min(Mn_returned, Mn_elast)
        End If

    End Sub

    ''' <summary>
    ''' Round HSS flexure. Yield is Fy times Sxx. Noncompact and slender sections use the local
    ''' buckling formulas in D/t and Zxx, and the y-y label copies x-x.
    ''' </summary>
    Private Sub F8_(ByRef lMnY As Double, ByRef lMnLB As Double)
        'Round HSS
        Dim bt_ As Double
        Dim sequation As String = ""
        Dim s As String

        s = "F8. Round HSS, (CHS)"
        AddCalcDetails(s)

        lMnY = mFy * mS.Sxx
        mChaptF_eqn = "F8-1"

        ' D/t ratio using tweb as the wall thickness.
        bt_ = mS.Depth / mS.tweb

        If mFlangeXisC Then
            'no LB
            lMnLB = lMnY
        ElseIf mFlangeXisNC Then
            ' Noncompact local buckling moment: a D/t term added to Fy, times the elastic modulus.
            lMnLB = (609 / bt_ + mFy) * mS.Zxx     'F8-2
            sequation = "F8-2"
        Else
            Dim Flb_elast As Double
            ' Slender wall: a stress that falls with D/t, times the elastic modulus.
            Flb_elast = (9570 / bt_)
            lMnLB = Flb_elast * mS.Zxx      'F8-3
            sequation = "F8-3"
        End If
        If mFlangeXisC Then
            s = "Section is compact, LB not considered"
            AddCalcDetails(s)
        Else
            s = "MnLB = " & Format(lMnLB * mcvM, "0.00") & "    " & sequation
            AddCalcDetails(s)
            If lMnLB < lMnY Then mChaptF_eqn = sequation
        End If
        mChaptF_eqnY = mChaptF_eqn      'same equation wrt xx and yy bending
    End Sub

    ''' <summary>
    ''' Tee flexure. Yield, LTB and flange local buckling candidates, plus stem local buckling, go
    ''' into a collection, and the smallest becomes the x-x strength with its description as the
    ''' label. The y-y strength follows the F6 flange rules.
    ''' </summary>
    Private Sub F9_(ByRef lMn_xx As Double, ByRef lMn_yy As Double)
        Dim Mn_lb As Double, Mn_sLB As Double

        Dim Flb As cLimitStatePair, i, jn As Integer, Ltb As cLimitStatePair
        Dim SLB As cLimitStatePair, YLD As cLimitStatePair

        Dim lamr_f9 As Double, lamp_f9 As Double
        Dim c_f9 As Double, t_f91 As Double, t_f92 As Double
        Dim Fyc_9 As Double
        Dim Fcmz_sec As Double, Iyc As Double, Ib_x As Double
        Dim s As String

        ' Holds cLimitStatePair entries, so a new limit state only needs an extra sp.Add.
        Dim sp As New Collection

        s = "F9. Tee section"
        AddCalcDetails(s)
        ' The sign of Mux picks the yield limit: positive gives Fy times the elastic Zxx; zero or
        ' negative gives the smaller of Fy Sxx and 1.6 Fy Zxx.
        If mMux > 0 Then
            Fyc_9 = mFy * mS.Zxx     'F9.1
            s = "F9.1 +ve Mxx. Stem in compression"
            AddCalcDetails(s)
        Else
            Fyc_9 = Math.Min(mFy * mS.Sxx, 1.6 * mFy * mS.Zxx)     'F9.1
            s = "F9.1 -ve Mxx. Stem always in tension"
            AddCalcDetails(s)
        End If
        s = "F9.1   MnYLD = " & Format(Fyc_9 * mcvM, "0.00")
        AddCalcDetails(s)
        YLD = New cLimitStatePair
        YLD.Description = "F9.1 Yield "
        YLD.Value = Fyc_9
        sp.Add(YLD)

        'LTB, Lp and Lr
        lamr_f9 = 1.76 * mS.ryy * Math.Sqrt(mE_Young / mFy)    'Lp
        ' lamr_f9 holds Lp here and is reassigned to the flange lambda_r in the FLB part. t_f91
        ' holds Lr.
        t_f91 = 1.95 * (mE_Young / mFy) * Math.Sqrt(mS.Iyy * mS.Jtorsion) / mS.Zxx * Math.Sqrt(2.36 * (mFy / mE_Young) * mS.Depth * mS.Zxx / (mS.Jtorsion) + 1)     'Lr
        ' t_f92 is the B term of the elastic LTB formula, 2.3(d/Lb)sqrt(Iy/J). Its sign is flipped
        ' for positive Mux below.
        t_f92 = 2.3 * mS.Depth / mLb * Math.Sqrt(mS.Iyy / mS.Jtorsion)
        ' c_f9 is the elastic LTB moment, built from sqrt(Iy J)/Lb and B.
        c_f9 = 56550 / mLb * Math.Sqrt(mS.Iyy * mS.Jtorsion) * (t_f92 + Math.Sqrt(1 + t_f92 ^ 2))
        Ib_x = mFy * mS.Sxx : Iyc = mFy * mS.Zxx

        ' For zero or negative Mux the usual three ranges apply; for positive Mux only the elastic
        ' value capped at Fy Zxx is used.
        If mMux <= 0 Then
            If mLb <= lamr_f9 Then

                ' -1 marks the limit state as not applicable; the check below keeps it out of the
                ' collection.
                Mn_lb = -1
                s = "MnLTB not applicable. Lb <= Lp.   Lp = " & (lamr_f9 * mcvL).ToString("0.00")
                AddCalcDetails(s)
            ElseIf mLb <= t_f91 Then
                ' Interpolates from Fy Sxx at Lp down to Fy Zxx at Lr.
                Mn_lb = Ib_x - (((Ib_x - Iyc) * (mLb - lamr_f9)) / ((t_f91 - lamr_f9)))
            Else
                Mn_lb = c_f9
            End If

        Else
            t_f92 = -t_f92
            ' With B negated, the term t_f92 + sqrt(1 + B^2) is smaller, which lowers the elastic
            ' moment.
            c_f9 = 56550 / mLb * Math.Sqrt(mS.Iyy * mS.Jtorsion) * (t_f92 + Math.Sqrt(1 + t_f92 ^ 2))
            Mn_lb = Math.Min(c_f9, Iyc)
        End If
        If Mn_lb > -1 Then
            s = "F9.2   MnLTB = " & Format(Mn_lb * mcvM, "0.00") & _
                "        Lb = " & (mLb * mcvL).ToString("0.00") & _
                ",   Lp = " & (lamr_f9 * mcvL).ToString("0.00") & _
                ",   Lr = " & (t_f91 * mcvL).ToString("0.00")
            AddCalcDetails(s)
            Ltb = New cLimitStatePair
            Ltb.Description = "F9.2 LTB "
            Ltb.Value = Mn_lb
            sp.Add(Ltb)
        End If

        '3 FLB  'F9.3
        Dim t_bf_FLB_9 As Double
        Dim sqr_E_Fy As Double, mn_as_given_9 As Double

        t_bf_FLB_9 = 0.5 * mS.Bflange1 / mS.Tflange1
        ' Flange limits are 0.38 and 1.0 times sqrt(E/Fy). With Fy = 50 that is 9.15 and 24.08.
        lamp_f9 = 0.38 * Math.Sqrt(mE_Young / mFy)    'lambda p
        lamr_f9 = 1.0 * Math.Sqrt(mE_Young / mFy)     'lambda r
        t_f91 = mFy * mS.Sxx
        t_f92 = (mFy * mS.Zxx)
        ' Fcmz_sec is the section's Zxxt value, used as the modulus in both FLB branches.
        Fcmz_sec = mS.Zxxt
        ' Compact flanges skip FLB; noncompact ones interpolate to 0.7 Fy times that modulus,
        ' capped at 1.6 Fy Zxx; slender ones fall with (b/t)^2.
        If t_bf_FLB_9 <= lamp_f9 Then
            Mn_lb = -1
            s = "F9.3   FLB not applicable.   " & mchrLambda & " <= " & mchrLambda & "pf. ( " & t_bf_FLB_9.ToString("0.00") & " <= " & lamp_f9.ToString("0.00") & ")"
            AddCalcDetails(s)
        ElseIf t_bf_FLB_9 < lamr_f9 Then
            Mn_lb = t_f91 - (t_f91 - 0.7 * mFy * Fcmz_sec) * (t_bf_FLB_9 - lamp_f9) / (lamr_f9 - lamp_f9)
            Mn_lb = Math.Min(Mn_lb, 1.6 * t_f92)
        Else
            Mn_lb = ((20300) * Fcmz_sec) / t_bf_FLB_9 ^ 2
        End If
        If Mn_lb > -1 Then
            s = "F9.3   MnFLB = " & Format(Mn_lb * mcvM, "0.00") & _
                "        " & mchrLambda & " = " & t_bf_FLB_9.ToString("0.0") & _
                ",   " & mchrLambda & "pf. = " & lamp_f9.ToString("0.00") & _
                ",   " & mchrLambda & "rf = " & lamr_f9.ToString("0.00")
            AddCalcDetails(s)
            Flb = New cLimitStatePair
            Flb.Description = "F9.3 FLB "
            Flb.Value = Mn_lb
            sp.Add(Flb)
        End If
        'y-y: the flange bent about y-y, F6-1 yield, F6-2 and F6-3 flange local buckling
        lMn_yy = Math.Min(mFy * mS.Syy, 1.6 * mFy * mS.Zyy)
        ' y-y strength for the tee flange: yield, capped at 1.6 Fy Zyy, then reduced by the F6
        ' local buckling rules using the same flange limits.
        mChaptF_eqnY = "(F6-1)"
        If t_bf_FLB_9 > lamr_f9 Then
            lMn_yy = 20010 / t_bf_FLB_9 ^ 2 * mS.Zyy
            mChaptF_eqnY = "(F6-3)"
        ElseIf t_bf_FLB_9 > lamp_f9 Then
            lMn_yy = lMn_yy - (lMn_yy - 0.7 * mFy * mS.Zyy) * (t_bf_FLB_9 - lamp_f9) / (lamr_f9 - lamp_f9)
            mChaptF_eqnY = "(F6-2)"
        End If

        Dim m9 As Double
        '4 SLB F9.4
        sqr_E_Fy = Math.Sqrt(mE_Young / mFy)
        ' Stem d/tw sets the stem Fcr. Example with Fy = 50: the limits are 20.2 and 36.6, so d/tw
        ' = 30 gives (1.43 - 0.515 x 30/24.08) x 50 = 39.4 ksi.
        m9 = mS.Depth / mS.tweb
        If m9 <= 0.84 * sqr_E_Fy Then   'get Fcr
            mn_as_given_9 = mFy
        ElseIf m9 <= 1.52 * sqr_E_Fy Then
            mn_as_given_9 = (1.43 - 0.515 * m9 * 1 / sqr_E_Fy) * mFy
        Else
            mn_as_given_9 = 44080 / (m9 ^ 2)
        End If
        ' Stem local buckling is always added, so the collection has at least the yield and stem
        ' entries.
        Mn_sLB = mn_as_given_9 * mS.Zxx
        s = "F9.4   MnSLB = " & Format(Mn_sLB * mcvM, "0.00") & _
            "        Fcr = " & (mn_as_given_9 * mcvF).ToString("0.00")
        AddCalcDetails(s)
        SLB = New cLimitStatePair
        SLB.Description = "F9.4 SLB "
        SLB.Value = Mn_sLB
        sp.Add(SLB)

        '5 check all
        Dim lp As New cLimitStatePair
        ' Starts from the first entry (yield); a later entry replaces it only if strictly smaller,
        ' so ties keep the earlier label.
        lp = sp.Item(1)
        lMn_xx = lp.Value
        mChaptF_eqn = lp.Description
        jn = sp.Count
        For i = 2 To jn
            lp = New cLimitStatePair
            lp = sp.Item(i)
            If lp.Value < lMn_xx Then
                lMn_xx = lp.Value
                mChaptF_eqn = lp.Description
            End If
        Next
        ' Debug output only; the result is already set.
        For Each lp In sp
            Debug.Print("sp   value= " & (lp.Value * mcvF).ToString("0.00") & "   Desc " & lp.Description)
        Next
    End Sub

    ''' <summary>
    ''' Compact web limit for flexure, 3.76 sqrt(E/Fy): 90.5 at Fy = 50.
    ''' </summary>
    Private Function fncLambda15_pw() As Double
        fncLambda15_pw = 3.76 * msqrE_Fy
    End Function

    ''' <summary>
    ''' Noncompact web limit, 5.7 sqrt(E/Fy): 137.3 at Fy = 50.
    ''' </summary>
    Private Function fncLambda15_rw() As Double
        fncLambda15_rw = 5.7 * msqrE_Fy
    End Function

    ''' <summary>
    ''' Compact flange limit, 0.38 sqrt(E/Fy): 9.15 at Fy = 50.
    ''' </summary>
    Private Function fncLambda10_11_p() As Double
        fncLambda10_11_p = 0.38 * msqrE_Fy
    End Function

    ''' <summary>
    ''' Noncompact flange limit, with welded sections using kc and FL. FL is ByRef, so a zero
    ''' variable passed in comes back as 0.7Fy.
    ''' </summary>
    Private Function fncLambda10_11_r(Optional ByRef FL As Double = 0) As Double     'optional FL as per Table B4.1, cases 10 and 11
        If FL = 0 Then FL = 0.7 * mFy
        ' Rolled sections ignore FL and kc and use 1.0 sqrt(E/Fy).
        If mS.Fabricated Then
            Dim kc As Double = fncKc(fnc_hwebx, mS.tweb)
            fncLambda10_11_r = 0.95 * _
            Math.Sqrt(kc * mE_Young / FL)
        Else
            fncLambda10_11_r = 1.0 * msqrE_Fy
        End If
    End Function

    Private Function fncLambda16_pw() As Double
        'Table B4.1, case 16
        Dim Lambda_pwx As Double, a As Double, Rt_5 As Double
        ' My is taken with the modulus to the compression flange chosen by CompressionFlangeIs.
        If mS.CompressionFlangeIs = 1 Then  'TOP flange is in compression
            Lambda_pwx = (mS.AISC2005_hc1 / mS.AISC2005_hp1 * msqrE_Fy)
            Rt_5 = mS.ZmajorTop
        ElseIf mS.CompressionFlangeIs = 2 Then
            Lambda_pwx = (mS.AISC2005_hc2 / mS.AISC2005_hp2 * msqrE_Fy)
            Rt_5 = mS.ZmajorBot
        Else
            MsgBox("fncLambda16_pw, fall through", vbCritical)
        End If
        a = (0.54 * mS.Sxx / Rt_5 - 0.09) ^ 2
        If Lambda_pwx / a > fncLambda16_rw() Then
            fncLambda16_pw = fncLambda16_rw()
        Else
            fncLambda16_pw = Lambda_pwx / a
        End If
    End Function

    Private Function fncLambda16_rw() As Double
        fncLambda16_rw = 5.7 * msqrE_Fy
    End Function

    ''' <summary>
    ''' Clears all twelve compactness flags, then classifies flanges and webs by shape. Tees get no
    ''' flags here because F9_ applies its own limits.
    ''' </summary>
    Private Sub Chapt_B()
        Dim s As String
        s = "Table B4.1 Local buckling in flexure"
        AddCalcDetails(s)
        mFlangeXisC = False : mFlangeXisNC = False : mFlangeXisSL = False
        mWebXisC = False : mWebXisNC = False : mWebXisSL = False
        mFlangeYisC = False : mFlangeYisNC = False : mFlangeYIsSL = False
        mWebYisC = False : mWebYisNC = False : mWebYisSL = False

        Select Case mS.Shape
            Case "I", "["
                GetFlexuralCompactness_I()
            Case "[]"
                GetFlexuralCompactness_RHS()
            Case "O"            'tubular
                GetFlexuralCompactness_CHS()
            Case "T"            'Tee section
                s = "Local buckling in flexure is covered in F9."
                AddCalcDetails(s)
        End Select
        s = ""
        AddCalcDetails(s)
    End Sub

    ''' <summary>
    ''' Classifies box flanges and webs for x-x and y-y bending. When a flange is slender it also
    ''' computes the reduced elastic modulus through Zeff_RHS and stores it on the section.
    ''' </summary>
    Private Sub GetFlexuralCompactness_RHS()
        Dim bt_xx As Double, bt_yy As Double
        Dim s As String

        '1 FLANGES
        'X-X
        If mS.Fabricated = True Then
            ' Flat widths deduct 2 wall thicknesses for welded and 3 for rolled boxes. bt_yy here
            ' is the web h/t for x-x bending.
            bt_xx = (mS.Bflange - 2 * mS.tweb) / mS.Tflange
            bt_yy = (mS.Depth - 2 * mS.Tflange) / mS.tweb
        Else
            bt_xx = (mS.Bflange - 3 * mS.tweb) / mS.Tflange
            bt_yy = (mS.Depth - 3 * mS.Tflange) / mS.tweb
        End If

        ' Flange limits 1.12 and 1.4 times sqrt(E/Fy) (27.0 and 33.7 at Fy = 50).
        If bt_xx <= (1.12 * msqrE_Fy) Then     'Compact in flexure
            mFlangeXisC = True
            s = "Flange is compact in flexure x-x"
            AddCalcDetails(s)
        ElseIf bt_xx <= 1.4 * msqrE_Fy Then   'noncompact in flexure
            mFlangeXisNC = True
            s = "Flange is non compact in flexure x-x"
            AddCalcDetails(s)
        Else
            mFlangeXisSL = True
            s = "Flange is SL in flexure (x-x). Get reduced elastic modulus"
            AddCalcDetails(s)
            ' Only slender flanges compute EffZxx; the noncompact and compact branches leave it
            ' untouched.
            mS.EffZxx = Zeff_RHS(CSng(mS.Depth), CSng(mS.Bflange), CSng(mS.Tflange), CSng(mS.tweb))
            s = "Mod x-x eff = " & Format(mS.EffZxx * (mcvL) ^ 3, "#,0.00") & "      [ Mod x-x = " & Format(mS.Zxx * (mcvL) ^ 3, "#,0.00") & " ]" & vbNewLine
            AddCalcDetails(s)
        End If

        '2 WEB
        If bt_yy <= 2.42 * msqrE_Fy Then
            ' Web limits 2.42 and 5.7 times sqrt(E/Fy) (58.3 and 137.3 at Fy = 50).
            mWebXisC = True
            s = "Web is compact in flexure x-x"
            AddCalcDetails(s)
        ElseIf bt_yy <= 5.7 * msqrE_Fy Then
            mWebXisNC = True
            s = "Flange is non compact in flexure x-x"
            AddCalcDetails(s)
        Else
            mWebXisSL = True
            s = "Flange is slender in flexure x-x"
            AddCalcDetails(s)
        End If

        '2.2 FLANGES -y-y bending
        If mS.Fabricated = True Then
            ' For y-y bending the roles swap: bt_xx now holds the depth-side wall ratio acting as
            ' the flange.
            bt_yy = (mS.Bflange - 2 * mS.tweb) / mS.Tflange
            bt_xx = (mS.Depth - 2 * mS.Tflange) / mS.tweb
        Else
            bt_yy = (mS.Bflange - 3 * mS.tweb) / mS.Tflange
            bt_xx = (mS.Depth - 3 * mS.Tflange) / mS.tweb
        End If
        If bt_xx <= (1.12 * msqrE_Fy) Then     'Compact in flexure
            mFlangeYisC = True
            s = "Flange is compact in flexure y-y"
            AddCalcDetails(s)
        ElseIf bt_xx <= 1.4 * msqrE_Fy Then   'noncompact in flexure
            mFlangeYisNC = True
            s = "Flange is non compact in flexure y-y"
            AddCalcDetails(s)
        Else
            mFlangeYIsSL = True
            s = "Flange is SL in flexure (y-y). Get reduced elastic modulus"
            AddCalcDetails(s)
            s = "Modulus y-y"
            AddCalcDetails(s)
            ' Arguments are swapped so that Zeff_RHS treats the depth-side walls as the
            ' compression flange.
            mS.EffZyy = Zeff_RHS(CSng(mS.Bflange), CSng(mS.Depth), CSng(mS.tweb), CSng(mS.Tflange))
            s = "Mod y-y eff = " & Format(mS.EffZyy * (mcvL) ^ 3, "#,0.00") & "      [ Mod y-y = " & Format(mS.Zyy * (mcvL) ^ 3, "#,0.00") & " ]" & vbNewLine
            AddCalcDetails(s)
        End If
        'web in bend about y-y
        If bt_yy <= 2.42 * msqrE_Fy Then
            mWebYisC = True
            s = "Web of RHS is compact in flexure y-y"
            AddCalcDetails(s)
        ElseIf bt_yy <= 5.7 * msqrE_Fy Then
            mWebYisNC = True
            s = "Web is non compact in flexure y-y"
            AddCalcDetails(s)
        Else
            mWebYisSL = True
            s = "Web is slender in flexure y-y"
            AddCalcDetails(s)
        End If

    End Sub

    Private Sub GetFlexuralCompactness_I()
        'Table B4.1b: x-x and y-y bending
        Dim bt_flangec1 As Double, bt_flangec2 As Double
        Dim bt_flange As Double, Kc As Double, b_t_Web As Double
        Dim hw As Double
        Dim s As String

        s = "Flanges of I beams, channels. flex compactness, bending about x-x and y-y "
        AddCalcDetails(s)

        hw = fnc_hwebx()

        If mS.Shape = "I" Then
            If mS.IsSingleSymmetricI Then
                If mS.CompressionFlangeIs = 1 Then
                    bt_flange = 0.5 * mS.Bflange1 / mS.Tflange1
                Else
                    bt_flange = 0.5 * mS.Bflange2 / mS.Tflange2
                End If
            Else
                bt_flange = 0.5 * mS.Bflange1 / mS.Tflange1
            End If
            Kc = fncKc(hw, mS.tweb)
        Else        'is channel
            ' Channels use the full flange width and a fixed kc of 0.76.
            bt_flange = mS.Bflange1 / mS.Tflange1
            Kc = 0.76
        End If
        'FLANGES
        '1 FLEXURE ABOUT X-X
        B4_Cases_10_11(bt_flange, Kc)
        ' The y-y check below reuses bt_flange, so the x-x value is reported first.
        s = "flange b/t C flange =" & Format(bt_flange, "0.00")
        AddCalcDetails(s)

        '2 FLANGE BENDING ABOUT Y-Y, CHECK BOTH FLANGES
        bt_flangec1 = 0.5 * mS.Bflange1 / mS.Tflange1
        ' For y-y both flanges bend, so the larger half-width ratio governs.
        bt_flangec2 = 0.5 * mS.Bflange2 / mS.Tflange2
        bt_flange = Math.Max(bt_flangec1, bt_flangec2)
        B4_Cases_10_11(bt_flange, Kc, "Y")
        s = "flange b/t (max) =" & Format(bt_flange, "0.00")
        AddCalcDetails(s)

        'WEB
        b_t_Web = hw / mS.tweb
        s = "web h/t =" & Format(b_t_Web, "0.00")
        AddCalcDetails(s)
        ' Singly symmetric webs use case 16, whose compact limit depends on hc/hp and Mp/My.
        If mS.IsSingleSymmetricI Then
            B4_cases_16(b_t_Web)
        Else        'web in bending
            B4_cases_15(b_t_Web)
        End If
    End Sub

    ''' <summary>
    ''' Classifies round tubes for bending by D/t. Only the x-x flange flags are set, and F8_ reads
    ''' them for both axes.
    ''' </summary>
    Private Sub GetFlexuralCompactness_CHS()
        'Round HSS
        Dim DtRatio As Double
        Dim s As String

        DtRatio = mS.Depth / mS.tweb
        s = "D/t =" & Format(DtRatio, "0.00")
        AddCalcDetails(s)

        ' Limits 0.07E/Fy and 8990/Fy; with Fy = 50 these are 40.6 and 179.8.
        If DtRatio <= (0.07 * mE_Young / mFy) Then     'Compact in flexure
            mFlangeXisC = True
            s = "Section is compact in bending"
            AddCalcDetails(s)
        ElseIf DtRatio <= (8990 / mFy) Then   'noncompact in flexure
            mFlangeXisNC = True
            s = "Section is noncompact in bending"
            AddCalcDetails(s)
        Else
            mFlangeXisSL = True
            s = "Section is slender in bending"
            AddCalcDetails(s)
        End If
    End Sub

    ''' <summary>
    ''' Classifies a flange b/t into compact, noncompact or slender. Welded sections use kc and FL
    ''' and set only the flags for BendingAxis. Rolled sections set the X and Y flags together.
    ''' </summary>
    Private Sub B4_Cases_10_11(ByRef B_T As Double, ByRef kc As Double, Optional ByRef BendingAxis As String = "X")
        Dim Zxc As Double, Zxt As Double, FL As Double
        Dim s As String
        ' FL comes from the modulus ratio for singly symmetric sections. Otherwise both moduli are
        ' 1, giving a ratio of 1 and FL = 0.7Fy.
        If mS.IsSingleSymmetricI Then
            '--Singly symm. I-shape
            If mS.CompressionFlangeIs = 1 Then
                Zxc = mS.ZmajorTop
                Zxt = mS.ZmajorBot
            Else
                Zxc = mS.ZmajorBot
                Zxt = mS.ZmajorTop
            End If
            FL = fncFL(Zxt, Zxc)          'Table B4.1, case 11
        Else        '--Doubly symm. I-shape
            Zxt = 1 : Zxc = 1
            FL = fncFL(Zxt, Zxc)
        End If
        If mS.Fabricated Then
            s = "kc (table B4.1) = " & Format(kc, "0.00")
            AddCalcDetails(s)
            ' Compact limit 0.38 sqrt(E/Fy) for both welded and rolled flanges.
            If B_T <= 0.38 * msqrE_Fy Then
                If BendingAxis = "X" Then
                    mFlangeXisC = True
                    s = "Welded, C flange is compact in flexure, table B4.1 case 11"
                    AddCalcDetails(s)
                Else
                    mFlangeYisC = True
                End If
            ElseIf B_T <= 0.95 * Math.Sqrt(kc * mE_Young / FL) Then
                If BendingAxis = "X" Then
                    mFlangeXisNC = True
                    s = "Welded, C flange is non-compact in flexure, table B4.1 case 11"
                    AddCalcDetails(s)
                Else
                    mFlangeYisNC = True
                End If
                s = "FL/Fy = " & Format(FL / mFy, "0.00") & "   (table B4.1, note [b])"
                AddCalcDetails(s)
            Else        'flange is slender in flexure
                If BendingAxis = "X" Then
                    mFlangeXisSL = True
                    s = "welded, C flange SL in flexure (case 11). b/t = " & Format(B_T, "0.0")
                    AddCalcDetails(s)
                Else
                    mFlangeYIsSL = True
                    s = "b/t is SL y-y flexure table B4.1, case 11"
                    AddWarning(s)
                End If
            End If
        Else        'rolled
            ' Rolled flanges use limits 0.38 and 1.0 times sqrt(E/Fy), with no kc or FL.
            If B_T <= 0.38 * msqrE_Fy Then
                mFlangeXisC = True : mFlangeYisC = True
                s = "Rolled, flange is compact in flexure, table B4.1, case 10"
                AddCalcDetails(s)
            ElseIf B_T <= 1 * msqrE_Fy Then
                mFlangeXisNC = True : mFlangeYisNC = True
                s = "Rolled, flange is non-compact in flexure, table B4.1, case 10"
                AddCalcDetails(s)
            Else        'flange is slender in flexure
                mFlangeXisSL = True : mFlangeYIsSL = True
                s = "b/t is SL flexure table B4.1, case 1"
                AddWarning(s)
                s = "Rolled, flange SL in flexure (case 10). b/t = " & Format(B_T, "0.0")
                AddCalcDetails(s)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the x-x web flag from h/tw against the case 15 limits; a slender web also adds a
    ''' warning.
    ''' </summary>
    Private Sub B4_cases_15(ByRef B_T As Double)
        'Case 15, web in bending
        Dim s As String
        If B_T <= fncLambda15_pw() Then     'compact for flex
            mWebXisC = True
            s = "web is compact, table B4.1 case 15"
            AddCalcDetails(s)
        ElseIf B_T <= fncLambda15_rw() Then   'Noncompact
            mWebXisNC = True
            s = "web is non-compact, table B4.1 case 15"
            AddCalcDetails(s)
        Else        'slender
            mWebXisSL = True
            s = "web is slender, table B4.1 case 15"
            AddCalcDetails(s)
            s = "web is SL flexure table B4.1, case 15"
            AddWarning(s)
        End If
    End Sub

    ''' <summary>
    ''' Same as case 15 but with the singly symmetric compact limit from fncLambda16_pw.
    ''' </summary>
    Private Sub B4_cases_16(ByRef h_tw As Double)
        ' Case 16, web in bending
        Dim s As String
        If h_tw <= fncLambda16_pw() Then     'compact for flex
            mWebXisC = True
            s = "h_tw <= " & Format(fncLambda16_pw(), "0.00") + "  singly-symm, web is compact in flexure, table B4.1, case 16"
            AddCalcDetails(s)
        ElseIf h_tw <= fncLambda16_rw() Then   'Noncompact
            mWebXisNC = True
            s = "h_tw <= " & Format(fncLambda16_rw(), "0.00") + "  singly-symm, web is non-compact in flexure, table B4.1, case 16"
            AddCalcDetails(s)
        Else        'slender
            mWebXisSL = True
            s = "h_tw > " & Format(fncLambda16_rw(), "0.00") + "   singly-symm, web is slender in flexure, table B4.1, case 16"
            AddCalcDetails(s)
            s = "web is SL flexure table B4.1, case 16"
            AddWarning(s)
        End If
    End Sub

    ''' <summary>
    ''' Shear strength for the section's shape. It computes the shear area and average stress, the
    ''' web or wall buckling coefficient, and the nominal and design shear strengths, then stores
    ''' the demand-to-capacity ratio in mIR10.
    ''' </summary>
    Private Sub Chapt_G()
        'Shear, chapter G
        Dim eqn_used_x As String, eqn_used_y As String
        Dim Cv1 As Double, Cv2_ As Double, Av As Double, kv As Double
        Dim h_w As Double, h_tw As Double, ahratio As Double, Dt_ratio As Double
        Dim Ncr_4b As Double, Ncr_4i As Double, Ncr_5 As Double
        Dim s As String

        eqn_used_x = "" : eqn_used_y = ""

        '1 Get shear area
        s = "Chapter G Shear."
        AddCalcDetails(s)

        mIR10 = 0
        ' Shear area is depth times web for I, channel and tee; the two webs' flat heights for
        ' boxes; and the gross area for round tubes.
        Select Case mS.Shape
            Case "I", "[", "T"
                Av = mS.Depth * mS.tweb
                s = "Shear, G2"
                AddCalcDetails(s)
            Case "[]"
                If mS.Fabricated Then
                    Av = 2 * mS.tweb * (mS.Depth - 2 * mS.Tflange)
                Else
                    Av = 2 * mS.tweb * (mS.Depth - 3 * mS.tweb)
                End If
                s = "Shear, G4"
                AddCalcDetails(s)
            Case "O"
                Av = mS.Area
                Dt_ratio = mS.Depth / mS.tweb
                s = "shear area G5-1"
                AddCalcDetails(s)
            Case Else
                ' Any other shape shows a message, then the End statement stops the whole
                ' application.
                MsgBox("Fall through in calculating shear area")
                End
        End Select
        ' Average shear stress over the shear area, printed before the strength is known.
        mFv = mVuy / Av
        s = "Shear area = " & Format(Av * mcvA, "0.00") & ".   Shear stress = Vu/Av = " & (mFv * mcvF).ToString("0.00")
        AddCalcDetails(s)

        Select Case mS.Shape
            Case "I", "["           'only these webs are checked by G2
                h_w = fnc_hwebx()
                h_tw = h_w / mS.tweb
                ' No stiffeners, or a/h above 3, gives kv = 5.34. Otherwise kv = 5 + 5/(a/h)^2,
                ' for example 10 at a/h = 1.
                ahratio = mS.WebStiffenerCentres / h_w
                If mS.WebStiffenerCentres = 0 Then
                    kv = 5.34      'unstiffened
                Else
                    If ahratio > 3 Then
                        kv = 5.34
                    Else
                        kv = (5 + 5 / ahratio ^ 2)
                    End If
                End If
                s = "h/tw  = " & Format(h_tw, "0.00") & "   kv = " & Format(kv, "0.00")
                AddCalcDetails(s)

                If mS.Shape = "I" And mS.Fabricated = False And h_tw <= 2.24 * msqrE_Fy Then
                    'G2.1(a) web yielding
                    Cv1 = 1
                    mPhi_v = 1 : mOmega_v = 1.5 : mVc_eqn = "G2-2"
                    s = "G2.1.(a) is used, " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                    AddCalcDetails(s)
                Else
                    s = "G2.1.(b) is used, " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                    AddCalcDetails(s)

                    ' Otherwise Cv1 is 1 up to 1.1 sqrt(kv E/Fy) and falls as 1/(h/tw) beyond.
                    ' Example: kv = 5.34 and Fy = 50 give a limit of 61.2, so h/tw = 70 gives Cv1
                    ' = 0.875.
                    If h_tw <= 1.1 * Math.Sqrt(kv * mE_Young / mFy) Then
                        Cv1 = 1
                        mVc_eqn = "G2-3"
                    Else
                        Cv1 = (1.1 * Math.Sqrt((kv * mE_Young / mFy)) / h_tw)
                        mVc_eqn = "G2-4"
                    End If
                End If
                ' Nominal shear is 0.6 Fy Av Cv1.
                mVn = 0.6 * mFy * Av * Cv1
            Case "[]"
                ' Boxes use kv = 5 with the full depth over wall thickness, passed to fnc_G2_cv2.
                kv = 5
                h_tw = mS.Depth / mS.tweb
                Cv2_ = fnc_G2_cv2(kv, h_tw)
                mVn = 0.6 * mFy * Av * Cv2_
                s = "(G4-1)  kv = 5.   h/tw  = " & h_tw.ToString("0.00") & "   Cv2 = " & Cv2_.ToString("0.00")
                AddCalcDetails(s)
            Case "T"
                s = "Tee. " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                AddCalcDetails(s)
                ' Tees use kv = 1.2 with the stem depth over thickness.
                kv = 1.2
                h_tw = mS.Depth / mS.tweb
                Cv2_ = fnc_G2_cv2(kv, h_tw)
                mVn = 0.6 * mFy * Av * Cv2_
            Case "O"     'round HSS
                s = "Tube/pipe. " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0")
                AddCalcDetails(s)

                ' Round tubes take the larger of the length-based and D/t-based buckling stresses,
                ' capped at 0.6Fy. Vn is that stress times half the gross area.
                Ncr_4b = 46400 / (Math.Sqrt(mG5_Lv / mS.Depth) * (mS.Depth / mS.tweb) ^ 1.25)        'G5-2a
                s = "(G5-2a) = " & Format(Ncr_4b * mcvF, "0.00")
                AddCalcDetails(s)
                Ncr_4i = 22620 / Dt_ratio ^ 1.5        'G5-2b
                s = "(G5-2b) = " & Format(Ncr_4i * mcvF, "0.00")
                AddCalcDetails(s)
                If Ncr_4b > Ncr_4i Then
                    mVc_eqn = "G5-2a"
                Else
                    mVc_eqn = "G5-2b"
                End If

                Ncr_5 = Math.Max(Ncr_4b, Ncr_4i)
                If Ncr_5 > 0.6 * mFy Then
                    mVc_eqn = "G5. 0.6Fy"
                End If
                Ncr_5 = Math.Min(Ncr_5, 0.6 * mFy)
                mVn = Ncr_5 * Av / 2
                s = "Fcr used = " & Format(Ncr_5 * mcvF, "0.00") & "  equation = " & mVc_eqn
                AddCalcDetails(s)
            Case Else
                MsgBox(" Fall through in Shear force (Vn) calculation")
                End
        End Select

        If mIsLRFD Then
            mVn_cap = mPhi_v * mVn
            eqn_used_x = mchrPhi & "v.Vn  = Vcap ="
        Else
            mVn_cap = mVn / mOmega_v
            eqn_used_x = "Vn/" & mchrOmega & "  = Vcap = "
        End If
        s = "Vn = " & Format(mVn * mcvP, "0.00")
        AddCalcDetails(s)
        s = eqn_used_x & Format(mVn_cap * mcvP, "0.00")
        AddCalcDetails(s)

        ' A zero capacity gives 99.99 rather than dividing by zero, and larger ratios are capped
        ' at 99.99 too.
        If mVn = 0 Then
            mIR10 = 99.99
        Else
            mIR10 = mVuy / mVn_cap
        End If
        s = "Vr/Vcap = " & Format(mVuy / mVn_cap, "0.00") & vbNewLine
        AddCalcDetails(s)

        If mIR10 > 99.99 Then mIR10 = 99.99

    End Sub

    ''' <summary>
    ''' Returns the shear buckling coefficient Cv2 from h/tw and kv. It is declared without a return
    ''' type, so it returns Object and callers convert it to Double. Example with kv = 5 and Fy =
    ''' 50: h/tw up to 59.2 gives 1; up to 73.8 gives 59.2/(h/tw); h/tw = 100 gives 1.51 x 5 x
    ''' 29000/(10000 x 50) = 0.438.
    ''' </summary>
    Private Function fnc_G2_cv2(ByVal kv As Double, ByVal h_tw As Double)
        If h_tw <= 1.1 * Math.Sqrt(kv * mE_Young / mFy) Then
            fnc_G2_cv2 = 1
        ElseIf h_tw <= 1.37 * Math.Sqrt((kv * mE_Young / mFy)) Then
            fnc_G2_cv2 = (1.1 * Math.Sqrt((kv * mE_Young / mFy)) / h_tw)
        Else
            fnc_G2_cv2 = 1.51 * kv * mE_Young / (h_tw ^ 2 * mFy)
        End If
    End Function

    ''' <summary>
    ''' Chooses the combined-force check. Box and round tubes with torque use H3_, and all other
    ''' cases use H1_.
    ''' </summary>
    Private Sub Chapt_H()       'code_chk()
        Dim s As String
        s = "Chapter H"
        AddCalcDetails(s)

        If mS.Shape = "[]" Or mS.Shape = "O" Then
            ' Only box and round HSS with a nonzero Mz go to the torsion check. Zero torque on
            ' them, and every other shape, uses H1 alone.
            If mMuz <> 0 Then
                H3_()
            Else
                H1_()
            End If
        Else
            H1_()       'Code chk
        End If
    End Sub

    ''' <summary>
    ''' Alternative Chapter H selection: tees whose top flange carries more than 0.9 of Iy use the
    ''' H2 stress interaction, others use H1, and box or round tubes with positive torque also run
    ''' H3 after H1.
    ''' </summary>
    Private Sub Chapt_H_nu()
        Dim s As String
        s = "Chapter H"
        AddCalcDetails(s)
        If mS.Shape = "T" Then
            If mS.Tflange1 * mS.Bflange1 ^ 3 / 12 / mS.Iyy > 0.9 Then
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
    ''' Axial-plus-bending interaction with the amplified moments. Pr/Pc of 0.2 or more uses 8/9 on
    ''' the moment terms; below 0.2 it halves the axial term. The three terms go into mIR1 to mIR3
    ''' for the caller to sum.
    ''' </summary>
    Private Sub H1_()
        Dim Pr As Double, Pc As Double
        Dim s As String

        ' Pr is the magnitude of Pu, and the sign picks the tension or compression capacity.
        Pr = Math.Abs(mPu)
        If mPu < 0 Then
            Pc = mPnt_cap
        Else
            Pc = mPnc_cap
        End If

        s = "H1."
        AddCalcDetails(s)
        s = "Pr/Pc = " & Format(Pr / Pc, "0.00")
        AddCalcDetails(s)

        If Pr / Pc >= 0.2 Then

            mIR1 = Pr / Pc
            ' Example: Pr/Pc = 0.3 and Mrx/Mcx = 0.5 give 0.3 + 0.444 = 0.744.
            mIR2 = Math.Abs(8 / 9 * mB1_Mux / mMnx_cap)
            mIR3 = Math.Abs(8 / 9 * mB1_Muy / mMny_cap)
            mChaptH_eqn = "H1-1a"

            s = "Pr/Pc >= 0.2. IRs are;"
            AddCalcDetails(s)
            s = "Pr/Pc = " & Format(mIR1, "0.000")
            AddCalcDetails(s)
            s = "8/9 * Mrx/Mcx = " & Format(mIR2, "0.000")
            AddCalcDetails(s)
            s = "8/9 * Mry/Mcy = " & Format(mIR3, "0.000")
            AddCalcDetails(s)
            s = "sum = " & Format(mIR1 + mIR2 + mIR3, "0.000")
            AddCalcDetails(s)
        Else
            ' Example: Pr/Pc = 0.1 gives an axial term of 0.05, added to the unfactored moment
            ' ratios.
            mIR1 = Pr / (2 * Pc)
            mIR2 = Math.Abs(mB1_Mux / mMnx_cap)
            mIR3 = Math.Abs(mB1_Muy / mMny_cap)
            mChaptH_eqn = "H1-1b"
            s = "Pr/Pc < 0.2. IRs are;"
            AddCalcDetails(s)
            s = "Pr/2.Pc = " & Format(mIR1, "0.000")
            AddCalcDetails(s)
            s = "Mrx/Mcx = " & Format(mIR2, "0.000")
            AddCalcDetails(s)
            s = "Mry/Mcy = " & Format(mIR3, "0.000")
            AddCalcDetails(s)
            s = "sum = " & Format(mIR1 + mIR2 + mIR3, "0.000") & vbNewLine
            AddCalcDetails(s)
        End If
    End Sub

    ''' <summary>
    ''' Stress-based interaction: axial and bending stresses are divided by available stresses
    ''' derived from the capacities over the same area or the smaller modulus. The three ratios are
    ''' stored in mIR1 to mIR3.
    ''' </summary>
    Private Sub H2_()
        'H2-1 stress interaction
        Dim fa As Double, fbw As Double, fbz As Double, Fa_av As Double, Fbw_av As Double, Fbz_av As Double
        Dim s As String

        fa = mPu / mS.Area
        ' The smaller major-axis modulus gives the larger, governing bending stress.
        fbw = Math.Abs(mB1_Mux / Math.Min(mS.ZmajorTop, mS.ZmajorBot))
        fbz = mB1_Muy / Math.Min(mS.ZminorLeft, mS.ZminorRight)

        ' As in H1, negative Pu selects the tension capacity.
        If mPu < 0 Then     'tension
            Fa_av = Math.Abs(mPnt_cap / mS.Area)
        Else        'compression
            Fa_av = Math.Abs(mPnc_cap / mS.Area)
        End If
        ' Available bending stresses use the same smaller moduli as the demands, so each ratio
        ' reduces to a moment ratio.
        Fbw_av = mMnx_cap / Math.Min(mS.ZmajorTop, mS.ZmajorBot)
        Fbz_av = mMny_cap / Math.Min(mS.ZminorLeft, mS.ZminorRight)

        s = "H2. (Iyc/Iy > 0.9)"
        AddCalcDetails(s)
        s = "Required (Actual) stresses."
        AddCalcDetails(s)
        s = "fa = " & Format(fa * mcvF, "0.00")
        AddCalcDetails(s)
        s = "fbw = " & Format(fbw * mcvF, "0.00")
        AddCalcDetails(s)
        s = "fbz = " & Format(fbz * mcvF, "0.00")
        AddCalcDetails(s)
        s = "Available stresses."
        AddCalcDetails(s)
        s = "Fa = " & Format(Fa_av * mcvF, "0.00")
        AddCalcDetails(s)
        s = "Fbw = " & Format(Fbw_av * mcvF, "0.00")
        AddCalcDetails(s)
        s = "Fbz = " & Format(Fbz_av * mcvF, "0.00")
        AddCalcDetails(s)
        mIR1 = fa / Fa_av
        mIR2 = fbw / Fbw_av
        mIR3 = fbz / Fbz_av
        mChaptH_eqn = "H2-1"
        s = "fa/Fa = " & Format(mIR1, "0.000")
        AddCalcDetails(s)
        s = "fbw/Fbw = " & Format(mIR2, "0.000")
        AddCalcDetails(s)
        s = "fbz/Fbz = " & Format(mIR3, "0.000")
        AddCalcDetails(s)
        s = "sum = " & Format(mIR1 + mIR2 + mIR3, "0.000")
        AddCalcDetails(s)

    End Sub

    ''' <summary>
    ''' Torsion check for box and round tubes. It finds the torsional critical stress and constant,
    ''' the torsional capacity and shear stress, then uses H1 when Tr/Tc is at most 0.2 and the H3-6
    ''' interaction otherwise.
    ''' </summary>
    Private Sub H3_()       'torsion, HSS
        Dim Pr As Double, Pc As Double, eqn_used_x As String
        Dim d As Double, h As Double, lz As Double, rcorner As Double
        Dim Cv1_h3 As Double, Cv2_h3 As Double, Fcr_h3 As Double, C_h3 As Double, Ao_h3 As Double
        Dim slen_h3 As Double, rp As Double, k_pq As Double
        Dim s As String

        Pr = Math.Abs(mPu)
        If mPu < 0 Then
            Pc = mPnt_cap
        Else
            Pc = mPnc_cap
        End If

        Select Case mS.Shape
            Case "O", "[]"
                s = "Section H3 Torsion."
                AddCalcDetails(s)
                d = mS.Depth : h = mS.tweb
                lz = mLcolz
                ' Outside corner radius taken as 1.5 times the wall thickness, used only for
                ' rolled boxes below.
                rcorner = 1.5 * h       'outside corner radius
                If mS.Shape = "O" Then      'round HSS
                    ' Round tubes take the larger of the length-based and D/t-based stresses,
                    ' capped at 0.6Fy.
                    Cv1_h3 = 35670 / (Math.Sqrt(lz / d) * (d / h) ^ 1.25)       'H3-2a
                    Cv2_h3 = 17400 / (d / h) ^ 1.5      'H3-2b
                    Fcr_h3 = Math.Max(Cv1_h3, Cv2_h3)
                    Fcr_h3 = Math.Min(Fcr_h3, 0.6 * mFy)
                    ' Torsional constant pi(D - t)^2 t/2 and enclosed area pi(D - t)^2/4. Example:
                    ' D = 10 and t = 0.5 give C = 70.9 and Ao = 70.9.
                    C_h3 = Math.PI * (d - h) ^ 2 * h / 2
                    Ao_h3 = Math.PI * (d - h) ^ 2 / 4
                    s = "Fcr (H3-2a) = " & (Cv1_h3 * mcvF).ToString("0.0")
                    AddCalcDetails(s)
                    s = "Fcr (H3-2b) = " & (Cv2_h3 * mcvF).ToString("0.0")
                    AddCalcDetails(s)
                Else
                    'BOX
                    If mS.Fabricated Then
                        ' The longer flat wall governs; its width over thickness sets the stress
                        ' range.
                        slen_h3 = Math.Max(mS.Depth - 2 * h, mS.Bflange - 2 * h)
                    Else
                        slen_h3 = Math.Max(mS.Depth - 3 * h, mS.Bflange - 3 * h)
                    End If
                    rp = slen_h3 / h
                    k_pq = Math.Sqrt(mE_Young / mFy)
                    s = "h/t for web = " & rp.ToString("0.00")
                    AddCalcDetails(s)

                    ' With Fy = 50 the range limits are 59.0 and 73.9. Beyond them the elastic
                    ' stress falls with (h/t)^2, and at 260 or above Fcr is 0.
                    If rp <= 2.45 * k_pq Then
                        Fcr_h3 = 0.6 * mFy    'H3-3
                        s = "Fcr from (H3-3)"
                        AddCalcDetails(s)
                    ElseIf rp <= 3.07 * k_pq Then
                        Fcr_h3 = 0.6 * mFy * 2.45 * k_pq / rp    'H3-4
                        s = "Fcr from (H3-4)"
                        AddCalcDetails(s)
                    ElseIf rp < 260 Then
                        Fcr_h3 = 0.458 * Math.PI ^ 2 * mE_Young / rp ^ 2     'H3-5
                        s = "Fcr from (H3-5)"
                        AddCalcDetails(s)
                    Else
                        Fcr_h3 = 0
                        s = "h/t > 260, Fcr=0. (H3-5)"
                        AddCalcDetails(s)
                    End If

                    ' Box torsional constant from the mid-wall rectangle, less a corner allowance
                    ' in t^3.
                    C_h3 = 2 * (mS.Bflange - h) * (mS.Depth - h) * h - 4.5 * (4 - Math.PI) * h ^ 3
                    Ao_h3 = (mS.Depth - h) * (mS.Bflange - h)
                    If mS.Fabricated Then
                    Else
                        ' Rolled boxes subtract the rounded-corner area from the enclosed area;
                        ' welded ones keep the full rectangle.
                        Ao_h3 = Ao_h3 - 4 * rcorner ^ 2 * (1 - Math.PI / 4)
                    End If
                End If     'RHS type

                ' Written back to the section object for the caller.
                mS.C_AISCtorsion = C_h3
                ' Shear stress from torque around a closed thin wall: T/(2 Ao t).
                mfv_tor = mMuz / (2 * Ao_h3 * h)
                s = "Torsion shear stress = " & Format(mfv_tor * mcvF, "0.00")
                AddCalcDetails(s)

                ' Nominal torsional strength Fcr times C.
                mTn = Fcr_h3 * C_h3
                s = "Fcr = " & (Fcr_h3 * mcvF).ToString("0.0")
                AddCalcDetails(s)
                s = "C   = " & (C_h3 * mcvL ^ 3).ToString("0.0")
                AddCalcDetails(s)
                s = "Tn  = " & Format(mTn * mcvM, "0.00")
                AddCalcDetails(s)

                If mIsLRFD Then
                    mT_cap = mPhi_tor * mTn
                    eqn_used_x = mchrPhi & "T.Tn  = Tc ="
                Else
                    mT_cap = mTn / mOmega_tor
                    eqn_used_x = "Tn/" & mchrOmega & ".T = Tc = "
                End If
                s = eqn_used_x & Format(mT_cap * mcvM, "0.00") & vbNewLine
                AddCalcDetails(s)
                ' Small torque drops the torsion term and hands the check to H1_, which overwrites
                ' the ratios and label.
                If Math.Abs(mMuz) / mT_cap <= 0.2 Then
                    s = "Tr/Tc <= 0.2. Neglect torsion check. Use H1"
                    AddCalcDetails(s)
                    H1_()
                Else
                    'H3-6
                    mIR1 = Pr / Pc
                    ' H3-6 keeps the axial and moment ratios linear but squares the combined
                    ' shear-plus-torsion ratio. mIR2 holds the sum of both moment ratios.
                    mIR2 = Math.Abs(mB1_Mux / mMnx_cap) + Math.Abs(mB1_Muy / mMny_cap)
                    mIR3 = ((mVuy / mVn_cap + Math.Abs(mMuz) / mT_cap)) ^ 2
                    mChaptH_eqn = "H3-6"
                    s = "(H3-6)  =  (Pr/Pc + Mr/Mc) + (Vr/Vc + Tr/Tc)^2 <= 1.0"
                    AddCalcDetails(s)
                    s = "Pr/Pc = " & Format(mIR1, "0.000")
                    AddCalcDetails(s)
                    s = "Mrx/Mcx = " & Format(mB1_Mux / mMnx_cap, "0.000")
                    AddCalcDetails(s)
                    s = "Mry/Mcy= " & Format(mB1_Muy / mMny_cap, "0.000")
                    AddCalcDetails(s)
                    s = "Vr/Vc  = " & Format(mVuy / mVn_cap, "0.000")
                    AddCalcDetails(s)
                    s = "Tr/Tc = " & Format(mMuz / mT_cap, "0.000")
                    AddCalcDetails(s)
                    s = "(Pr/Pc + Mrx/Mcx + Mry/Mcy) = " & Format(mIR1 + mIR2, "0.000")
                    AddCalcDetails(s)
                    s = "(Vr/Vc +Tr/Tc)^2  = " & Format(mIR3, "0.000")
                    AddCalcDetails(s)
                    s = "sum = " & Format(mIR1 + mIR2 + mIR3, "0.000")
                    AddCalcDetails(s)
                End If
            Case "I" Or "["
        End Select
    End Sub

    ''' <summary>
    ''' Flexural-torsional buckling stress for singly symmetric sections. It finds the shear-centre
    ''' offsets, the polar radius and H, then the Fey and Fez elastic stresses, and combines them
    ''' into the lower root.
    ''' </summary>
    Private Function fncFe_E4_3() As Double
        'E4-3: singly symmetric members
        Dim cs As cSectionProperties
        Dim ro2 As Double, xo As Double, yo As Double, Hfac As Double
        Dim ho As Double, y_sc As Double
        Dim Fey As Double, Fez As Double, KL As Double, r As Double
        Dim s As String

        s = "E4, (E4-3)"
        AddCalcDetails(s)
        ' Channels are symmetric about x-x, so a temporary section built from the same dimensions
        ' supplies the shear-centre offset, with the x-x length and radius.
        If mS.Shape = "[" Then
            cs = New cSectionProperties
            cs.SetDimensionsByShape("[", mS.Depth, mS.Bflange, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb)
            xo = cs.ShearCentreChannelMajor
            KL = mLcolx
            r = mS.rxx
            s = "Axis of symmetry is x-x"
            AddCalcDetails(s)
        Else
            ' Other shapes are symmetric about y-y, so xo is 0 and the y-y length and radius
            ' apply.
            xo = 0
            KL = mLcoly
            r = mS.ryy
            s = "Axis of symmetry is y-y"
            AddCalcDetails(s)
        End If
        ho = mS.Depth - mS.Tflange1 / 2 - mS.Tflange2 / 2
        ' Shear-centre height from the bottom, weighting the flange-centroid spacing by Bf1^3 over
        ' the sum of both cubes. Equal flanges give ho/2 + Tf2/2.
        y_sc = ho * (mS.Bflange1 ^ 3 / (mS.Bflange1 ^ 3 + mS.Bflange2 ^ 3)) + mS.Tflange2 / 2
        ' yo is the shear-centre offset from the centroid, with xbar measured from the bottom.
        yo = y_sc - mS.xbar
        ' ro^2 adds both offsets squared to (Ixx + Iyy)/A, and H = 1 - (xo^2 + yo^2)/ro^2.
        ro2 = xo ^ 2 + yo ^ 2 + (mS.Ixx + mS.Iyy) / mS.Area
        Hfac = 1 - (xo ^ 2 + yo ^ 2) / ro2
        ' A zero length would divide by zero, so 0.01 is used as the length, making Fey very
        ' large.
        If KL = 0 Then
            Fey = mPi ^ 2 * mE_Young / (0.01 / r) ^ 2
            s = "K.L = 0, so a small value of K.L = 0.01 is assumed"
            AddCalcDetails(s)
        Else
            Fey = mPi ^ 2 * mE_Young / (KL / r) ^ 2
        End If
        ' Fez is built like E4-2 but divided by A ro^2, using the torsional length.
        Fez = (mPi ^ 2 * mE_Young * mS.Iwarping / mLcolz ^ 2 + mGshear * mS.Jtorsion) / (mS.Area * ro2)
        s = "xo = " & Format(xo * mcvL, "0.00") & "           yo = " & Format(yo * mcvL, "0.00") & "       ro^2=" & Format(ro2 * mcvA, "0.00")
        AddCalcDetails(s)
        s = "H = " & Format(Hfac, "0.00")
        AddCalcDetails(s)
        s = "Fey = " & Format(Fey * mcvF, "0.00") & "        Fez=" & Format(Fez * mcvF, "0.00")
        AddCalcDetails(s)
        ' The lower root of the Fey and Fez quadratic. With H = 1 it reduces to the smaller of Fey
        ' and Fez, since (a + b - |a - b|)/2 = min(a, b).
        fncFe_E4_3 = (Fey + Fez) / (2 * Hfac) * (1 - Math.Sqrt(1 - 4 * Fey * Fez * Hfac / (Fey + Fez) ^ 2))
    End Function

    ''' <summary>
    ''' Appends one line plus vbNewLine; an empty string adds a blank line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub

    ''' <summary>
    ''' kc for Table B4.1 from web h/t: 4/sqrt(h/t), clamped to 0.35 to 0.76. Example: h/t = 50
    ''' gives 0.566; h/t = 16 gives 1.0, clamped to 0.76.
    ''' </summary>
    Private Function fncKc(ByRef h As Double, ByRef t As Double) As Single

        'TABLE B4.1
        fncKc = 4 / Math.Sqrt(h / t)
        If fncKc < 0.35 Then
            fncKc = 0.35
        ElseIf fncKc > 0.76 Then
            fncKc = 0.76
        End If

    End Function

    ''' <summary>
    ''' Effective elastic modulus of a box with a slender compression flange. The flange is replaced
    ''' by an effective width Be, then the section modulus is found to the compression side. The
    ''' caller swaps the arguments for y-y bending.
    ''' </summary>
    Private Function Zeff_RHS(ByRef d1 As Single, ByRef B1 As Single, ByRef Tf As Single, ByRef tw As Single) As Double

        'As per F7.2 (F7-4 and F7-5) : get effective elastic modulus of RHS
        Dim v As Double, w As Double, Be As Double
        Dim Area1, Area2, Area3, AreaTotal As Double, y_Area1 As Double
        Dim Ixx As Double, ZAbout_tension_flange As Double, ZAbout_compr_flange As Double
        Dim s As String

        ' Welded boxes deduct 2 wall thicknesses from the width, rolled ones 3.
        If mS.Fabricated Then
            w = 2 * tw
        Else
            w = 3 * tw
        End If
        v = B1 - w
        Dim lamw As Double

        s = "Using F7.2 (F7-4 and F7-5) to get effective elastic modulus of RHS"
        AddCalcDetails(s)
        'Get Be
        lamw = v / Tf
        ' Rolled boxes use 0.38 in the Be formula and welded ones 0.34. Example: Fy = 50, Tf = 0.5
        ' and b/t = 40 give Be = 1.92 x 0.5 x 24.08 x (1 - 0.38 x 24.08/40) = 17.8 in for a 20 in
        ' flat width.
        If mS.Fabricated = False Then
            Be = 1.92 * Tf * msqrE_Fy * (1 - (0.38 * msqrE_Fy / lamw))     'Eqn F7-4
        Else
            Be = 1.92 * Tf * msqrE_Fy * (1 - (0.34 * msqrE_Fy / lamw))     'Eqn F7-5
        End If

        ' The model has two full-depth webs, the tension flange at the bottom and the reduced
        ' compression flange at the top. Its neutral-axis height and Ixx are taken from the
        ' bottom.
        Area1 = 2 * d1 * tw
        Area2 = (B1 - 2 * tw) * Tf
        Area3 = Be * Tf
        AreaTotal = Area1 + Area2 + Area3

        'get ybar
        y_Area1 = ((2 * tw * d1 ^ 2 / 2) + (B1 * Tf ^ 2 / 2) + (Be * Tf * (d1 - (Tf / 2)))) / AreaTotal

        'get Ixx
        Ixx = (2 * tw * d1 ^ 3 / 12) + (Area1 * (d1 / 2 - y_Area1) ^ 2) + _
            (Area2 * Tf ^ 2 / 12) + (Area2 * (Tf / 2 - y_Area1) ^ 2) + _
            (Area3 * Tf ^ 2 / 12) + (Area3 * (d1 - Tf / 2 - y_Area1) ^ 2)

        'get moduli
        ZAbout_compr_flange = Ixx / (d1 - y_Area1)

        ' Both moduli are reported, but only the compression-side one is returned.
        ZAbout_tension_flange = Ixx / y_Area1

        s = "Be (F7-4) = " & Format(Be * mcvL, "0.00")
        AddCalcDetails(s)

        s = "Modulus to comp flange = " & Format(ZAbout_compr_flange * (mcvL) ^ 3, "0.00")
        AddCalcDetails(s)
        s = "Modulus to tension flange = " & Format(ZAbout_tension_flange * (mcvL) ^ 3, "0.00")
        AddCalcDetails(s)

        Zeff_RHS = ZAbout_compr_flange
        s = "Modulus returned = " & Format(ZAbout_compr_flange * (mcvL) ^ 3, "0.00") & vbNewLine
        AddCalcDetails(s)

    End Function

    ''' <summary>
    ''' Fills the stress fields for the report and read-back properties. It takes axial stress,
    ''' major-axis bending at top and bottom fibres, and minor-axis stress at flange tips, then
    ''' combines them into the extreme fibre stresses. Compression counts positive. Tees get only
    ''' the axial stress.
    ''' </summary>
    Private Sub CalcSectionStresses()
        Dim bx1 As Double, bx2 As Double
        Dim lb1 As Double
        Dim L_615 As Double
        Dim Ld10 As Double
        Dim l574xd As Double
        Dim s As String

        s = vbNewLine & vbNewLine
        AddCalcDetails(s)
        s = "Get section stresses"
        AddCalcDetails(s)
        mfac = mPu / mS.Area

        ' Boxes share the I-shape branch; a doubly symmetric box takes the Else path with Zyy for
        ' minor-axis stress.
        Select Case mS.Shape
            Case "I", "[]", "["
                If mS.IsSingleSymmetricI Then
                    '1) by
                    L_615 = mS.Iyy / (mS.Bflange1 / 2)
                    ' Singly symmetric flange-tip minor-axis moduli use the whole-section Iyy over
                    ' each flange's half-width.
                    l574xd = mS.Iyy / (mS.Bflange2 / 2)
                    Ld10 = mMuy / L_615
                    lb1 = mMuy / l574xd
                    ' The compression flange takes positive major-axis stress plus the minor-axis
                    ' tip stress; the tension flange takes negative stress minus its tip stress.
                    If mS.CompressionFlangeIs = 1 Then 'if compression flange is flange1
                        '2) bx
                        mfbx1 = mMux / mS.ZmajorTop
                        mfbx2 = -mMux / mS.ZmajorBot   'tens
                        bx1 = mfbx1 + Ld10
                        bx2 = mfbx2 - lb1
                        s = "Singly symmetric, top flange in compression"
                        AddCalcDetails(s)
                        s = "fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00")
                        AddCalcDetails(s)
                        s = "fby1 = " & (bx1 * mcvF).ToString("0.00") & ".    fby2 = " & (bx2 * mcvF).ToString("0.00")
                        AddCalcDetails(s)
                    Else                               'flange 2 is compr flange
                        '2) bx
                        mfbx1 = -mMux / mS.ZmajorTop   'tens
                        mfbx2 = mMux / mS.ZmajorBot
                        bx1 = mfbx1 - Ld10
                        bx2 = mfbx2 + lb1
                        s = "Singly symmetric, bottom flange in compression"
                        AddCalcDetails(s)
                        s = "fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00")
                        AddCalcDetails(s)
                        s = "fby1 = " & (bx1 * mcvF).ToString("0.00") & ".    fby2 = " & (bx2 * mcvF).ToString("0.00")
                        AddCalcDetails(s)
                    End If

                Else    'doubly symmetric I and RHS
                    ' Doubly symmetric sections are reported with the top fibre in compression for
                    ' positive Mux.
                    mfbx1 = mMux / mS.ZmajorTop
                    mfbx2 = -mMux / mS.ZmajorBot
                    mfby = mMuy / mS.Zyy
                    Ld10 = mfby
                    lb1 = mfby
                    bx1 = mfbx1 + Ld10
                    bx2 = mfbx2 - lb1
                    s = "top flange in compression"
                    AddCalcDetails(s)
                    s = "fbx1 = " & (mfbx1 * mcvF).ToString("0.00") & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00")
                    AddCalcDetails(s)
                    s = "fby1 = " & (bx1 * mcvF).ToString("0.00") & ".    fby2 = " & (bx2 * mcvF).ToString("0.00")
                    AddCalcDetails(s)
                End If
                ' Axial stress is added to both combined fibre stresses before choosing the
                ' extremes.
                mf_max = Math.Max(bx1 + mfac, bx2 + mfac)
                mf_min = Math.Min(bx1 + mfac, bx2 + mfac)

            Case "O"
                ' Round tubes bend about the resultant moment sqrt(Mx^2 + My^2) over Zxx. The two
                ' extreme fibres are equal and opposite before the axial stress is added.
                mfbx1 = Math.Sqrt(mMux ^ 2 + mMuy ^ 2) / mS.Zxx
                mfbx2 = -mfbx1
                mf_max = Math.Max(mfbx1 + mfac, mfbx2 + mfac)
                mf_min = Math.Min(mfbx2 + mfac, mfbx2 + mfac)
        End Select

        ' Tees have no combined stresses computed, so their summary is left out of the report.
        If mS.Shape <> "T" Then
            s = "Axial stress = " & (mfac * mcvF).ToString("0.00")
            AddCalcDetails(s)
            s = "Max/Min stresses"
            AddCalcDetails(s)
            s = "fmax = " & (mf_max * mcvF).ToString("0.00") & ".    fmin = " & (mf_min * mcvF).ToString("0.00")
            AddCalcDetails(s)
            s = "fmax/Fy = " & (mf_max / mFy).ToString("0.00") & ".    fmin/Fy = " & (mf_min / mFy).ToString("0.00")
            AddCalcDetails(s)
        End If

    End Sub

    ''' <summary>
    ''' Wraps the text in stcMessage and adds it to the warnings collection; ErrorsCollection uses
    ''' the same pattern in AddError.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        Dim m As stcMessage

        m.Message = wng

        mcWarnings.Add(m)

    End Sub

    Private Sub AddError(ByRef e As String)
        Dim m As stcMessage

        m.Message = e

        mcErrors.Add(m)

    End Sub

End Class
End Namespace
