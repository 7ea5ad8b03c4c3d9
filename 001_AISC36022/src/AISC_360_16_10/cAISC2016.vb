' Checks one steel member section against ANSI/AISC 360-16 for axial force, biaxial bending, shear
' and torsion, in either LRFD or ASD. Callers set the section, yield stress, loads, lengths and
' factors through the write-only properties, then call Codecheck. Codecheck screens the section
' proportions with F13_ and, only if they pass, runs Appendix 8 amplification followed by chapters
' D, E, F, G and H, in that order. Each stage leaves its strengths and capacities in private
' fields for later stages to read, and chapter H combines them into the interaction ratios. Every
' stage appends lines to a running report, and results come back through properties that scale
' internal kip, inch and ksi values by the factors set by InputUnits.
Option Explicit On
Imports ExtendedRichTextBox
Imports AISC_360_16_10.cGlobals
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Drawing
Namespace AISC_360_16_10
    Friend Class cAISC2016
        '____________________
        'input/output
        Private mS As cSectionProperties
        ''' <summary>
        ''' Yield stress in ksi, as every formula uses it. The setter stores the value unscaled,
        ''' while the Fy getter multiplies by mcvF, so a value set in ksi reads back converted when
        ''' InputUnits is SI.
        ''' </summary>
        Private mFy As Double
        Private mCmx As Double
        Private mCb As Double
        Private mCmy As Double
        Private mLcolx As Double
        ''' <summary>
        ''' Unbraced length for lateral-torsional buckling, in inches. Zero is a valid input: F2_
        ''' then skips LTB. Chapt_E also compares Lc.z against this value to decide whether E4
        ''' applies.
        ''' </summary>
        Private mLb As Double
        Private mLcoly As Double
        Private mLcolz As Double
        Private mG5_Lv As Double 'deflection limit in beam for shear
        Private mMuy As Double
        Private mPu As Double
        Private mMux As Double
        Private mVuy As Double
        Private mMuz As Double
        Private mIPmoment As String
        Private mUseAppx8 As Boolean
        ''' <summary>
        ''' Major and minor moments after Appendix 8 amplification. When Appendix 8 is off,
        ''' Codecheck copies mMux and mMuy here unchanged. Only these values feed the chapter H
        ''' ratios, never the raw moments.
        ''' </summary>
        Private mB1_Mux As Double
        Private mB1_Muy As Double

        ''' <summary>
        ''' Unit state. The five mcv factors convert internal kip, inch, ksi and kip-in values to
        ''' output units. They are all 1 for US, or the cCodeUnitConvert factors otherwise. They
        ''' scale only the outputs and the report text; stored inputs are never converted, so the
        ''' calculations treat inputs as kip, inch and ksi.
        ''' </summary>
        Private mLoadUnits As String = "US"
        Private mcvL As Double = 1
        Private mcvA As Double = 1
        Private mcvP As Double = 1
        Private mcvF As Double = 1
        Private mcvM As Double = 1

        ''' <summary>
        ''' LRFD is the default. DesignBasis_LRFDorASD sets both flags together. Every capacity in
        ''' chapters D, E, F, G and H3 is phi times the nominal value when mIsLRFD is true, and the
        ''' nominal value divided by omega otherwise.
        ''' </summary>
        Private mIsLRFD As Boolean = True
        Private mIsASD As Boolean = False
        Private mDesignMethod As String
        ''' <summary>
        ''' Mirrors the last value given to PhiOmegaFactorsSetToOne; Codecheck prints a note in the
        ''' report when it is true.
        ''' </summary>
        Private mPhiFactersAreSetToOne As Boolean = False
        Private mUseFullPlasticMoment As Boolean = False
        '____________________
        'for checking
        'LRFD
        Private mPhi_t As Double = 0.9
        Private mPhi_c As Double = 0.9
        Private mPhi_b As Double = 0.9
        Private mPhi_v As Double = 0.9
        ''' <summary>
        ''' The torsion phi and omega are used only by H3, and PhiOmegaFactorsSetToOne leaves them
        ''' unchanged.
        ''' </summary>
        Private mPhi_tor As Double = 0.9
        'ASD
        Private mOmega_t As Double = 1.67
        Private mOmega_c As Double = 1.67
        Private mOmega_b As Double = 1.67
        Private mOmega_v As Double = 1.67
        Private mOmega_tor As Double = 1.67

        ''' <summary>
        ''' Compactness flags for x-x (major) bending, written by the Chapt_B classifiers. Chapt_B
        ''' clears all twelve flags before the shape-specific classifier sets them. Chapt_F and its
        ''' F helpers then branch on these flags.
        ''' </summary>
        Private mFlangeXisC As Boolean
        Private mFlangeXisNC As Boolean
        Private mFlangeXisSL As Boolean
        Private mWebXisC As Boolean
        Private mWebXisNC As Boolean
        Private mWebXisSL As Boolean

        Private mFlangeYisC As Boolean
        Private mFlangeYisNC As Boolean
        Private mFlangeYIsSL As Boolean
        Private mWebYisC As Boolean
        Private mWebYisNC As Boolean
        Private mWebYisSL As Boolean

        ''' <summary>
        ''' Set by Chapt_E when E7 gives an effective area below the gross area.
        ''' </summary>
        Private mHaveSlenderCompressionSection_E7 As Boolean = False

        ''' <summary>
        ''' Nominal strengths (no suffix) and available strengths (_cap) from chapters D, E, F, G
        ''' and H3, in kip and kip-in. Each _cap value is phi times the nominal value, or the
        ''' nominal value over omega, according to the design basis.
        ''' </summary>
        Private mPnt As Double
        Private mPnt_cap As Double

        ''' <summary>
        ''' Critical stresses chosen per axis in Chapt_E after E4 has been considered. Pncx and Pncy
        ''' are these stresses times the effective area.
        ''' </summary>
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
        Private mTn As Double
        Private mT_cap As Double

        Private mShearFlowTopFlange As Double
        Private mShearFlowBottomFlange As Double

        ''' <summary>
        ''' Gross-section stresses under the design loads, set by CalcSectionStresses: axial, major
        ''' bending at top and bottom, minor bending, shear, torsional shear and the extreme fibre
        ''' values.
        ''' </summary>
        Private mfac As Double

        Private mfbx1 As Double
        Private mfbx2 As Double
        Private mfby As Double
        Private mFv As Double
        Private mfv_tor As Double
        Private mf_max As Double
        Private mf_min As Double

        ''' <summary>
        ''' Labels of the governing code equation for each check. They are overwritten as each limit
        ''' state is compared, so callers should read them only after Codecheck.
        ''' </summary>
        Private mChaptF_eqn As String
        Private mChaptF_eqnY As String
        Private mChaptH_eqn As String

        Private mVc_eqn As String

        ''' <summary>
        ''' Limiting unbraced lengths. Only F2_2, F4_ and F5_ set them; the other flexure paths
        ''' leave them unchanged.
        ''' </summary>
        Private mLp As Double
        Private mLr As Double
        Private mFcr_F2_4 As Double 'Fcr in (F2-4)etc.
        ''' <summary>
        ''' Set to C or NC only on the doubly symmetric F2 and F3 paths of Chapt_F; every other path
        ''' leaves the default.
        ''' </summary>
        Private mFlexCompactness As String = "SL" 'default
        '____________________
        'messages
        Private mHaveF13error As Boolean
        ''' <summary>
        ''' Interaction ratios. H1 fills mIR1 to mIR3 with its axial, major and minor terms. H3
        ''' reuses the same three fields for its axial term, its combined moment term and its
        ''' squared shear-plus-torsion term. mIR10 holds the shear ratio from Chapt_G.
        ''' </summary>
        Dim mIR2 As Single
        ''' <summary>
        ''' Holds utilization ratios
        ''' </summary>
        Dim mIR1 As Single
        ''' <summary>
        ''' Holds utilization ratios
        ''' </summary>
        Dim mIR3 As Single
        Dim mIR5 As Single
        Dim mIR4 As Single
        ''' <summary>
        ''' Holds utilization ratios
        ''' </summary>
        Dim mIR6 As Single
        Dim mIR8 As Single
        Dim mIR7 As Single
        Dim mIR10 As Single  'shear
        ''' <summary>
        ''' Report heading; DesignBasis_LRFDorASD replaces it with a version that names the design
        ''' method.
        ''' </summary>
        Private mTitle As String = "Code check to ANSI/AISC 360-16 : 2016"
        ''' <summary>
        ''' Running report text. AddCalcDetails appends to it, and nothing in this class resets it
        ''' or the two message collections. They therefore hold everything added since the instance
        ''' was created.
        ''' </summary>
        Private mCalcDetails As String
        Private mcErrors As New Collection
        Private mcWarnings As New Collection

        ''' <summary>
        ''' Wrapper stored in the error and warning collections; callers read its Message field.
        ''' </summary>
        Structure stcMessage
            Dim Message As String
        End Structure
        ''' <summary>
        ''' Material constants in ksi. All internal formulas work in kip and inch with these values,
        ''' and only the output is converted.
        ''' </summary>
        Private Const mE_Young As Double = 29000  'ksi
        Private Const mGshear As Double = 11200  'ksi
        Private Const mPi As Double = 3.14159265
        ''' <summary>
        ''' Set by Codecheck before F13_ and every chapter run; every slenderness limit below scales
        ''' with it. At Fy = 50 it is sqrt(580) = 24.08, and at Fy = 36 it is 28.38.
        ''' </summary>
        Private msqrE_Fy As Double  '(E/Fy)^.5

        ''' <summary>
        ''' Greek letters used in the report labels.
        ''' </summary>
        Private mchrOmega As String = "Ω"
        Private mchrPhi As String = "Φ"
        Private mchrdelta As String = "δ"
        Private mchrLambda As String = "λ"
        '----------------------------------------------------------------------------------
        'interface:properties    
        '----------------------------------------------------------------------------------
        Public ReadOnly Property title() As String
            Get
                title = mTitle
            End Get
        End Property
        ''' <summary>
        ''' When true, Codecheck amplifies the moments by B1 in Appendix_8; otherwise the raw
        ''' moments go to chapter H.
        ''' </summary>
        Public WriteOnly Property UseAppendix_8() As Boolean
            Set(ByVal value As Boolean)
                mUseAppx8 = value
            End Set
        End Property


        ''' <summary>
        ''' Fcr used in (F2-4), lateral-torsional buckling stress
        ''' </summary>
        ''' <value></value>
        Public ReadOnly Property Fcr_F2_4() As Double
            Get
                ' Converted to output stress units. Only F2_, F2_2 and F3_ write the field, so it
                ' keeps its previous value on other flexure paths.
                Fcr_F2_4 = mFcr_F2_4 * mcvF
            End Get
        End Property
        ''' <summary>
        ''' Compactness in flexure ("C", "NC", "SL")
        ''' </summary>
        ''' <value></value>
        Public ReadOnly Property FlexureCompactness() As String
            Get
                Return mFlexCompactness
            End Get
        End Property
        ''' <summary>
        ''' The phi and omega properties are typed Single while their fields are Double, so values
        ''' pass through single precision. Setting one of them after PhiOmegaFactorsSetToOne
        ''' overrides only that factor.
        ''' </summary>
        Public Property PhiAISC_t() As Single
            Get
                PhiAISC_t = mPhi_t
            End Get
            Set(ByVal value As Single)
                mPhi_t = value
            End Set
        End Property
        Public Property PhiAISC_c() As Single
            Get
                PhiAISC_c = mPhi_c
            End Get
            Set(ByVal value As Single)
                mPhi_c = value
            End Set
        End Property
        Public Property PhiAISC_b() As Single
            Get
                PhiAISC_b = mPhi_b
            End Get
            Set(ByVal value As Single)
                mPhi_b = value
            End Set
        End Property
        Public Property PhiAISC_v() As Single
            Get
                PhiAISC_v = mPhi_v
            End Get
            Set(ByVal value As Single)
                mPhi_v = value
            End Set
        End Property
        Public Property PhiAISC_Tor() As Single
            Get
                PhiAISC_Tor = mPhi_tor
            End Get
            Set(ByVal value As Single)
                mPhi_tor = value
            End Set
        End Property
        Public Property Omega_t() As Single
            Get
                Omega_t = mOmega_t
            End Get
            Set(ByVal value As Single)
                mOmega_t = value
            End Set
        End Property
        Public Property Omega_c() As Single
            Get
                Omega_c = mOmega_c
            End Get
            Set(ByVal value As Single)
                mOmega_c = value
            End Set
        End Property
        Public Property Omega_b() As Single
            Get
                Omega_b = mOmega_b
            End Get
            Set(ByVal value As Single)
                mOmega_b = value
            End Set
        End Property
        Public Property Omega_v() As Single
            Get
                Omega_v = mOmega_v
            End Get
            Set(ByVal value As Single)
                mOmega_v = value
            End Set
        End Property
        Public Property Omega_tor() As Single
            Get
                Omega_tor = mOmega_tor
            End Get
            Set(ByVal value As Single)
                mOmega_tor = value
            End Set
        End Property
        ''' <summary>
        ''' The getter reports from the two flags, and LRFD wins if both are true.
        ''' </summary>
        Public Property DesignBasis_LRFDorASD() As String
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
            Set(ByVal Value As String)
                ' Stores the raw string for the report line in Codecheck before matching. Matching
                ' is case-insensitive. Any other string leaves the flags and the title unchanged
                ' but still changes the printed design method.
                mDesignMethod = Value
                Select Case UCase(Value)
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
        ''' Any value other than US, in any letter case, selects the SI factors. This changes only
        ''' how results and report values are scaled, not how inputs are read.
        ''' </summary>
        Public WriteOnly Property InputUnits() As String
            Set(ByVal value As String) '(US, SI)
                Dim unitsC As New cCodeUnitConvert
                Select Case UCase(value)
                    Case "US"
                        mcvL = 1
                        mcvA = 1
                        mcvP = 1
                        mcvF = 1
                        mcvM = 1
                        mLoadUnits = "US"
                    Case Else
                        mcvL = unitsC.inch_mm
                        mcvA = unitsC.inch2_mm2
                        mcvP = unitsC.kip_kN
                        mcvF = unitsC.ksi_MPa
                        mcvM = unitsC.kipin_kNm
                        mLoadUnits = "SI"
                End Select
            End Set
        End Property
        '----------------------------------------------------------------------------------
        'interface:write only  
        '----------------------------------------------------------------------------------
        Public WriteOnly Property Section() As cSectionProperties
            Set(ByVal value As cSectionProperties)
                ' Must be assigned before Codecheck, whose first lines read it. Chapt_E, the box
                ' compactness check and H3 write EffArea, EffZxx, EffZyy and C_AISCtorsion into
                ' this section object.
                mS = value
            End Set
        End Property
        Public ReadOnly Property YoungsModulus() As Double
            Get
                ' Always returned in ksi, even when outputs are set to SI.
                YoungsModulus = mE_Young  'ksi only
            End Get
        End Property
        ''' <summary>
        ''' Yield stress
        ''' </summary>
        ''' <value></value>
        Public Property Fy() As Single
            Get
                Fy = mFy * mcvF
            End Get
            Set(ByVal value As Single)
                mFy = value
            End Set
        End Property
        ''' <summary>
        ''' Sign convention: Appendix_8, H1 and H3 treat a negative value as tension and zero or
        ''' positive as compression. The H ratios use the magnitude.
        ''' </summary>
        Public WriteOnly Property Paxial() As Double
            Set(ByVal value As Double)
                mPu = value
            End Set
        End Property
        ''' <summary>
        ''' F9_ reads the sign of this moment for tees: its report text treats positive as stem in
        ''' compression. The H ratios use absolute values of the amplified moment.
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
        ''' Torque. Only a nonzero value on a box or round section sends Chapt_H to H3.
        ''' </summary>
        Public WriteOnly Property Mzz() As Double
            Set(ByVal value As Double)
                mMuz = value
            End Set
        End Property
        ''' <summary>
        ''' Shear along y, used by Chapt_G and for shear flow. Chapt_G divides it by the shear area
        ''' and by the capacity without taking its absolute value.
        ''' </summary>
        Public WriteOnly Property Vshear() As Double
            Set(ByVal value As Double)
                mVuy = value
            End Set
        End Property
        Public WriteOnly Property IPmoment() As String
            Set(ByVal value As String)
                mIPmoment = value
            End Set
        End Property
        Public WriteOnly Property Lb() As Single
            Set(ByVal value As Single)
                mLb = value
            End Set
        End Property
        ''' <summary>
        ''' Zero means no flexural buckling about that axis: Chapt_E then takes Fcr = Fy, and
        ''' Appendix_8 takes B1 = 1.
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
        ''' Chapt_E compares this length with Lb and skips the E4 check when it does not exceed Lb.
        ''' H3 also uses it as the length in the round-tube torsion stress.
        ''' </summary>
        Public WriteOnly Property Lcolz() As Single
            Set(ByVal value As Single)
                mLcolz = value
            End Set
        End Property
        ''' <summary>
        ''' Used only in the round-tube branch of Chapt_G.
        ''' </summary>
        Public WriteOnly Property G5_Lv() As Single
            Set(ByVal value As Single)
                mG5_Lv = value
            End Set
        End Property
        ''' <summary>
        ''' Multiplies the LTB strengths in F2_2, F4_, F5_ and F7_. Any value above 1 adds a warning
        ''' in F2_2.
        ''' </summary>
        Public WriteOnly Property Cb() As Single
            Set(ByVal value As Single)
                mCb = value
            End Set
        End Property
        ''' <summary>
        ''' Used only in Appendix_8, as the numerator of B1.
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
        ''' Sets the phi and omega factors to one, or back to their defaults
        ''' </summary>
        ''' <value></value>
        Public WriteOnly Property PhiOmegaFactorsSetToOne As Boolean
            Set(ByVal value As Boolean)
                ' True sets phi to 1 and omega to 1.5 for tension, compression, bending and shear.
                ' False restores 0.9 and 1.67, discarding any values set through the individual
                ' phi and omega properties. The torsion factors are untouched either way.
                mPhiFactersAreSetToOne = value
                If value Then
                    mPhi_t = 1
                    mPhi_c = 1
                    mPhi_b = 1
                    mPhi_v = 1
                    mOmega_t = 1.5
                    mOmega_c = 1.5
                    mOmega_b = 1.5
                    mOmega_v = 1.5
                Else
                    'revert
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
        ''' Returns true if the phi and omega factors have been set to 1.0
        ''' (Phi AND omega must be one. This is checked in the form code)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property PhiFactorsSetToOne() As Boolean
            Get
                Return mPhiFactersAreSetToOne
            End Get
        End Property
        Public Property UseFullPlasticMoment() As Boolean
            Get
                Return mUseFullPlasticMoment
            End Get
            Set(ByVal value As Boolean)
                mUseFullPlasticMoment = value
            End Set
        End Property

        '----------------------------------------------------------------------------------
        'interface:read only
        '----------------------------------------------------------------------------------
        ReadOnly Property B1_Mux() As Double
            Get
                ' Amplified moment after Codecheck; it equals Mxx when Appendix 8 is off.
                B1_Mux = mB1_Mux * mcvM
            End Get
        End Property
        ReadOnly Property B1_Muy() As Double
            Get
                B1_Muy = mB1_Muy * mcvM
            End Get
        End Property
        ''' <summary>
        ''' Extreme fibre stresses from CalcSectionStresses. That routine does not set them for
        ''' tees.
        ''' </summary>
        Public ReadOnly Property FmaxStress() As Double
            Get
                FmaxStress = mf_max * mcvF
            End Get
        End Property
        Public ReadOnly Property FminStress() As Double
            Get
                FminStress = mf_min * mcvF
            End Get
        End Property
        Public ReadOnly Property FbxTopActual() As Double
            Get
                FbxTopActual = mfbx1 * mcvF
            End Get
        End Property
        Public ReadOnly Property FbxBottomActual() As Double
            Get
                FbxBottomActual = mfbx2 * mcvF
            End Get
        End Property
        Public ReadOnly Property FbyActual() As Double
            Get
                FbyActual = mfby * mcvF
            End Get
        End Property
        Public ReadOnly Property FcActual() As Double  'axial stress
            Get
                FcActual = mfac * mcvF
            End Get
        End Property
        Public ReadOnly Property FvyActual() As Double  'shear stress
            Get
                FvyActual = mFv * mcvF
            End Get
        End Property
        ReadOnly Property Pnc() As Double
            Get
                Pnc = mPnc * mcvP
            End Get
        End Property
        ReadOnly Property Pncx() As Double
            Get
                Pncx = mPncx * mcvP
            End Get
        End Property
        ReadOnly Property Pncy() As Double
            Get
                Pncy = mPncy * mcvP
            End Get
        End Property
        ReadOnly Property Pnt() As Double
            Get
                Pnt = mPnt * mcvP
            End Get
        End Property
        ReadOnly Property Mnx() As Double
            Get
                Mnx = mMnx * mcvM
            End Get
        End Property
        ReadOnly Property Mny() As Double
            Get
                Mny = mMny * mcvM
            End Get
        End Property
        ''' <summary>
        ''' Nominal torsional strength Tn, set only when H3 runs.
        ''' </summary>
        ReadOnly Property Mnz() As Double
            Get
                Mnz = mTn * mcvM
            End Get
        End Property
        ReadOnly Property Pncx_cap() As Double
            Get
                Pncx_cap = mPncx_cap * mcvP
            End Get
        End Property
        ReadOnly Property Pncy_cap() As Double
            Get
                Pncy_cap = mPncy_cap * mcvP
            End Get
        End Property
        Public ReadOnly Property Pnc_cap() As Double
            Get
                Pnc_cap = mPnc_cap * mcvP
            End Get
        End Property
        Public ReadOnly Property Pnt_cap() As Double
            Get
                Pnt_cap = mPnt_cap * mcvP
            End Get
        End Property
        Public ReadOnly Property Mnx_cap() As Double
            Get
                Mnx_cap = mMnx_cap * mcvM
            End Get
        End Property
        Public ReadOnly Property Mny_cap() As Double
            Get
                Mny_cap = mMny_cap * mcvM
            End Get
        End Property
        Public ReadOnly Property Tor_cap() As Double
            Get
                Tor_cap = mT_cap * mcvM
            End Get
        End Property
        Public ReadOnly Property Vn_cap() As Double
            Get
                Vn_cap = mVn_cap * mcvP
            End Get
        End Property
        Public ReadOnly Property Lp() As Single
            Get
                Lp = mLp * mcvL
            End Get
        End Property
        Public ReadOnly Property Lr() As Single
            Get
                Lr = mLr * mcvL
            End Get
        End Property
        ''' <summary>
        ''' Gets the value of the code equation used when calculating section
        ''' strength due to flexure
        ''' eg: F2-1 (does not include the axis)
        ''' </summary>
        ''' <value></value>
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
        ''' Gets the value of the AISC code equation used when calculating code check
        ''' eg: H1-1a
        ''' </summary>
        ''' <value></value>
        Public ReadOnly Property CodeCheckEquation() As String
            Get
                Return mChaptH_eqn
            End Get
        End Property
        ''' <summary>
        ''' Gets the value of the AISC code equation used when calculating shear strength
        ''' eg: G2-1
        ''' </summary>
        ''' <value></value>
        Public ReadOnly Property Vc_eqn() As String
            Get
                Return mVc_eqn
            End Get
        End Property
        ''' <summary>
        ''' The ratios are dimensionless and returned unconverted; the sum of the first three is the
        ''' chapter H check value.
        ''' </summary>
        Public ReadOnly Property ir1() As Single
            Get
                ir1 = mIR1
            End Get
        End Property
        Public ReadOnly Property ir2() As Single
            Get
                ir2 = mIR2
            End Get
        End Property
        Public ReadOnly Property ir3() As Single
            Get
                ir3 = mIR3
            End Get
        End Property
        Public ReadOnly Property ir4() As Single
            Get
                ir4 = mIR4
            End Get
        End Property
        Public ReadOnly Property ir5() As Single
            Get
                ir5 = mIR5
            End Get
        End Property
        Public ReadOnly Property ir6() As Single
            Get
                ir6 = mIR6
            End Get
        End Property
        Public ReadOnly Property IR7() As Single
            Get
                IR7 = mIR7
            End Get
        End Property
        Public ReadOnly Property IR8() As Single
            Get
                IR8 = mIR8
            End Get
        End Property
        Public ReadOnly Property ir10() As Single
            Get
                ir10 = mIR10
            End Get
        End Property
        Public ReadOnly Property CalculationDetails() As String
            Get
                CalculationDetails = mCalcDetails
            End Get
        End Property
        Public ReadOnly Property HaveF13error() As Boolean
            Get
                HaveF13error = mHaveF13error
            End Get
        End Property
        Public ReadOnly Property WarningsCollection() As Collection
            Get
                WarningsCollection = mcWarnings
            End Get
        End Property
        Public ReadOnly Property ErrorsCollection() As Collection
            Get
                ErrorsCollection = mcErrors
            End Get
        End Property
        Public ReadOnly Property SectionIsSlenderInCompression() As Boolean
            Get
                If mHaveSlenderCompressionSection_E7 Then
                    SectionIsSlenderInCompression = True
                Else
                    SectionIsSlenderInCompression = False
                End If
            End Get
        End Property
        ''' <summary>
        ''' Shear flow is converted by the stress factor times the length factor, giving force per
        ''' length in output units.
        ''' </summary>
        Public ReadOnly Property ShearFlowTopFlange() As Double
            Get
                ShearFlowTopFlange = mShearFlowTopFlange * mcvF * mcvL
            End Get
        End Property
        Public ReadOnly Property ShearFlowBottomFlange() As Double
            Get
                ShearFlowBottomFlange = mShearFlowBottomFlange * mcvF * mcvL
            End Get
        End Property

        '----------------------------------------------------------------------------------
        'shared functions
        '----------------------------------------------------------------------------------
        Private Function fnc_hwebx() As Double
            'Returns the distance between the k (k-dist design) lines
            fnc_hwebx = mS.depth - (mS.Tflange1 + mS.Tflange2 + 2 * mS.radius)
        End Function

        '----------------------------------------------------------------------------------
        'code check
        '----------------------------------------------------------------------------------
        Public Sub Codecheck()
            ' Entry point. It echoes the inputs, computes msqrE_Fy and screens proportions with
            ' F13_, then runs the chapters in fixed order only when the screen passes. The section
            ' and all inputs must be set beforehand.
            AddCalcDetails(mTitle)
            AddCalcDetails("Design method: " & mDesignMethod)
            AddCalcDetails("Units are: " & mLoadUnits)
            If mLoadUnits = "US" Then AddCalcDetails("kip, inch. Within these code check calcs moment = kip-in")
            AddCalcDetails("Design loads")
            AddCalcDetails("P = " & Format(mPu * mcvP, "0.00"))
            AddCalcDetails("Mx = " & Format(mMux * mcvM, "0.00"))
            AddCalcDetails("My = " & Format(mMuy * mcvM, "0.00"))
            AddCalcDetails("Mz = " & Format(mMuz * mcvM, "0.00"))
            AddCalcDetails("V = " & Format(mVuy * mcvP, "0.00"))
            AddCalcDetails("Section = " & mS.UserDescription & "  Fy=" & Format(mFy * mcvF, "0"))
            If mS.Fabricated Then
                AddCalcDetails("Welded")
            Else
                AddCalcDetails("Rolled")
            End If
            ' Shape codes used throughout are I, [, [], O and T. For O, tweb holds the wall
            ' thickness and depth holds the diameter.
            If mS.Shape = "O" Then
                AddCalcDetails("Dia. = " & Format(mS.depth * mcvL, "0.00") & "  tw = " & Format(mS.tweb * mcvL, "0.00"))
            Else
                If mS.Shape = "I" And mS.IsSingleSymmetricI Then
                    AddCalcDetails("Singly-symmetric I shape")
                    AddCalcDetails("D = " & Format(mS.depth * mcvL, "0.00") & "   tw = " & Format(mS.tweb * mcvL, "0.00"))

                    ' CompressionFlangeIs is 1 for the Bflange1/Tflange1 flange and 2 for the
                    ' Bflange2/Tflange2 flange. Any other value prints no flange lines.
                    Select Case mS.CompressionFlangeIs
                        Case 1
                            AddCalcDetails("Bend comp flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00"))
                            AddCalcDetails("Bend tens flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00"))
                        Case 2
                            AddCalcDetails("Bend tens flange. Bf = " & Format(mS.Bflange1 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange1 * mcvL, "0.00"))
                            AddCalcDetails("Bend comp flange. Bf = " & Format(mS.Bflange2 * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange2 * mcvL, "0.00"))
                    End Select
                ElseIf mS.Shape = "T" Then
                    AddCalcDetails("Tee shape.  D = " & Format(mS.depth * mcvL, "0.00") & "   B = " & Format(mS.Bflange * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange * mcvL, "0.00") & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
                Else
                    AddCalcDetails("D = " & Format(mS.depth * mcvL, "0.00") & "   B = " & Format(mS.Bflange * mcvL, "0.00") & "   Tf = " & Format(mS.Tflange * mcvL, "0.00") & "   tw = " & Format(mS.tweb * mcvL, "0.00"))
                End If
            End If
            AddCalcDetails("Area = " & Format(mS.Area * mcvA, "0.00"))
            If mPhiFactersAreSetToOne Then AddCalcDetails("phi and omega factors = 1")
            AddCalcDetails("Lb = " & Format(mLb * mcvL, "0.00") & "   Lc.x = " & Format(mLcolx * mcvL, "0.00") & "   Lc.y = " & Format(mLcoly * mcvL, "0.00") & "   Lc.z = " & Format(mLcolz * mcvL, "0.00"))
            AddCalcDetails("")
            If mIsLRFD Then
                AddCalcDetails("Resistance factors")
                AddCalcDetails(mchrPhi & ".t = " & mPhi_t.ToString("0.00") & "   " _
                & mchrPhi & ".c = " & mPhi_c.ToString("0.00") & "   " _
                & mchrPhi & ".f = " & mPhi_b.ToString("0.00") & "   " _
                & mchrPhi & ".v = " & mPhi_v.ToString("0.00"))
            Else
                AddCalcDetails("Safety factors")
                AddCalcDetails(mchrOmega & ".t = " & mOmega_t.ToString("0.00") & "   " _
                & mchrOmega & ".c = " & mOmega_c.ToString("0.00") & "   " _
                & mchrOmega & ".f = " & mOmega_b.ToString("0.00") & "   " _
                & mchrOmega & ".v = " & mOmega_v.ToString("0.00"))
            End If
            AddCalcDetails("")

            ' These report-only stresses use the unamplified moments. CalcSectionStresses later
            ' stores its own values in the stress fields.
            AddCalcDetails("Gross section stresses under design loads")
            AddCalcDetails(" fa = " & Format((mPu / mS.Area) * mcvF, "0.00"))
            AddCalcDetails(" fbx top = " & Format(mMux / mS.ZmajorTop * mcvF, "0.00"))
            AddCalcDetails(" fbx bot = " & Format(mMux / mS.ZmajorBot * mcvF, "0.00"))
            AddCalcDetails(" fby = " & Format(mMuy / mS.Zminor * mcvF, "0.00") & vbCrLf)
            ' Must be computed before F13_ and every chapter, all of which use it in slenderness
            ' limits.
            msqrE_Fy = System.Math.Sqrt(mE_Young / mFy)
            ' When F13_ returns true, every chapter is skipped. Capacities, stresses and ratios
            ' then keep their previous values, which are zero on a fresh instance.
            mHaveF13error = F13_()
            If mHaveF13error Then
                Select Case mS.Shape
                    Case "I"
                        AddCalcDetails(" The section proportions are outside limits set in F13.2")
                    Case "["
                        AddCalcDetails(" The channel must be compact (Table F1.1 and F2)")
                    Case "[]"
                        AddCalcDetails(" Web is slender in flexure, " & mchrLambda & " > " & mchrLambda & "r")
                    Case "O"
                        AddCalcDetails(" D/t > 0.45E/Fy")
                End Select
            Else
                ' B1 amplification has to come before Chapt_H, which reads mB1_Mux and mB1_Muy.
                If mUseAppx8 Then
                    Appendix_8()
                Else
                    mB1_Mux = mMux
                    mB1_Muy = mMuy
                End If
                ' The order matters. Chapt_E writes the EffArea that its capacities use, and
                ' Chapt_F runs Chapt_B to set the compactness flags. Chapt_G leaves mVn_cap and
                ' mIR10, and Chapt_H reads all the capacities to form its ratios.
                Chapt_D()
                Chapt_E()
                Chapt_F()
                Chapt_G()
                Chapt_H()
                'stresses
                CalcSectionStresses()

                ' Shear flow is q = V·Af·y/Ixx at each flange-web junction, with xbar measured
                ' from the bottom. The top arm is depth − xbar − Tf1/2 and the bottom arm is xbar
                ' − Tf2/2. Example: V = 20 kip, flange 8 x 0.5 in, arm 5.75 in and Ixx = 500 in^4
                ' give 20·4·5.75/500 = 0.92 kip/in.
                If mS.Shape = "I" Or mS.Shape = "[" Then
                    'shear flow
                    '-----------------------------
                    'top
                    mShearFlowTopFlange = mVuy * mS.Bflange1 * mS.Tflange1 * _
                            (mS.depth - mS.xbar - mS.Tflange1 / 2) / mS.Ixx
                    'bottom
                    mShearFlowBottomFlange = mVuy * mS.Bflange2 * mS.Tflange2 * (mS.xbar - mS.Tflange2 / 2) / mS.Ixx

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
            Dim Bc, ApArea, Cc, Lambda, Lambda_r, hwebx As Single
            F13_ = False
            hwebx = fnc_hwebx()
            Lambda = hwebx / mS.tweb
            Select Case mS.Shape
                Case "I"
                    If mS.IsSingleSymmetricI Then
                        ' A CompressionFlangeIs other than 1 or 2 leaves Bc and Cc at zero, so Iyc
                        ' and ApArea are zero.
                        If mS.CompressionFlangeIs = 1 Then
                            Bc = mS.Bflange1
                            Cc = mS.Tflange1
                        ElseIf mS.CompressionFlangeIs = 2 Then
                            Bc = mS.Bflange2
                            Cc = mS.Tflange2
                        End If
                        ' Iyc is the compression flange's own inertia about the web axis, t·b³/12,
                        ' and its ratio to Iminor must lie between 0.1 and 0.9. Example: a 12 x 1
                        ' in flange gives 144 in^4; with Iminor = 200 the ratio 0.72 passes.
                        Dim Iyc As Double = Cc * (Bc ^ 3) / 12
                        ApArea = Cc * Bc
                        If 0.1 <= Iyc / mS.Iminor And Iyc / mS.Iminor <= 0.9 Then
                            'fine
                        Else
                            F13_ = True
                            AddError("Iyc/Iy=" & Format(Iyc / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)")
                            AddCalcDetails("Iyc/Iy=" & Format(Iyc / mS.Iminor, "0.0") & " outside limits (F13.2, F13-2)")
                        End If
                    Else
                        ApArea = mS.Bflange * mS.Tflange
                    End If
                    ' With stiffeners present and h/tw beyond 5.7√(E/Fy), the web limit is
                    ' 12√(E/Fy) for a/h ≤ 1.5 and 11600/Fy otherwise. Without stiffeners, or for a
                    ' web inside 5.7√(E/Fy), the limit is 260. At Fy = 50 the first two limits are
                    ' 289 and 232.
                    If mS.WebStiffenerCentres > 0 And Lambda > fncLambda15_rw() Then
                        Dim a As Single = mS.WebStiffenerCentres
                        If (a / hwebx) <= 1.5 Then
                            Lambda_r = 12 * msqrE_Fy
                        Else
                            Lambda_r = 11600 / mFy
                        End If
                    Else
                        Lambda_r = 260
                    End If
                    If Lambda > Lambda_r Then
                        F13_ = True
                        AddError("h/tw > lim (F13.2)")
                        AddCalcDetails("h/tw > lim (F13.2)")
                    End If

                    Dim Aw As Single
                    Aw = hwebx * mS.tweb
                    If Aw / ApArea > 10 Then
                        F13_ = True
                        AddError("aw/af > 10 (F13.2)")
                        AddCalcDetails("aw/af > 10 (F13.2)")
                    End If
                Case "["
                    ' Channel flange b/t uses the whole flange width against 0.38√(E/Fy), and the
                    ' web h/tw is checked against 3.76√(E/Fy) only if the flange passes. At Fy =
                    ' 50 these limits are 9.15 and 90.6.
                    If (mS.Bflange / mS.Tflange) > fncLambda10_11_p() Then
                        F13_ = True
                        AddError("[ must have Compact flanges, F2")
                        AddCalcDetails("Section must have Compact flanges, Table F1.1 and F2")
                    Else
                        If (fnc_hwebx() / mS.tweb) > fncLambda15_pw() Then
                            F13_ = True
                            AddError("[ must have Compact web, F2")
                            AddCalcDetails("Section must have Compact web, Table F1.1 and F2")
                        End If
                    End If
                Case "[]"
                    If Lambda > (5.7 * msqrE_Fy) Then
                        F13_ = True
                        AddError("h/tw >5.7.sqr(E/Fy). Slender.")
                        AddCalcDetails("h/tw >5.7.sqr(E/Fy). Slender.")
                    End If
                Case "O"
                    ' Example limit: 13050/Fy = 261 at Fy = 50.
                    If mS.depth / mS.tweb > 13050 / mFy Then
                        F13_ = True
                        AddError("D/t > 0.45E/Fy (F8.)")
                        AddCalcDetails("D/t > 0.45E/Fy (F8.)")
                    End If
            End Select
        End Function
        ''' <summary>
        ''' Computes B1 for each axis as Cm/(1 − alpha·Pr/Pe1), floored at 1, and stores the
        ''' amplified moments for chapter H; B2 is not computed. alpha is 1 for LRFD and 1.6 for
        ''' ASD. Example, LRFD: Cm = 0.85, Pr = 200 and Pe1 = 1000 give 0.85/0.8 = 1.06.
        ''' </summary>
        Private Sub Appendix_8()
            '8.2.1 Multiplier B1 for P-δ effects
            AddCalcDetails("Appendix 8. 8.2.1 Multiplier B1 for P-" & mchrdelta & " effects")
            AddCalcDetails("Get B1. B2 is taken as zero")
            Dim alpha As Single
            If mIsLRFD Then
                alpha = 1
            Else
                alpha = 1.6
            End If
            Dim B1_x As Double, B1_y As Double
            Dim Pel_x As Double, Pel_y As Double
            ' A negative Pu (tension) sets both multipliers to 1 and prints no Pel values.
            If mPu < 0 Then
                B1_x = 1.0
                B1_y = 1.0
            Else
                'Global buckling of the structure is not a concern for braced frames.
                If mLcolx = 0 Then
                    B1_x = 1.0
                Else
                    ' Pe1 = π²·E·I/Lc² about each axis; a zero column length gives B1 = 1 for that
                    ' axis.
                    Pel_x = (Math.PI ^ 2) * mE_Young * mS.Ixx / ((mLcolx ^ 2))
                    B1_x = System.Math.Max(mCmx / (1.0 - alpha * mPu / Pel_x), 1.0)
                End If
                If mLcoly = 0 Then
                    B1_y = 1.0
                Else
                    Pel_y = (Math.PI ^ 2) * mE_Young * mS.Iyy / ((mLcoly ^ 2))
                    B1_y = System.Math.Max(mCmy / (1.0 - alpha * mPu / Pel_y), 1.0)
                End If

                AddCalcDetails("Pel x=" & Format(Pel_x * mcvP, "0.00"))
                AddCalcDetails("Pel y=" & Format(Pel_y * mcvP, "0.00"))
            End If
            mB1_Mux = B1_x * mMux
            mB1_Muy = B1_y * mMuy
            AddCalcDetails("B1 (x)=" & Format(B1_x, "0.00"))
            AddCalcDetails("B1 (y)=" & Format(B1_y, "0.00"))
            AddCalcDetails("M(x)= Mrx =" & Format(mB1_Mux * mcvM, "0.00"))
            AddCalcDetails("M(y)= Mry =" & Format(mB1_Muy * mcvM, "0.00") & vbCrLf)
        End Sub

        ''' <summary>
        ''' Tension yield on the gross area, Pn = Fy·Ag. H1 and H3 use this capacity when Pu is
        ''' negative. Example: Fy = 50 and Ag = 10 in² give 500 kip, which is 450 under LRFD or
        ''' 299.4 under ASD.
        ''' </summary>
        Private Sub Chapt_D()
            Dim s As String
            mPnt = mFy * mS.Area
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
        ''' Compression strength. E3 gives flexural buckling about each axis, and E4 gives torsional
        ''' or flexural-torsional buckling when Lc.z exceeds Lb. E7 then finds the effective area
        ''' from the lowest of these critical stresses, and the per-axis strengths are the chosen
        ''' Fcr values times EffArea, which this routine writes into the section. Example at Fy = 50
        ''' with a non-slender Ag = 10: Fcr.x = 40.56 and Fcr.y = 17.54 give Pnc = 175.4 kip.
        ''' </summary>
        Private Sub Chapt_E()
            Dim Fcrx1 As Double = 0, Fcrz As Double = 0, Fcry1 As Double, Fcr As Double
            Dim Fey As Double, Fex As Double, FezTorsional As Double
            Dim bDoFTBcalcs As Boolean = True
            Dim s As String
            'key input values print 
            AddCalcDetails("Chapter E compression members.")
            AddCalcDetails("Lc.x/rx = " & Format(mLcolx / mS.rxx, "0.00"))
            AddCalcDetails("Lc.y/ry = " & Format(mLcoly / mS.ryy, "0.00"))
            AddCalcDetails("Lc.z  = " & Format(mLcolz * mcvL, "0.00"))
            'E3, x-x
            AddCalcDetails("E3. Axial, x-x  ")
            If mLcolx = 0 Then
                Fcrx1 = mFy
                AddCalcDetails(" Lc.x = 0, set Fcr.x = Fy = " & Format(mFy * mcvF, "0.00"))
            Else
                ' Fe = π²E/(Lc/r)²; for example Lc/r = 100 gives 28.62 ksi.
                Fex = (mPi ^ 2) * mE_Young / (mLcolx / mS.rxx) ^ 2
                Fcrx1 = fncFcr(Fex)
                AddCalcDetails("Fex = " & Format(Fex * mcvF, "0.00") & _
                "  Fcr.x = " & Format(Fcrx1 * mcvF, "0.00"))
            End If
            'E3, y-y
            AddCalcDetails("E3. Axial, y-y ")
            If mLcoly = 0 Then
                Fcry1 = mFy
                AddCalcDetails(" Lc.y = 0, set Fcr.y = Fy = " & Format(mFy * mcvF, "0.00"))
            Else
                Fey = (mPi ^ 2) * mE_Young / (mLcoly / mS.ryy) ^ 2
                Fcry1 = fncFcr(Fey)
                AddCalcDetails("Fey = " & Format(Fey * mcvF, "0.00") & _
                "  Fcr.y = " & Format(Fcry1 * mcvF, "0.00"))
            End If
            ' Fcrz holds the lower of the two flexural-buckling stresses and competes with the E4
            ' value below.
            Fcrz = Math.Min(Fcrx1, Fcry1)
            'E4. Torsional and Flexural-torsional
            AddCalcDetails("E4. Torsional and Flexural-torsional.")
            ' E4 is skipped whenever Lc.z ≤ Lb, including when both are zero. FezTorsional = −1
            ' then only marks the check as not applicable and is never passed to fncFcr.
            If mLcolz <= mLb Then
                bDoFTBcalcs = False
                FezTorsional = -1
                AddCalcDetails("Lc.z <= Lb, E4 not applicable")
            Else
                Select Case mS.Shape
                    Case "I"
                        If mS.IsSingleSymmetricI Then
                            FezTorsional = fncFe_E4_3()
                            'Section E4(b)
                            AddCalcDetails(" Singly symm I. Lc.z > Lb. Fe (E4-3) = " _
                            & Format(FezTorsional * mcvF, "0.00"))
                        Else
                            'E4. Section(a) doubly symm.
                            FezTorsional = fncFe_E4_2(mLcolz)
                            AddCalcDetails(" Doubly symm I, Lc.z > Lb, Fe (E4-2) = " _
                            & Format(FezTorsional * mcvF, "0.00"))
                        End If
                    Case "[]"
                        FezTorsional = -1 'not applicable
                        bDoFTBcalcs = False
                        AddCalcDetails(" RHS/HSS, E4 not applicable")
                    Case "["
                        FezTorsional = fncFe_E4_3()
                        AddCalcDetails(" [, Lc.z > Lb, Fe (E4-3) = " _
                        & Format(FezTorsional * mcvF, "0.00"))
                    Case "T"
                        FezTorsional = fncFe_E4_3()
                        AddCalcDetails(" Tee, Lc.z > Lb, Fe (E4-3) = " _
                        & Format(FezTorsional * mcvF, "0.00"))
                    Case "O"
                        FezTorsional = -1 'not applicable
                        bDoFTBcalcs = False
                        AddCalcDetails(" Circular section, E4 not applicable")
                End Select
            End If
            ' The torsional Fe goes through the same E3 curve as flexural buckling.
            If bDoFTBcalcs Then
                'E3
                Fcr = fncFcr(FezTorsional)
                AddCalcDetails(" E4.  Fe.FTB = " & Format(FezTorsional * mcvF, "0.00") _
                & "     Fcr, E3 using Fe.FTB  = " & Format(Fcr * mcvF, "0.00"))
            Else
                ' When E4 does not apply, Fcr is set to Fy so that the minimum below falls to the
                ' flexural value.
                Fcr = mFy  'not applicable
            End If

            Dim Fcr_sectionE7 As Double  'min Fcr
            ' E7 receives the lowest Fcr from E3 and E4. A lower Fcr raises the slenderness
            ' threshold in fnc_be_E7_1, so fewer elements lose area.
            Fcr_sectionE7 = Math.Min(Fcrz, Fcr)
            Dim AxialAe As Double
            Chapt_E_E7(Fcr_sectionE7, AxialAe)  'sets the slender area

            ' EffArea is written back on both branches, so it always reflects this run, and it
            ' replaces the gross area for both axes below.
            If AxialAe < mS.Area Then
                mHaveSlenderCompressionSection_E7 = True
                mS.EffArea = AxialAe
            Else
                mHaveSlenderCompressionSection_E7 = False
                'set to gross area
                mS.EffArea = mS.Area
            End If

            If bDoFTBcalcs Then
                AddCalcDetails("E4 is applicable")
                AddCalcDetails("E3. Fcr.x =" & Format(Fcrx1 * mcvF, "0.000"))
                AddCalcDetails("E3. Fcr.y =" & Format(Fcry1 * mcvF, "0.000"))
                AddCalcDetails("E4. Fcr.FTB =" & Format(Fcr * mcvF, "0.000"))
                ' If the flexural minimum is below the E4 value, each axis keeps its own E3
                ' stress; otherwise the E4 stress governs both axes. Example: Fcr.x = 40, Fcr.y =
                ' 30 and E4 = 25 give 25 on both axes.
                If Fcrz < Fcr Then
                    mFcrx = Fcrx1
                    mFcry = Fcry1
                Else
                    mFcrx = Fcr
                    mFcry = Fcr
                End If
            Else
                AddCalcDetails("E4 is not applicable")
                AddCalcDetails("E3. Fcr.x =" & Format(Fcrx1 * mcvF, "0.000"))
                AddCalcDetails("E3. Fcr.y =" & Format(Fcry1 * mcvF, "0.000"))
                mFcrx = Fcrx1
                mFcry = Fcry1
            End If
            If mHaveSlenderCompressionSection_E7 Then
                AddCalcDetails("Section is slender in compression, E7.")
                AddCalcDetails("The section geometric area = " & (mS.Area * mcvA).ToString("0") &
                ".   The effective area, Ae = " & (AxialAe * mcvA).ToString("0.0") & "   Ae/Ag = " & (AxialAe / mS.Area).ToString("0.00"))
                AddCalcDetails("Compressive strength is calculated as Pn = Fcr(E3, E4).Ae ")
            End If

            ' The nominal strength per axis is Fcr·Ae, and Pnc is the lower axis. Example: Fcr =
            ' 30 ksi and Ae = 9.5 in² give 285 kip.
            mPncx = mFcrx * mS.EffArea
            mPncy = mFcry * mS.EffArea
            mPnc = Math.Min(mPncx, mPncy)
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
            If bDoFTBcalcs Then
                AddCalcDetails("E4 FLB governs.")
                AddCalcDetails("Pnc = " & Format(mPnc * mcvP, "0.00"))
            Else
                AddCalcDetails("Pnx = " & Format(mPncx * mcvP, "0.00") & vbTab & "  Pny  = " _
                & Format(mPncy * mcvP, "0.00"))
                AddCalcDetails("Pnc = " & Format(mPnc * mcvP, "0.00"))
            End If
            AddCalcDetails(s & Format(mPnc_cap * mcvP, "0.00") & vbCrLf)
        End Sub

        ''' <summary>
        ''' Returns Ae through its ByRef argument. For I, channel, box and tee shapes it is the
        ''' gross area less the area lost by each slender element; round tubes use a D/t formula.
        ''' Any other shape code leaves Ae as it was passed in.
        ''' </summary>
        Private Sub Chapt_E_E7(ByVal Fcr As Double, ByRef Ae As Double)
            Dim Adelta As Double
            Dim lambdaI As Double
            Dim Lambda_rh As Double

            AddCalcDetails(vbCrLf & "Check local element compactness to get Ae using E7.")
            Adelta = 0
            lambdaI = mE_Young / mFy
            Select Case mS.Shape
                Case "I", "["
                    GetAxialCompactness_I(Fcr, Adelta)
                    Ae = mS.Area - Adelta
                Case "[]"
                    GetAxialCompactness_RHS(Fcr, Adelta)
                    Ae = mS.Area - Adelta
                Case "O"
                    Lambda_rh = mS.depth / mS.tweb
                    ' A round tube is fully effective when D/t ≤ 0.11·E/Fy, which is 63.8 at Fy =
                    ' 50. Beyond that the code takes Ae = (0.038·(E/Fy)/(D/t) + 2/3)·Ag; for
                    ' example D/t = 80 gives 0.942·Ag.
                    If Lambda_rh <= 0.11 * lambdaI Then
                        'compact
                        Ae = mS.Area
                    Else
                        'slender
                        Ae = (0.038 * lambdaI / Lambda_rh + 2.0 / 3.0) * mS.Area
                    End If
                Case "T"
                    GetAxialCompactness_T(Fcr, Adelta)
                    Ae = mS.Area - Adelta
            End Select

            ' The Ae line is printed only when a helper reported lost area through Adelta.
            If Adelta = 0 Then
                AddCalcDetails("Section not SL in axial compression")
            Else
                AddCalcDetails("Ag = " & (mS.Area * mcvA).ToString("0.00") &
                "   Ae = " & (Ae * mcvA).ToString("0.00"))
            End If
            AddCalcDetails("")
        End Sub

        ''' <summary>
        ''' Elastic buckling stress for torsional and flexural buckling
        ''' </summary>
        ''' <remarks>
        ''' Section E4(a), Case 2</remarks>
        Private Function fncFe_E4_2(ByRef columnL As Double) As Double
            'I shaped columns. Doubly symm
            fncFe_E4_2 = (mPi ^ 2 * mE_Young * mS.Iwarping / (columnL ^ 2) + mGshear * mS.Jtorsion) / (mS.Ixx + mS.Iyy)
        End Function
        ''' <summary>
        ''' Returns the area lost to slender elements for a tee
        ''' If not slender, then Adelta returned is 0
        ''' </summary>
        ''' <param name="Fcr"></param>
        ''' <param name="Adelta"></param>
        ''' <remarks></remarks>
        Private Sub GetAxialCompactness_T(ByVal Fcr As Double, ByRef Adelta As Double)
            '----------------------
            Dim Lambda_r As Double
            Dim be As Double
            Dim lambdaI As Double
            Dim e As Double
            '----------------------
            Dim B_or_h As Double, t As Double
            Dim rootEbyFy As Double
            Dim Lambda As Double
            lambdaI = mE_Young / mFy
            rootEbyFy = System.Math.Sqrt(lambdaI)
            ' Adelta collects the lost area: both flange outstands, then the full stem depth. Both
            ' elements use e = 0.22, with λr = 0.56√(E/Fy) for the flange and 0.75√(E/Fy) for the
            ' stem.
            Adelta = 0
            'flange
            '+++++++++++++++++++++++++++++++++++
            AddCalcDetails("Checking E7.1 for I or [.")

            With mS
                e = 0.22
                B_or_h = .Bflange1 / 2
                t = .Tflange1
                Lambda = B_or_h / t
                Lambda_r = 0.56 * rootEbyFy
                be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, B_or_h)   'b is per side is passed as B_or_h
                ' Each half flange loses (b − be)·t, and the factor 2 covers both sides of the
                ' stem. Example: b = 6, be = 5.4 and t = 0.5 give 0.6 in².
                Adelta = Adelta + 2 * (B_or_h - be) * t
                If Adelta > 0 Then AddCalcDetails("Flange slender in axial compression (E7.)  b = " _
                & (B_or_h * mcvL).ToString("0.00") & "     be = " & (be * mcvL).ToString("0.00"))
                Lambda_r = 0.75 * rootEbyFy
                ' The stem slenderness and its effective width use the whole section depth, flange
                ' included.
                Lambda = .depth / .tweb
                be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, .depth)
                Adelta = Adelta + (.depth - be) * .tweb
                If be < .depth Then AddCalcDetails("Stem slender in axial compression (E7.)  b = d = " _
                 & (.depth * mcvL).ToString("0.00") & "    be = de = " & (be * mcvL).ToString("0.00"))
            End With
        End Sub
        ''' <summary>
        ''' Returns the area lost to slender elements for an I or channel
        ''' If not slender, then Adelta returned is 0
        ''' </summary>
        ''' <param name="Fcr"></param>
        ''' <param name="Adelta"></param>
        ''' <remarks></remarks>
        Private Sub GetAxialCompactness_I(ByVal Fcr As Double, ByRef Adelta As Double)
            '----------------------
            Dim Lambda_r As Double
            Dim be As Double
            Dim lambdaI As Double
            Dim e As Double
            '----------------------
            Dim B_or_h As Double, t As Double, h As Double
            Dim rootEbyFy As Double
            Dim Lambda As Double
            lambdaI = mE_Young / mFy
            rootEbyFy = System.Math.Sqrt(lambdaI)
            ' Flanges use e = 0.22 with per-side width b = B/2. The web uses e = 0.18, the clear
            ' height h from fnc_hwebx and λr = 1.49√(E/Fy), which is 35.9 at Fy = 50.
            Adelta = 0
            'flanges
            '+++++++++++++++++++++++++++++++++++
            AddCalcDetails("Checking E7.1 for I or [.")
            With mS
                h = fnc_hwebx()
                e = 0.22
                Dim Kc As Double
                If .Shape = "I" Then
                    If .Fabricated Then
                        ' Welded flanges use kc from fncKc on the web h/tw and λr = 0.64√(kc·E/Fy);
                        ' rolled ones 0.56√(E/Fy), 13.5 at Fy = 50.
                        Kc = fncKc(h, mS.tweb)
                    Else
                        '1.0 if rolled
                        Kc = 1
                    End If
                    Dim RayClass As Double
                    RayClass = Math.Sqrt(Kc * lambdaI)
                    ' Example for a welded section with web h/tw = 100: kc = 0.4, so λr =
                    ' 0.64·√(0.4·580) = 9.75.
                    Lambda_r = If(.Fabricated, 0.64, 0.56) * RayClass
                    'top
                    B_or_h = .Bflange1 / 2
                    t = .Tflange1
                    Lambda = B_or_h / t
                    be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, B_or_h)   'b is per side is passed as B_or_h
                    Adelta = Adelta + 2 * (B_or_h - be) * t
                    'bottom
                    B_or_h = .Bflange2 / 2
                    t = .Tflange2
                    Lambda = B_or_h / t
                    be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, B_or_h)   'b is per side is passed as B_or_h
                    Adelta = Adelta + 2 * (B_or_h - be) * t
                Else
                    'channel, one flange
                    B_or_h = .Bflange
                    ' Channels take the whole flange width as b, with the rolled limit λr =
                    ' 0.56√(E/Fy).
                    t = .Tflange
                    Lambda = B_or_h / t
                    Lambda_r = 0.56 * rootEbyFy
                    be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, B_or_h)   'b is per side is passed as B_or_h
                    Adelta = Adelta + 2 * (B_or_h - be) * t
                End If
                If Adelta > 0 Then AddCalcDetails("Flange slender in axial compression (E7.)  b = " _
                & (B_or_h * mcvL).ToString("0.00") & "     be = " & (be * mcvL).ToString("0.00"))

                e = 0.18
                Lambda = h / .tweb
                Lambda_r = 1.49 * rootEbyFy
                be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, h)
                Adelta = Adelta + (h - be) * .tweb
                If be < h Then AddCalcDetails("Web slender in axial compression (E7.)  b = h = " _
                 & (h * mcvL).ToString("0.00") & "    be = " & (be * mcvL).ToString("0.00"))
            End With
        End Sub
        ''' <summary>
        ''' Returns the area lost to slender elements for an RHS
        ''' If not slender, then Adelta returned is 0
        ''' </summary>
        ''' <param name="Fcr"></param>
        ''' <param name="Adelta"></param>
        ''' <remarks></remarks>
        Private Sub GetAxialCompactness_RHS(ByVal Fcr As Double, ByRef Adelta As Double)
            '----------------------
            Dim Lambda_r As Double
            Dim be As Double
            Dim lambdaI As Double
            Dim e As Double
            '----------------------
            Dim B_or_h As Double
            Dim rootEbyFy As Double
            Dim Lambda As Double
            lambdaI = mE_Young / mFy
            rootEbyFy = System.Math.Sqrt(lambdaI)
            Adelta = 0

            e = 0.2  'cases 6 and 8
            'we don't check case 9, 7
            AddCalcDetails("Checking TableB4.1a, cases 6 and 8 for HSS (RHS).")
            With mS
                Dim h2 As Double  'width of plate between flanges
                ' Flat widths subtract two wall thicknesses for fabricated boxes and three for
                ' rolled ones, and λr is 1.49 against 1.40 √(E/Fy). Example, rolled 8 x 6 x 0.25:
                ' h = 8 − 0.75 = 7.25 and b = 6 − 0.75 = 5.25.
                If .Fabricated Then
                    Lambda_r = 1.49 * rootEbyFy
                    h2 = mS.depth - 2 * mS.Tflange
                    B_or_h = mS.Bflange - 2 * mS.tweb
                Else
                    Lambda_r = 1.4 * rootEbyFy
                    h2 = mS.depth - 3 * mS.tweb
                    B_or_h = mS.Bflange - 3 * mS.tweb
                End If

                'flange
                Lambda = B_or_h / .Tflange  'flange between webs
                be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, B_or_h)   'b is per side is passed as B_or_h
                ' Both flange walls, and below both web walls, lose area, hence the factor 2 on
                ' each.
                Adelta = Adelta + 2 * (B_or_h - be) * .Tflange
                If be < B_or_h Then AddCalcDetails("Flange slender in axial compression (E7.)  b = " _
               & (B_or_h * mcvL).ToString("0.00") & "     be = " & (be * mcvL).ToString("0.00"))

                'web
                Lambda = h2 / .tweb
                be = fnc_be_E7_1(e, Lambda, Lambda_r, Fcr, h2)
                Adelta = Adelta + 2 * (h2 - be) * .tweb
                If be < h2 Then AddCalcDetails("Web slender in axial compression (E7.) b = h = " _
                 & (h2 * mcvL).ToString("0.00") & "    be = " & (be * mcvL).ToString("0.00"))
            End With
        End Sub

        '-------------------------------------------
        'E3
        Private Function fncFcr(ByVal lFe As Double) As Double
            'E3
            If mFy / lFe <= 2.25 Then
                ' E3 column curve: when Fy/Fe ≤ 2.25, Fcr = 0.658^(Fy/Fe)·Fy; otherwise Fcr =
                ' 0.877·Fe. Example at Fy = 50: Fe = 100 gives 40.56 ksi, while Fe = 20 gives a
                ' ratio of 2.5 and 17.54 ksi. Each call adds a report line.
                fncFcr = ((0.658) ^ (mFy / lFe)) * mFy
                AddCalcDetails("Fcr using (E3-2)")
            Else
                fncFcr = (0.877 * lFe)
                AddCalcDetails("Fcr using (E3-3)")
            End If
        End Function

#Region "Long Column strength for Local Bucklimg (E7)"
        ''' <summary>
        ''' Effective width of one element under stress Fcr. c2 comes from c1 as (1 − √(1 −
        ''' 4c1))/(2c1), giving 1.49 for 0.22, 1.31 for 0.18 and 1.38 for 0.20. The element is fully
        ''' effective while λ ≤ λr·√(Fy/Fcr). Beyond that, be = b·(1 − c1·√(g/Fcr))·√(g/Fcr) with g
        ''' = (c2·λr/λ)²·Fy. The ByRef arguments are read but never changed.
        ''' </summary>
        Private Function fnc_be_E7_1(ByRef c1 As Double, ByRef Lambda As Double, ByRef Lambda_r As Double, ByRef Fcr As Double, ByRef B_or_h As Double) As Double
            'Lambda_r must equal or exceed Lambda
            Dim c2 As Double
            c2 = (1 - Math.Sqrt(1 - 4 * c1)) / (2 * c1)
            ' Example: λ = 20, λr = 13.5, Fy = 50, Fcr = 40 and c1 = 0.22. The limit is 13.5·1.118
            ' = 15.1, so the element is reduced: g = 50.3, √(g/Fcr) = 1.121, and be = b·(1 −
            ' 0.247)·1.121 = 0.845·b.
            If Lambda <= Lambda_r * Math.Sqrt(mFy / Fcr) Then
                fnc_be_E7_1 = B_or_h
            Else
                Dim g As Double
                g = ((c2 * Lambda_r) / Lambda) ^ 2 * mFy
                fnc_be_E7_1 = B_or_h * (1 - c1 * Math.Sqrt(g / Fcr)) * Math.Sqrt(g / Fcr)   'be
            End If

        End Function
#End Region

        Private Sub Chapt_F()
            Dim Y As Double, ftb As Double, fFlex As Double, fTfy As Double
            Dim BndYyld As Double, BndFlb As Double

            Chapt_B()
            AddCalcDetails("Chapter F Flexure")


            Select Case mS.Shape
                Case "I", "["
                    If mS.IsSingleSymmetricI Then

                        If Not mWebXisSL Then
                            'F4(y, Ltb, flex)
                            F4_(Y, ftb, fFlex, fTfy)  'these are Mn values (no cvMn)
                            mMnx = Math.Min(Math.Min(Y, ftb), Math.Min(fFlex, fTfy))
                        Else
                            F5_(Y, ftb, fFlex, fTfy)  'these are Mn values (no cvMn)
                            mMnx = Math.Min(Math.Min(Y, ftb), Math.Min(fFlex, fTfy))
                        End If
                    Else
                        ' The first matching branch wins. A compact flange and web go to F2; a
                        ' noncompact or slender flange with a compact web goes to F3; a noncompact
                        ' web goes to F4; a slender web goes to F5.
                        If mFlangeXisC And mWebXisC Then
                            'F2(y,fFlb)
                            mFlexCompactness = "C"
                            F2_(Y, ftb)
                            mMnx = Math.Min(Y, ftb)
                        ElseIf (mFlangeXisNC Or mFlangeXisSL) And mWebXisC Then
                            'F3(y, Flb)
                            mFlexCompactness = "NC"
                            ' F3 returns LTB and FLB but no separate yield value, because F2_2
                            ' inside it already caps LTB at Fy·Sxx.
                            F3_(ftb, fFlex)
                            mMnx = Math.Min(ftb, fFlex)
                        ElseIf (mFlangeXisC Or mFlangeXisNC Or mFlangeXisSL) _
                        And (mWebXisC Or mWebXisNC) Then
                            'F4(y, Ltb, flex)
                            F4_(Y, ftb, fFlex, fTfy)  'these are Mn values (no cvMn)
                            mMnx = Math.Min(Math.Min(Y, ftb), Math.Min(fFlex, fTfy))
                        ElseIf (mFlangeXisC Or mFlangeXisNC Or mFlangeXisSL) _
                        And mWebXisSL Then
                            'F5(y, Ltb, flex)
                            F5_(Y, ftb, fFlex, fTfy)  'these are Mn values (no cvMn)
                            mMnx = Math.Min(Math.Min(Y, ftb), Math.Min(fFlex, fTfy))
                        End If
                    End If

                    'Mny (minor axis bending F6
                    '-----------------------------------------
                    F6_(BndYyld, BndFlb)
                    mMny = Math.Min(BndYyld, BndFlb)

                Case "[]"
                    'x
                    Dim Mnx As Double
                    ' The local Mnx variable is reused to carry the y-y result.
                    F7_("X", Mnx)
                    mMnx = Mnx
                    'y
                    F7_("Y", Mnx)
                    mMny = Mnx
                Case "O"
                    '----------------------------------
                    Dim Mcr As Double, McrLB As Double
                    '----------------------------------
                    F8_(Mcr, McrLB)
                    mMnx = Math.Min(Mcr, McrLB)
                    ' A round tube has the same strength about any axis, so Mny equals Mnx.
                    mMny = mMnx
                Case "T"
                    ' F9_ returns the x-x minimum over its limit states and a separate y-y
                    ' flange-based strength.
                    F9_(Y, BndYyld)
                    mMnx = Y
                    mMny = BndYyld
            End Select
            Dim s1 As String, s2 As String
            ' Example: Mnx = 400 kip-in gives 360 under LRFD or 239.5 under ASD.
            If mIsLRFD Then
                mMnx_cap = mPhi_b * mMnx
                s1 = "Mcx = " & mchrPhi & "b.Mnx  = "
                mMny_cap = mPhi_b * mMny
                s2 = "Mcy = " & mchrPhi & "b.Mny = "
            Else
                mMnx_cap = mMnx / mOmega_b
                s1 = "Mcx = Mnx/" & mchrOmega & "  = "
                mMny_cap = mMny / mOmega_b
                s2 = "Mcy = Mny/" & mchrOmega & "  = "
            End If

            AddCalcDetails(vbCrLf & "Mnx = " & Format(mMnx * mcvM, "0.00"))
            AddCalcDetails(s1 & Format(mMnx_cap * mcvM, "0.00") & vbCrLf)
            AddCalcDetails("Mny = " & Format(mMny * mcvM, "0.00"))
            AddCalcDetails(s2 & Format(mMny_cap * mcvM, "0.00") & vbCrLf)


        End Sub
        Private Sub F2_(ByRef lMnxY As Double, ByRef lMnxLTB As Double)
            'F2. I shapes and channels, compact
            'F2_2. Lateral-torsional buckling of W shapes, M shapes, HP shapes, S shapes, C and MC shapes

            Dim eqn As String = ""
            AddCalcDetails("Using F2.")

            'F2_1. Yielding
            lMnxY = mFy * mS.Sxx
            AddCalcDetails("Mn Yield (F2-1) = " & Format(lMnxY * mcvM, "0.00"))


            'LTB
            If mLb = 0 Then
                'If the beam is such that lateral torsional behaviour 
                'is insignificant, the limit states LTB do not apply
                lMnxLTB = lMnxY
                mFcr_F2_4 = mFy
                mChaptF_eqn = "F2-1"
                AddCalcDetails("Lb=0, LTB not considered")
            Else
                F2_2(lMnxLTB, eqn)
                mChaptF_eqn = eqn
            End If

        End Sub


        ''' <summary>
        ''' Returns Mn for LTB flexure Mnx calcs. This is the Mn for
        ''' yielding and elastic LTB of I shapes only. I-shaped
        ''' members symmetric about the minor axis and channels,
        ''' bent about the major axis F2.2
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub F2_2(ByRef lMnxLTB As Double, ByRef eqn As String)
            Dim Mnx_yielding As Double, Mnx_pl As Double
            Dim h0 As Double, rts As Double
            Dim Cw_m As Double 'constant c in I or channel
            Dim DubpCr1, DubpCr2, DubpCr3 As Double
            AddCalcDetails("Using F2.2")

            Mnx_yielding = mFy * mS.Sxx
            mLp = fncLpF2_5()  'i beams only
            h0 = mS.depth - mS.Tflange
            ' h0 subtracts one flange thickness from the depth, and rts = √(√(Iy·Cw)/Zxx).
            rts = Math.Sqrt(Math.Sqrt(mS.Iyy * mS.Iwarping) / mS.Zxx)
            Select Case mS.Shape
                Case "I"
                    Cw_m = 1.0
                Case "["
                    Cw_m = (h0 / 2) * System.Math.Sqrt(mS.Iyy / mS.Iwarping)
            End Select

            ' Lr = 1.95·rts·E/(0.7Fy)·√(Jc/(Zxx·h0) + √((Jc/(Zxx·h0))² + 6.76·(0.7Fy/E)²)). The
            ' DubpCr variables are reused below for the Fcr terms.
            DubpCr1 = 1.95 * rts * mE_Young / (0.7 * mFy)
            DubpCr2 = mS.Jtorsion * Cw_m / (mS.Zxx * h0)
            DubpCr3 = System.Math.Sqrt(DubpCr2 + System.Math.Sqrt((DubpCr2 ^ 2) + 6.76 * (0.7 * mFy / mE_Young) ^ 2))
            mLr = DubpCr1 * DubpCr3
            'Nom Lateral Torsion Buckling stress
            If mLb = 0 Then
                Mnx_pl = mFy
                mChaptF_eqn = "F2-0"
            Else
                ' Beyond Lr, Fcr = Cb·π²E/(Lb/rts)²·√(1 + 0.078·Jc/(Zxx·h0)·(Lb/rts)²). Mnx_pl
                ' holds this stress rather than a moment; it is multiplied by Zxx only in the last
                ' branch, and it is Fy when Lb = 0.
                DubpCr1 = mCb * mPi ^ 2 * mE_Young / ((mLb / rts) ^ 2)
                DubpCr2 = 1 + 0.078 * mS.Jtorsion * Cw_m / (mS.Zxx * h0) * (mLb / rts) ^ 2
                Mnx_pl = DubpCr1 * Math.Sqrt(DubpCr2)

            End If
            AddCalcDetails("F2.2")
            AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
            AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))
            If mCb > 1 Then
                AddWarning("Default Cb = 1.0 has been overwritten")
            End If

            ' Example: Fy·Sxx = 5000, 0.7·Fy·Zxx = 3000, Lp = 80, Lr = 240, Lb = 160 and Cb = 1
            ' give 5000 − 2000·80/160 = 4000 kip-in.
            If mLb <= mLp Then
                lMnxLTB = Mnx_yielding
            ElseIf mLp < mLb And mLb <= mLr Then
                lMnxLTB = mCb * (Mnx_yielding - (Mnx_yielding - 0.7 * mFy * mS.Zxx) * (mLb - mLp) / (mLr - mLp))
                AddCalcDetails("F2.2(b) Mn = " & Format(lMnxLTB * mcvM, "0.00"))
                lMnxLTB = Math.Min(lMnxLTB, Mnx_yielding)
                AddCalcDetails("Mn used = " & Format(lMnxLTB * mcvM, "0.00"))
                eqn = "F2-2"
            Else
                lMnxLTB = Mnx_pl * mS.Zxx
                AddCalcDetails("Fcr = " & Format(Mnx_pl * mcvF, "0.00"))
                AddCalcDetails("F2.2(c) Mn = " & Format(lMnxLTB * mcvM, "0.00"))
                lMnxLTB = Math.Min(lMnxLTB, Mnx_yielding)
                AddCalcDetails("Mn used = " & Format(lMnxLTB * mcvM, "0.00"))
                eqn = "F2-3"
            End If
            ' When Lb ≤ Lp, the label is reset to F2-1 after the branch choice because yielding
            ' governs.
            If mLb <= mLp Then
                AddCalcDetails("Lb<=Lp, LTB not considered")
                eqn = "F2-1"
            Else
                AddCalcDetails("Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & eqn)
            End If

            ' Fcr_F2_4 receives the elastic LTB stress whichever branch governed.
            mFcr_F2_4 = Mnx_pl
        End Sub

        ''' <summary>
        ''' Lp = 1.76·ry·√(E/Fy); for example ry = 2 in at Fy = 50 gives 84.8 in.
        ''' </summary>
        Private Function fncLpF2_5() As Double
            'F2-5
            Return (1.76 * mS.ryy * msqrE_Fy)
        End Function

        Private Sub F3_(ByRef lMnxLTB As Double, ByRef lMnxFLB As Double)
            Dim FLB_F3_p As String = ""
            Dim eqn As String = ""
            Dim Lambda As Double
            Dim Lambda_p As Double
            Dim Lambda_r As Double
            Dim Mnxp As Double


            'F3

            AddCalcDetails("F3.")

            '------------------------------
            'LTB  {F2_2}
            '-------------------------------
            AddCalcDetails("LTB, uses (F2-2).")
            ' The LTB screen uses fncLpF2_5 directly, so F2_2, and with it mLp and mLr, runs only
            ' when Lb exceeds Lp.
            If mLb <= fncLpF2_5() Then
                'If the beam is such that lateral torsional behaviour 
                'is insignificant, the limit states LTB do not apply
                AddCalcDetails("Lb<=Lp, LTB not considered")
                lMnxLTB = mS.Sxx * mFy
                mFcr_F2_4 = mFy
            Else
                F2_2(lMnxLTB, eqn)
            End If

            '-------------------------
            'FLB
            '-------------------------
            AddCalcDetails("FLB")
            Mnxp = mS.Sxx * mFy
            ' Example for a noncompact rolled flange: Mp = 5000, 0.7·Fy·Zxx = 3000, λ = 12, λp =
            ' 9.15 and λr = 24.08 give 5000 − 2000·2.85/14.93 = 4618 kip-in.
            Lambda = 0.5 * mS.Bflange / mS.Tflange
            Lambda_p = fncLambda10_11_p()
            Lambda_r = fncLambda10_11_r()
            If mFlangeXisNC Then
                'inelastic
                lMnxFLB = Mnxp - (Mnxp - 0.7 * mFy * mS.Zxx) * (Lambda - Lambda_p) / (Lambda_r - Lambda_p)
                FLB_F3_p = "F3-1"
            ElseIf mFlangeXisSL Then
                lMnxFLB = (26100.0 * fncKc(fnc_hwebx(), mS.tweb) * mS.Zxx) / (Lambda ^ 2)
                FLB_F3_p = "F3-2"
            Else
                MsgBox("sub F3, flange compactness not found.", vbCritical)
            End If
            AddCalcDetails("MnxFLB = " & Format(lMnxFLB * mcvM, "0.00"))
            If lMnxLTB < lMnxFLB Then
                mChaptF_eqn = eqn
            Else
                mChaptF_eqn = FLB_F3_p
            End If
        End Sub
        Private Sub F4_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)
            'singly symmetric shapes

            Dim eqn As String = "", FLB_F4_p As String = "", tfy_F4_4 As String = ""
            Dim Iyc, hc, Sxc, Rpc As Double, aw As Double
            Dim d, ho As Double
            Dim rt As Double
            Dim s As Single
            Dim hcTw As Double
            Dim Fl As Double
            Dim Slenderness_h_tw As Double
            Dim Lambda As Double, Lambda_pf As Double, Lambda_rf As Double
            Dim Lambda_pw As Double, Lambda_rw As Double
            Dim Jtf As Double
            Dim Lr_1 As Double, Lr_2 As Double, Lr_3 As Double
            Dim Myt As Double, Rpt As Double

            Dim Sxt As Double, Aeffc As Single, tc As Single
            ' With flange 1 in compression, Sxc is the top modulus and Sxt the bottom one; hc is
            ' the section's value for that flange, and s is the compression flange width.
            If mS.CompressionFlangeIs = 1 Then
                Sxc = mS.ZmajorTop
                Sxt = mS.ZmajorBot
                Aeffc = mS.Bflange1 * mS.Tflange1
                s = mS.Bflange1 : tc = mS.Tflange1 : hc = mS.AISC2005_hc1
            Else
                Sxc = mS.ZmajorBot
                Sxt = mS.ZmajorTop

                Aeffc = mS.Bflange2 * mS.Tflange2
                s = mS.Bflange2 : tc = mS.Tflange2 : hc = mS.AISC2005_hc2
            End If

            Iyc = tc * (s ^ 3) / 12
            ' FL is 0.7Fy when Sxt/Sxc ≥ 0.7, 0.5Fy when it is ≤ 0.5, and Fy times the ratio in
            ' between.
            Fl = fncFL(Sxt, Sxc)

            AddCalcDetails("F4.")
            '----------------------------------------------------------------
            '1 Compression flange yield
            '----------------------------------------------------------------
            AddCalcDetails("Compression flange yield")
            Dim Myc, Mp As Double
            Myc = mFy * Sxc
            ' Mp is capped at 1.6·Sxc·Fy. Example: Sxx = 120, Sxc = 70 and Fy = 50 give min(6000,
            ' 5600) = 5600 kip-in.
            Mp = Math.Min(mS.Sxx * mFy, 1.6 * Sxc * mFy)

            Slenderness_h_tw = hc / mS.tweb
            ' A doubly symmetric member reaches F4 from Chapt_F only with a noncompact web, so it
            ' takes the case 15 web limits; singly symmetric members take the case 16 limits.
            If mS.IsSingleSymmetricI Then
                Lambda_pw = fncLambda16_pw()
                Lambda_rw = fncLambda16_rw()
            Else
                Lambda_pw = fncLambda15_pw()
                Lambda_rw = fncLambda15_rw()
            End If

            AddCalcDetails("Myc = " & Format(Myc * mcvM, "0.00") & "     Mp = " & Format(Mp * mcvM, "0.00"))
            ' For a compact web, Rpc = Mp/Myc. Otherwise it falls linearly from Mp/Myc at λpw to 1
            ' at λrw. Example: Mp/Myc = 1.4, h/tw = 110, λpw = 90.6 and λrw = 137.3 give 1.4 −
            ' 0.4·19.4/46.7 = 1.234.
            If hc / mS.tweb <= Lambda_pw Then
                Rpc = Mp / Myc
            Else

                Rpc = Mp / Myc - (Mp / Myc - 1) * (Slenderness_h_tw - Lambda_pw) / (Lambda_rw - Lambda_pw)
                AddCalcDetails("Rpc = " & Format(Rpc, "0.00"))
                If Rpc > Mp / Myc Then Rpc = Mp / Myc
                AddCalcDetails("Rpc used = " & Format(Rpc, "0.00"))
            End If
            lMnxY = Rpc * Myc
            mChaptF_eqn = "F4-1"
            AddCalcDetails("Mnx yield (F4-1) = " & Format(lMnxY * mcvM, "0.00"))

            '----------------------------------------------------------
            '2   LTB F4.2
            '----------------------------------------------------------
            AddCalcDetails("LTB F4.2")
            d = mS.depth
            ' ho is the depth less half of each flange thickness, and aw holds the clear web
            ' height from fnc_hwebx.
            ho = d - (mS.Tflange1 + mS.Tflange2) / 2
            aw = fnc_hwebx()

            'rt "Note: rt may conservatively be taken as the radius of gyration of the compression flange plus one-third of the web taken 
            'about an axis in the plane of the web; see AISC Design Guide 9."
            hcTw = hc * mS.tweb / Aeffc
            ' rt = b/√(12·(ho/d + hcTw·aw²/(6·ho·d))), where hcTw = hc·tw/(bfc·tfc). Example: b =
            ' 12, ho = 24, d = 25, hcTw = 0.5 and aw = 20 give 12/√(12·1.016) = 3.44 in.
            rt = s / Math.Sqrt(12 * (ho / d + hcTw * (aw ^ 2) / (6 * ho * d)))
            mLp = 1.1 * rt * msqrE_Fy  'Lp for I
            Lr_1 = 1.95 * rt * mE_Young / Fl
            Lr_2 = Math.Sqrt(mS.Jtorsion / (Sxc * ho))
            Lr_3 = 1 + 6.76 * (Fl * Sxc * ho / (mE_Young * mS.Jtorsion)) ^ 2
            ' Lr = 1.95·rt·E/FL·√(J/(Sxc·ho))·√(1 + √(1 + 6.76·(FL·Sxc·ho/(E·J))²)).
            mLr = Lr_1 * Lr_2 * Math.Sqrt(1 + Math.Sqrt(Lr_3))
            AddCalcDetails("rt = " & Format(rt * mcvL, "0.00"))
            AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))
            AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))

            ' There is no LTB reduction when Lb ≤ Lp. Between Lp and Lr the strength drops
            ' linearly from Rpc·Myc to FL·Sxc, scaled by Cb. Beyond Lr it is elastic, with J taken
            ' as zero when Iyc/Iy < 0.23. Both reduced values are capped at Rpc·Myc.
            If mLb <= mLp Then
                lMnxLTB = lMnxY
                AddCalcDetails("Lb<=Lp, LTB not considered")
            ElseIf mLb <= mLr Then
                lMnxLTB = mCb * (Rpc * Myc - (Rpc * Myc - Fl * Sxc) * (mLb - mLp) / (mLr - mLp))
                AddCalcDetails("Mn LTB = " & Format(lMnxLTB * mcvM, "0.00"))
                If lMnxLTB > Rpc * Myc Then lMnxLTB = Rpc * Myc
                AddCalcDetails("Mn LTB used = (F4-2) =" & Format(lMnxLTB * mcvM, "0.00"))
                eqn = "F4-2"
            Else
                If (Iyc / mS.Iminor) < 0.23 Then
                    Jtf = 0.0
                Else
                    Jtf = mS.Jtorsion
                End If
                Dim u2 As Double
                u2 = mCb * mPi ^ 2 * mE_Young / ((mLb / rt) ^ 2) * Math.Sqrt(1 + 0.078 * Jtf / (Sxc * ho) * (mLb / rt) ^ 2)
                lMnxLTB = u2 * Sxc
                AddCalcDetails("Mn LTB = " & Format(lMnxLTB * mcvM, "0.00"))
                If lMnxLTB > Rpc * Myc Then lMnxLTB = Rpc * Myc
                AddCalcDetails("Mn LTB used = (F4-3) =" & Format(lMnxLTB * mcvM, "0.00"))
                eqn = "F4-3"
            End If

            ' MnLTBmin tracks the running minimum only to set mChaptF_eqn; Chapt_F compares the
            ' returned values again.
            Dim MnLTBmin As Double
            MnLTBmin = lMnxY
            mChaptF_eqn = "F4-1"
            If mLb <= mLp Then
            ElseIf lMnxLTB < lMnxY Then
                MnLTBmin = lMnxLTB
                mChaptF_eqn = eqn
            End If
            '---------------------
            'flange local buckling
            '----------------------
            Lambda = 0.5 * s / tc
            ' FLB uses λ = half the compression flange width over its thickness, and λrf from
            ' fncLambda10_11_r with this member's FL.
            Lambda_pf = fncLambda10_11_p()
            Lambda_rf = fncLambda10_11_r(Fl)

            If mFlangeXisC Then
                'Compression flange is compact. FLB not considered
                lMnxFLB = lMnxY
            ElseIf mFlangeXisNC Then
                'F4_12
                lMnxFLB = Rpc * Myc - (Rpc * Myc - Fl * mS.Zxx) * (Lambda - Lambda_pf) _
                                / (Lambda_rf - Lambda_pf)
                FLB_F4_p = "F4-12"
            ElseIf mFlangeXisSL Then
                'F4_13
                lMnxFLB = 26100.0 * fncKc(aw, mS.tweb) * Sxc / (Lambda ^ 2)
                FLB_F4_p = "F4-13"
            End If
            If mFlangeXisC Then
                AddCalcDetails("Flange is compact, FLB not considered")
            Else
                AddCalcDetails("Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & FLB_F4_p)
            End If
            If Not mFlangeXisC Then 'if it was compact, theres no FLB calcd
                If lMnxFLB < MnLTBmin Then
                    MnLTBmin = lMnxFLB
                    mChaptF_eqn = FLB_F4_p
                End If
            End If
            '--------------------------------------
            'tension flange yielding  f4-4
            '--------------------------------------
            If Sxt >= Sxc Then
                ' Tension flange yielding applies only when the tension modulus is the smaller
                ' one. Otherwise lMnxTFY equals the yield value, so it cannot govern in Chapt_F.
                AddCalcDetails("F4.4. Sxt >= Sxc. Tension flange yielding not considered")
                lMnxTFY = lMnxY
            Else
                AddCalcDetails("Tension flange yielding F4.4")

                Myt = mFy * Sxt
                AddCalcDetails("Myt = " & Format(Myt * mcvM, "0.00"))
                ' Rpt mirrors Rpc, using Myt = Fy·Sxt and the same web limits.
                If hc / mS.tweb <= Lambda_pw Then
                    Rpt = Mp / Myt
                Else

                    Rpt = Mp / Myt - (Mp / Myt - 1) * (Slenderness_h_tw - Lambda_pw) / (Lambda_rw - Lambda_pw)
                    AddCalcDetails(" hc/tw > L_pw, Rpt = " & Format(Rpt, "0.00"))
                    If Rpt > Mp / Myt Then Rpt = Mp / Myt
                    AddCalcDetails("Rpt used = " & Format(Rpt, "0.00"))
                End If
                lMnxTFY = Rpt * Myt
                tfy_F4_4 = "F4-14"
                AddCalcDetails("Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00") & "    " & tfy_F4_4)
            End If

            'set final values for F4
            If Sxt >= Sxc Then
                ' Leaves the label as it is when tension flange yielding was not computed.
                Exit Sub
            End If
            If lMnxTFY < MnLTBmin Then
                MnLTBmin = lMnxTFY
                mChaptF_eqn = tfy_F4_4
            End If
        End Sub
        ''' <summary>
        ''' The Optional ByRef defaults of 1 make a call with no arguments return 0.7Fy, which
        ''' B4_Cases_10_11 uses for doubly symmetric shapes. Example: Sxt/Sxc = 0.6 at Fy = 50 gives
        ''' 30 ksi.
        ''' </summary>
        Private Function fncFL(Optional ByRef Sxt As Double = 1, Optional ByRef Sxc As Double = 1) As Double
            If (Sxt / Sxc) >= 0.7 Then
                fncFL = 0.7 * mFy
            ElseIf (Sxt / Sxc) <= 0.5 Then
                fncFL = 0.5 * mFy
            Else
                fncFL = (Sxt / Sxc) * mFy
            End If
        End Function
        Private Sub F5_(ByRef lMnxY As Double, ByRef lMnxLTB As Double, ByRef lMnxFLB As Double, ByRef lMnxTFY As Double)

            'I shapes with slender webs
            Dim hc, Sxc, Rpg As Double, aw As Double
            Dim d, ho As Double
            Dim rt As Double
            Dim Mn_LTB As Double

            Dim s As Single
            Dim hcTw As Double
            Dim Lambda As Double, Lambda_pf As Double, Lambda_rf As Double
            Dim eqnLTB As String = "", eqnFLB As String = "", eqnTFY As String = ""

            Dim Sxt As Double, Aeffc As Single, tc As Single
            ' The compression and tension sides are chosen as in F4_.
            If mS.CompressionFlangeIs = 1 Then
                Sxc = mS.ZmajorTop
                Sxt = mS.ZmajorBot
                Aeffc = mS.Bflange1 * mS.Tflange1
                s = mS.Bflange1 : tc = mS.Tflange1 : hc = mS.AISC2005_hc1
            Else
                Sxc = mS.ZmajorBot
                Sxt = mS.ZmajorTop

                Aeffc = mS.Bflange2 * mS.Tflange2
                s = mS.Bflange2 : tc = mS.Tflange2 : hc = mS.AISC2005_hc2
            End If

            AddCalcDetails("F5.")

            '----------------------------------------------------------------
            '1 Compression flange yield
            '----------------------------------------------------------------
            'F5_10
            hcTw = hc * mS.tweb / Aeffc
            ' hcTw is capped at 10 for Rpg. Rpg falls with the excess of hc/tw over 5.7√(E/Fy) and
            ' is capped at 1. Example: hcTw = 2, hc/tw = 160 and Fy = 50 give 1 − (2/1800)·22.7 =
            ' 0.975.
            If hcTw > 10 Then hcTw = 10
            Rpg = 1 - (hcTw / (1200 + (300 * hcTw))) * ((hc / mS.tweb) - 5.7 * msqrE_Fy)
            AddCalcDetails("Rpg calc = " & Format(Rpg, "0.00"))
            If Rpg > 1 Then
                Rpg = 1
            End If
            AddCalcDetails("Rpg used = " & Format(Rpg, "0.00"))
            lMnxY = Rpg * mFy * Sxc
            AddCalcDetails("Mnx Yield = " & Format(lMnxY * mcvM, "0.00"))

            '------------------------------
            'F5_2   LTB
            '-------------------------------
            d = mS.depth
            ho = d - (mS.Tflange1 + mS.Tflange2) / 2
            aw = fnc_hwebx()
            ' hcTw is recomputed here without the cap of 10, for the rt formula.
            hcTw = hc * mS.tweb / Aeffc
            'rt "Note: rt may conservatively be taken as the radius of gyration of the compression flange plus one-third of the web taken 
            'about an axis in the plane of the web; see AISC Design Guide 9."
            rt = s / Math.Sqrt(12 * (ho / d + hcTw * (aw ^ 2) / (6 * ho * d)))
            mLp = 1.1 * rt * msqrE_Fy
            ' Lr = π·rt·√(E/(0.7Fy)); for example rt = 3 at Fy = 50 gives 271 in.
            mLr = mPi * rt * Math.Sqrt(mE_Young / (0.7 * mFy))
            AddCalcDetails("rt = " & Format(rt * mcvL, "0.00"))
            AddCalcDetails("Lp = " & Format(mLp * mcvL, "0.00"))
            AddCalcDetails("Lr = " & Format(mLr * mcvL, "0.00"))

            ' Mn_LTB holds a stress that is multiplied by Rpg·Sxc afterwards. It is capped at Fy
            ' in both reduced branches.
            If mLb <= mLp Then
                Mn_LTB = mFy
                AddCalcDetails("Lb<=Lp, LTB not considered")
            ElseIf mLb <= mLr Then
                Mn_LTB = mCb * (mFy - 0.3 * mFy * (mLb - mLp) / (mLr - mLp))
                If Mn_LTB > mFy Then Mn_LTB = mFy
                eqnLTB = "F5-3"
            ElseIf mLb > mLr Then
                Mn_LTB = mCb * mPi ^ 2 * mE_Young / ((mLb / rt) ^ 2)
                If Mn_LTB > mFy Then Mn_LTB = mFy
                eqnLTB = "F5-4"
            Else
                MsgBox("cAISC2010, fall through in F5, LTB", vbCritical)
            End If
            lMnxLTB = Rpg * Mn_LTB * Sxc
            If mLb > mLp Then  'no need to print this if Lb<=LP
                AddCalcDetails("Mnx LTB = " & Format(lMnxLTB * mcvM, "0.00") & "    " & eqnLTB)
            End If

            Dim MnypFLB_min As Double
            MnypFLB_min = lMnxY
            mChaptF_eqn = "F5-1"
            If mLb <= mLp Then
                'LTB not considered
            Else
                If lMnxLTB < MnypFLB_min Then
                    MnypFLB_min = lMnxLTB
                    mChaptF_eqn = eqnLTB
                End If
                MnypFLB_min = lMnxLTB
                mChaptF_eqn = eqnLTB
            End If
            '-------------------------
            'F5_6  FLB
            '-------------------------
            'note "s" is used instead of b (width of plate)
            Lambda = 0.5 * s / tc
            ' FLB reuses Mn_LTB as the flange stress: Fy when compact, a linear drop to 0.7Fy
            ' between λpf and λrf when noncompact, and the kc-based elastic value when slender.
            Lambda_pf = fncLambda10_11_p()
            Lambda_rf = fncLambda10_11_r(fncFL(Sxt, Sxc))
            If mFlangeXisC Then
                'Compression flange is compact. FLB not considered
                Mn_LTB = mFy
                eqnFLB = "F5-07"
            ElseIf mFlangeXisNC Then
                Mn_LTB = mFy - 0.3 * mFy * (Lambda - Lambda_pf) / (Lambda_rf - Lambda_pf)
                eqnFLB = "F5-8"
            ElseIf mFlangeXisSL Then
                Mn_LTB = 26100.0 * fncKc(aw, mS.tweb) / (Lambda ^ 2)
                eqnFLB = "F5-9"
            Else : MsgBox("cAISC2010, fall through in F5, FLB", vbCritical)
            End If
            lMnxFLB = Rpg * Mn_LTB * Sxc
            If mFlangeXisC Then
                'Compression flange is compact. FLB not considered
                AddCalcDetails("Flange is compact, FLB not considered")
            Else
                AddCalcDetails("Mnx FLB = " & Format(lMnxFLB * mcvM, "0.00") & "    " & eqnFLB)
                If lMnxFLB < MnypFLB_min Then
                    mChaptF_eqn = eqnFLB
                End If
            End If
            '--------------------------------------
            'tension flange yield f5-10
            '--------------------------------------
            If Sxt >= Sxc Then
                ' When Sxt ≥ Sxc, the tension flange value is set to yield so that it does not
                ' govern.
                AddCalcDetails("Sxt >= Sxc. Tension flange yielding not considered")
                lMnxTFY = lMnxY
            Else
                AddCalcDetails("Tension flange yielding F5.10")
                lMnxTFY = mFy * Sxt
                eqnTFY = "F5-10"

                AddCalcDetails("Mnx TFY = " & Format(lMnxTFY * mcvM, "0.00"))
            End If

            'set final values for F5
            If Sxt >= Sxc Then Exit Sub
            If lMnxTFY < MnypFLB_min Then
                MnypFLB_min = lMnxTFY
                mChaptF_eqn = eqnTFY
            End If
        End Sub

        Private Sub F6_(ByRef lMnyY As Double, ByRef lMnyFLB As Double)
            Dim eqn As String = ""
            Dim Lambda As Double, Lambda_p As Double, Lambda_r As Double

            'Limit state = flange local buckling
            AddCalcDetails("F6. minor axis bending")

            'minor axis
            AddCalcDetails("F6.1 yielding  (F6-1)")
            lMnyY = mFy * mS.Syy
            AddCalcDetails("Mny yield (Fy*Plastic mod (y-y)) = " & Format(lMnyY * mcvM, "0.00"))
            AddCalcDetails("1.6*Fy*Elastic mod (y-y) = " & Format(1.6 * mFy * mS.Zyy * mcvM, "0.00"))
            ' Example: Syy = 30, Zyy = 18 and Fy = 50 give 1500 against 1440, so 1440 kip-in is
            ' used.
            If lMnyY > (1.6 * mFy * mS.Zyy) Then lMnyY = 1.6 * mFy * mS.Zyy
            AddCalcDetails("Mny yield used = " & Format(lMnyY * mcvM, "0.00"))
            Dim Lambda_max As Single
            Dim hfW As Single, hfwE As Single, b1 As Single, b2 As Single
            If mS.Shape = "I" Then
                b1 = mS.Bflange1 / 2
                b2 = mS.Bflange2 / 2
                hfW = b1 / mS.Tflange1
                hfwE = b2 / mS.Tflange2
                If hfW > hfwE Then
                    Lambda_max = hfW
                Else
                    Lambda_max = hfwE
                End If
            Else
                b1 = mS.Bflange1
                Lambda_max = b1 / mS.Tflange1
            End If
            Lambda = Lambda_max
            ' λrf is 1.0√(E/Fy) for rolled shapes and kc-based for fabricated ones.
            Lambda_p = fncLambda10_11_p()
            Lambda_r = fncLambda10_11_r()

            AddCalcDetails(mchrLambda & " = " & Format(Lambda, "0.00"))
            AddCalcDetails(mchrLambda & ".pf = " & Format(Lambda_p, "0.00"))
            AddCalcDetails(mchrLambda & ".rf = " & Format(Lambda_r, "0.00"))

            'flange local buckling
            If mFlangeYisC Then
                'legs are compact, flb not considered
                lMnyFLB = lMnyY
            ElseIf mFlangeYisNC Then
                'flange is non compact. F6-2 
                lMnyFLB = lMnyY - (lMnyY - 0.7 * mFy * mS.Zyy) * (Lambda - Lambda_p) / (Lambda_r - Lambda_p)
                ' A noncompact flange reduces linearly from the yield value at λp to 0.7·Fy·Zyy at
                ' λr. A slender flange uses 20010/λ²·Zyy instead.
                eqn = "(F6-2)"
            ElseIf mFlangeYIsSL Then
                'flange is slender
                lMnyFLB = (20010 / (Lambda ^ 2)) * mS.Zyy
                eqn = "(F6-3)"
            Else
                MsgBox("cAISC2010, fall through in F6, FLB", vbCritical)
            End If
            ' The y label is set only when the flange is compact or FLB is below yield; otherwise
            ' it keeps its earlier value.
            If mFlangeYisC Then
                AddCalcDetails("flange is compact, FLB not considered, use (F6-1)")
                mChaptF_eqnY = "(F6-1)"
            Else
                AddCalcDetails("Mny FLB = " & Format(lMnyFLB * mcvM, "0.00") & "    " & eqn)
                'set output
                If lMnyFLB < lMnyY Then mChaptF_eqnY = eqn
            End If

        End Sub
        ''' <summary>
        ''' Box flexure about the axis named in axisX_Y. For X, the Bflange walls act as flanges and
        ''' the depth walls as webs; for Y the roles swap. Flat widths deduct two wall thicknesses
        ''' when fabricated and three when rolled. Candidates are yielding Fy·S, flange local
        ''' buckling, web local buckling and, for X only, LTB; Mn_returned is their minimum, and the
        ''' label follows the lowest.
        ''' </summary>
        Private Sub F7_(ByRef axisX_Y As String, ByRef Mn_returned As Double)
            '--------------------------
            Dim b As Double, t As Double, h As Double, S As Double, tc As Double
            '--------------------------
            Dim Fy_S, Fcr_S_FLB, Mn_sbm_WLB_x As Double
            '--------------------------
            Dim WLB_1 As Boolean = False, pureXX As String
            Dim Mn_sbm_FLB_x As Double
            Dim Mn_sbm_LTB_x As Double
            Dim Zc As Double, Ae_S As Double, Zxx As Double
            Dim Fcr_S_LTB As Double, Lr As Double, Lp As Double
            Dim C1, C2, C3, C4, C5, C6 As Boolean

            Dim LimitState As String, LimitState_p As String  'string for output message
            Dim WLB_F7 As String

            AddCalcDetails("F7. Flexure axis is " & axisX_Y)
            If UCase(axisX_Y) = "X" Then
                S = mS.Sxx
                Zc = mS.Zxx
                ' Ae_S is the effective modulus that GetFlexuralCompactness_RHS writes only for a
                ' slender flange; only the slender branch reads it.
                Ae_S = mS.EffZxx
                If mS.Fabricated Then
                    b = mS.Bflange - (2 * mS.tweb)
                    h = mS.depth - (2 * mS.Tflange)
                Else
                    b = mS.Bflange - (3 * mS.tweb)
                    h = mS.depth - (3 * mS.Tflange)
                End If
                t = mS.Tflange
                tc = mS.tweb
                C1 = mFlangeXisC
                C2 = mFlangeXisNC
                C3 = mFlangeXisSL

                C4 = mWebXisC
                C5 = mWebXisNC
                C6 = mWebXisSL
            ElseIf UCase(axisX_Y) = "Y" Then
                S = mS.Syy
                Zc = mS.Zyy
                Ae_S = mS.EffZyy
                If mS.Fabricated Then
                    b = mS.depth - (2 * mS.Tflange)
                    h = mS.Bflange - (2 * mS.tweb)
                Else
                    b = mS.depth - (3 * mS.Tflange)
                    h = mS.Bflange - (3 * mS.tweb)
                End If
                t = mS.tweb
                tc = mS.Tflange
                C1 = mFlangeYisC
                C2 = mFlangeYisNC
                C3 = mFlangeYIsSL

                C4 = mWebYisC
                C5 = mWebYisNC
                C6 = mWebYisSL
            End If

            ' Per the F6 labels, S plays the plastic modulus and Zc the elastic one, so Fy_S is
            ' the plastic moment and Fy·Zc the yield moment.
            Fy_S = mFy * S
            Fcr_S_FLB = Fy_S
            LimitState = "F7-1"  'default
            'compact section
            If C1 And C4 Then
                WLB_1 = True
                AddCalcDetails("Section is compact, FLB and WLB are not considered")
            End If

            ' Noncompact flange: Mp − (Mp − Fy·Zc)·(3.57·(b/t)·√(Fy/E) − 4), capped at Mp. Example
            ' at Fy = 50 with b/t = 30: the bracket is 0.447, so Mn = Mp − 0.447·(Mp − My).
            If C1 Then  'compact
                'no local flb
                Mn_sbm_FLB_x = Fy_S
            ElseIf C2 Then  'non-compact
                Mn_sbm_FLB_x = Fcr_S_FLB - ((Fcr_S_FLB - (mFy * Zc))) * ((3.57 * b / t * Math.Sqrt(mFy / mE_Young)) - 4)
                If Mn_sbm_FLB_x > Fcr_S_FLB Then Mn_sbm_FLB_x = Fcr_S_FLB
                LimitState_p = "F7-2"
            ElseIf C3 Then  'SLENDER FLB
                Mn_sbm_FLB_x = mFy * Ae_S
                LimitState_p = "F7-3"
            Else
                MsgBox("cAISC2016, fall through in F7, FLB", vbCritical)
            End If

            If C4 Then
                Mn_sbm_WLB_x = Fy_S
                'not slender
            ElseIf C5 Then
                ' The bracket reaches zero at 2.42√(E/Fy), the compact limit; the cap on the next
                ' line holds Mn to Mp.
                Mn_sbm_WLB_x = Fcr_S_FLB - ((Fcr_S_FLB - (mFy * Zc))) * ((0.305 * h / tc * Math.Sqrt(mFy / mE_Young)) - 0.738)
                If Mn_sbm_WLB_x > Fcr_S_FLB Then Mn_sbm_WLB_x = Fcr_S_FLB
                WLB_F7 = "F7-6"
            ElseIf C6 Then
                MsgBox("cAISC2016, F7, WLB. Web is SL.", vbCritical)
            Else
                MsgBox("cAISC2016, fall through in F7, FLB", vbCritical)
            End If
            If axisX_Y = "X" Then
                'Determine LTB
                S = mS.Sxx
                Zxx = mS.Zxx
                Fcr_S_LTB = mFy * S
                Lr = 3770 * mS.ryy * Math.Sqrt(mS.Jtorsion * mS.Area) / (Fcr_S_LTB)
                Lp = (58000 * mS.ryy * Math.Sqrt(mS.Jtorsion * mS.Area)) / (0.7 * mFy * Zxx)
                If mLb <= Lr Then
                    Mn_sbm_LTB_x = Fcr_S_LTB
                    pureXX = "F7-1"
                ElseIf mLb <= Lp Then
                    Mn_sbm_LTB_x = mCb * (Fcr_S_LTB - (((Fcr_S_LTB - 0.7 * mFy * mS.EffSxx) * (mLb - Lr)) / (Lp - Lr)))
                    If Mn_sbm_LTB_x > Fcr_S_LTB Then Mn_sbm_LTB_x = Fcr_S_LTB
                    pureXX = "F7-10"
                ElseIf mLb > Lp Then
                    Mn_sbm_LTB_x = (58000 * mCb * Math.Sqrt(mS.Jtorsion * mS.Area)) / (mLb / (mS.ryy))
                    'min of F7-11 and F7-1
                    Mn_sbm_LTB_x = Math.Min(Fcr_S_LTB, Mn_sbm_LTB_x)
                    pureXX = "F7-11"
                Else
                    MsgBox("Fall through in sub F7_, LTB", vbCritical, "ERROR")
                End If
            Else
                ' Bending about y has no LTB here, so its LTB candidate equals Fy·S and cannot
                ' lower the result.
                Mn_sbm_LTB_x = Fy_S  'no LTB for yield
            End If
            ' WLB_1 can only be true when C1 is, so a compact flange returns min(yield, LTB) at
            ' once and the web candidate is not used on this path.
            If WLB_1 Or C1 Then
                Mn_returned = Math.Min(Fy_S, Mn_sbm_LTB_x)
                If Mn_sbm_LTB_x < Fy_S Then
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = pureXX
                        Case "Y"
                            mChaptF_eqnY = pureXX
                    End Select
                Else
                    Select Case UCase(axisX_Y)
                        Case "X"
                            mChaptF_eqn = LimitState
                        Case "Y"
                            mChaptF_eqnY = LimitState
                    End Select
                End If
                Exit Sub
            End If
            ' Otherwise the minimum is built in stages: yield and FLB, then web, then LTB. The
            ' label moves to whichever candidate lowers the running value.
            Mn_returned = Math.Min(Fy_S, Mn_sbm_FLB_x)
            If Mn_sbm_FLB_x < Fy_S Then
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = LimitState_p
                    Case "Y"
                        mChaptF_eqnY = LimitState_p
                End Select
            Else
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = LimitState
                    Case "Y"
                        mChaptF_eqnY = LimitState

                End Select
            End If
            If Mn_sbm_WLB_x < Mn_returned Then
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = WLB_F7
                    Case "Y"
                        mChaptF_eqnY = WLB_F7
                End Select
            Else
            End If
            Mn_returned = Math.Min(Mn_returned, Mn_sbm_WLB_x)
            If Mn_sbm_LTB_x < Mn_returned Then
                Select Case UCase(axisX_Y)
                    Case "X"
                        mChaptF_eqn = pureXX
                    Case "Y"
                        mChaptF_eqnY = pureXX
                End Select
            Else
            End If
            Mn_returned = Math.Min(Mn_returned, Mn_sbm_LTB_x)

        End Sub

        ''' <summary>
        ''' Round HSS. Yielding gives Fy·Sxx. Local buckling by D/t class gives (609/(D/t) + Fy)·Zxx
        ''' when noncompact or 9570/(D/t)·Zxx when slender. Example: D/t = 80, Fy = 50 and Zxx = 20
        ''' give (7.61 + 50)·20 = 1152 kip-in. The x label is copied to y.
        ''' </summary>
        Private Sub F8_(ByRef lMnY As Double, ByRef lMnLB As Double)
            Dim lambda_f As Double, LimitState As String = ""

            AddCalcDetails("F8. Round HSS, (CHS)")
            '  =======================
            'yield
            'F8-1
            '  =======================
            lMnY = mFy * mS.Sxx
            mChaptF_eqn = "F8-1"

            lambda_f = mS.depth / mS.tweb

            If mFlangeXisC Then
                ' A compact tube sets the local buckling value to yield, so yielding alone
                ' governs.
                lMnLB = lMnY
            ElseIf mFlangeXisNC Then
                lMnLB = ((609 / lambda_f) + mFy) * mS.Zxx
                LimitState = "F8-2"
            Else
                Dim e As Double

                e = 9570 / lambda_f
                lMnLB = (e) * mS.Zxx
                LimitState = "F8-3"
            End If
            '  =======================
            'filtering
            '  =======================
            If mFlangeXisC Then
                'no FLB for compact
                AddCalcDetails("Section is compact, LB not considered")
            Else
                AddCalcDetails("MnLB = " & Format(lMnLB * mcvM, "0.00") & "    " & LimitState)
                If lMnLB < lMnY Then mChaptF_eqn = LimitState
            End If
            mChaptF_eqnY = mChaptF_eqn
        End Sub

        ''' <summary>
        ''' Tee flexure. It collects LimitStatePair entries for yielding, LTB, flange local buckling
        ''' and stem local buckling. LTB is omitted only when Mxx ≤ 0 and Lb ≤ Lp, and FLB only when
        ''' the flange is compact. lMn_xx is the lowest entry and mChaptF_eqn its description; the
        ''' y-y strength is computed separately from the flange limits.
        ''' </summary>
        Private Sub F9_(ByRef lMn_xx As Double, ByRef lMn_yy As Double)
            Dim lLimitStates As New Collection

            '----------------------------------
            Dim L1, L2, L3 As Double
            Dim J As Double
            Dim htf_tf As Double
            Dim Lambda_pf_i, Lambda_rf_i As Double
            Dim Mn_LTB_mx, Mn_FLB_mx, Mn_WLB_mx, Fcr As Double
            Dim lk As Integer

            'F9
            AddCalcDetails("F9. Tee section")
            '-----------------------------------
            Dim Slenderness_F_yeild As Double
            Dim sp As LimitStatePair
            '-----------------------------------
            'yielding
            If mMux > 0 Then
                ' A positive Mxx (stem in compression, per the report text) takes yielding as
                ' Fy·Zxx. Zero or negative takes min(Fy·Sxx, 1.6·Fy·Zxx).
                Slenderness_F_yeild = mS.Zxx * mFy
                AddCalcDetails("F9.1 +ve Mxx. Stem in compression")
            Else
                Slenderness_F_yeild = Math.Min(mS.Sxx * mFy, 1.6 * mFy * mS.Zxx)
                AddCalcDetails("F9.1 -ve Mxx. Stem always in tension")
            End If
            AddCalcDetails("F9.1   MnYLD = " & Format(Slenderness_F_yeild * mcvM, "0.00"))

            sp = New LimitStatePair
            sp.Description = "F9.1 Yeild "
            sp.Value = Slenderness_F_yeild
            lLimitStates.Add(sp)
            '-----------------------------------
            'LTB
            L1 = 1.76 * mS.ryy * Math.Sqrt(mE_Young / mFy)
            ' L1 and L2 are printed as Lp and Lr. J here holds 2.3·(d/Lb)·√(Iy/Jtorsion) rather
            ' than the torsion constant, and L3 is the elastic LTB strength built on it.
            L2 = 1.95 * (mE_Young / mFy) * Math.Sqrt(mS.Iyy * mS.Jtorsion) / mS.Zxx * Math.Sqrt(2.36 * (mFy / mE_Young) * mS.depth * mS.Zxx / mS.Jtorsion + 1)
            J = 2.3 * mS.depth / mLb * Math.Sqrt(mS.Iyy / mS.Jtorsion)
            L3 = 56550 / mLb * Math.Sqrt(mS.Iyy * mS.Jtorsion) * (J + Math.Sqrt(1 + (J ^ 2)))
            Dim MP_mx As Double, SySxx_min As Double
            SySxx_min = mFy * mS.Sxx
            MP_mx = mFy * mS.Zxx
            'If between L1 and L2, then inelastic LTB occurs
            If mMux <= 0 Then
                ' For a negative moment there is no LTB below Lp (marked −1), a linear drop
                ' between Lp and Lr, and the elastic value beyond. A positive moment flips the
                ' sign of J and caps the elastic value at Fy·Zxx.
                If mLb <= L1 Then
                    Mn_LTB_mx = -1
                    AddCalcDetails("MnLTB not applicable. Lb <= Lp.   Lp = " & (L1 * mcvL).ToString("0.00"))
                ElseIf mLb <= L2 Then
                    Mn_LTB_mx = SySxx_min - ((SySxx_min - MP_mx) * (mLb - L1)) / (L2 - L1)

                Else
                    Mn_LTB_mx = L3
                End If
            Else
                J = -J
                L3 = 56550 / mLb * Math.Sqrt(mS.Iyy * mS.Jtorsion) * (J + Math.Sqrt(1 + (J ^ 2)))
                Mn_LTB_mx = Math.Min(L3, MP_mx)   'F-9.2
            End If
            ' −1 is the not-applicable marker; only real candidates join the list.
            If Mn_LTB_mx > -1 Then
                'enter F9-2 calc

                AddCalcDetails("F9.2   MnLTB = " & Format(Mn_LTB_mx * mcvM, "0.00") & "        Lb = " _
                & (mLb * mcvL).ToString("0.00") & ",   Lp = " & (L1 * mcvL).ToString("0.00") & ",   Lr = " _
                & (L2 * mcvL).ToString("0.00"))

                'add LTB limit state
                sp = New LimitStatePair
                sp.Description = "F9.2 LTB "
                sp.Value = Mn_LTB_mx
                lLimitStates.Add(sp)
            End If
            'FLB
            '-----------------------------------
            htf_tf = (0.5 * mS.Bflange1 / mS.Tflange1)
            Lambda_pf_i = 0.38 * Math.Sqrt(mE_Young / mFy)
            Lambda_rf_i = 1 * Math.Sqrt(mE_Young / mFy)
            Dim MP As Double, SY As Double, Se_xx As Double
            SY = mFy * mS.Sxx
            MP = mFy * mS.Zxx
            Se_xx = mS.Zxxt

            If htf_tf <= Lambda_pf_i Then
                'no local buckle
                Mn_FLB_mx = -1
                AddCalcDetails("F9.3   FLB not applicable.   " & mchrLambda & " <= " & mchrLambda & "pf. ( " & (htf_tf.ToString("0.00")) _
                & " <= " & (Lambda_pf_i.ToString("0.00") & ")"))

            ElseIf htf_tf < Lambda_rf_i Then
                'inelastic buckling
                Mn_FLB_mx = SY - ((SY - (0.7 * mFy * Se_xx)) * (htf_tf - Lambda_pf_i)) / (Lambda_rf_i - Lambda_pf_i)

                Mn_FLB_mx = Math.Min(Mn_FLB_mx, 1.6 * MP)
            Else
                'elastic buckling
                Mn_FLB_mx = 20300 * Se_xx / (htf_tf ^ 2)
            End If
            If Mn_FLB_mx > -1 Then
                'do FLB calc and msg
                AddCalcDetails("F9.3   MnFLB = " & Format(Mn_FLB_mx * mcvM, "0.00") & "        " & mchrLambda & " = " & (htf_tf).ToString("0.0") & ",   " & mchrLambda & "pf. = " & (Lambda_pf_i.ToString("0.00")) & ",   " & mchrLambda & "rf = " & (Lambda_rf_i.ToString("0.00")))

                'add FLB limit state
                sp = New LimitStatePair
                sp.Description = "F9.3 FLB "
                sp.Value = Mn_FLB_mx
                lLimitStates.Add(sp)
            End If
            'y-y: the flange bent about y-y, F6-1 yield, F6-2 and F6-3 flange local buckling
            lMn_yy = Math.Min(mFy * mS.Syy, 1.6 * mFy * mS.Zyy)
            ' y-y strength: yield is min(Fy·Syy, 1.6·Fy·Zyy), reduced linearly for a noncompact
            ' flange or replaced by 20010/λ²·Zyy for a slender one. It uses the same λ limits as
            ' the x-x flange check.
            mChaptF_eqnY = "(F6-1)"
            If htf_tf > Lambda_rf_i Then
                lMn_yy = 20010 / htf_tf ^ 2 * mS.Zyy
                mChaptF_eqnY = "(F6-3)"
            ElseIf htf_tf > Lambda_pf_i Then
                lMn_yy = lMn_yy - (lMn_yy - 0.7 * mFy * mS.Zyy) * (htf_tf - Lambda_pf_i) / (Lambda_rf_i - Lambda_pf_i)
                mChaptF_eqnY = "(F6-2)"
            End If

            'WLB
            '-----------------------------------
            Dim RootEbyFy As Double, htw As Double
            RootEbyFy = Math.Sqrt(mE_Young / mFy)

            htw = mS.depth / mS.tweb
            ' Stem Fcr is Fy up to 0.84√(E/Fy), then (1.43 − 0.515·λ/√(E/Fy))·Fy up to
            ' 1.52√(E/Fy), then 44080/λ². Example at Fy = 50 with d/tw = 30: λ/√(E/Fy) = 1.246, so
            ' Fcr = 0.789·50 = 39.4 ksi.
            If htw <= 0.84 * RootEbyFy Then
                Fcr = mFy
            ElseIf htw <= 1.52 * RootEbyFy Then
                Fcr = (1.43 - 0.515 * htw * 1 / RootEbyFy) * mFy
            Else
                Fcr = 44080 / (htw ^ 2)
            End If
            Mn_WLB_mx = Fcr * mS.Zxx
            AddCalcDetails("F9.4   MnSLB = " & Format(Mn_WLB_mx * mcvM, "0.00") & "        Fcr = " & (Fcr * mcvF).ToString("0.00"))

            sp = New LimitStatePair
            sp.Description = "F9.4 SLB "
            sp.Value = Mn_WLB_mx
            lLimitStates.Add(sp)
            'select the governing limit state
            sp = New LimitStatePair
            ' Collection indices start at 1. The first entry is always yielding, so the list is
            ' never empty.
            sp = lLimitStates(1)
            lMn_xx = sp.Value
            mChaptF_eqn = sp.Description
            For lk = 2 To lLimitStates.Count
                sp = New LimitStatePair
                sp = lLimitStates(lk)
                If sp.Value < lMn_xx Then
                    lMn_xx = sp.Value
                    mChaptF_eqn = sp.Description
                End If

            Next

            ' Debug output only; it does not affect results.
            For Each sp In lLimitStates
                Debug.Print("sp   value= " & (sp.Value * mcvF).ToString("0.00") & "   Desc " & sp.Description)
            Next
        End Sub

        ''' <summary>
        ''' Case 15 web limits: 3.76 and 5.7 times √(E/Fy), which are 90.6 and 137.3 at Fy = 50.
        ''' </summary>
        Private Function fncLambda15_pw() As Double
            fncLambda15_pw = 3.76 * msqrE_Fy
        End Function
        Private Function fncLambda15_rw() As Double
            fncLambda15_rw = 5.7 * msqrE_Fy
        End Function
        ''' <summary>
        ''' Flange compact limit 0.38√(E/Fy), which is 9.15 at Fy = 50.
        ''' </summary>
        Private Function fncLambda10_11_p() As Double
            Return 0.38 * msqrE_Fy
        End Function
        ''' <summary>
        ''' Flange noncompact limit: 0.95√(kc·E/FL) for fabricated shapes and 1.0√(E/Fy) for rolled
        ''' ones. An omitted or zero FL means 0.7Fy; because FL is ByRef, a caller's variable
        ''' holding 0 is set to 0.7Fy. Example, fabricated, kc = 0.4, Fy = 50: 0.95·√(0.4·29000/35)
        ''' = 17.3.
        ''' </summary>
        Private Function fncLambda10_11_r(Optional ByRef FL As Double = 0) As Double
            'active where compression controls

            If FL = 0 Then
                FL = 0.7 * mFy
            End If
            If mS.Fabricated Then
                Dim lCoeff As Double = 0.95
                Return (lCoeff * Math.Sqrt(fncKc(fnc_hwebx(), mS.tweb) _
                        * mE_Young / FL))
            Else
                Return 1.0 * msqrE_Fy
            End If
        End Function
        ''' <summary>
        ''' Case 16 compact web limit for a singly symmetric I: (hc/hp)·√(E/Fy)/(0.54·Sxx/Sxc −
        ''' 0.09)², never above λrw. Example: hc/hp = 1.2, Sxx/Sxc = 1.15 and Fy = 50 give
        ''' 28.9/0.282 = 102.5.
        ''' </summary>
        Private Function fncLambda16_pw() As Double
            'Class limit for I section (Web) in comp

            Dim Se_xx, h_over_tw As Double
            If mS.CompressionFlangeIs = 1 Then
                h_over_tw = (mS.AISC2005_hc1 / mS.AISC2005_hp1) * msqrE_Fy
                Se_xx = mS.ZmajorTop
            ElseIf mS.CompressionFlangeIs = 2 Then
                h_over_tw = (mS.AISC2005_hc2 / mS.AISC2005_hp2) * msqrE_Fy
                Se_xx = mS.ZmajorBot
            Else
                MsgBox("fncLambda16_pw, fall through", vbCritical)
            End If
            Dim AA As Double
            AA = ((0.54 * mS.Sxx / Se_xx - 0.09) ^ 2)
            If h_over_tw / AA > fncLambda16_rw() Then
                fncLambda16_pw = fncLambda16_rw()
            Else
                fncLambda16_pw = h_over_tw / AA
            End If
        End Function
        Private Function fncLambda16_rw() As Double
            fncLambda16_rw = 5.7 * msqrE_Fy
        End Function

#Region "B4 Local buckling in flexure (compactness)"
        ''' <summary>
        ''' Resets all twelve compactness flags, then classifies by shape. Tees skip classification
        ''' because F9_ applies its own limits, so all their flags stay false.
        ''' </summary>
        Private Sub Chapt_B()

            AddCalcDetails("Table B4.1 Local buckling in flexure")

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
                    'case 13 in F9.
                    AddCalcDetails("Local buckling in flexure is covered in F9.")
            End Select
            AddCalcDetails("")
        End Sub

        ''' <summary>
        ''' Box flange and web classes for both axes. A flange is compact up to 1.12√(E/Fy) and
        ''' noncompact up to 1.4√(E/Fy); a web is compact up to 2.42√(E/Fy) and noncompact up to
        ''' 5.7√(E/Fy). At Fy = 50 these are 26.97, 33.72, 58.28 and 137.3. A slender flange also
        ''' sets EffZxx or EffZyy through Zeff_RHS.
        ''' </summary>
        Private Sub GetFlexuralCompactness_RHS()
            Dim b_over_t As Double
            Dim h_over_tw As Double
            If mS.Fabricated Then
                b_over_t = (mS.Bflange - 2 * mS.tweb) / mS.Tflange
                h_over_tw = (mS.depth - 2 * mS.Tflange) / mS.tweb
            Else
                b_over_t = (mS.Bflange - 3 * mS.tweb) / mS.Tflange
                h_over_tw = (mS.depth - 3 * mS.Tflange) / mS.tweb
            End If

            If b_over_t <= 1.12 * msqrE_Fy Then
                mFlangeXisC = True

                AddCalcDetails("Flange is compact in flexure x-x")
            Else
                If b_over_t <= 1.4 * msqrE_Fy Then
                    mFlangeXisNC = True
                    AddCalcDetails("Flange is non compact in flexure x-x")
                Else
                    mFlangeXisSL = True
                    AddCalcDetails("Flange is SL in flexure (x-x). Get reduced elastic modulus")
                    mS.EffZxx = Zeff_RHS(CSng(mS.depth), CSng(mS.Bflange), CSng(mS.Tflange), CSng(mS.tweb))
                    AddCalcDetails("Mod x-x eff = " & Format(mS.EffZxx * mcvL ^ 3, "#,0.00") _
                    & "      [ Mod x-x = " & Format(mS.Zxx * mcvL ^ 3, "#,0.00") & " ]" & vbCrLf)
                End If
            End If

            If h_over_tw <= 2.42 * msqrE_Fy Then
                mWebXisC = True
                AddCalcDetails("Web is compact in flexure x-x")
            Else
                If h_over_tw <= 5.7 * msqrE_Fy Then
                    mWebXisNC = True
                    AddCalcDetails("Flange is non compact in flexure x-x")
                Else
                    mWebXisSL = True
                    AddCalcDetails("Flange is slender in flexure x-x")
                End If
            End If

            ' The y-y pass swaps the walls: the depth walls become the compression flange and the
            ' width walls the webs.
            If mS.Fabricated Then
                h_over_tw = (mS.Bflange - 2 * mS.tweb) / mS.Tflange
                b_over_t = (mS.depth - 2 * mS.Tflange) / mS.tweb
            Else
                h_over_tw = (mS.Bflange - 3 * mS.tweb) / mS.Tflange
                b_over_t = (mS.depth - 3 * mS.Tflange) / mS.tweb
            End If

            If b_over_t <= 1.12 * msqrE_Fy Then
                mFlangeYisC = True

                AddCalcDetails("Flange is compact in flexure y-y")
            Else
                If b_over_t <= 1.4 * msqrE_Fy Then
                    mFlangeYisNC = True
                    AddCalcDetails("Flange is non compact in flexure y-y")
                Else
                    mFlangeYIsSL = True
                    AddCalcDetails("Flange is SL in flexure (y-y). Get reduced elastic modulus")
                    AddCalcDetails("Modulus y-y")
                    ' The Zeff_RHS arguments are swapped so that the depth wall plays the flange.
                    mS.EffZyy = Zeff_RHS(CSng(mS.Bflange), CSng(mS.depth), CSng(mS.tweb), CSng(mS.Tflange))
                    AddCalcDetails("Mod y-y eff = " & Format(mS.EffZyy * mcvL ^ 3, "#,0.00") & _
                    "      [ Mod y-y = " & Format(mS.Zyy * mcvL ^ 3, "#,0.00") & " ]" & vbCrLf)
                End If
            End If

            If h_over_tw <= 2.42 * msqrE_Fy Then
                mWebYisC = True
                AddCalcDetails("Web of RHS is compact in flexure y-y")
            Else
                If h_over_tw <= 5.7 * msqrE_Fy Then
                    mWebYisNC = True
                    AddCalcDetails("Web is non compact in flexure y-y")
                Else
                    mWebYisSL = True
                    AddCalcDetails("Web is slender in flexure y-y")
                End If
            End If

        End Sub
        Private Sub GetFlexuralCompactness_I()
            'I section and channel flanges and web
            Dim b_over_t As Double, h_over_tw As Double, Kc As Double
            AddCalcDetails("Flanges of I beams, channels. flex compactness, bending about x-x and y-y ")
            ' h_over_tw first holds the clear web height, which is passed as h to fncKc; the
            ' actual ratio is formed further down.
            h_over_tw = fnc_hwebx()
            If mS.Shape = "I" Then
                If mS.IsSingleSymmetricI Then
                    'shape is welded I with different flanges
                    If mS.CompressionFlangeIs = 1 Then
                        b_over_t = 0.5 * mS.Bflange1 / mS.Tflange1
                    Else
                        b_over_t = 0.5 * mS.Bflange2 / mS.Tflange2
                    End If
                Else
                    b_over_t = 0.5 * mS.Bflange1 / mS.Tflange1
                End If
                Kc = fncKc(h_over_tw, mS.tweb)
            Else
                b_over_t = mS.Bflange1 / mS.Tflange1
                Kc = 0.76
            End If
            'x
            B4_Cases_10_11(b_over_t, Kc, "X")
            AddCalcDetails("flange b/t C flange =" & Format(b_over_t, "0.00"))
            'y
            Dim bOt1, bOt2 As Double
            bOt1 = (0.5 * mS.Bflange1) / mS.Tflange1
            bOt2 = (0.5 * mS.Bflange2) / mS.Tflange2
            ' For rolled shapes, this y-y call also rewrites the x-x flange flags, because the
            ' rolled branch of B4_Cases_10_11 sets both axes.
            b_over_t = Math.Max(bOt1, bOt2)
            '---------------------
            B4_Cases_10_11(b_over_t, Kc, "Y")
            AddCalcDetails("flange b/t (max) =" & Format(b_over_t, "0.00"))

            'web
            Dim Dummy_h_over_tw As Double
            Dummy_h_over_tw = h_over_tw / mS.tweb
            AddCalcDetails("web h/t =" & Format(Dummy_h_over_tw, "0.00"))
            If mS.IsSingleSymmetricI Then
                B4_cases_16(Dummy_h_over_tw) 'singly symmetric only
            Else
                B4_cases_15(Dummy_h_over_tw)
            End If
        End Sub
        ''' <summary>
        ''' Round tube classes by D/t: compact up to 0.07·E/Fy (40.6 at Fy = 50), noncompact up to
        ''' 8990/Fy (179.8), and slender beyond. Only the x-x flags are set, and F8_ uses them for
        ''' both axes.
        ''' </summary>
        Private Sub GetFlexuralCompactness_CHS()
            'pipes and tubes
            Dim b_over_t As Double
            b_over_t = (mS.depth / mS.tweb)
            AddCalcDetails("D/t =" & Format(b_over_t, "0.00"))

            If b_over_t <= (0.07 * mE_Young / mFy) Then
                mFlangeXisC = True
                AddCalcDetails("Section is compact in bending")
            Else
                If b_over_t <= 8990 / mFy Then
                    mFlangeXisNC = True
                    AddCalcDetails("Section is noncompact in bending")
                Else
                    mFlangeXisSL = True
                    AddCalcDetails("Section is slender in bending")
                End If
            End If
        End Sub

        ''' <summary>
        ''' Flange classifier. Welded shapes use 0.38√(E/Fy) and 0.95√(kc·E/FL) and set flags only
        ''' for the axis passed. Rolled shapes use 0.38 and 1.0 times √(E/Fy) and set the x and y
        ''' flags together. FL comes from fncFL with the singly symmetric moduli, or is 0.7Fy
        ''' otherwise.
        ''' </summary>
        Private Sub B4_Cases_10_11(ByRef B_T As Double, ByRef kc As Double, Optional ByRef BendingAxis As String = "X")
            'I section flange only
            Dim FL As Double
            If mS.IsSingleSymmetricI Then
                Dim Sxt, Sxc As Double

                If mS.CompressionFlangeIs = 1 Then
                    Sxc = mS.ZmajorTop
                    Sxt = mS.ZmajorBot
                Else
                    Sxc = mS.ZmajorBot
                    Sxt = mS.ZmajorTop
                End If
                FL = fncFL(Sxt, Sxc)
            Else
                FL = fncFL()
            End If
            If mS.Fabricated Then
                AddCalcDetails("kc (table B4.1) = " & Format(kc, "0.00"))
                If B_T <= (0.38 * msqrE_Fy) Then
                    If BendingAxis = "X" Then
                        mFlangeXisC = True
                        AddCalcDetails("Welded, C flange is compact in flexure, table B4.1 case 11")
                    Else
                        mFlangeYisC = True
                    End If
                ElseIf B_T <= (0.95 * Math.Sqrt(kc * mE_Young / FL)) Then
                    If BendingAxis = "X" Then
                        mFlangeXisNC = True
                        AddCalcDetails("Welded, C flange is non-compact in flexure, table B4.1 case 11")
                    Else
                        mFlangeYisNC = True
                    End If
                    AddCalcDetails("FL/Fy = " & Format(FL / mFy, "0.00") & "   (table B4.1, note [b])")
                Else
                    If BendingAxis = "X" Then
                        mFlangeXisSL = True
                        AddCalcDetails("welded, C flange SL in flexure (case 11). b/t = " & Format(B_T, "0.0"))
                    Else
                        mFlangeYIsSL = True
                        AddWarning("b/t is SL y-y flexure table B4.1, case 11")
                    End If
                End If
            Else
                If B_T <= (0.38 * msqrE_Fy) Then 'CASE 10.  FLANGES OF I SHAPES AND CHANNELS ROLLED
                    mFlangeXisC = True
                    mFlangeYisC = True
                    AddCalcDetails("Rolled, flange is compact in flexure, table B4.1, case 10")
                ElseIf B_T <= (1 * msqrE_Fy) Then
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
        ''' Sets exactly one x-x web flag; for example h/tw = 100 at Fy = 50 lies between 90.6 and
        ''' 137.3 and is noncompact.
        ''' </summary>
        Private Sub B4_cases_15(ByRef B_T As Double)
            'web
            If B_T <= fncLambda15_pw() Then
                mWebXisC = True
                AddCalcDetails("web is compact, table B4.1 case 15")
            Else
                If B_T <= fncLambda15_rw() Then
                    mWebXisNC = True
                    AddCalcDetails("web is non-compact, table B4.1 case 15")
                Else
                    mWebXisSL = True
                    AddCalcDetails("web is slender, table B4.1 case 15")
                    AddWarning("web is SL flexure table B4.1, case 15")
                End If
            End If
        End Sub
        ''' <summary>
        ''' Same three-way web split for a singly symmetric I, using the case 16 limits.
        ''' </summary>
        Private Sub B4_cases_16(ByRef h_tw As Double)
            'web
            If h_tw <= fncLambda16_pw() Then
                mWebXisC = True
                'section is compact
                AddCalcDetails("h_tw <= " & Format(fncLambda16_pw, "0.00") & "  singly-symm, web is compact in flexure, table B4.1, case 16")

            Else
                If h_tw <= fncLambda16_rw() Then
                    mWebXisNC = True
                    AddCalcDetails("h_tw <= " & Format(fncLambda16_rw, "0.00") & "  singly-symm, web is non-compact in flexure, table B4.1, case 16")

                Else
                    'section is slender flexural element
                    mWebXisSL = True
                    AddCalcDetails("h_tw > " & Format(fncLambda16_rw, "0.00") & "   singly-symm, web is slender in flexure, table B4.1, case 16")
                    AddWarning("web is SL flexure table B4.1, case 16")
                End If
            End If
        End Sub


#End Region

#Region "Chapter G Shear"

        Private Sub Chapt_G()
            Dim aOverH As Double
            Dim h_over_tw As Double
            Dim hwebx As Double
            Dim Kv As Double
            Dim Cv2 As Double
            Dim Aw As Double
            Dim Fcr_ys_1, Fcr_ys_2, Fcr_x As Double
            Dim s1 As String = ""
            AddCalcDetails("Chapter G Shear.")
            mIR10 = 0

            'shear area
            Select Case mS.Shape
                Case "I", "[", "T"
                    ' I, channel and tee use the full depth times the web thickness. Boxes use two
                    ' webs of clear height, and round tubes use the whole area, which is halved
                    ' later in Vn.
                    Aw = mS.depth * mS.tweb
                    AddCalcDetails("Shear, G2")
                Case "[]"
                    If mS.Fabricated Then
                        Aw = 2 * mS.tweb * (mS.depth - (2 * mS.Tflange))
                    Else
                        Aw = 2 * mS.tweb * (mS.depth - (3 * mS.tweb))
                    End If
                    AddCalcDetails("Shear, G4")
                Case "O"
                    Aw = mS.Area
                    h_over_tw = (mS.depth / mS.tweb)
                    AddCalcDetails("shear area G5-1")
                Case Else
                    MsgBox("Fall through in calculating shear area", MsgBoxStyle.OkOnly)
                    End
            End Select


            ' Average shear stress, used for the report and FvyActual.
            mFv = mVuy / Aw
            AddCalcDetails("Shear area = " & Format(Aw * mcvA, "0.00") _
            & ".   Shear stress = Vu/Av = " & (mFv * mcvF).ToString("0.00"))

            Select Case mS.Shape
                Case "I", "["
                    'For I and channels only
                    hwebx = fnc_hwebx()
                    h_over_tw = hwebx / mS.tweb
                    '------------------------------

                    aOverH = (mS.WebStiffenerCentres) / hwebx
                    ' kv is 5.34 without stiffeners or with a/h > 3, and 5 + 5/(a/h)² otherwise.
                    ' Example: a/h = 1.5 gives 7.22.
                    If mS.WebStiffenerCentres = 0 Then
                        Kv = 5.34
                    ElseIf aOverH > 3 Then
                        Kv = 5.34
                    Else
                        Kv = 5 + (5 / (aOverH ^ 2))
                    End If
                    AddCalcDetails("h/tw  = " & Format(h_over_tw, "0.00") _
                    & "   kv = " & Format(Kv, "0.00"))

                    If mS.Shape = "I" And Not mS.Fabricated And h_over_tw <= 2.24 * msqrE_Fy Then
                        Cv2 = 1
                        mPhi_v = 1
                        mOmega_v = 1.5
                        mVc_eqn = "G2-2"
                        AddCalcDetails("G2.1.(a) is used, " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0"))
                    Else
                        AddCalcDetails("G2.1.(b) is used, " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0"))

                        'G2.1.(b)
                        If (h_over_tw <= (1.1 * Math.Sqrt(Kv * mE_Young / mFy))) Then
                            ' Cv2 is 1 up to 1.1√(kv·E/Fy) and 1.1√(kv·E/Fy)/(h/tw) beyond.
                            ' Example: kv = 5.34 and Fy = 50 give a limit of 61.2, and h/tw = 80
                            ' gives 0.765.
                            Cv2 = 1
                            mVc_eqn = "G2-3"
                        Else
                            Cv2 = (1.1 * Math.Sqrt(Kv * mE_Young / mFy)) / h_over_tw
                            mVc_eqn = "G2-4"
                        End If
                    End If
                    ' Vn = 0.6·Fy·Aw·Cv2; for example 50 ksi, 8 in² and Cv2 = 1 give 240 kip.
                    mVn = 0.6 * mFy * Aw * Cv2
                Case "[]"
                    ' Boxes take kv = 5, with h/tw as the full depth over the wall thickness.
                    Kv = 5
                    h_over_tw = mS.depth / mS.tweb
                    Cv2 = fnc_G2_cv2(Kv, h_over_tw)
                    'G4-1
                    mVn = 0.6 * mFy * Aw * Cv2
                    AddCalcDetails("(G4-1)  kv = 5.   h/tw  = " & (h_over_tw).ToString("0.00") _
                    & "   Cv2 = " & (Cv2).ToString("0.00"))

                Case "T"
                    AddCalcDetails("Tee. " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0"))
                    Kv = 1.2
                    h_over_tw = mS.depth / mS.tweb
                    Cv2 = fnc_G2_cv2(Kv, h_over_tw)
                    mVn = 0.6 * mFy * Aw * Cv2
                Case "O"
                    AddCalcDetails("Tube/pipe. " & mchrPhi & " = " & mPhi_v.ToString("0.0") & " ,  " & mchrOmega & " = " & mOmega_v.ToString("0.0"))
                    ' Fcr is the larger of a length-dependent value using Lv and a
                    ' length-independent value, capped at 0.6Fy, and Vn = Fcr·Ag/2. h_over_tw was
                    ' set to D/t in the shear-area step. Lv = 0 makes the first value infinite, so
                    ' 0.6Fy governs.
                    Fcr_ys_1 = 46400 / (Math.Sqrt(mG5_Lv / mS.depth) * ((mS.depth / mS.tweb) ^ 1.25))
                    AddCalcDetails("(G5-2a) = " & Format(Fcr_ys_1 * mcvF, "0.00"))
                    Fcr_ys_2 = 22620 / (h_over_tw ^ 1.5)
                    AddCalcDetails("(G5-2b) = " & Format(Fcr_ys_2 * mcvF, "0.00"))
                    '
                    If Fcr_ys_1 > Fcr_ys_2 Then
                        mVc_eqn = "G5-2a"
                    Else
                        mVc_eqn = "G5-2b"
                    End If

                    Fcr_x = Math.Max(Fcr_ys_1, Fcr_ys_2)
                    If Fcr_x > 0.6 * mFy Then
                        mVc_eqn = "G5. 0.6Fy"
                    End If
                    Fcr_x = Math.Min(Fcr_x, 0.6 * mFy)
                    mVn = (Fcr_x * Aw) / 2
                    AddCalcDetails("Fcr used = " & Format(Fcr_x * mcvF, "0.00") & "  equation = " _
                    & mVc_eqn)
                Case Else
                    MsgBox(" Fall through in Shear force (Vn) calculation", MsgBoxStyle.OkOnly)
                    End
            End Select
            If mIsLRFD Then
                mVn_cap = mPhi_v * mVn
                s1 = mchrPhi & "v.Vn  = Vcap ="
            Else
                mVn_cap = mVn / mOmega_v
                s1 = "Vn/" & mchrOmega & "  = Vcap = "
            End If
            AddCalcDetails("Vn = " & Format(mVn * mcvP, "0.00"))
            AddCalcDetails(s1 & Format(mVn_cap * mcvP, "0.00"))
            ' A zero Vn gives the sentinel ratio 99.99; any larger ratio is clamped to 99.99
            ' below.
            If mVn = 0 Then
                mIR10 = 99.99
            Else
                mIR10 = (mVuy / mVn_cap)
            End If
            AddCalcDetails("Vr/Vcap = " & Format(mVuy / mVn_cap, "0.00") & vbCrLf)
            If mIR10 > 99.99 Then mIR10 = 99.99
        End Sub
        ''' <summary>
        ''' Cv2 in three ranges: 1 up to 1.1√(kv·E/Fy), 1.1√(kv·E/Fy)/(h/tw) up to 1.37√(kv·E/Fy),
        ''' and 1.51·kv·E/((h/tw)²·Fy) beyond. Example: kv = 1.2 and Fy = 50 give limits of 29.0 and
        ''' 36.1, and h/tw = 40 gives 0.657.
        ''' </summary>
        Private Function fnc_G2_cv2(ByVal kv As Double, ByVal h_tw As Double)
            'for web in G2
            If h_tw <= 1.1 * Math.Sqrt(kv * mE_Young / mFy) Then
                fnc_G2_cv2 = 1
            ElseIf h_tw <= 1.37 * Math.Sqrt(kv * mE_Young / mFy) Then
                fnc_G2_cv2 = (1.1 * Math.Sqrt(kv * mE_Young / mFy)) / h_tw
            Else
                fnc_G2_cv2 = 1.51 * kv * mE_Young / ((h_tw ^ 2) * mFy)
            End If
        End Function

#End Region

#Region "Chapter H combined forces and torsion"
        ''' <summary>
        ''' Chooses the interaction check. Boxes and round tubes with nonzero torque go to H3, and
        ''' every other case to H1; H3 itself falls back to H1 when the torque ratio is small.
        ''' </summary>
        Private Sub Chapt_H()
            '-------------------------------
            AddCalcDetails("Chapter H")
            '-------------------------------
            If mS.Shape = "[]" Or mS.Shape = "O" Then
                ' Only a nonzero Mz sends a box or pipe to H3. Zero torque goes straight to H1,
                ' with torsion not checked.
                If mMuz <> 0 Then
                    H3_()
                Else
                    H1_()
                End If
            Else
                H1_()
            End If
        End Sub
        Private Sub Chapt_H_nu()
            '-------------------------------
            AddCalcDetails("Chapter H")
            '-------------------------------
            If mS.Shape = "T" Then
                'tee rotated about stem. H2 must be checked
                If (mS.Tflange1 * (mS.Bflange1 ^ 3) / 12) / mS.Iyy > 0.9 Then
                    H2_()
                Else
                    H1_()
                End If
            Else
                H1_()   'check torsion
                If mS.Shape = "[]" Or mS.Shape = "O" Then
                    If mMuz > 0 Then
                        H3_()
                    End If
                End If
            End If
        End Sub

        ''' <summary>
        ''' H1-1 combined axial and flexure with the amplified moments. Pr is |Pu|, checked against
        ''' the tension capacity for negative Pu and the compression capacity otherwise. The three
        ''' terms stay separate in mIR1 to mIR3, and the check is their sum.
        ''' </summary>
        Private Sub H1_()
            '----------------------
            Dim pc_cap As Double
            '----------------------
            Dim pr As Double
            pr = System.Math.Abs(mPu)
            'compression
            If mPu < 0 Then
                pc_cap = mPnt_cap
            Else
                pc_cap = mPnc_cap
            End If

            AddCalcDetails("H1.")
            AddCalcDetails("Pr/Pc = " & Format(pr / pc_cap, "0.00"))
            ' Pr/Pc ≥ 0.2 uses H1-1a with 8/9 on each moment ratio; otherwise H1-1b uses Pr/2Pc
            ' and the full moment ratios. Example: 0.5, 0.3 and 0.1 give 0.5 + 0.267 + 0.089 =
            ' 0.856.
            If ((pr / pc_cap) >= 0.2) Then

                'the checks
                mIR1 = pr / pc_cap
                mIR2 = Math.Abs(0.888888888888888888888 * mB1_Mux / mMnx_cap)
                mIR3 = Math.Abs(0.888888888888888888888 * mB1_Muy / mMny_cap)
                '
                mChaptH_eqn = "H1-1a"
                AddCalcDetails("Pr/Pc >= 0.2. IRs are;")
                AddCalcDetails("Pr/Pc = " & Format(mIR1, "0.000"))
                AddCalcDetails("8/9 * Mrx/Mcx = " & Format(mIR2, "0.000"))
                AddCalcDetails("8/9 * Mry/Mcy = " & Format(mIR3, "0.000"))
                AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
            Else
                mIR1 = pr / (2 * pc_cap)
                mIR2 = Math.Abs(mB1_Mux / mMnx_cap)
                mIR3 = Math.Abs(mB1_Muy / mMny_cap)
                mChaptH_eqn = "H1-1b"
                AddCalcDetails("Pr/Pc < 0.2. IRs are;")
                AddCalcDetails("Pr/2.Pc = " & Format(mIR1, "0.000"))
                AddCalcDetails("Mrx/Mcx = " & Format(mIR2, "0.000"))
                AddCalcDetails("Mry/Mcy = " & Format(mIR3, "0.000"))
                AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000") & vbCrLf)
            End If
        End Sub
        Private Sub H2_()
            'using mS.Iyy
            '---------------------
            'actual and available stresses.
            Dim fa, fbw, fbz, Fa_av, Fbz_av, Fbw_av As Double
            fa = mPu / mS.Area
            '
            fbw = System.Math.Abs(mB1_Mux / (Math.Min(mS.ZmajorTop, mS.ZmajorBot)))
            '
            fbz = mB1_Muy / (Math.Min(mS.ZminorLeft, mS.ZminorRight))
            'available stresses.
            If mPu < 0 Then
                Fa_av = System.Math.Abs(mPnt_cap / mS.Area)
            Else
                Fa_av = System.Math.Abs(mPnc_cap / mS.Area)
            End If
            Fbw_av = mMnx_cap / (Math.Min(mS.ZmajorTop, mS.ZmajorBot))
            Fbz_av = mMny_cap / (Math.Min(mS.ZminorLeft, mS.ZminorRight))
            AddCalcDetails("H2. (Iyc/Iy > 0.9)")
            'stresses
            AddCalcDetails("Required (Actual) stresses.")
            AddCalcDetails("fa = " & Format(fa * mcvF, "0.00"))
            AddCalcDetails("fbw = " & Format(fbw * mcvF, "0.00"))
            AddCalcDetails("fbz = " & Format(fbz * mcvF, "0.00"))

            AddCalcDetails("Available stresses.")
            AddCalcDetails("Fa = " & Format(Fa_av * mcvF, "0.00"))
            AddCalcDetails("Fbw = " & Format(Fbw_av * mcvF, "0.00"))
            AddCalcDetails("Fbz = " & Format(Fbz_av * mcvF, "0.00"))
            'the checks
            mIR1 = fa / Fa_av
            mIR2 = fbw / Fbw_av
            mIR3 = fbz / Fbz_av
            mChaptH_eqn = "H2-1"
            AddCalcDetails("fa/Fa = " & Format(mIR1, "0.000"))
            AddCalcDetails("fbw/Fbw = " & Format(mIR2, "0.000"))
            AddCalcDetails("fbz/Fbz = " & Format(mIR3, "0.000"))
            AddCalcDetails("sum = " & Format(mIR1 + mIR2 + mIR3, "0.000"))
        End Sub
        ''' <summary>
        ''' Torsion for round tubes and boxes. Fcr comes from the wall slenderness, Tn = Fcr·C, and
        ''' Tc applies phi or omega. If |Tr|/Tc ≤ 0.2, torsion is neglected and H1 runs. Otherwise
        ''' H3-6 sets mIR1 = Pr/Pc, mIR2 = the sum of the moment ratios and mIR3 = (Vr/Vc + Tr/Tc)².
        ''' It also stores C in the section and the torsional shear stress in mfv_tor.
        ''' </summary>
        Private Sub H3_()
            '----------------------
            'torsional calc vars
            Dim Fcr1, Fcr2, Fcr As Double
            Dim LRcol, hOverTW, hRatio As Double
            Dim s As String
            Dim dummy_D, dummy_tw, TRtoS As Double
            Dim C As Double, Am As Double
            Dim pc_cap As Double, pr As Double, mz As Double
            '----------------------

            mz = mMuz
            pr = System.Math.Abs(mPu)
            'compression
            If mPu < 0 Then
                pc_cap = mPnt_cap
            Else
                pc_cap = mPnc_cap
            End If
            'only for O and []
            Select Case mS.Shape
                Case "O", "[]"
                    AddCalcDetails("Section H3 Torsion.")
                    '----------------------
                    dummy_D = mS.depth
                    dummy_tw = mS.tweb
                    LRcol = mLcolz
                    ' TRtoS, 1.5 times the wall, is used below to trim the enclosed area of rolled
                    ' boxes.
                    TRtoS = 1.5 * dummy_tw
                    If mS.Shape = "O" Then
                        'pipe/tube shape     

                        'H3-2a, b
                        Fcr1 = 35670 / (Math.Sqrt(LRcol / dummy_D) * ((dummy_D / dummy_tw) ^ 1.25))
                        ' Round tube: the larger of a length-dependent value, with Lc.z as the
                        ' length, and a length-independent value, capped at 0.6Fy. C = π(D −
                        ' t)²t/2 and Am is the area inside the wall centreline. Example: D = 10
                        ' and t = 0.5 give C = 70.9 in³.
                        Fcr2 = 17400 / ((dummy_D / dummy_tw) ^ 1.5)
                        Fcr = Math.Max(Fcr1, Fcr2)
                        Fcr = Math.Min(Fcr, 0.6 * mFy)  'H3-1
                        'torsional constant
                        C = Math.PI * ((dummy_D - dummy_tw) ^ 2) * dummy_tw / 2
                        'area enclosed by the wall centreline
                        Am = (Math.PI * ((dummy_D - dummy_tw) ^ 2) / 4)
                        AddCalcDetails("Fcr (H3-2a) = " & (Fcr1 * mcvF).ToString("0.0"))
                        AddCalcDetails("Fcr (H3-2b) = " & (Fcr2 * mcvF).ToString("0.0"))
                    Else
                        If mS.Fabricated Then
                            ' Box: h/t is the larger flat width over the wall thickness. Fcr is
                            ' 0.6Fy up to 2.45√(E/Fy), inversely proportional to h/t up to
                            ' 3.07√(E/Fy), then an elastic value falling with (h/t)² up to 260.
                            ' Example at Fy = 50: the limits are 59.0 and 73.9, and h/t = 65 gives
                            ' 30·59.0/65 = 27.2 ksi.
                            hRatio = System.Math.Max((mS.depth - 2 * dummy_tw), (mS.Bflange - 2 * dummy_tw))
                        Else
                            hRatio = System.Math.Max((mS.depth - 3 * dummy_tw), (mS.Bflange - 3 * dummy_tw))
                        End If
                        hOverTW = hRatio / dummy_tw

                        Dim Lambda_P As Double = (Math.Sqrt(mE_Young / mFy))
                        '
                        AddCalcDetails("h/t for web = " & hOverTW.ToString("0.00"))
                        If hOverTW <= (2.45 * Lambda_P) Then
                            Fcr = 0.6 * mFy
                            AddCalcDetails("Fcr from (H3-3)")
                        Else
                            If hOverTW <= (3.07 * Lambda_P) Then
                                Fcr = (0.6 * mFy * 2.45 * Lambda_P) / hOverTW
                                AddCalcDetails("Fcr from (H3-4)")
                            Else
                                If hOverTW < 260 Then
                                    Fcr = (131088.08565526886) / (hOverTW ^ 2)
                                    AddCalcDetails("Fcr from (H3-5)")
                                Else
                                    ' With Fcr = 0, Tn and Tc are zero. Tr/Tc is then infinite for
                                    ' any nonzero Mz, so H3-6 is taken and IR3 is infinite.
                                    Fcr = 0
                                    AddCalcDetails("h/t > 260, Fcr=0. (H3-5)")
                                End If
                            End If
                        End If


                        'torsional constant
                        C = 2 * (mS.Bflange - dummy_tw) * (mS.depth - dummy_tw) * dummy_tw _
                        - (3.8628330588459308 * (dummy_tw ^ 3))

                        'area enclosed by the wall centreline
                        Am = (mS.depth - dummy_tw) * (mS.Bflange - dummy_tw)
                        If Not mS.Fabricated Then
                            'rounded corners
                            Am = Am - 4 * (TRtoS ^ 2) * (0.2146018366025517)
                        End If
                    End If
                    ' C goes back to the section for callers, and the torsional shear stress below
                    ' is Mz/(2·Am·t).
                    mS.C_AISCtorsion = C

                    'torsional stresses
                    mfv_tor = mMuz / (2 * Am * dummy_tw)
                    AddCalcDetails("Torsion shear stress = " & Format(mfv_tor * mcvF, "0.00"))

                    ' Example: Fcr = 27.2 ksi and C = 40 in³ give Tn = 1088 kip-in and Tc = 979
                    ' with phi_tor = 0.9.
                    mTn = Fcr * C    'section H3-2
                    AddCalcDetails("Fcr = " & (Fcr * mcvF).ToString("0.0"))
                    AddCalcDetails("C   = " & (C * mcvL ^ 3).ToString("0.0"))
                    AddCalcDetails("Tn  = " & Format(mTn * mcvM, "0.00"))

                    If mIsLRFD Then
                        mT_cap = mPhi_tor * mTn
                        s = mchrPhi & "T.Tn  = Tc ="
                    Else
                        mT_cap = mTn / mOmega_tor
                        s = "Tn/" & mchrOmega & ".T = Tc = "
                    End If
                    AddCalcDetails(s & Format(mT_cap * mcvM, "0.00") & vbCrLf)

                    ' The test uses |Mz|, so the direction of the torque does not matter.
                    If (Math.Abs(mMuz) / mT_cap <= 0.2) Then
                        AddCalcDetails("Tr/Tc <= 0.2. Neglect torsion check. Use H1")
                        H1_()
                    Else
                        'note: mb1 applied to mrx and mry
                        mIR1 = pr / pc_cap
                        ' The moment ratios enter as absolute values summed into mIR2; the shear
                        ' ratio is not made absolute. Example: Pr/Pc = 0.3, moment ratios 0.2 and
                        ' 0.1, Vr/Vc = 0.2 and Tr/Tc = 0.4 give 0.3 + 0.3 + 0.36 = 0.96.
                        mIR2 = Math.Abs(mB1_Mux / mMnx_cap) + Math.Abs(mB1_Muy / mMny_cap)
                        mIR3 = (mVuy / mVn_cap + Math.Abs(mMuz) / mT_cap) ^ 2
                        mChaptH_eqn = "H3-6"
                        AddCalcDetails("(H3-6)  =  (Pr/Pc + Mr/Mc) + (Vr/Vc + Tr/Tc)^2 <= 1.0")
                        AddCalcDetails("Pr/Pc = " & Format(mIR1, "0.000"))
                        AddCalcDetails("Mrx/Mcx = " & Format((mB1_Mux / mMnx_cap), "0.000"))
                        AddCalcDetails("Mry/Mcy= " & Format((mB1_Muy / mMny_cap), "0.000"))
                        AddCalcDetails("Vr/Vc  = " & Format(mVuy / mVn_cap, "0.000"))
                        AddCalcDetails("Tr/Tc = " & Format(mMuz / mT_cap, "0.000"))
                        AddCalcDetails("(Pr/Pc + Mrx/Mcx + Mry/Mcy) = " & Format(mIR1 + mIR2, "0.000"))
                        AddCalcDetails("(Vr/Vc +Tr/Tc)^2  = " & Format((mIR3), "0.000"))
                        AddCalcDetails("sum = " & Format((mIR1 + mIR2 + mIR3), "0.000"))

                    End If
                Case "I", "["
                Case Else
            End Select
        End Sub

#End Region

        Private Function fncFe_E4_3() As Double
            '====================================
            'E4(b) singly symmetric members
            Dim hcg As Double, yCen As Double
            Dim Ro_squared As Double, xo As Double
            Dim XX As Double, Sum1 As Double, dummy1 As Double, dummy2 As Double
            Dim fe_l As Double, K_L As Double, r As Double
            Dim ztf As Double
            AddCalcDetails("E4, (E4-3)")
            Dim sa As cSectionProperties
            If mS.Shape = "[" Then
                sa = New cSectionProperties
                sa.SetDimensionsByShape("[", mS.depth, mS.Bflange, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb)
                xo = sa.ShearCentreChannelMajor
                K_L = mLcolx
                r = mS.rxx
                AddCalcDetails("Axis of symmetry is x-x")
            Else
                xo = 0
                K_L = mLcoly
                r = mS.ryy
                AddCalcDetails("Axis of symmetry is y-y")
            End If


            hcg = mS.depth - mS.Tflange1 / 2 - (mS.Tflange2 / 2)
            ' ztf places a point between the flange centroids by the ratio of the cubed flange
            ' widths; yCen is that point less xbar. Example: hcg = 20, b1 = 12, b2 = 8 and tf2 = 1
            ' give 20·1728/2240 + 0.5 = 15.93.
            ztf = hcg * (mS.Bflange1 ^ 3 / (mS.Bflange1 ^ 3 + mS.Bflange2 ^ 3)) + mS.Tflange2 / 2

            yCen = ztf - mS.xbar

            Ro_squared = ((xo) ^ 2) + yCen ^ 2 + (mS.Ixx + mS.Iyy) / mS.Area

            fe_l = 1 - (((xo) ^ 2 + (yCen) ^ 2) / Ro_squared)

            If K_L = 0 Then
                dummy1 = mPi ^ 2 * mE_Young / (((0.01) / r) ^ 2)
                AddCalcDetails("K.L = 0, so a small value of K.L = 0.01 is assumed")
            Else
                dummy1 = mPi ^ 2 * mE_Young / (((K_L) / r) ^ 2)
            End If

            ' XX is Fez = (π²·E·Cw/Lc.z² + G·J)/(A·ro²).
            XX = (mPi ^ 2 * mE_Young * mS.Iwarping / ((mLcolz) ^ 2) + mGshear * mS.Jtorsion) / (mS.Area * Ro_squared)
            AddCalcDetails("xo = " & Format(xo * mcvL, "0.00") _
                & "           yo = " & Format(yCen * mcvL, "0.00") _
                & "       ro^2=" & Format(Ro_squared * mcvA, "0.00"))

            AddCalcDetails("H = " & Format(fe_l, "0.00"))
            AddCalcDetails("Fey = " & Format(dummy1 * mcvF, "0.00") _
                & "        Fez=" & Format((XX * mcvF), "0.00"))
            Sum1 = (dummy1 + XX) / (2 * fe_l)
            dummy2 = 1 - Math.Sqrt(1 - 4 * dummy1 * XX * fe_l / ((dummy1 + XX) ^ 2))
            fncFe_E4_3 = ((dummy1 + XX) / (2 * fe_l)) * (dummy2)

        End Function

        ''' <summary>
        ''' Appends one line followed by CRLF; an empty argument adds a blank line.
        ''' </summary>
        Private Sub AddCalcDetails(ByRef s As String)
            'used only in this class
            mCalcDetails = mCalcDetails & s & vbCrLf
        End Sub

        ''' <summary>
        ''' kc = 4/√(h/t), clamped to the range 0.35 to 0.76. Examples: h/t = 100 gives 0.40; h/t =
        ''' 16 gives 1.0, clamped to 0.76; h/t = 200 gives 0.283, clamped to 0.35.
        ''' </summary>
        Private Function fncKc(ByRef h As Double, ByRef t As Double) As Single
            Dim lKc As Single
            lKc = 4 / Math.Sqrt(h / t)
            If lKc < 0.35 Then lKc = 0.35
            If lKc > 0.76 Then lKc = 0.76
            fncKc = lKc
        End Function

        ''' <summary>
        ''' Effective elastic modulus of a box with a slender compression flange. Be comes from the
        ''' effective-width expression, with coefficient 0.38 for rolled and 0.34 for fabricated
        ''' boxes. The section is rebuilt from two full-depth webs, a full wall of width B − 2t at
        ''' the origin face and a wall of width Be at d − Tf/2. The modulus returned is Ixx over the
        ''' distance to the Be side.
        ''' </summary>
        Private Function Zeff_RHS(ByRef d1 As Single, ByRef B1 As Single, ByRef Tf As Single, ByRef tw As Single) As Double
            Dim Area_tf, Area_tw_d_over_2, Area_comp_fl As Double
            Dim Be, A, b, h_bw, h_Br, Izz_mz As Double
            Dim a2, y_mx As Double

            If mS.Fabricated Then
                b = 2 * tw
            Else
                b = 3 * tw
            End If

            'Get effective flange width
            h_bw = B1 - b
            Dim lamdaW As Double
            lamdaW = h_bw / Tf
            AddCalcDetails("Using F7.2 (F7-4 and F7-5) to get effective elastic modulus of RHS")
            ' Example, rolled: Tf = 0.25, Fy = 50 and b/t = 40 give 1.92·0.25·24.08·(1 − 9.15/40)
            ' = 8.92 in against a 10 in flat width.
            If Not mS.Fabricated Then
                'F7-4
                Be = 1.92 * Tf * msqrE_Fy * (1 - ((0.38 * msqrE_Fy) / lamdaW))
            Else
                'box sections
                Be = 1.92 * Tf * msqrE_Fy * (1 - ((0.34 * msqrE_Fy) / lamdaW))
            End If

            'centroid
            Area_tw_d_over_2 = 2 * d1 * tw
            Area_comp_fl = (B1 - (2 * tw)) * Tf
            Area_tf = (Be) * Tf

            A = Area_tw_d_over_2 + Area_comp_fl + Area_tf
            ' h_Br is the neutral axis height from the origin face, found as the sum of first
            ' moments over the total area.
            h_Br = (((2 * tw * (d1 ^ 2)) / 2) + (Area_comp_fl * Tf) / 2 _
                + (Be * Tf * (d1 - (Tf / 2)))) / A   'distance from the flange at the origin

            Izz_mz = ((2 * tw * (d1 ^ 3)) / 12) + (Area_tw_d_over_2 * ((d1 / 2 - h_Br) ^ 2)) _
                + (Area_comp_fl * (Tf ^ 2) / 12) + (Area_comp_fl * (Tf / 2 - h_Br) ^ 2) _
                + (Area_tf * (Tf ^ 2) / 12) + (Area_tf * (((d1 - Tf / 2) - (h_Br)) ^ 2))

            ' Dividing by d1 − h_Br gives the modulus to the reduced wall; a2, to the origin face,
            ' is only printed.
            y_mx = (Izz_mz / (d1 - h_Br))                 'to compression side of neutral axis.
            a2 = Izz_mz / (h_Br)                          'to tension flange of neutral axis.
            AddCalcDetails("Be (F7-4) = " & Format(Be * mcvL, "0.00"))
            AddCalcDetails("Modulus to comp flange = " & Format(y_mx * mcvL ^ 3, "0.00"))
            AddCalcDetails("Modulus to tension flange = " & Format(a2 * mcvL ^ 3, "0.00"))
            AddCalcDetails("Modulus returned = " & Format(y_mx * mcvL ^ 3, "0.00") & vbCrLf)

            Zeff_RHS = y_mx
        End Function

        '-----------------------------------------------
        Private Sub CalcSectionStresses()
            'calculates section stresses under design loads
            Dim u As Double, dx As Double
            ' Fills the stress fields for the report and the stress properties. Tees are not
            ' handled and keep their earlier values.
            Dim s As Double, e As Double
            Dim Iyy1 As Double, Iyy2 As Double
            AddCalcDetails(vbCrLf & vbCrLf)
            AddCalcDetails("Get section stresses")
            ' mfac is P/A on the gross area. For I, box and channel, the top and bottom bending
            ' stresses take opposite signs, and the minor-axis stress is added at one extreme and
            ' subtracted at the other. fmax and fmin come from those two combinations plus the
            ' axial stress.
            mfac = (mPu / mS.Area)
            Select Case mS.Shape
                Case "I", "[]", "["
                    'fbx, fby
                    If mS.IsSingleSymmetricI Then
                        ' Singly symmetric: the minor-axis modulus for each flange is Iyy over
                        ' half that flange's width, so u and dx are the two flange-tip stresses.
                        ' Example: Iyy = 100 and b1 = 12 give a modulus of 16.67.
                        Iyy1 = mS.Iyy / (mS.Bflange1 / 2)
                        Iyy2 = mS.Iyy / (mS.Bflange2 / 2)
                        u = (mMuy / Iyy1)
                        dx = (mMuy / Iyy2)
                        '
                        If mS.CompressionFlangeIs = 1 Then
                            mfbx1 = mMux / mS.ZmajorTop
                            mfbx2 = -mMux / mS.ZmajorBot
                            s = mfbx1 + u
                            e = mfbx2 - dx
                            AddCalcDetails("Singly symmetric, top flange in compression")
                            AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") _
                            & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                            AddCalcDetails("fby1 = " & (s * mcvF).ToString("0.00") _
                            & ".    fby2 = " & (e * mcvF).ToString("0.00"))
                        Else
                            mfbx1 = -mMux / mS.ZmajorTop
                            mfbx2 = mMux / mS.ZmajorBot
                            s = mfbx1 - u
                            e = mfbx2 + dx
                            AddCalcDetails("Singly symmetric, bottom flange in compression")
                            AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") _
                            & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                            AddCalcDetails("fby1 = " & (s * mcvF).ToString("0.00") _
                            & ".    fby2 = " & (e * mcvF).ToString("0.00"))
                        End If
                    Else
                        ' Example: Mx = 1000, Ztop = Zbot = 50, My = 200, Zyy = 20 and P/A = 5
                        ' give s = 30 and e = −30, so fmax = 35 and fmin = −25.
                        mfbx1 = mMux / mS.ZmajorTop
                        mfbx2 = -mMux / mS.ZmajorBot
                        mfby = mMuy / mS.Zyy
                        s = mfbx1 + mfby
                        e = mfbx2 - mfby
                        AddCalcDetails("top flange in compression")
                        AddCalcDetails("fbx1 = " & (mfbx1 * mcvF).ToString("0.00") _
                        & ".    fbx2 = " & (mfbx2 * mcvF).ToString("0.00"))
                        AddCalcDetails("fby1 = " & (s * mcvF).ToString("0.00") _
                        & ".    fby2 = " & (e * mcvF).ToString("0.00"))
                    End If
                    mf_max = Math.Max(s + mfac, e + mfac)
                    mf_min = Math.Min(s + mfac, e + mfac)
                Case "O"
                    ' Round tubes combine both moments as √(Mx² + My²) over the elastic modulus,
                    ' with equal and opposite extreme stresses.
                    mfbx1 = Math.Sqrt((mMux ^ 2) + (mMuy ^ 2)) / mS.Zxx
                    mfbx2 = -mfbx1
                    mf_max = Math.Max(mfbx1 + mfac, mfbx2 + mfac)
                    mf_min = Math.Min(mfbx2 + mfac, mfbx2 + mfac)
            End Select
            ' The summary is skipped for tees, whose stresses this routine does not compute.
            If mS.Shape <> "T" Then
                AddCalcDetails("Axial stress = " & (mfac * mcvF).ToString("0.00"))
                AddCalcDetails("Max/Min stresses")
                AddCalcDetails("fmax = " & (mf_max * mcvF).ToString("0.00") _
                & ".    fmin = " & (mf_min * mcvF).ToString("0.00"))
                AddCalcDetails("fmax/Fy = " & (mf_max / mFy).ToString("0.00") _
                & ".    fmin/Fy = " & (mf_min / mFy).ToString("0.00"))
            End If

        End Sub

        ''' <summary>
        ''' Wraps the text in stcMessage and appends it to the warnings collection.
        ''' </summary>
        Private Sub AddWarning(ByRef wng As String)
            Dim w As stcMessage

            w.Message = wng
            mcWarnings.Add(w)
        End Sub
        ''' <summary>
        ''' Same wrapping for the errors collection, used by F13_ when a proportion test fails.
        ''' </summary>
        Private Sub AddError(ByRef e As String)
            Dim ec As stcMessage
            ec.Message = e

            mcErrors.Add(ec)

        End Sub
    End Class
End Namespace
