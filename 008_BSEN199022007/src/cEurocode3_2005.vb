' Checks one steel member against BS EN 1993-1-1:2005 for a single set of design actions and
' writes the working out as a plain-text report. A caller first sets the section, steel strengths,
' partial factors, lengths, moment factors and design forces through the write-only properties,
' then calls CodeCheck. CodeCheck runs classification, cross-section resistance, shear, combined
' bending and axial force, flexural and torsional buckling, lateral torsional buckling and the
' 6.3.3 interaction in a fixed order. Each step leaves results in shared fields that later steps
' read: shear and axial reduction factors, section class, slenderness and chi values, and
' resistances. Forces are held in N and moments in N·mm, and the getters convert them to kN and
' kNm. Interaction ratios are capped and read back through the ir properties, and warnings are
' gathered as message objects in a collection.
Imports System.Globalization

Public Class cEurocode3_2005

#Region "Private data"

    ''' <summary>
    ''' Young's modulus in N/mm², used in every Euler load, critical moment and element slenderness.
    ''' Because it is an Integer constant, YoungsModulus returns it as a whole number.
    ''' </summary>
    Const mE_Young As Integer = 210000 ' N/mm²
    ''' <summary>
    ''' Shear modulus G = E / (2(1 + 0.3)) = 210000 / 2.6. It multiplies Jtorsion in the St Venant
    ''' terms of the LTB critical moment and of the torsional buckling load.
    ''' </summary>
    Const mGshear As Double = 80769.23076923077 '210000/2.6 
    Const mPi As Double = Math.PI
    ''' <summary>
    ''' Unit factors. Design actions arrive in N and N·mm, and results are multiplied by mNTokN or
    ''' mNmmTokNm before they are printed or returned, so the report and getters show kN and kNm.
    ''' </summary>
    Const mkNToN As Double = 1000
    Const mNTokN As Double = 0.001
    Const mkNmToNmm As Double = 1.0E+06
    Const mNmmTokNm As Double = 0.000001
    ''' <summary>
    ''' Partial factors. γM0 divides the cross-section resistances (Nt, Nc, Mc, Vpl). γM1 divides
    ''' the member resistances (Nb, Mb, Vbw) and the denominators of the Annex B k factors. Both
    ''' start at zero, so they must be set before CodeCheck.
    ''' </summary>
    Private mGammaM0 As Double
    Private mGammaM1 As Double
    Private mNeta As Double
    ''' <summary>
    ''' Imperfection factors for LTB curves a to d, supplied by the caller. C_6_3_2_LTB reads b or c
    ''' for rolled sections and c or d for welded ones, depending on h/b. Curve a is only printed,
    ''' and the channel routine uses its own fixed value.
    ''' </summary>
    Private mAlphaLT_a As Double
    Private mAlphaLT_b As Double
    Private mAlphaLT_c As Double
    Private mAlphaLT_d As Double

    ''' <summary>
    ''' Section under check. CodeCheck writes EffArea, Weffy, Weffz and SectionClass on it during a
    ''' run, and every later step reads those values instead of the gross properties.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Plate elements keyed "1" (top flange), "2" (bottom flange), "3" (web) and "4" (second RHS
    ''' web), built by SetSectionElements. With VB Collection integer indexing, which is 1-based,
    ''' mcElements(1) is the same element as mcElements("1").
    ''' </summary>
    Private mcElements As Collection
    ''' <summary>
    ''' The Rolled and Welded setters always store opposite values. mIsRolled chooses buckling
    ''' curves, shear areas, element breadths, and the LTB β and λLT,0.
    ''' </summary>
    Private mIsRolled As Boolean
    Private mWelded As Boolean

    ''' <summary>
    ''' LTB length. Zero switches the LTB check off in C_6_3_2_LTB, and makes the Mcr functions
    ''' return 100 × Mpl.z.Rd instead of dividing by zero.
    ''' </summary>
    Private mLb As Double           'Unbraced lengths
    ''' <summary>
    ''' Flexural buckling lengths. A zero length gives an infinite Euler load in Double arithmetic,
    ''' so λ̄ becomes 0 and chiAxial caps χ at 1.
    ''' </summary>
    Private mLcolY As Double        'Column length y
    Private mLcolZ As Double        'Column length z

    ''' <summary>
    ''' Length in the warping term of the elastic torsional buckling load Ncr.T.
    ''' </summary>
    Private mLcrT As Double        'Unbraced torsional length


    ''' <summary>
    ''' Equivalent moment factors read by the Annex B k factor functions. The kzy expressions divide
    ''' by (CmLT − 0.25), so CmLT must not be 0.25.
    ''' </summary>
    Private mCmy As Double          'moment factor
    Private mCmz As Double          'moment factor
    Private mCmLT As Double         'moment factor

    'The following are for C1 and C2 as per SCI-P363/P362
    Private mC1LTB As Double        '6.3.2.2
    Private mC2LTB As Double        '6.3.2.2
    ''' <summary>
    ''' kc feeds the f modification of χLT. The constructor sets it to 1, which gives f = 1 and no
    ''' change.
    ''' </summary>
    Private mkcLTB As Double 'set as 1.0
    ''' <summary>
    ''' k multiplies the LTB length inside M_cr_LTB_F4. It starts at zero, so it must be set before
    ''' a run that reaches that function.
    ''' </summary>
    Private mkLTB As Double  'set as 1.0 i.e. lcrT is for Lcr.LTB


    Private mFy As Double
    Private mFyCode As Double
    Private mFu As Double

    ''' <summary>
    ''' Design actions in N and N·mm. A positive mNed is compression and triggers the buckling and
    ''' 6.3.3 checks; a negative mNed is tension.
    ''' </summary>
    Private mNed As Double
    Private mMzed As Double
    Private mMyed As Double
    Private mMtsd As Double
    Private mVzEd As Double
    Private mVyEd As Double


    ''' <summary>
    ''' Elastic stresses from ElasticStresses: N/A and M/Wel with the signs of the actions.
    ''' SetSectionElements uses them to build element edge stresses, and Eq_6_42/Eq_6_43 sum their
    ''' magnitudes.
    ''' </summary>
    Private mfbzz As Double
    Private mfax As Double
    Private mfbyy As Double

    ''' <summary>
    ''' Applied shear stresses V/Av, which keep the sign of the shear force. They are exposed
    ''' through the ElasticStress_fv getters.
    ''' </summary>
    Private mFv As Double
    Private mFv_Y As Double
    Private mAvshear As Double

    Private mVcRd As Double
    Private mVplRd As Double
    ''' <summary>
    ''' Factors (1 − ρ) from 6.2.8, between 0.01 and 1. Z shear reduces the fy used for Mcy.Rd and Y
    ''' shear reduces the fy used for Mcz.Rd.
    ''' </summary>
    Private mHighShearFactorZ As Double 'factor to reduce Fy for high shear load (Z shear)
    Private mHighShearFactorY As Double 'factor to reduce Fy for high shear load  (Y shear)

    Private mAvshear_Y As Double

    Private mVcyRd As Double
    Private mVplyRd As Double

    Private mNtRd As Double
    Private mNplRd As Double
    Private mNcRd As Double
    Private mHighAxialFactorZ As Double  'factor to reduce Fy for high axial load  (Z axis)
    Private mHighAxialFactorY As Double  'factor to reduce Fy for high axial load  (Y axis)

    ''' <summary>
    ''' All resistances below are held in N or N·mm. The public getters convert them.
    ''' </summary>
    Private mMcyRd As Double        'resistance moment (major axis)
    Private mMplyRd As Double       'plastic resistance moment (major axis)
    Private mMnyRd As Double        'reduced resistance moment (major axis)
    Private mMczRd As Double        'resistance moment (minor axis)
    Private mMplzRd As Double       'plastic resistance moment (minor axis)
    Private mMnzRd As Double        'reduced resistance moment (minor axis)
    Private mMvRd As Double
    Private mNbyRd As Double        'buckling resistance (axial) (major axis)
    Private mNbzRd As Double        'buckling resistance (axial) (minor axis)
    Private mNbtRd As Double        'buckling resistance (axial) (torsional)
    Private mN_Rk As Double
    ''' <summary>
    ''' Moment used for 6.54 and for 6.61/6.62. It comes from the LTB routine for I, channel and
    ''' non-square RHS sections; otherwise it equals Mcy.Rd.
    ''' </summary>
    Private mMbRd As Double        'buckling resistance moment (LTB)
    ''' <summary>
    ''' Elastic critical moment written only by C_LTB_channel_P362, in N·mm.
    ''' </summary>
    Private mMcr As Double

    Private mIs_Use_6322_4 As Boolean = False
    Private mIs_Use_6312_4 As Boolean = False


    ''' <summary>
    ''' Written by C_6_3_1_CompressionBuckling. They are read only by the Annex B k functions, which
    ''' run only when mNed is positive, the same condition that runs the buckling step.
    ''' </summary>
    Private mLambdaBarY As Double
    Private mLambdaBarZ As Double
    Private mLambdabarT As Double
    Private mChiY As Double
    Private mChiZ As Double
    Private mChiT As Double
    Private mChiLT As Double
    ''' <summary>
    ''' ε = √(235/fy). It scales every width-to-thickness limit and slenderness.
    ''' </summary>
    Private mEpsilon As Double

    'Section properties for code check
    Private mSectionClassMajor As Short
    Private mSectionClassMinor As Short
    Private mSectionClassification As Short
    ''' <summary>
    ''' Shifts of the neutral axis, added as N·e terms in 6.61/6.62. ReducedArea and ReducedZminor
    ''' set them to zero.
    ''' </summary>
    Private mEny As Double
    Private mEnz As Double
    ''' <summary>
    ''' True when hw/tw of the web exceeds the EN 1993-1-5 limit in C_6_2_6_Shear_Z. In that case
    ''' Vc.Rd becomes the buckling resistance Vbw.Rd.
    ''' </summary>
    Private mShearBucklingCheckRequired As Boolean

    'LTB check
    Private mLTBcheckIsRequired As Boolean = True
    Private mColBucklingIsRequired As Boolean = True

    ''' <summary>
    ''' Case number and text from GetLoadingCombination. Case 0 stands for no loading.
    ''' </summary>
    Private mLoadCombination As Integer
    Private mLoadCombDesc As String
    Private mLoadCombNumberandDesc As String
    Private mTitle As String
    Private mEqLTB As String
    Private mEqColBuckl As String
    Private mEqYield As String

    'Interaction Ratios.  
    Private mIR1 As Double
    Private mIR2 As Double
    Private mIR3 As Double

    ''' <summary>
    ''' Terms of 6.61 (mIR4 to mIR6) and 6.62 (mIR7 to mIR9) from C_6_3_3_BendingAndCompression.
    ''' Each is capped at 99.
    ''' </summary>
    Private mIR4 As Double
    Private mIR5 As Double
    Private mIR6 As Double
    Private mIR7 As Double
    Private mIR8 As Double
    Private mIR9 As Double

    ''' <summary>
    ''' Results of 6.41 (class 1 or 2), or the stress ratio of 6.42/6.43 (class 3 or 4) in mIR21.
    ''' </summary>
    Private mIR21 As Double
    Private mIR22 As Double
    Private mIR23 As Double

    ''' <summary>
    ''' Single-clause ratios named after the equation they check. Most are capped at 99 or 99.99.
    ''' </summary>
    Private mIR6_17_Z As Double
    Private mIR6_17_Y As Double
    Private mIR6_5 As Double
    Private mIR6_9 As Double
    Private mIR6_12_Y As Double ' major axis bending
    Private mIR6_12_Z As Double ' minor axis bending
    Private mIR6_54 As Double '6.3.2.2 Lateral Torsional buckling
    Private mIR6_314_torsion As Double
    Private mIR6_46_Y As Double
    Private mIR6_46_Z As Double

    ''' <summary>
    ''' The report text. CodeCheck clears it at the start, and every step appends lines through
    ''' AddCalcDetails.
    ''' </summary>
    Private mCalcDetails As String
    ''' <summary>
    ''' Collections of cMessage objects. CodeCheck never clears them, so messages from earlier runs
    ''' on the same instance stay in them.
    ''' </summary>
    Private mcErrors As Collection
    Private mcWarnings As Collection

    'Greek characters for the calculation report
    Private mchrPhi As Object = "Φ"c
    Private mchrGamma As String = "ɣ"
    Private mchrLambda As String = "λ"
    Private mchrOmega As String = "Ω"
    Private mchrBeta As String = "β"
    Private mchrSigma As String = "σ"
    Private mchrRho As String = "ρ"
    Private mchrChi As String = "Χ"
    Private mchralpha As String = "α"
    Private mchrNeta As String = "η"
    Private mchrpsi As String = "Ψ"
    ''' <summary>
    ''' Square-root sign built from its Unicode code point and shown in formulas such as
    ''' "√(235/Fy)".
    ''' </summary>
    Private mchrSqrt As String = Char.ConvertFromUtf32(Integer.Parse("221A", NumberStyles.HexNumber))
    Private mchrEpsilon As String = "ε"

#End Region

#Region "Events"
    Public Event InputDataError(ByRef Description As String)
#End Region


    ''' <summary>
    ''' Only the title, the collections and kc get values here. γM0, γM1, η, fy, the lengths, C1 and
    ''' k stay zero until the caller sets them, and many of them appear as divisors.
    ''' </summary>
    Public Sub New()

        mTitle = "BS EN 1993-1-1:2005"
        mcErrors = New Collection
        mcWarnings = New Collection
        mkcLTB = 1.0

    End Sub

#Region "Properties (set)"
    Public WriteOnly Property Use_6_3_2_2__4_LTB() As Boolean
        Set(ByVal Value As Boolean)
            mIs_Use_6322_4 = Value
        End Set
    End Property
    Public WriteOnly Property Use_6_3_1_2__4_COL() As Boolean
        Set(ByVal Value As Boolean)
            mIs_Use_6312_4 = Value
        End Set
    End Property
    Public Property GammaM0() As Double
        Get
            Return mGammaM0
        End Get
        Set(ByVal Value As Double)
            mGammaM0 = Value
        End Set
    End Property
    Public Property GammaM1() As Double
        Get
            Return mGammaM1
        End Get
        Set(ByVal Value As Double)
            mGammaM1 = Value
        End Set
    End Property
    Public Property Neta() As Double
        Get
            Return mNeta
        End Get
        Set(ByVal Value As Double)
            mNeta = Value
        End Set
    End Property
    Public WriteOnly Property aLT_a() As Double
        Set(ByVal Value As Double)
            mAlphaLT_a = Value
        End Set
    End Property
    Public WriteOnly Property aLT_b() As Double
        Set(ByVal Value As Double)
            mAlphaLT_b = Value
        End Set
    End Property
    Public WriteOnly Property aLT_c() As Double
        Set(ByVal Value As Double)
            mAlphaLT_c = Value
        End Set
    End Property
    Public WriteOnly Property aLT_d() As Double
        Set(ByVal Value As Double)
            mAlphaLT_d = Value
        End Set
    End Property
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            mS = Value
        End Set
    End Property
    Public ReadOnly Property YoungsModulus() As Double
        Get
            Return mE_Young
        End Get
    End Property
    ''' <summary>
    ''' Rolled and Welded are mutually exclusive: setting either one also sets the other to the
    ''' opposite value.
    ''' </summary>
    Public WriteOnly Property Rolled() As Boolean
        Set(ByVal Value As Boolean)
            mIsRolled = Value
            mWelded = Not Value
        End Set
    End Property
    Public WriteOnly Property Welded() As Boolean
        Set(ByVal Value As Boolean)
            mWelded = Value
            mIsRolled = Not Value
        End Set
    End Property

    ''' <summary>
    ''' LTB length, in the same length unit as the section dimensions, because it is combined with
    ''' E, Iz and Iw in the critical moment.
    ''' </summary>
    Public WriteOnly Property Lb() As Double
        Set(ByVal Value As Double)
            mLb = Value
        End Set
    End Property
    Public WriteOnly Property LcolY() As Double
        Set(ByVal Value As Double)
            mLcolY = Value
        End Set
    End Property
    Public WriteOnly Property LcolZ() As Double
        Set(ByVal Value As Double)
            mLcolZ = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored as mLcrT, the length used in the warping term of Ncr.T.
    ''' </summary>
    Public WriteOnly Property LcolTorsion() As Double
        Set(ByVal Value As Double)
            mLcrT = Value
        End Set
    End Property

    ''' <summary>
    ''' CmLT is used only in the kzy expressions of fnckzy.
    ''' </summary>
    Public WriteOnly Property cMlt() As Double
        Set(ByVal Value As Double)
            mCmLT = Value
        End Set
    End Property
    Public WriteOnly Property Cmz() As Double
        Set(ByVal Value As Double)
            mCmz = Value
        End Set
    End Property
    Public WriteOnly Property Cmy() As Double
        Set(ByVal Value As Double)
            mCmy = Value
        End Set
    End Property
    ''' <summary>
    ''' C1 and C2 are used both by M_cr_LTB_F4 and by the channel LTB method.
    ''' </summary>
    Public WriteOnly Property C1LTB() As Double
        Set(ByVal Value As Double)
            mC1LTB = Value
        End Set
    End Property
    Public WriteOnly Property C2LTB() As Double
        Set(ByVal Value As Double)
            mC2LTB = Value
        End Set
    End Property
    ''' <summary>
    ''' A kc below 1 lowers f in 6.58 and so raises χLT.mod, up to the caps of 1 and 1/λ̄LT².
    ''' </summary>
    Public WriteOnly Property kcLTB() As Double
        Set(ByVal Value As Double)
            mkcLTB = Value
        End Set
    End Property
    Public WriteOnly Property kLTB() As Double
        Set(ByVal Value As Double)
            mkLTB = Value
        End Set
    End Property
    Public Property Fy() As Double
        Get
            Return mFy
        End Get
        Set(ByVal Value As Double)
            mFy = Value
        End Set
    End Property
    Public Property Fu() As Double
        Get
            Return mFu
        End Get
        Set(ByVal Value As Double)
            mFu = Value
        End Set
    End Property

    ''' <summary>
    ''' Axial force in N. Positive values are compression and negative values are tension.
    ''' </summary>
    Public WriteOnly Property Pdaxial() As Double
        Set(ByVal Value As Double)
            mNed = Value
        End Set
    End Property

    'minor axis bending
    Public WriteOnly Property MdMinor() As Double
        Set(ByVal Value As Double)
            mMzed = Value
        End Set
    End Property

    'major axis bending
    Public WriteOnly Property MdMajor() As Double
        Set(ByVal Value As Double)
            mMyed = Value
        End Set
    End Property

    Public WriteOnly Property MdTorsion() As Double
        Set(ByVal Value As Double)
            mMtsd = Value
        End Set
    End Property

    'Major axis shear
    Public WriteOnly Property VSd() As Double
        Set(ByVal Value As Double)
            ' Shear parallel to the web (Z direction), in N. It feeds the 6.2.8 shear factor, the
            ' shear area checks and the web buckling test.
            mVzEd = Value
        End Set
    End Property
    ''' <summary>
    ''' Shear parallel to the flanges (Y direction), in N. It reduces the fy used for Mcz.Rd when it
    ''' is high.
    ''' </summary>
    Public WriteOnly Property VyEd() As Double
        Set(ByVal Value As Double)
            mVyEd = Value
        End Set
    End Property
#End Region

#Region "Properties (get)"
    Public ReadOnly Property Title() As String
        Get
            Return mTitle

        End Get
    End Property


    Public ReadOnly Property CalcDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    Public ReadOnly Property SectionClassMajor() As Short
        Get
            Return mSectionClassMajor
        End Get
    End Property

    Public ReadOnly Property SectionClassMinor() As Short
        Get
            Return mSectionClassMinor
        End Get
    End Property

    Public ReadOnly Property SectionClassUsed() As Short
        Get
            Return mSectionClassification
        End Get
    End Property

    Public ReadOnly Property c6_3_2_2_LTBcheckIsRequired() As Boolean
        Get
            Return mLTBcheckIsRequired
        End Get
    End Property
    Public ReadOnly Property c6_3_1_2_ColumnBucklingCheckIsRequired() As Boolean
        Get
            Return mColBucklingIsRequired
        End Get
    End Property
    Public ReadOnly Property c6_2_6_WebBucklingCheckRequired() As Boolean
        Get
            Return mShearBucklingCheckRequired
        End Get
    End Property
    ''' <summary>
    ''' Getters below divide the internal N and N·mm values down to kN and kNm.
    ''' </summary>
    Public ReadOnly Property NcRd() As Double
        Get
            Return mNcRd * mNTokN
        End Get
    End Property
    Public ReadOnly Property NbyRd() As Double
        Get
            Return mNbyRd * mNTokN
        End Get
    End Property
    Public ReadOnly Property NbzRd() As Double
        Get
            Return mNbzRd * mNTokN
        End Get
    End Property
    Public ReadOnly Property NtRd() As Double
        Get
            Return mNtRd * mNTokN
        End Get
    End Property
    Public ReadOnly Property McyRd() As Double
        Get
            Return mMcyRd * mNmmTokNm
        End Get
    End Property
    Public ReadOnly Property MczRd() As Double
        Get
            Return mMczRd * mNmmTokNm
        End Get
    End Property
    Public ReadOnly Property MplyRd() As Double
        Get
            Return mMplyRd * mNmmTokNm
        End Get
    End Property
    Public ReadOnly Property MplzRd() As Double
        Get
            Return mMplzRd * mNmmTokNm
        End Get
    End Property
    Public ReadOnly Property Chi_LT() As Double
        Get
            Return mChiLT
        End Get
    End Property
    Public ReadOnly Property MbyRd() As Double
        Get
            Return mMbRd * mNmmTokNm
        End Get
    End Property
    ''' <summary>
    ''' Returns mMcr as stored, in N·mm. Only the channel LTB routine sets it.
    ''' </summary>
    Public ReadOnly Property Mcr() As Double
        Get
            Return mMcr
        End Get
    End Property

    Public ReadOnly Property VplRd() As Double
        Get
            Return mVplRd * mNTokN
        End Get
    End Property
    Public ReadOnly Property VczRd() As Double
        Get
            Return mVcRd * mNTokN
        End Get
    End Property
    Public ReadOnly Property VcyRd() As Double
        Get
            Return mVcyRd * mNTokN
        End Get
    End Property

    Public ReadOnly Property EqYield() As String
        Get
            Return mEqYield
        End Get
    End Property
    Public ReadOnly Property EqColBuckl() As String
        Get
            Return mEqColBuckl
        End Get
    End Property
    Public ReadOnly Property EqLTB() As String
        Get
            Return mEqLTB
        End Get
    End Property

    Public ReadOnly Property ElasticStress_fby() As Double
        Get
            Return mfbyy
        End Get
    End Property
    Public ReadOnly Property ElasticStress_fbz() As Double
        Get
            Return mfbzz
        End Get
    End Property
    Public ReadOnly Property ElasticStress_fax() As Double
        Get
            Return mfax
        End Get
    End Property

    Public ReadOnly Property ElasticStress_fv() As Double
        Get
            Return mFv
        End Get
    End Property
    Public ReadOnly Property ElasticStress_fv_Y() As Double
        Get
            Return mFv_Y
        End Get
    End Property

    Public ReadOnly Property ir1() As Double
        Get
            Return mIR1
        End Get
    End Property
    Public ReadOnly Property ir2() As Double
        Get
            Return mIR2
        End Get
    End Property
    Public ReadOnly Property ir3() As Double
        Get
            Return mIR3
        End Get
    End Property
    Public ReadOnly Property ir4() As Double
        Get
            Return mIR4
        End Get
    End Property
    Public ReadOnly Property ir5() As Double
        Get
            Return mIR5
        End Get
    End Property
    Public ReadOnly Property ir6() As Double
        Get
            Return mIR6
        End Get
    End Property
    Public ReadOnly Property ir7() As Double
        Get
            Return mIR7
        End Get
    End Property
    Public ReadOnly Property ir8() As Double
        Get
            Return mIR8
        End Get
    End Property
    Public ReadOnly Property IR9() As Double
        Get
            Return mIR9
        End Get
    End Property
    Public ReadOnly Property ir21() As Double
        Get
            Return mIR21
        End Get
    End Property
    Public ReadOnly Property ir22() As Double
        Get
            Return mIR22
        End Get
    End Property
    Public ReadOnly Property ir23() As Double
        Get
            Return mIR23
        End Get
    End Property

    Public ReadOnly Property ir6_17_Y() As Double
        Get
            Return mIR6_17_Y
        End Get
    End Property
    Public ReadOnly Property ir6_17_Z() As Double
        Get
            Return mIR6_17_Z
        End Get
    End Property
    Public ReadOnly Property ir6_5() As Double
        Get
            Return mIR6_5
        End Get
    End Property
    Public ReadOnly Property ir6_9() As Double
        Get
            Return mIR6_9
        End Get
    End Property
    Public ReadOnly Property ir6_12_Y() As Double
        Get
            Return mIR6_12_Y
        End Get
    End Property
    Public ReadOnly Property ir6_12_Z() As Double
        Get
            Return mIR6_12_Z
        End Get
    End Property
    Public ReadOnly Property ir6_46_Y() As Double
        Get
            Return mIR6_46_Y
        End Get
    End Property
    Public ReadOnly Property ir6_46_Z() As Double
        Get
            Return mIR6_46_Z
        End Get
    End Property
    Public ReadOnly Property ir6_54() As Double
        Get
            Return mIR6_54
        End Get
    End Property

    ''' <summary>
    ''' The Integer case number is converted to text on return.
    ''' </summary>
    Public ReadOnly Property LoadCombination() As String
        Get
            Return mLoadCombination
        End Get
    End Property

    Public ReadOnly Property LoadCombinationDescription() As String
        Get
            Return mLoadCombDesc
        End Get
    End Property

    ''' <summary>
    ''' Warnings hold messages such as ignored LTB effects or slender webs. They gather across runs
    ''' until the instance is discarded.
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
#End Region

#Region "Properties (passback values)"
    ''' <summary>
    ''' These return fixed labels. No calculated value goes through them.
    ''' </summary>
    Public ReadOnly Property PassBackValue1() As String
        Get
            Return "Passback value 1"
        End Get
    End Property

    Public ReadOnly Property PassBackValue2() As String
        Get
            Return "Passback value 2"

        End Get
    End Property
    Public ReadOnly Property PassBackValue3() As String
        Get
            Return "Passback value 3"
        End Get
    End Property

    Public ReadOnly Property PassBackValue4() As String
        Get
            Return "Passback value 4"

        End Get
    End Property
    Public ReadOnly Property PassBackValue5() As String
        Get
            Return "Passback value 5"
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Runs the whole check and rebuilds CalcDetails. Classification must come before the
    ''' resistances, because it sets EffArea and Weff. The silent 6.2.8 and 6.2.9 passes must come
    ''' before the resistances, because they set the fy reduction factors. Buckling must come before
    ''' 6.3.3, which reads χy, χz and λ̄. LTB must come before 6.3.3, which reads Mb.Rd. The final
    ''' GetLoadingCombination runs last so that it sees the flags the buckling and LTB steps set.
    ''' </summary>
    Public Sub CodeCheck()

        Dim InputDataError As Boolean

        ' Only the report text is reset here. The resistance and ratio fields keep their old
        ' values until a step overwrites them.
        mCalcDetails = ""

        If InputDataError Then Exit Sub
        'Print the design loads
        AddCalcDetails(mTitle)
        AddCalcDetails("Design loads")
        ' Loads are printed in kN and kNm by multiplying the N and N·mm inputs by the unit
        ' factors.
        AddCalcDetails("N.Ed = " & Format(mNed * mNTokN, "0.00"))
        AddCalcDetails("My.Ed = " & Format(mMyed * mNmmTokNm, "0.00"))
        AddCalcDetails("Mz.Ed = " & Format(mMzed * mNmmTokNm, "0.00"))
        AddCalcDetails("Vz.Ed = " & Format(mVzEd * mNTokN, "0.00"))
        AddCalcDetails("Vy.Ed = " & Format(mVyEd * mNTokN, "0.00"))

        ' ε must be set before classification and the shear limits, which all scale with it. For
        ' example, fy = 355 gives ε = √(235/355) = 0.814.
        mEpsilon = Math.Sqrt(235 / mFy)
        AddCalcDetails("Section = " & mS.ID)
        ' For a CHS only the diameter (Depth) and wall thickness (tweb) have meaning, so flange
        ' data is not printed.
        If mS.Shape = "O" Then
            'CHS
            AddCalcDetails("D = " & Format(mS.Depth, "0.00") & "   Tw = " & Format(mS.tweb, "0.00"))
        Else
            AddCalcDetails("D = " & Format(mS.Depth, "0.00") & "   B = " & Format(mS.Bflange, "0.00"))
            AddCalcDetails("Tf = " & Format(mS.Tflange, "0.00") & "   Tw = " & Format(mS.tweb, "0.00"))
        End If
        AddCalcDetails("Fy  = " & mFy)
        AddCalcDetails(mchrEpsilon & " = " & mchrSqrt & "(235/Fy) = " & Format(mEpsilon, "0.000") & vbNewLine)

        '************************************************************************************************************

        'Print NAD values
        AddCalcDetails("NAD values")
        ' The national values (γM0, γM1 and the LTB imperfection factors) are echoed so that the
        ' report records what the caller supplied.
        AddCalcDetails(mchrGamma & "M0 = " & Format(mGammaM0, "0.000"))
        AddCalcDetails(mchrGamma & "M1 = " & Format(mGammaM1, "0.000"))
        AddCalcDetails("6.3.2.2 (2) Table 6.3")
        AddCalcDetails("a  = " & Format(mAlphaLT_a, "0.000"))
        AddCalcDetails("b  = " & Format(mAlphaLT_b, "0.000"))
        AddCalcDetails("c  = " & Format(mAlphaLT_c, "0.000"))
        AddCalcDetails("d  = " & Format(mAlphaLT_d, "0.000") & vbNewLine)

        ' The elastic stresses must exist before classification, because SetSectionElements builds
        ' element edge stresses from mfax. The GetLoadingCombination call that follows runs with
        ' the default flags, and the call at the end replaces its result.
        ElasticStresses()

        '************************************************************************************************************

        'Get Loading combination
        GetLoadingCombination()
        Select Case mS.Shape
            Case "O"
                '************************************************************************************************************
                'CHS
                AddCalcDetails("Section 5.5 Classification of cross-sections")
                ' A CHS is classified from D/t alone, and the same class is used for both axes.
                SectionCompactnessCHS()

                'reduce Fy for class 4.  
                If mSectionClassMajor = 4 Then
                    ' For a class 4 tube, fy is lowered until D/t reaches the class 3 limit
                    ' 90·235/fy. For example, D = 500 and t = 5 give D/t = 100 and fy = 21150 × 5
                    ' / 500 = 211.5 N/mm², and then 90ε² = 90 × 235 / 211.5 = 100.
                    Dim Fy_class3 As Double
                    Fy_class3 = 21150 * mS.tweb / mS.Depth

                    AddCalcDetails("CHS is class 4. Reduce Fy to get class 3 for code check .")
                    AddCalcDetails("Fy for class 3 = 90 * 235 * thickness/diameter")
                    AddCalcDetails("Fy reduced from " & mFy.ToString("0.00") _
                    & " to = " & Fy_class3.ToString("0.00"))
                    ' The reduced fy replaces mFy for all later steps of this run, so the caller
                    ' must set Fy again before checking another load case.
                    mS.SectionClass = 3.0
                    mFy = Fy_class3
                End If

                ' A CHS has no element-based class 4 reduction here, so the effective properties
                ' are the gross area and the elastic moduli.
                mS.EffArea = mS.Area
                mS.Weffy = mS.Wely
                mS.Weffz = mS.Welz

                AddCalcDetails("")
                ' With no N, My or Mz, the class is 0. Shear alone does not count as loading for
                ' classification.
                If Math.Abs(mNed) = 0 And mMzed = 0 And mMyed = 0 Then
                    'no loads
                    mSectionClassification = 0 ' (0 means no loads)
                Else
                    mSectionClassification = mSectionClassMajor
                End If

            ' Open and rectangular sections are split into plate elements and classified element
            ' by element, and class 4 sections get reduced properties.
            Case Else
                'All other sections

                '************************************************************************************************************
                'Determine classification
                C_5_5_Classification()
        End Select

        '************************************************************************************************************
        'Use Cl 6.2.8 to get the high shear factors
        C_6_2_8_BendingAndShear(False)

        '6.2.10 general method for Bending + Shear + Axial force
        mNplRd = mS.EffArea * mFy / mGammaM0
        ' mNplRd is set above because fncMny_Rd and fncMnz_Rd compute n = |NEd| / Npl.Rd. These
        ' silent calls only set the high axial factors, which the resistance step then applies to
        ' fy.
        fncMny_Rd(False)
        fncMnz_Rd(False)
        ' Uses both shear factors and both axial factors together to scale fy for Mc.Rd, and
        ' computes Nt, Nc, the 6.12 ratios and the 6.2 yield ratios.
        C_6_2_ResistanceOfCrossSections()

        'Do high shear checks
        C_6_2_6_Shear_Z()
        ' The Z and Y shear checks each report Vc.Rd and a 6.17 ratio. For webs or flanges that
        ' are too slender, Vc.Rd is replaced by a shear buckling resistance.
        C_6_2_6_Shear_Y()

        'Do Bending and shear
        C_6_2_8_BendingAndShear(True)

        'Use Cl 6.2.9  for general check
        C_6_2_9_BendingAndAxialForce()

        'Use Cl 6.2.10  for general check
        C_2_10_BendingShearAxialForce()

        'Use Cl 6.3.1  if there are compressive loads
        '(6.46)
        If mNed > 0 Then
            C_6_3_1_CompressionBuckling()
        Else
            ' Under tension or zero axial load, the buckling fields keep their previous values.
            ' They are not read, because 6.3.3 is also skipped.
            AddCalcDetails("6.3. Buckling resistance of members")
            AddCalcDetails("6.3.1 Uniform members in compression")
            AddCalcDetails("The axial load is tension or zero. Column buckling is not considered")
        End If

        '6.3.2 Lateral Torsional Buckling  LTB
        'I and H sections
        Select Case mS.Shape
            Case "I"
                'I section
                C_6_3_2_LTB()
            ' Channels use the slenderness-based method in C_LTB_channel_P362 instead of computing
            ' Mcr directly.
            Case "["
                C_LTB_channel_P362()

            Case "[]"
                ' A box with equal depth and breadth is treated as an SHS, which is taken as
                ' immune to LTB, so Mb.Rd equals Mcy.Rd.
                If mS.Depth = mS.Bflange Then
                    'SHS -  no LTB
                    mMbRd = mMcyRd
                    mLTBcheckIsRequired = False
                    AddWarning("Section is SHS. LTB effects ignored")
                Else
                    C_6_3_2_LTB()
                End If
            ' CHS and any other shape are not checked for LTB. Setting Mb.Rd to Mcy.Rd keeps the
            ' 6.61/6.62 moment terms defined.
            Case Else
                'all other sections - no LTB

                AddCalcDetails("6.3.2 Uniform members in bending")
                AddCalcDetails(" Section ( " & mS.Shape & " ) is not susceptible to LTB (6.3.2.1 (2))")
                AddCalcDetails(" X_LT = 1.0 (6.55)" & vbNewLine)
                mMbRd = mMcyRd
                mLTBcheckIsRequired = False
                AddWarning("6.3.2.1(2) LTB effects ignored")

        End Select

        'Cl 6.3.3 Bending and compression
        If mNed <= 0 Then
            AddCalcDetails("6.3.3 is not applicable as axial load is tension or zero" & vbNewLine)
        Else
            ' The Annex B interaction needs χ values from the buckling step and Mb.Rd from the LTB
            ' step, both computed above.
            C_6_3_3_BendingAndCompression()
        End If

        'Print loading combinations
        GetLoadingCombination()
        ' The call just before this line runs with the LTB and buckling flags as finally set, so
        ' the printed case reflects the checks actually used.
        AddCalcDetails("Loading (case) & components = " & mLoadCombNumberandDesc)
        AddCalcDetails("")

    End Sub
    ''' <summary>
    ''' Chooses a case number and equation text from the sign of NEd, the LTB and buckling flags,
    ''' the section class and which moments are positive. For example, NEd = −100 kN with My = Mz =
    ''' 0 ends as case 3 (6.5 only), because the no-moment test runs after the LTB branch and
    ''' overrides it.
    ''' </summary>
    Private Sub GetLoadingCombination()
        'This sub sets up the loading combination and code cl to be used
        Dim iLoadingCase As Integer

        ' Stays empty when no branch matches. When the final case is 0, the stored text is
        ' replaced by "No loading applied.".
        Dim LoadCombDesc As String = ""

        'Tension  (differs to compression in how MbRd is calculated only--- for LTB). 
        If mNed < 0 Then
            'tension and SOME loading
            If mLTBcheckIsRequired Then
                'check for LTB
                If mMyed > 0 Then
                    'use LTB for My
                    iLoadingCase = 1
                    ' Tension with a positive My under an LTB check uses 6.54 for My, together
                    ' with tension and minor axis bending checks.
                    LoadCombDesc = "Nt+MyLTB+Mz Use (6.5)+(6.54)+(6.12Z)"
                ElseIf mMyed = 0 Then
                    'No LTB required for No My
                    If mS.SectionClass <= 2 Then
                        ' Class 1 or 2
                        iLoadingCase = 2
                        LoadCombDesc = "Nt+My+Mz     Use (6.41)"
                    Else
                        iLoadingCase = 20
                        LoadCombDesc = "Nt+My+Mz     Use (6.5)+(6.12Y)+(6.12Z). Class 3,4"
                    End If
                End If
            Else
                'No LTB check required (mMbRd = My.Rd)
                If mS.SectionClass <= 2 Then
                    ' Class 1 or 2
                    iLoadingCase = 2
                    LoadCombDesc = "Nt+My+Mz     Use (6.41)"
                Else
                    iLoadingCase = 20
                    LoadCombDesc = "Nt+My+Mz     Use (6.5)+(6.12Y)+(6.12Z). Class 3,4"
                End If

            End If
            ' Runs after the branches above, so pure tension always ends as case 3 whatever the
            ' LTB flag.
            If mMyed = 0 And mMzed = 0 Then
                'no moments
                iLoadingCase = 3
                LoadCombDesc = "Nt  only.  use (6.5)"
            End If

            'compression and SOME BENDING
        ElseIf mNed > 0 Then

            ' Compression with bending always uses 6.61/6.62. The flag only changes whether My is
            ' described as being reduced for LTB.
            If mLTBcheckIsRequired Then
                'check for LTB
                iLoadingCase = 4
                LoadCombDesc = "Nc+MyLTB+Mz     Use (6.61) and (6.62)"
            Else
                iLoadingCase = 5
                LoadCombDesc = "Nc+My+Mz      Use (6.61) and (6.62)"

            End If
            'COMPRESSION Only
            If mMyed = 0 And mMzed = 0 Then
                ' With compression and no moments, the buckling flag decides between 6.46 buckling
                ' (case 7) and the 6.9 squash check (case 6).
                If mColBucklingIsRequired Then
                    iLoadingCase = 7
                    LoadCombDesc = "Nc only. Use (6.46) (Y and Z)"
                Else
                    iLoadingCase = 6
                    LoadCombDesc = "Nc only.  Use (6.9) No buckling required"
                End If

            End If
        Else
            'no axial loading
            If mLTBcheckIsRequired = True Then
                'LTB check with no axial load (e.g. Mz.Ed & My.Ed only)
                If mMzed > 0 Then
                    ' With no axial load and an LTB check, a positive Mz takes precedence over My
                    ' in the choice of case.
                    iLoadingCase = 8
                    LoadCombDesc = "MyLTB + Mz   Use (6.54) and (6.12Z)"
                ElseIf mMyed > 0 Then
                    iLoadingCase = 10
                    LoadCombDesc = "MyLTB only.  Use (6.54)"
                Else
                    iLoadingCase = 0
                End If
            Else
                'moments only
                If mMyed > 0 And mMzed > 0 Then
                    ' Plastic class 1 or 2 sections use the 6.41 biaxial formula. Class 3 and 4
                    ' sections add the two 6.12 ratios.
                    If mS.SectionClass <= 2 Then
                        ' Class 1 or 2
                        iLoadingCase = 9
                        LoadCombDesc = "My+Mz     Use (6.41)"
                    Else
                        iLoadingCase = 21
                        LoadCombDesc = "My+Mz   Use (6.12Y) + (6.12Z). Class 3,4"
                    End If
                ElseIf mMyed = 0 And mMzed > 0 Then
                    iLoadingCase = 11
                    LoadCombDesc = "Mz only.     Use (6.12)"
                ElseIf mMyed > 0 And mMzed = 0 Then
                    iLoadingCase = 12
                    LoadCombDesc = "My only.     Use (6.12)"
                Else
                    iLoadingCase = 0
                End If
            End If

        End If

        ' mLoadCombination is always written, but the combined number-and-text string is updated
        ' only when a case was found.
        mLoadCombination = iLoadingCase
        If iLoadingCase = 0 Then
            mLoadCombDesc = "No loading applied."
            Exit Sub
        End If
        mLoadCombDesc = LoadCombDesc
        mLoadCombNumberandDesc = "(" & iLoadingCase & ") " & LoadCombDesc


    End Sub
    ''' <summary>
    ''' Evaluates 6.61 and 6.62 with the Annex B k factors, using NEd, My and Mz with their
    ''' neutral-axis shift terms. The moment terms divide by Mb.Rd from the LTB step and by Mcz.Rd
    ''' from the resistance step.
    ''' </summary>
    Private Sub C_6_3_3_BendingAndCompression()

        ' kyy and kzz come from their own functions. kyz follows from kzz, and the section class
        ' selects its multiplier.
        Dim kyy, kyz, kzy, kzz As Double

        AddCalcDetails("6.3.3 Uniform members in bending and compression")
        AddCalcDetails("Use Annex B (Table B.2) to calculate kyy, kyz, kzy, kzz")

        ' Both k functions read λ̄y, λ̄z, χy, χz and mNplRd, so the buckling step must have run
        ' for this load case.
        kyy = fnckyy()
        kzz = fnckzz()

        'Class 1 and 2
        If mSectionClassification <= 2 Then
            ' For class 1 or 2 sections kyz = 0.6·kzz, and for class 3 or 4 kyz = kzz.
            kyz = 0.6 * kzz
        Else
            kyz = kzz
        End If

        If mSectionClassification <= 2 Then
            kzy = 0.6 * kyy
        Else
            kzy = 0.8 * kyy
        End If

        'Get Kzy
        kzy = fnckzy()

        'Calc Ir
        Dim prddyy, prddzz As Double
        ' Design buckling resistances about y and z, χ·Npl.Rd/γM1, which are the denominators of
        ' the axial terms. Npl.Rd here is based on the effective area.
        prddyy = mChiY * mNplRd / mGammaM1
        prddzz = mChiZ * mNplRd / mGammaM1

        ' mNed is positive here, because 6.3.3 runs only for compression, so the axial terms need
        ' no Abs.
        mIR4 = mNed / prddyy 'yy axis  (6.61)
        ' My is divided by Mb.Rd, so for a beam liable to LTB, χLT already reduces the resistance.
        mIR5 = kyy * (mMyed + Math.Abs(mNed) * mEny) / mMbRd 'yy axis x.LT.mod * My.Rd  (6.61)
        ' Minor axis bending is divided by Mcz.Rd, which already carries the high shear and high
        ' axial reductions of fy.
        mIR6 = kyz * (mMzed + Math.Abs(mNed) * mEnz) / mMczRd 'zz axis  (6.61)

        ' The second set, for buckling about z, reuses the same bending resistances with kzy and
        ' kzz.
        mIR7 = mNed / prddzz 'zz axis  (6.62)
        mIR8 = kzy * (mMyed + Math.Abs(mNed) * mEny) / mMbRd  'zz axis  (6.62)
        mIR9 = kzz * (mMzed + Math.Abs(mNed) * mEnz) / mMczRd  'zz axis

        'Print details
        AddCalcDetails("CmLT = " & Format(mCmLT, "0.00") _
                & "     Cmy = " & Format(mCmy, "0.00") _
                & "     Cmz = " & Format(mCmz, "0.00"))
        AddCalcDetails("C1 = " & Format(mC1LTB, "0.00") _
                & "     C2 = " & Format(mC2LTB, "0.00") _
                & "     kc = " & Format(mkcLTB, "0.00"))
        AddCalcDetails("Lc.LTB = " & Format(mLb, "0.00"))

        AddCalcDetails("")
        AddCalcDetails("kyy = " & Format(kyy, "0.000") _
                & "     kyz = " & Format(kyz, "0.000"))

        AddCalcDetails("kzy = " & Format(kzy, "0.000") _
                   & "     kzz = " & Format(kzz, "0.000"))

        AddCalcDetails("")
        AddCalcDetails("Eq (6.61)")
        AddCalcDetails("Axial IR = " & Format(mIR4, "0.00"))
        AddCalcDetails("My   IR = " & Format(mIR5, "0.00"))
        AddCalcDetails("Mz   IR = " & Format(mIR6, "0.00"))
        AddCalcDetails("Sum IR = " & Format(mIR4 + mIR5 + mIR6, "0.00"))

        AddCalcDetails("")
        AddCalcDetails("Eq (6.62)")
        AddCalcDetails("Axial IR = " & Format(mIR7, "0.00"))
        AddCalcDetails("My   IR = " & Format(mIR8, "0.00"))
        AddCalcDetails("Mz   IR = " & Format(mIR9, "0.00"))
        AddCalcDetails("Sum IR = " & Format(mIR7 + mIR8 + mIR9, "0.00"))
        AddCalcDetails("")

        ' Each term is capped at 99 so that the getters never return very large values when a
        ' resistance is tiny.
        If mIR4 > 99 Then mIR4 = 99
        If mIR5 > 99 Then mIR5 = 99
        If mIR6 > 99 Then mIR6 = 99
        ' The 6.62 terms are also set to 99 when negative.
        If mIR7 > 99 Or mIR7 < 0 Then mIR7 = 99
        If mIR8 > 99 Or mIR8 < 0 Then mIR8 = 99
        If mIR9 > 99 Or mIR9 < 0 Then mIR9 = 99

    End Sub

    ''' <summary>
    ''' Returns kyy as the smaller of two Cmy expressions, the first growing with λ̄y and the second
    ''' acting as its cap. For example, a class 1 section with Cmy = 0.9, λ̄y = 0.5 and NEd/dr = 0.4
    ''' gives 0.9 × 1.12 = 1.008 and 0.9 × 1.32 = 1.188, so kyy = 1.008.
    ''' </summary>
    Private Function fnckyy() As Double

        'k  Major Axis
        Dim fnkyy1, fnkyy2 As Double
        Dim dr As Double

        ' dr is the design buckling resistance about y, so NEd/dr is the utilisation that drives
        ' the amplification.
        dr = mChiY * mNplRd / mGammaM1

        If mSectionClassification <= 2 Then
            ' Class 1 or 2 uses (λ̄y − 0.2) and a 0.8 cap. Class 3 or 4 uses the elastic 0.6
            ' coefficients below.
            fnkyy1 = mCmy * (1 + (mLambdaBarY - 0.2) * mNed / dr)
            fnkyy2 = mCmy * (1 + 0.8 * mNed / dr)
        Else
            fnkyy1 = mCmy * (1 + 0.6 * mLambdaBarY * mNed / dr)
            fnkyy2 = mCmy * (1 + 0.6 * mNed / dr)
        End If

        ' Math.Min makes the second expression an upper bound once λ̄y exceeds 1.0 (class 1, 2) or
        ' 1.0 again in the elastic form (class 3, 4).
        Return Math.Min(fnkyy1, fnkyy2)

    End Function
    ''' <summary>
    ''' Returns kzz as the smaller of two Cmz expressions based on λ̄z and the z-axis buckling
    ''' utilisation.
    ''' </summary>
    Private Function fnckzz() As Double
        Dim fnkzz1, fnkzz2 As Double
        Dim dr As Double

        dr = mChiZ * mNplRd / mGammaM1

        'minor axis bending
        If mSectionClassification <= 2 Then
            ' A box section uses the same coefficients as kyy. Open sections in class 1 or 2 use
            ' the steeper (2λ̄z − 0.6) form with a 1.4 cap.
            If mS.Shape = "[]" Then
                fnkzz1 = mCmz * (1 + (mLambdaBarZ - 0.2) * mNed / dr)
                fnkzz2 = mCmz * (1 + 0.8 * mNed / dr)
            Else
                ' For example, Cmz = 1, λ̄z = 0.8 and NEd/dr = 0.5 give 1 + 1.0 × 0.5 = 1.5 and 1
                ' + 1.4 × 0.5 = 1.7, so kzz = 1.5.
                fnkzz1 = mCmz * (1 + (2 * mLambdaBarZ - 0.6) * mNed / dr)
                fnkzz2 = mCmz * (1 + 1.4 * mNed / dr)
            End If
        Else
            fnkzz1 = mCmz * (1 + 0.6 * mLambdaBarZ * mNed / dr)
            fnkzz2 = mCmz * (1 + 0.6 * mNed / dr)
        End If

        ' The minimum is returned, as in fnckyy.
        Return Math.Min(fnkzz1, fnkzz2)
    End Function

    ''' <summary>
    ''' Returns kzy from the z-axis utilisation and CmLT. Class 1 or 2 uses the 0.1 coefficient and
    ''' class 3 or 4 uses 0.05. Every expression divides by (CmLT − 0.25).
    ''' </summary>
    Private Function fnckzy() As Double
        Dim fnkzy1, fnkzy2, fnkzy3 As Double
        Dim dr As Double

        dr = mChiZ * mNplRd / mGammaM1


        'class 1 and 2
        If mSectionClassification <= 2 Then

            ' For λ̄z ≥ 0.4, the larger of the two expressions is taken. For example, CmLT = 0.6,
            ' λ̄z = 0.6 and NEd/dr = 0.5 give 1 − 0.1 × 0.6 / 0.35 × 0.5 = 0.914 and 1 − 0.1 /
            ' 0.35 × 0.5 = 0.857, so kzy = 0.914.
            If (mLambdaBarZ >= 0.4) Then
                fnkzy1 = 1 - 0.1 * mLambdaBarZ / (mCmLT - 0.25) * mNed / dr
                fnkzy3 = 1 - 0.1 / (mCmLT - 0.25) * mNed / dr
                fnkzy2 = Math.Max(fnkzy1, fnkzy3)

            Else
                'Lambda bar z < 0.4: the minimum of 0.6 + lambda bar z and the (6.61) term is used.
                'Findlay and Owens (Design for Lateral Torsional Buckling of Short members in Compression)
                'note that this clause is fairly conservative.

                fnkzy1 = 0.6 + mLambdaBarZ
                ' For stocky members the smaller of 0.6 + λ̄z and the λ̄z-based expression is used
                ' instead.
                fnkzy3 = 1 - 0.1 * mLambdaBarZ / (mCmLT - 0.25) * mNed / dr
                fnkzy2 = Math.Min(fnkzy1, fnkzy3)

            End If

        Else
            'Class 3 or 4
            fnkzy1 = 1 - 0.05 * mLambdaBarZ / (mCmLT - 0.25) * mNed / dr
            ' The class 3 or 4 form halves the reduction coefficient but otherwise follows the
            ' class 1 or 2 rule for λ̄z ≥ 0.4.
            fnkzy3 = 1 - 0.05 / (mCmLT - 0.25) * mNed / dr
            fnkzy2 = Math.Max(fnkzy1, fnkzy3)
        End If
        Return fnkzy2
    End Function

    Private Sub C_6_3_2_LTB()
        'This method determines LTB for I sections

        Dim alphaLT, LambdaLTbar, prod1, prden2, LambdaLTbar0, beta, phiLT, cwy, Wy As Double
        Dim Mcr_LTB As Double   'elastic critical moment for LTB
        Dim kf As Double        'X.LT.mod before the limit of 1/LambdaLTbar^2
        Dim f As Double

        AddCalcDetails("6.3.2 Uniform members in bending")
        ' The flag is set to True first so that a value from an earlier run cannot carry over. The
        ' branches below may clear it.
        mLTBcheckIsRequired = True

        ' No LTB length
        If mLb = 0 Then
            'no LTB
            mLTBcheckIsRequired = False
            ' With no LTB length, Mb.Rd is the plastic moment, and the 6.54 ratio is taken against
            ' Mcy.Rd.
            mMbRd = mMplyRd
            AddCalcDetails("Lcr.LTB=0, no LTB check required" & vbNewLine)
            AddWarning("Note: Lcr.LTB = 0")
            mIR6_54 = mMyed / mMcyRd
        Else
            ' Class 0 (unloaded) falls into the first case and uses Wpl.y. Class 4 uses the
            ' reduced Weff.y set during classification.
            Select Case mSectionClassification
                Case Is <= 2
                    Wy = mS.Wply
                Case 3
                    Wy = mS.Wely
                Case 4
                    Wy = mS.Weffy
            End Select

            'Get Beta constant
            If mIsRolled Then
                'rolled sections
                LambdaLTbar0 = 0.4

                ' Rolled sections use λLT,0 = 0.4 and β = 0.75. Welded sections use λLT,0 = 0.2
                ' and β = 1.0, which reduces 6.57 to the basic curve form.
                beta = 0.75
            Else
                LambdaLTbar0 = 0.2
                beta = 1.0
            End If


            'get Mcr
            Mcr_LTB = M_cr_LTB_F4()


            'Get LambdaLT_bar (6.56)
            LambdaLTbar = Wy * mFy / Mcr_LTB
            LambdaLTbar = (LambdaLTbar) ^ 0.5

            AddCalcDetails(" Mcr = " & Format(Mcr_LTB * mNmmTokNm, "0.00") _
            & "    " & mchrLambda & " bar.LT = " & Format(LambdaLTbar, "0.00"))

            'Test for 6.3.2.2(4)
            If mIs_Use_6322_4 Then
                ' The exemption applies when λ̄LT ≤ λLT,0 or MEd/Mcr ≤ λLT,0². For a rolled
                ' section those limits are 0.4 and 0.16.
                If LambdaLTbar <= LambdaLTbar0 Or _
                    mMyed / Mcr_LTB <= LambdaLTbar0 ^ 2 Then


                    mLTBcheckIsRequired = False
                    AddWarning("6.3.2.2(4) LTB effects may be ignored.")

                    ' When exempt, χLT is taken as 1, so Mb.Rd is the full Wy·fy/γM1.
                    mMbRd = Wy * mFy / mGammaM1
                    AddCalcDetails("6.3.2.2 (4)")

                    If LambdaLTbar <= LambdaLTbar0 Then
                        AddCalcDetails(" " & mchrLambda & " bar.LT =" & Format(LambdaLTbar, "0.00") _
                        & " <= " & LambdaLTbar0 _
                        & "  No LTB check required (X.LT = 1).")
                    End If

                    If mMyed / Mcr_LTB <= LambdaLTbar0 ^ 2 Then
                        AddCalcDetails("My.Ed/Mcr =" & Format(mMyed / Mcr_LTB, "0.00") _
                        & " <= " & Format(LambdaLTbar0 ^ 2, "0.00") _
                        & "   No LTB check required (X.LT = 1).")
                    End If

                Else
                    mLTBcheckIsRequired = True
                    AddCalcDetails("6.3.2.2 (4) test. LTB effects must be considered")
                End If
            Else
                mLTBcheckIsRequired = True
                AddCalcDetails("6.3.2.2 (4) test is not applied")


            End If

            'LTB Checks required
            If mLTBcheckIsRequired Then
                'get alpha factor
                'Table 6.3
                cwy = mS.Depth / mS.Bflange
                If mIsRolled Then
                    If cwy < 2 Then
                        alphaLT = mAlphaLT_b
                    Else
                        alphaLT = mAlphaLT_c
                    End If
                Else
                    If cwy < 2 Then
                        alphaLT = mAlphaLT_c
                    Else
                        alphaLT = mAlphaLT_d
                    End If
                End If

                'Get X_LT (6.57)
                prod1 = 0.5 * (1 + alphaLT * (LambdaLTbar - LambdaLTbar0) + beta * LambdaLTbar ^ 2)

                prden2 = prod1 + Math.Sqrt(prod1 ^ 2 - beta * LambdaLTbar ^ 2)

                ' phiLT holds the reduction factor χLT, not Φ. For the example, χLT = 1 / (0.740 +
                ' √(0.547 − 0.375)) = 0.866.
                phiLT = 1 / prden2 'X.LT

                '6.3.2.3 (2) (6.58)
                f = 1 - 0.5 * (1 - mkcLTB) * (1 - 2 * (LambdaLTbar - 0.8) ^ 2)
                f = Math.Min(f, 1.0)
                kf = Math.Min(phiLT / Math.Min(f, 1.0), 1.0)

                ' χLT.mod is capped at 1 and at 1/λ̄LT². With λ̄LT = 0.707 the second cap is 2 and
                ' does not govern.
                mChiLT = Math.Min(Math.Min(kf, 1.0), 1.0 / LambdaLTbar ^ 2)

                'Get Mb.Rd  (6.55)
                mMbRd = mChiLT * Wy * mFy / mGammaM1

                'Print details
                AddCalcDetails("6.3.2.3 ")
                AddCalcDetails(" " & mchrLambda & "LT.0 =" & Format(LambdaLTbar0, "0.00") _
                       & "     " & mchrBeta & " = " & beta)
                AddCalcDetails(" " & mchralpha & "LT = " & Format(alphaLT, "0.00") _
                       & "      " & mchrPhi & "LT = " & Format(prod1, "0.00"))
                AddCalcDetails(" X_LT = " & Format(phiLT, "0.00"))
                AddCalcDetails(" 6.3.2.3 (2)")
                AddCalcDetails(mchrChi & ".LT.mod = X.LT / f")
                AddCalcDetails(" f = " & Format(f, "0.00") _
                                & "    kc = " & mkcLTB)
                AddCalcDetails(" X_LT.mod = " & mChiLT.ToString("0.00"))

            End If

            'Get My.Ed / Mb.Rd
            mIR6_54 = mMyed / mMbRd

            AddCalcDetails(" Wy = " & Format(Wy, "0.00"))
            AddCalcDetails(" Mb.Rd = " & Format(mMbRd * mNmmTokNm, "0.00"))
            AddCalcDetails(" My.Ed/Mb.Rd = " & Format(mIR6_54, "0.00") & "  (6.54) " & vbNewLine)

            ' The ratio is capped at 99 after it has been printed, so the report can show a larger
            ' value than the getter returns.
            If mIR6_54 > 99 Then
                mIR6_54 = 99
            End If

        End If

    End Sub
    Private Function M_cr_LTB_F1_nu() As Double
        'Basic elastic critical moment (C1 = 1, k = 1, no destabilising load)
        '      Mcr = pi^2 E Iz / L^2 * sqrt(Iw/Iz + L^2 G It / (pi^2 E Iz))

        Dim f2, f3, f4 As Double

        If mLb = 0 Then
            M_cr_LTB_F1_nu = 100 * mMplzRd
        Else
            f2 = mPi ^ 2 * mE_Young * mS.Iminor / mLb ^ 2

            f3 = mS.Iwarping / mS.Iminor

            f4 = mLb ^ 2 * mGshear * mS.Jtorsion / (mPi ^ 2 * mE_Young * mS.Iminor)

            M_cr_LTB_F1_nu = f2 * (f3 + f4) ^ 0.5
        End If

    End Function

    ''' <summary>
    ''' Finds Mb.Rd for channels without computing Mcr directly. It builds λ̄LT =
    ''' (1/√C1)·U·V·D·λ̄z·√βw from the section geometry, runs it through 6.57 with fixed
    ''' coefficients, and back-calculates mMcr from λ̄LT. The caller's αLT values are not used here.
    ''' </summary>
    Private Sub C_LTB_channel_P362()
        ' LTB for channel sections.  SCI-P362 8.2 Method 3, then 1993-1-1 6.3.2.3

        'Get Wy
        Dim Wy As Double
        ' As in C_6_3_2_LTB, class 0 to 2 use Wpl.y, class 3 uses Wel.y and class 4 uses Weff.y.
        Select Case mSectionClassification
            Case Is <= 2
                Wy = mS.Wply
            Case 3
                Wy = mS.Wely
            Case 4
                Wy = mS.Weffy
        End Select

        'minor axis radius of gyration
        Dim radius_y As Double
        ' Minor axis radius of gyration from Iminor and the gross area. It sets the slenderness
        ' L/iz used in λ̄z and in V.
        radius_y = Math.Sqrt(mS.Iminor / mS.Area)

        Dim L_radius_y As Double
        L_radius_y = mLb / radius_y

        'Lambda.1
        Dim lambda1 As Double
        ' λ1 = π√(E/fy). For example, fy = 355 gives π × 24.32 = 76.4, so L/iz = 100 gives λ̄z =
        ' 1.31.
        lambda1 = mPi * Math.Sqrt(mE_Young / mFy)

        Dim lambdaLTbar_z As Double
        lambdaLTbar_z = L_radius_y / lambda1

        'Beta.w
        Dim wfcrit As Double
        ' βw is Wy/Wpl.y: 1 for class 1 or 2 and below 1 for class 3 or 4.
        wfcrit = Wy / mS.Wply

        'U factor
        Dim U_bucle As Double
        U_bucle = fncU_buckle()

        'V factor
        Dim VbracedFlange As Double
        ' V falls as the member gets more slender. For example, L/iz = 100, tf = 10 and h = 200
        ' give (100 × 10 / 200)² = 25, and V = 1 / (1 + 1.25)^0.25 = 0.816.
        VbracedFlange = 1 / (1 + 0.05 * (L_radius_y * mS.Tflange / mS.Depth) ^ 2) ^ 0.25

        Dim lambdaLTbar As Double
        Dim DlipFactor As Double
        Dim kldconditions As String

        ' SCI P362 Table 8.3: D = 1.0 for stabilising loads, 1.2 for destabilising loads
        If mC2LTB <= 0 Then
            ' The sign of C2 stands for the load position: zero or negative gives D = 1.0 and
            ' positive gives D = 1.2, which raises λ̄LT by 20%.
            DlipFactor = 1.0
            kldconditions = " (stabilising load)"
        Else
            DlipFactor = 1.2
            kldconditions = " (de-stabilising load)"
        End If


        'LambdaLT bar
        lambdaLTbar = (1 / Math.Sqrt(mC1LTB)) * U_bucle * VbracedFlange * DlipFactor * lambdaLTbar_z * Math.Sqrt(wfcrit)

        'LTB factors as per 1993-1-1 6.3.2.3

        Dim beta As Double
        ' β, λLT,0 and the 0.76 factor (stored as LambdaLT1 and used as the imperfection factor in
        ' ΦLT) are fixed for channels, whatever the caller's rolled or welded flag.
        beta = 0.75

        Dim LambdaLT0, X_LT, phiLT, PrdenLT, LambdaLT1 As Double 'standard terms
        LambdaLT0 = 0.4
        LambdaLT1 = 0.76

        ' phi.LT (6.57)
        phiLT = 0.5 * (1 + LambdaLT1 * (lambdaLTbar - LambdaLT0) + beta * lambdaLTbar ^ 2)

        PrdenLT = (phiLT + Math.Sqrt(phiLT ^ 2 - beta * lambdaLTbar ^ 2))

        'Get X.LT
        X_LT = 1 / PrdenLT
        ' χLT is capped at 1 and at 1/λ̄LT², as in the general method, but no kc modification is
        ' applied.
        X_LT = Math.Min(X_LT, 1.0)

        'X_LT must also be less than 1 / lambdabar^2
        X_LT = Math.Min(X_LT, 1 / lambdaLTbar ^ 2)

        'LTB resistance moment
        mMbRd = X_LT * Wy * mFy / mGammaM1

        'Elastic critical moment
        mMcr = Wy * mFy / lambdaLTbar ^ 2

        'Print stuff
        mIR6_54 = mMyed / mMbRd

        AddCalcDetails("LTB SCI-P362, 8.2 Method 3 to get " & mchrLambda & "bar.LT then use 1993-1-1 6.3.2.3")
        AddCalcDetails(mchrLambda & " bar.LT = 1/" & mchrSqrt & "(C1) * U * V * D * " & mchrLambda & "bar.z  " & mchrSqrt & "(" & mchrBeta & "w)")
        AddCalcDetails("C1   = " & mC1LTB.ToString("0.00"))
        AddCalcDetails("U    = " & U_bucle.ToString("0.00") & "         V = " & VbracedFlange.ToString("0.00") & "    D = " & DlipFactor & kldconditions)
        AddCalcDetails(mchrBeta & ".w = " & wfcrit.ToString("0.00"))
        AddCalcDetails(mchrLambda & ".bar.LT = " & lambdaLTbar.ToString("0.00"))
        AddCalcDetails("1993-1-1 6.3.2.3")
        AddCalcDetails(mchrBeta & "        = " & beta.ToString("0.00"))
        AddCalcDetails(mchrLambda & ".LT,0 = " & LambdaLT0.ToString("0.00"))
        AddCalcDetails(mchrPhi & ".LT = " & phiLT.ToString("0.00"))
        AddCalcDetails("X.LT = " & X_LT.ToString("0.00"))

        AddCalcDetails("Mb.Rd = " & (mMbRd / mkNmToNmm).ToString("0.00"))
        AddCalcDetails("M.cr = " & (mMcr / mkNmToNmm).ToString("0.00"))
        AddCalcDetails("My.Ed / Mb.Rd = " & Format(mIR6_54, "0.00") & vbNewLine)



    End Sub

    ''' <summary>
    ''' U = (Wpl.y·√(1 − Iz/Iy)/A)^0.5 × (Iz/Iw)^0.25. The square root needs Iminor ≤ Imajor, and
    ''' Iwarping must be nonzero.
    ''' </summary>
    Private Function fncU_buckle() As Double
        'U factor for LTB (SCI P362)

        Dim Vres As Double
        Vres = Math.Sqrt(1 - mS.Iminor / mS.Imajor)

        Dim U_buckl As Double
        U_buckl = (mS.Wply * Vres / mS.Area) ^ 0.5 * (mS.Iminor / mS.Iwarping) ^ 0.25

        Return U_buckl

    End Function

    ''' <summary>
    ''' Elastic critical moment with C1, C2, k and the load applied at the top flange (zg = h/2).
    ''' When C2 = 0 and k = 1 it reduces to C1 times the basic uniform-moment value. A positive
    ''' C2·zg makes it smaller.
    ''' </summary>
    Private Function M_cr_LTB_F4() As Double
        'Elastic critical moment for LTB (SCI P362 8.4), including the destabilising load term
        '      Mcr = C1 pi^2 E Iz / (k L)^2 * [ sqrt((k/kw)^2 Iw/Iz + (k L)^2 G It / (pi^2 E Iz) + (C2 zg)^2) - C2 zg ]

        Dim c1, f2, f3, f4 As Double
        Dim McrNoWarping As Double
        Dim zg As Double = 0

        ' c1 plays the part of the warping end factor kw, fixed at 1 here.
        c1 = 1

        'Load applied at the top flange
        zg = mS.Depth / 2

        If mLb = 0 Then
            ' A zero LTB length returns a large stand-off value of 100 × Mpl.z.Rd. C_6_3_2_LTB
            ' returns before calling this function in that case, so it only matters to other
            ' callers.
            M_cr_LTB_F4 = 100 * mMplzRd
        Else
            ' f2 is the Euler-type factor C1·π²·E·Iz/(kL)². The bracket below adds the warping and
            ' St Venant terms and the squared load-height term under one root, then subtracts
            ' C2·zg.
            f2 = mC1LTB * mPi ^ 2 * mE_Young * mS.Iminor / ((mkLTB * mLb) ^ 2)

            f3 = (mkLTB / c1) ^ 2 * mS.Iwarping / mS.Iminor

            f4 = (mkLTB * mLb) ^ 2 * mGshear * mS.Jtorsion / (mPi ^ 2 * mE_Young * mS.Iminor) + (mC2LTB * zg) ^ 2

            M_cr_LTB_F4 = f2 * ((f3 + f4) ^ 0.5 - mC2LTB * zg)

            'Mcr without the warping term
            McrNoWarping = f2 * Math.Sqrt((mkLTB * mLb) ^ 2 * mGshear * mS.Jtorsion / (mPi ^ 2 * mE_Young * mS.Iminor))
        End If

    End Function

    Private Sub C_6_3_1_CompressionBuckling()

        Dim SlendernessLimit As Double
        Dim P_critEuler_y, P_critEuler_z, P_critT As Double
        Dim rt As Double

        Dim x0, y0 As Double

        AddCalcDetails("6.3 Buckling resistance of members")
        AddCalcDetails("6.3.1 Uniform members in compression")


        'Normal Check 6.3.1.1
        SlendernessLimit = 93.9 * mEpsilon

        'get axial resistance in Y direction and Z direction  (Flexural buckling) (6.47)
        'Y axis
        P_critEuler_y = mPi ^ 2 * mE_Young * mS.Imajor / mLcolY ^ 2
        ' λ̄ = √(Aeff·fy/Ncr). For example, Iy = 1e8 mm⁴ and Lcr = 5000 mm give Ncr = π² × 210000
        ' × 1e8 / 25e6 = 8290 kN. With Aeff = 10000 mm² and fy = 355, λ̄y = √(3550/8290) = 0.654.
        mLambdaBarY = Math.Sqrt(mS.EffArea * mFy / (P_critEuler_y))
        mChiY = chiAxial(mLambdaBarY, "Y")
        mNbyRd = (mChiY * mS.EffArea * mFy) / mGammaM1

        'z axis
        P_critEuler_z = mPi ^ 2 * mE_Young * mS.Iminor / mLcolZ ^ 2
        mLambdaBarZ = Math.Sqrt(mS.EffArea * mFy / (P_critEuler_z))
        mChiZ = chiAxial(mLambdaBarZ, "Z")
        mNbzRd = (mChiZ * mS.EffArea * mFy) / mGammaM1

        'Cl 6.3.1.2 (4) if lambda bar is less than 0.2, buckling may be ignored

        If mIs_Use_6312_4 Then
            'Note UK NA says this clause can be used subject to local validation.

            AddCalcDetails("6.3.1.2(4)")
            ' Buckling is ignored when both λ̄ values are ≤ 0.2 or NEd is under 4% of the smaller
            ' Euler load. The 6.46 ratios are then not written.
            If Math.Max(mLambdaBarY, mLambdaBarZ) <= 0.2 Or mNed / Math.Min(P_critEuler_y, P_critEuler_z) < 0.04 Then
                'No buckling condition.  X.y and X.z set to 1.0
                AddCalcDetails("Buckling effects may be ignored and only cross sectional checks apply.")
                AddCalcDetails("X.y and X.z are set to 1 in Annexe B, table 2.")
                mColBucklingIsRequired = False

                AddWarning("6.3.1.2(4) Col buckling effects ignored")

                ' With the exemption, both axes get the squash resistance Aeff·fy/γM1.
                mNbyRd = mS.EffArea * mFy / mGammaM1
                mNbzRd = mNbyRd

                'print results
                AddCalcDetails(mchrLambda & " bar.y = " & mLambdaBarY.ToString("0.00") _
                & "    " & mchrLambda & " bar.z = " & mLambdaBarZ.ToString("0.00"))
                AddCalcDetails(" Ncr.y = " & Format(P_critEuler_y * mNTokN, "0.00") _
                        & "   Ncr.z = " & Format(P_critEuler_z * mNTokN, "0.00"))
                AddCalcDetails("N.Ed / Ncr.y = " & Format(mNed / P_critEuler_y, "0.00") _
                        & "   N.Ed / Ncr.z = " & Format(mNed / P_critEuler_z, "0.00"))
                AddCalcDetails(" Nby.Rd = " & Format(mNbyRd * mNTokN, "0.00"))
                AddCalcDetails(" Nbz.Rd = " & Format(mNbzRd * mNTokN, "0.00"))
                AddCalcDetails(" ")

            Else

                'Column buckling effects may not be ignored.

                mColBucklingIsRequired = True


                AddCalcDetails("Column buckling effects may not be ignored.")
                AddCalcDetails(" Lcr.y = " & Format(mLcolY, "0.00") _
                        & ".   Lcr.z = " & Format(mLcolZ, "0.00"))
                AddCalcDetails(" Ncr.y = " & Format(P_critEuler_y * mNTokN, "0.00") _
                        & "   Ncr.z = " & Format(P_critEuler_z * mNTokN, "0.00"))
                AddCalcDetails(" " & mchrLambda & " bar(y) = " & Format(mLambdaBarY, "0.00") _
                        & ".   " & mchrLambda & " bar(z) = " & Format(mLambdaBarZ, "0.00"))
                AddCalcDetails(" X (y) = " & Format(mChiY, "0.00") _
                        & "    X (z) = " & Format(mChiZ, "0.00"))
                AddCalcDetails(" Nby.Rd = " & Format(mNbyRd * mNTokN, "0.00") _
                & ".   N.Ed / Nby.Rd = " & (mNed / mNbyRd).ToString("0.00") & "   (6.46)")

                AddCalcDetails(" Nbz.Rd = " & Format(mNbzRd * mNTokN, "0.00") _
                & ".   N.Ed / Nbz.Rd = " & (mNed / mNbzRd).ToString("0.00") & "   (6.46)")
                AddCalcDetails(" ")

                mIR6_46_Y = mNed / mNbyRd
                mIR6_46_Z = mNed / mNbzRd

            End If
        Else
            'consider buckling effects

            mColBucklingIsRequired = True


            AddCalcDetails("6.3.1.2(4) test is not applied")
            AddCalcDetails(" Lcr.y = " & Format(mLcolY, "0.00") _
                  & ".   Lcr.z = " & Format(mLcolZ, "0.00"))
            AddCalcDetails(" Ncr.y = " & Format(P_critEuler_y * mNTokN, "0.00") _
                    & "   Ncr.z = " & Format(P_critEuler_z * mNTokN, "0.00"))
            AddCalcDetails(" " & mchrLambda & " bar(y) = " & Format(mLambdaBarY, "0.00") _
                    & ".   " & mchrLambda & " bar(z) = " & Format(mLambdaBarZ, "0.00"))
            AddCalcDetails(" X (y) = " & Format(mChiY, "0.00") _
                    & "    X (z) = " & Format(mChiZ, "0.00"))
            AddCalcDetails(" Nby.Rd = " & Format(mNbyRd * mNTokN, "0.00") _
                & ".   N.Ed / Nby.Rd = " & (mNed / mNbyRd).ToString("0.00") & "   (6.46)")

            AddCalcDetails(" Nbz.Rd = " & Format(mNbzRd * mNTokN, "0.00") _
                & ".   N.Ed / Nbz.Rd = " & (mNed / mNbzRd).ToString("0.00") & "   (6.46)")
            AddCalcDetails(" ")

            mIR6_46_Y = mNed / mNbyRd
            mIR6_46_Z = mNed / mNbzRd
        End If

        'check for torsional buckling or torsional - flexural buckling
        'for I or channel sections only.

        Select Case mS.Shape
            Case "I"
                x0 = 0
                y0 = 0
            Case "["
                'Distance between centroid and shear centre is y0 = ybar + Eo
                'mS.AISCtorsion_Eo is measured from the web centreline.
                x0 = 0
                ' The channel shear centre offset adds ybar to Eo and subtracts half the web
                ' thickness, because Eo is measured from the web centreline.
                y0 = mS.AISCtorsion_Eo + mS.ybar - mS.tweb / 2
        End Select

        If mS.Shape = "I" Or mS.Shape = "[" Then

            'polar radius of gyration about the shear centre
            rt = Math.Sqrt(mS.rmajor ^ 2 + mS.rminor ^ 2 + x0 ^ 2 + y0 ^ 2)

            'elastic torsional buckling force
            P_critT = 1 / (rt ^ 2) * (mGshear * mS.Jtorsion + mPi ^ 2 * mE_Young * mS.Iwarping / mLcrT ^ 2)

            'slenderness ratio
            mLambdabarT = Math.Sqrt((mS.EffArea * mFy) / (P_critT))

            'Get axial resistance in torsion.

            AddCalcDetails("6.3.1.4 Slenderness for torsional and torsional-flexural buckling")
            ' Torsional buckling reuses the z-axis buckling curve of the section.
            mChiT = chiAxial(mLambdabarT, "Z")
            mNbtRd = (mChiT * mS.EffArea * mFy) / mGammaM1

            AddCalcDetails(" Lcr.T = " & Format(mLcrT, "0.00"))
            AddCalcDetails(" Ncr.T = " & Format(P_critT * mNTokN, "0.00"))
            AddCalcDetails(" " & mchrLambda & " bar(T) = " & Format(mLambdabarT, "0.00"))
            AddCalcDetails(" X (T) = " & Format(mChiT, "0.00"))
            AddCalcDetails(" Nbt.Rd = " & Format(mNbtRd * mNTokN, "0.00"))

            ' This ratio is stored and printed but has no getter.
            mIR6_314_torsion = mNed / mNbtRd
            AddCalcDetails(" N.Ed / Nbt.Rd = " & mIR6_314_torsion.ToString("0.00"))

        Else
            'RHS etc

            AddCalcDetails("6.3.1.4 Slenderness for torsional and torsional-flexural buckling")
            AddCalcDetails("is not considered. Section is closed.")
        End If
        AddCalcDetails(" ")

        Exit Sub

    End Sub
    ''' <summary>
    ''' Reduction factor χ from 6.49. The imperfection factor comes from the curve letter returned
    ''' by AxialBucklingCurve. For example, λ̄ = 0.654 on curve b (α = 0.34) gives Φ = 0.5 × (1 +
    ''' 0.154 + 0.428) = 0.791 and χ = 1 / (0.791 + √(0.626 − 0.428)) = 0.809.
    ''' </summary>
    Private Function chiAxial(ByVal lambdabar As Double, ByVal axis As String) As Double

        'This calculates the column buckling reduction factor

        Dim alpha As Double

        'get the imperfection factor (alpha) (Table 6.1)
        Dim strAxialBucklingCurve As String
        strAxialBucklingCurve = AxialBucklingCurve(axis)

        ' UCase lets lower-case curve letters match. An empty or unknown letter shows a message
        ' box and leaves α at 0.
        Select Case UCase(strAxialBucklingCurve)
            Case "A0"
                alpha = 0.13
            Case "A"
                alpha = 0.21
            Case "B"
                alpha = 0.34
            Case "C"
                alpha = 0.49
            Case "D"
                alpha = 0.76
            Case Else
                MsgBox("chiAxial, alpha not set")
        End Select

        'Get phi (6.49)
        Dim phiAxial As Double
        phiAxial = 0.5 * (1 + alpha * (lambdabar - 0.2) + lambdabar ^ 2)

        'Get chi (6.49)
        Dim chi As Double
        chi = 1 / (phiAxial + (phiAxial ^ 2 - lambdabar ^ 2) ^ 0.5)

        Dim s As String
        s = " buckling about " & axis & "    curve " & strAxialBucklingCurve
        ' The curve line is appended before the caller prints its λ̄ and χ lines, so in the report
        ' it appears above them.
        AddCalcDetails(s)


        ' The cap at 1 matters for λ̄ below 0.2, where 6.49 would otherwise give χ slightly above
        ' 1.
        Return Math.Min(chi, 1.0)

    End Function
    ''' <summary>
    ''' Picks the buckling curve letter from the shape, rolled or welded flag, buckling axis, h/b,
    ''' flange thickness and fy. fy ≥ 460 moves rolled I, rolled box and CHS sections to the better
    ''' curve.
    ''' </summary>
    Private Function AxialBucklingCurve(ByVal axis As String) As String

        'This returns curve A0, A, B, C or D, see Eurocode 1993-1-1 table 6.2

        Dim cHotRolled As Boolean = True
        Dim ReturnString As String = ""

        Select Case mS.Shape
            Case "I"
                'H and I sections
                Select Case mIsRolled
                    Case False
                        'welded sections
                        If axis = "Y" Then
                            If mS.Tflange <= 40 Then
                                ReturnString = "B"
                            Else
                                ReturnString = "C"
                            End If
                        ElseIf axis = "Z" Then
                            If mS.Tflange <= 40 Then
                                ReturnString = "C"
                            Else
                                ReturnString = "D"
                            End If
                        End If
                    Case cHotRolled
                        'rolled sections
                        If axis = "Y" Then
                            If mS.Depth / mS.Bflange > 1.2 Then
                                If mS.Tflange <= 40 Then
                                    If mFy >= 460 Then
                                        ReturnString = "A0"
                                    Else
                                        ReturnString = "A"
                                    End If
                                Else
                                    If mFy >= 460 Then
                                        ReturnString = "A"
                                    Else
                                        ReturnString = "B"
                                    End If
                                End If
                            Else
                                If mS.Tflange <= 100 Then
                                    If mFy >= 460 Then
                                        ReturnString = "A"
                                    Else
                                        ReturnString = "B"
                                    End If
                                Else
                                    If mFy >= 460 Then
                                        ReturnString = "C"
                                    Else
                                        ReturnString = "D"
                                    End If
                                End If
                            End If
                        ElseIf axis = "Z" Then
                            If mS.Depth / mS.Bflange > 1.2 Then
                                If mS.Tflange <= 40 Then
                                    If mFy >= 460 Then
                                        ReturnString = "A0"
                                    Else
                                        ReturnString = "B"
                                    End If
                                Else
                                    If mFy >= 460 Then
                                        ReturnString = "A"
                                    Else
                                        ReturnString = "C"
                                    End If
                                End If
                            Else
                                If mS.Tflange <= 100 Then
                                    If mFy >= 460 Then
                                        ReturnString = "A"
                                    Else
                                        ReturnString = "C"
                                    End If
                                Else
                                    If mFy >= 460 Then
                                        ReturnString = "C"
                                    Else
                                        ReturnString = "D"
                                    End If
                                End If
                            End If
                        End If

                End Select
            Case "[]"
                ' Rolled boxes use a or a0 whatever the axis. Welded boxes use c when the relevant
                ' plate slenderness is below 30 and b otherwise.
                If mIsRolled Then
                    If mFy >= 460 Then
                        ReturnString = "A0"
                    Else
                        ReturnString = "A"
                    End If
                Else
                    Select Case axis
                        Case "Y"
                            If mS.Bflange / mS.Tflange < 30 Then
                                ReturnString = "C"
                            Else
                                ReturnString = "B"
                            End If
                        Case "Z"
                            If mS.Depth / mS.tweb < 30 Then
                                ReturnString = "C"
                            Else
                                ReturnString = "B"
                            End If
                    End Select
                End If
            Case "["
                ' Channels always use curve c, for both axes and for the torsional check.
                ReturnString = "C"
            Case "O"
                If mFy >= 460 Then
                    ReturnString = "A0"
                Else
                    ReturnString = "A"
                End If

            Case Else
                ' An unrecognised shape returns an empty string after the message box, and
                ' chiAxial then reports that α is not set.
                MsgBox("Axialbucklingcurve, fall through")
        End Select

        Return ReturnString

    End Function

    ''' <summary>
    ''' Sets the Z and Y high shear factors 1 − ρ with ρ = (2V/Vpl − 1)² when V/Vpl ≥ 0.5, with a
    ''' floor of 0.01. CodeCheck first calls it silently to set the factors, then calls it again to
    ''' print. For example, V/Vpl = 0.75 gives ρ = 0.25 and a factor of 0.75, and V/Vpl = 1 gives ρ
    ''' = 1, floored to 0.01.
    ''' </summary>
    Private Sub C_6_2_8_BendingAndShear(Optional ByVal PrintIt As Boolean = True)

        Dim Vz_Ed, Vy_Ed As Double
        Dim s As String
        Dim Av, Vplrd, prho, VplRatio As Double

        If PrintIt Then
            s = "6.2.8 Bending and shear"
            AddCalcDetails(s)
        End If

        '*************************************************************************
        'Z axis shear

        Vz_Ed = Math.Abs(mVzEd)
        Av = ShearAreaAvZ()
        ' Vplrd here is a local value, Av·fy/√3, used only for the ratio that decides whether
        ' shear is high.
        Vplrd = Av * mFy / Math.Sqrt(3)

        'Get rho  (6.29)
        prho = (2 * Vz_Ed / Vplrd - 1) ^ 2
        VplRatio = Vz_Ed / Vplrd

        If PrintIt Then
            s = "Check shear in Z direction.  VplzRd = " & (Vplrd * mNTokN).ToString("0.00") _
            & "   " & mchrRho & "= " & prho.ToString("0.00")
            AddCalcDetails(s)
        End If

        'Get new Fy for axial and bending checks for high shear
        If PrintIt Then
            s = "VzEd / VplzRd < " & VplRatio.ToString("0.00")
            AddCalcDetails(s)
        End If

        ' Below half the plastic shear resistance, the factor stays 1 and fy is not reduced for
        ' Mcy.Rd.
        If Vz_Ed / Vplrd < 0.5 Then
            mHighShearFactorZ = 1
            If PrintIt Then
                s = "VzEd / VplzRd < " & VplRatio.ToString("0.00") & "  < 0.5  Fy is not reduced for McyRd"
                AddCalcDetails(s)
            End If
        Else

            If PrintIt Then
                s = "Z direction shear. VzEd / VplzRd = " & VplRatio.ToString("0.00") _
                & "   " & mchrRho & "= " & prho.ToString("0.00")
                AddCalcDetails(s)
            End If

            mHighShearFactorZ = 1 - prho
            ' The floor keeps the factor positive. It is used as a multiplier on fy and, through
            ' Mcy.Rd, in ratios as a divisor.
            If mHighShearFactorZ <= 0 Then mHighShearFactorZ = 0.01
            If PrintIt Then
                s = "Note. High shear reduces Mcy.Rd to " & mHighShearFactorZ.ToString("0.00") & " Mcy.Rd" & vbNewLine
                AddCalcDetails(s)
            End If
        End If

        '*************************************************************************
        'Y axis shear

        Vy_Ed = Math.Abs(mVyEd)
        ' Y shear uses the flange shear area from ShearAreaAvY, and its factor reduces fy for
        ' Mcz.Rd.
        Av = ShearAreaAvY()
        Vplrd = Av * mFy / Math.Sqrt(3)

        'Get rho  (6.29)
        prho = (2 * Vy_Ed / Vplrd - 1) ^ 2
        VplRatio = Vy_Ed / Vplrd

        If PrintIt Then
            s = "Check shear in Y direction.  VplyRd = " & (Vplrd * mNTokN).ToString("0.00") _
            & "   " & mchrRho & "= " & prho.ToString("0.00")
            AddCalcDetails(s)
        End If

        If PrintIt Then
            s = "VzEd / VplzRd < " & VplRatio.ToString("0.00")
            AddCalcDetails(s)
        End If

        If Vy_Ed / Vplrd < 0.5 Then
            mHighShearFactorY = 1
            If PrintIt Then
                s = "VyEd / VplyRd < " & VplRatio.ToString("0.00") & "  < 0.5. Fy is not reduced for MczRd"
                AddCalcDetails(s)
            End If
        Else

            If PrintIt Then
                s = "Y direction shear. VyEd / VplyRd = " & VplRatio.ToString("0.00") _
                & "   " & mchrRho & "= " & prho.ToString("0.00")
                AddCalcDetails(s)
            End If

            mHighShearFactorY = 1 - prho
            If mHighShearFactorY <= 0 Then mHighShearFactorY = 0.01
            If PrintIt Then
                s = "Note. High shear reduces Mcz.Rd to " & mHighShearFactorY.ToString("0.00") & " Mcz.Rd" & vbNewLine
                AddCalcDetails(s)
            End If
        End If

        ' This blank line is added even on the silent call.
        AddCalcDetails("")
    End Sub
    ''' <summary>
    ''' Cross-section resistances, with fy scaled by the axial and shear factors set earlier. Fy_Y_new
    ''' (Mcy.Rd) takes the Z shear factor and Fy_Z_new (Mcz.Rd) the Y shear factor.
    ''' </summary>
    Private Sub C_6_2_ResistanceOfCrossSections()
        'Fy reduced for high shear and high axial load
        Dim Fy_Z_new, Fy_Y_new As Double

        ' The existing summary gives the axis pairing. Because both factors multiply fy, the shear
        ' and axial reductions compound: for example, 0.75 for shear and 0.8 for axial give
        ' 0.6·fy.
        Fy_Z_new = mFy * mHighAxialFactorZ * mHighShearFactorY
        Fy_Y_new = mFy * mHighAxialFactorY * mHighShearFactorZ

        '************************************************************************************************************

        '6.2.3 Tension
        'Npl.Rd (6.6)
        mNtRd = mS.Area * mFy / mGammaM0

        'Get N.Ed / N.T.Rd IR
        mIR6_5 = Math.Abs(mNed) / mNtRd
        ' The tension ratio uses |NEd| and is computed for any sign, but it is printed only when
        ' NEd is negative.
        If mIR6_5 > 99 Then mIR6_5 = 99
        If mNed < 0 Then

        End If

        '************************************************************************************************************

        '6.2.4 Compression
        'Nc.Rd (6.10) using the effective area
        mNcRd = mS.EffArea * mFy / mGammaM0
        ' Npl.Rd is reset to Nc.Rd on the effective area. Eq_6_2, Eq_6_41 and the 6.3.3 k
        ' functions all read this value.
        mNplRd = mNcRd

        ' The compression ratio is likewise stored for every load sign and printed only for
        ' compression.
        mIR6_9 = Math.Abs(mNed) / mNcRd


        If mIR6_9 > 99 Then mIR6_9 = 99

        '************************************************************************************************************

        '6.2.5 Bending moment (6.13) Mc.Rd = W * fy / GammaM0
        'Class 4 sections use effective section moduli (6.15)

        mMczRd = mS.Wplz * Fy_Z_new / mGammaM0
        ' The plastic minor axis moment also carries the reduced fy, so Mpl.z.Rd is not the
        ' unreduced plastic moment.
        mMplzRd = mS.Wplz * Fy_Z_new / mGammaM0

        ' Mpl.y.Rd, with its reduced fy, is the Mb.Rd fallback when the LTB length is zero.
        mMplyRd = mS.Wply * Fy_Y_new / mGammaM0

        ' Class 1 or 2 uses the plastic modulus. Any other class, including 0, uses Weffy, which
        ' equals Wely unless the class 4 routine reduced it.
        Select Case mSectionClassMajor
            Case 1, 2
                mMcyRd = mS.Wply * Fy_Y_new / mGammaM0
            Case Else
                mMcyRd = mS.Weffy * Fy_Y_new / mGammaM0
        End Select

        Select Case mSectionClassMinor
            Case 1, 2
                mMczRd = mS.Wplz * Fy_Z_new / mGammaM0
            Case Else
                mMczRd = mS.Weffz * Fy_Z_new / mGammaM0
        End Select

        ' Each 6.12 ratio uses the signed moment, so a negative moment gives a negative ratio.
        mIR6_12_Y = mMyed / mMcyRd
        If mIR6_12_Y > 99 Then mIR6_12_Y = 99

        mIR6_12_Z = mMzed / mMczRd
        If mIR6_12_Z > 99 Then mIR6_12_Z = 99

        ' Mn.Rd starts equal to Mc.Rd, which already contains the axial factor through Fy_Y_new
        ' and Fy_Z_new. The fncMn functions only set factors and never write these fields.
        mMnyRd = mMcyRd
        mMnzRd = mMczRd

        ' Eq_6_2 fills mIR1 to mIR3 before they are printed below.
        Call Eq_6_2()
        AddCalcDetails("6.2 Resistance of cross-sections")
        AddCalcDetails("Fy adjusted for high shear and axial effects. See 6.2.8 and 6.2.9 for details")
        AddCalcDetails("Fy_Y = " & Fy_Y_new.ToString("0.00") _
        & "    Fy_Z = " & Fy_Z_new.ToString("0.00"))
        AddCalcDetails(" ")
        AddCalcDetails("6.2.1 General")
        AddCalcDetails("6.2.1(7) Yield check, conservative approximation.")


        AddCalcDetails("Npl.Rd = " & (mNplRd * mNTokN).ToString("0.00") _
                & "    Mcy.Rd = " & (mMcyRd * mNmmTokNm).ToString("0.00") _
                & "    Mcz.Rd = " & (mMczRd * mNmmTokNm).ToString("0.00"))
        AddCalcDetails("N.Ed / N.Rd = " & mIR1.ToString("0.00") _
                & "    My.Ed / My.Rd = " & mIR2.ToString("0.00") _
                & "   Mz.Ed / Mz.Rd = " & mIR3.ToString("0.00"))
        AddCalcDetails("Sum IR  = " & Format(mIR1 + mIR2 + mIR3, "0.00"))
        AddCalcDetails(" ")

        '6.2.3 Tension
        AddCalcDetails("6.2.3 Tension")
        AddCalcDetails(" Nt.Rd = " & Format(mNtRd * mNTokN, "0.00"))
        If mNed < 0 Then
            AddCalcDetails(" N.Ed / Nt.Rd = " & Format(mIR6_5, "0.00") & "  (6.5)")
        End If

        AddCalcDetails(" ")

        '6.2.4 Compression
        AddCalcDetails("6.2.4 Compression")
        AddCalcDetails(" Nc.Rd = " & Format(mNcRd * mNTokN, "0.00"))
        If mNed > 0 Then
            AddCalcDetails(" N.Ed / Nc.Rd = " & mIR6_9.ToString("0.00") & "  (6.9)")
        End If

        AddCalcDetails(" ")

        '6.2.5 Bending moment
        AddCalcDetails("6.2.5 Bending moment")
        AddCalcDetails("McyRd = " & Format(mMcyRd * mNmmTokNm, "0.00") _
        & "      MyEd / McyRd = " & mIR6_12_Y.ToString("0.00") & "   (6.12)")
        AddCalcDetails("MczRd = " & Format(mMczRd * mNmmTokNm, "0.00") _
        & "      MzEd / MczRd = " & mIR6_12_Z.ToString("0.00") & "   (6.12)")
        AddCalcDetails(" ")

    End Sub

    Private Sub C_6_2_9_BendingAndAxialForce()

        Dim Axial As Double


        AddCalcDetails("6.2.9 Bending and axial force")

        ' Class 0 to 2 use the plastic 6.41 check. Class 3 and 4 compare the summed elastic stress
        ' magnitudes with fy.
        Select Case mSectionClassification
            Case Is <= 2
                Dim x As Integer

                'reduced plastic moments (6.31)
                x = fncMny_Rd()
                x = fncMnz_Rd()

                AddCalcDetails("Section class = 1 or 2.   ")
                AddCalcDetails(" Mny.Rd = " & Format(mMnyRd * mNmmTokNm, "0.00") _
                       & "    MyEd / MnyRd = " & (mMyed / mMnyRd).ToString("0.00") _
                       & "   (6.31)")
                AddCalcDetails(" Mnz.Rd = " & Format(mMnzRd * mNmmTokNm, "0.00") _
                       & "    MzEd / MnzRd = " & (mMzed / mMnzRd).ToString("0.00") _
                       & "   (6.31)")

                AddCalcDetails("6.2.9.1(6)")
                Eq_6_41()
                AddCalcDetails(" My IR = " & Format(mIR21, "0.000"))
                AddCalcDetails(" Mz IR = " & Format(mIR22, "0.000"))
                AddCalcDetails("Sum IR = " & (mIR21 + mIR22).ToString("0.00") & "  (6.41)")

            Case 3
                ' This sum is only for printing. Eq_6_42 recomputes it to set mIR21.
                Axial = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
                Eq_6_42()
                AddCalcDetails("Section class = 3.  Use (6.42)")
                AddCalcDetails(mchrSigma & "x.Ed = " & Axial.ToString("0.00") _
                        & "    " & mchrSigma & " / fy = " & mIR21.ToString("0.00") & "  (6.42)")
            Case 4
                Axial = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
                Eq_6_43()
                AddCalcDetails("Section class = 4.  Use (6.43)")
                AddCalcDetails(mchrSigma & "x.Ed = " & Axial.ToString("0.00") _
                        & "    " & mchrSigma & " / fy = " & mIR21.ToString("0.00") & "  (6.42)")

        End Select


        AddCalcDetails(" ")
        Exit Sub


    End Sub
    Private Sub C_6_2_Verifications_nu()
        'Cl 6.2.1 (7) yield check

        AddCalcDetails("6.2.1 General.")
        AddCalcDetails("Check yield state equations")

        Eq_6_2()

        AddCalcDetails("")

    End Sub
    Private Sub C_2_10_BendingShearAxialForce()

        '6.2.10 High shear and high axial loads reduce the cross section resistance moments.
        'The reduction factors are calculated in 6.2.8 and 6.2.9.
        AddCalcDetails("6.2.10 Bending, shear and axial force")
        ' This step only reports the factors set earlier. For example, a high shear factor of 0.75
        ' prints as "reduced by 25.00 %".
        AddCalcDetails("The resistance moments McyRd and MczRd can be affected by high shear or high axial load.")
        AddCalcDetails("Shear effects:")

        If mHighShearFactorY = 1 Then
            AddCalcDetails("Mcz.Rd is not reduced by high Y direction shear")
        Else
            AddCalcDetails("Mcz.Rd is reduced by " & ((1 - mHighShearFactorY) * 100).ToString("0.00") & " %")
        End If

        If mHighShearFactorZ = 1 Then
            AddCalcDetails("Mcy.Rd is not reduced by high Z direction shear")
        Else
            AddCalcDetails("Mcy.Rd is reduced by " & ((1 - mHighShearFactorZ) * 100).ToString("0.00") & " %")
        End If

        AddCalcDetails("Axial effects:")
        If mHighAxialFactorY = 1 Then
            AddCalcDetails("Mcy.Rd is not reduced by high axial load")
        Else
            AddCalcDetails("Mcy.Rd is reduced by " & ((1 - mHighAxialFactorY) * 100).ToString("0.00") & " %")
        End If
        If mHighAxialFactorZ = 1 Then
            AddCalcDetails("Mcz.Rd is not reduced by high axial load")
        Else
            AddCalcDetails("Mcz.Rd is reduced by " & ((1 - mHighAxialFactorZ) * 100).ToString("0.00") & " %")
        End If
        AddCalcDetails("")
    End Sub
    Private Sub Eq_6_44_old()
        '(6.44)

        mIR21 = Math.Abs(mNed) / (mS.EffArea * mFy)
        mIR22 = (mMyed + Math.Abs(mNed) * mEny) / mMcyRd  '(6.31)
        mIR23 = (mMzed + Math.Abs(mNed) * mEnz) / (mS.Weffz * mFy)

        If mIR21 > 99.99 Then mIR21 = 99.99
        If mIR22 > 99.99 Then mIR22 = 99.99
        If mIR23 > 99.99 Then mIR23 = 99.99

    End Sub
    ''' <summary>
    ''' Class 4 stress check: (|σN| + |σMy| + |σMz|)/fy, from the gross-section elastic stresses in
    ''' ElasticStresses. For example, 100 + 150 + 50 = 300 N/mm² with fy = 355 gives 0.845.
    ''' </summary>
    Private Sub Eq_6_43()
        'Class 4 use 6.43 (elastic stresses on the effective section)

        Dim fxEd As Double

        fxEd = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
        mIR21 = fxEd / mFy

        If mIR21 > 99.99 Then mIR21 = 99.99
    End Sub
    ''' <summary>
    ''' Same sum-of-stresses ratio as the class 4 case, capped at 99.99.
    ''' </summary>
    Private Sub Eq_6_42()

        ' Class 3 use 6.42
        Dim fxEd As Double

        fxEd = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
        mIR21 = fxEd / mFy

        If mIR21 > 99.99 Then mIR21 = 99.99


    End Sub
    ''' <summary>
    ''' Biaxial plastic check 6.41 as two separate terms: (|My|/Mny.Rd)^α in mIR21 and
    ''' (|Mz|/Mnz.Rd)^β in mIR22. Their sum is the utilisation.
    ''' </summary>
    Private Sub Eq_6_41()

        Dim nn, aalpha1, BetaBeta1 As Double
        Dim M_top, M_bottom, MRatio As Double
        mIR21 = 0.0
        mIR22 = 0.0
        mIR23 = 0.0


        Dim local_mNed As Double = Math.Abs(mNed)

        ' n uses the Npl.Rd set in the resistance step (Aeff·fy/γM0).
        nn = local_mNed / mNplRd

        'alpha and beta as per 6.2.9.1(6)
        Select Case mS.Shape
            Case "I"
                aalpha1 = 2
                BetaBeta1 = Math.Max(1, 5 * nn)
            Case "["
                aalpha1 = 2
                BetaBeta1 = Math.Max(1, 5 * nn)
            Case "[]"
                ' For boxes, α = β = 1.66/(1 − 1.13n²), capped at 6. For example, n = 0.3 gives
                ' 1.66 / 0.898 = 1.85.
                aalpha1 = Math.Min(6, (1.66 / (1 - 1.13 * nn ^ 2)))
                BetaBeta1 = aalpha1
            Case "O"
                ' A CHS uses α = β = 2, which makes the check a circle in the My–Mz plane.
                aalpha1 = 2
                BetaBeta1 = 2
        End Select

        AddCalcDetails("Eq 6.41   n = " & Format(nn, "0.000") _
        & ".     " & mchralpha & " = " & Format(aalpha1, "0.000") _
        & "    " & mchrBeta & " = " & Format(BetaBeta1, "0.000"))
        AddCalcDetails("My.Ed = " & (mMyed * mNmmTokNm).ToString("0.00") & "      Mn.y.Rd = " & (mMnyRd * mNmmTokNm).ToString("0.00"))
        AddCalcDetails("Mz.Ed = " & (mMzed * mNmmTokNm).ToString("0.000") & "      Mn.z.Rd = " & (mMnzRd * mNmmTokNm).ToString("0.00"))

        'Y axis
        If mMnyRd <= 0 Then
            ' A zero or negative reduced resistance sets the term to 99 instead of dividing.
            mIR21 = 99
            AddCalcDetails("My term. Mny.Ed <= 0")
        Else
            M_top = Math.Abs(mMyed)
            M_bottom = mMnyRd
            MRatio = M_top / M_bottom
            mIR21 = (MRatio) ^ aalpha1
            AddCalcDetails("My term = " & Format(MRatio, "0.000") _
            & ".   (My term )^ " & mchralpha & " = " & Format(mIR21, "0.000"))
        End If

        If mMnzRd <= 0 Then
            mIR22 = 99
            AddCalcDetails("Mz term. Mnz.Ed <= 0")
        Else
            M_top = Math.Abs(mMzed)
            M_bottom = mMnzRd
            MRatio = M_top / M_bottom
            mIR22 = (MRatio) ^ BetaBeta1
            AddCalcDetails("Mz term = " & Format(MRatio, "0.000") _
            & ".   (Mz term )^ " & mchrBeta & " = " & Format(mIR22, "0.000"))
        End If

        If mIR21 > 99.99 Then mIR21 = 99.99
        If mIR22 > 99.99 Then mIR22 = 99.99
        ' mIR23 is always 0 after this method, because 6.41 has only two terms.
        mIR23 = 0


    End Sub
    ''' <summary>
    ''' Simplified 6.2.1(7) check. Dividing Mc.Rd by the high axial factor removes the axial
    ''' reduction, because axial force has its own term here. For example, Mcy.Rd = 300 kNm with a
    ''' factor of 0.8 gives a denominator of 375 kNm. The shear reduction stays in.
    ''' </summary>
    Private Sub Eq_6_2()

        'Y, Z axis resistance moments without the high axial load reduction
        Dim dr_y As Double = mMcyRd / mHighAxialFactorY
        Dim dr_z As Double = mMczRd / mHighAxialFactorZ

        '6.2.1(7) Simplified version
        mIR1 = Math.Abs(mNed) / mNplRd    '(6.2)
        mIR2 = Math.Abs(mMyed) / dr_y      '(6.12)
        mIR3 = Math.Abs(mMzed) / dr_z      '(6.12)

        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
        AddCalcDetails("")


    End Sub
    Private Function fncMny_Rd(Optional ByVal PrintIt As Boolean = True) As Double
        'Returns the reduction factor for M.N.y.Rd
        'Cl 6.2.9.1

        Dim aw, d, n, NedAbs As Double
        Dim s As String

        ' d is the clear depth between flanges (h − 2tf), used in the web squash limit of 6.34.
        d = mS.Depth - 2 * mS.Tflange
        NedAbs = Math.Abs(mNed)

        'Get n
        n = NedAbs / mNplRd    '(6.39)

        If PrintIt Then
            s = "M.N.y.Rd"
            AddCalcDetails(s)
        End If

        If PrintIt Then
            s = "Npl.Rd = " & Format(mNplRd * mNTokN, "0.000")
            AddCalcDetails(s)
        End If


        If PrintIt Then
            s = "N.Ed/Npl.Rd = n = " & Format(n, "0.000")
            AddCalcDetails(s)
        End If

        If mS.SectionClass <= 2 Then
            'class 1 or 2
            Select Case mS.Shape
                Case "I", "["
                    'If N.Ed <= 0.25 * Npl.Rd (6.33) and N.Ed <= 0.5 hw tw fy / GammaM0 (6.34) then no reduction of Mpl.y.Rd
                    If NedAbs <= 0.25 * mNplRd And NedAbs <= 0.5 * d * mS.tweb * mFy / mGammaM0 Then
                        mHighAxialFactorY = 1

                        If PrintIt Then
                            s = "6.2.9.1(4)"
                            AddCalcDetails(s)
                        End If
                        If PrintIt Then
                            s = "(6.33) and (6.34) are met. Mpl.y.Rd is not reduced. M.N.y.Rd = Mpl.y.Rd"
                            AddCalcDetails(s)
                        End If
                    Else
                        'get 'a'
                        aw = Math.Min(0.5, ((mS.Area - 2 * mS.Bflange * mS.Tflange) / mS.Area))

                        'Calc MN.y.Rd  (6.36)
                        mHighAxialFactorY = Math.Min(1, (1 - n) / (1 - 0.5 * aw))

                        If PrintIt Then
                            s = "6.2.9.1, (6.36)"
                            AddCalcDetails(s)
                        End If
                        If PrintIt Then
                            s = "a = " & Format(aw, "0.000") _
                            & "   (1-n)/(1-0.5*a) = " & Format((1 - n) / (1 - 0.5 * aw), "0.000")
                            AddCalcDetails(s)
                        End If

                    End If
                Case "[]"
                    'Box section  6.2.9.1 (5)(6.39)

                    If NedAbs <= 0 Then
                        mHighAxialFactorY = 1.0
                    Else
                        'get 'a'
                        aw = Math.Min(0.5, ((mS.Area - 2 * mS.Bflange * mS.Tflange) / mS.Area))

                        'Calc MN.y.Rd  (6.39)
                        mHighAxialFactorY = Math.Min(1, (1 - n) / (1 - 0.5 * aw))

                        If PrintIt Then
                            s = "6.2.9.1, (6.39)"
                            AddCalcDetails(s)
                        End If
                        If PrintIt Then
                            s = "a = " & Format(aw, "0.000") _
                            & "   (1-n)/(1-0.5*aw) = " & mHighAxialFactorY.ToString("0.000")
                            AddCalcDetails(s)
                        End If
                    End If
                Case "O"
                    'CHS
                    If NedAbs <= 0 Then
                        mHighAxialFactorY = 1.0
                    Else
                        ' CHS factor 1.04(1 − n^1.7), capped at 1. For example, n = 0.5 gives 1.04
                        ' × 0.692 = 0.72.
                        mHighAxialFactorY = Math.Min(1, 1.04 * (1 - n ^ 1.7))
                    End If

            End Select
        Else
            'class 3, 4
            mHighAxialFactorY = 1
        End If
        Return mHighAxialFactorY

    End Function
    ''' <summary>
    ''' Sets and returns the minor axis reduction factor from 6.2.9.1. Unlike fncMny_Rd, it is not
    ''' restricted to class 1 or 2, and unlisted shapes get 1.
    ''' </summary>
    Private Function fncMnz_Rd(Optional ByVal PrintIt As Boolean = True) As Double
        'Returns the reduction factor for M.N.z.Rd
        'Cl 6.2.9.1

        Dim aw, af, d, n, NedAbs As Double
        Dim s As String

        d = mS.Depth - 2 * mS.Tflange
        NedAbs = Math.Abs(mNed)

        'Get n
        n = NedAbs / mNplRd    '(6.39)

        If PrintIt Then
            s = "M.N.z.Rd"
            AddCalcDetails(s)
        End If

        If PrintIt Then
            s = "Npl.Rd = " & Format(mNplRd * mNTokN, "0.000")
            AddCalcDetails(s)
        End If


        If PrintIt Then
            s = "N.Ed/Npl.Rd = n = " & Format(n, "0.000")
            AddCalcDetails(s)
        End If

        Select Case mS.Shape
            Case "I", "["
                'I and H sections (6.35)
                If mS.Shape = "I" And NedAbs <= d * mS.tweb * mFy / mGammaM0 Then
                    'no reduction of Mn.Rd required
                    mHighAxialFactorZ = 1
                    If PrintIt Then
                        s = "(6.35) is met. Mpl.z.Rd is not reduced.  M.N.z.Rd = Mpl.z.Rd"
                        AddCalcDetails(s)
                    End If
                Else
                    'get 'a'
                    af = Math.Min(0.5, ((mS.Area - 2 * mS.Bflange * mS.Tflange) / mS.Area))
                    'Test for no reduction of Mpl.z.Rd
                    If n <= af Then
                        mHighAxialFactorZ = 1.0

                        If PrintIt Then
                            s = "6.2.9.1, (6.37)   Mpl.z.Rd is not reduced.  M.N.z.Rd = Mpl.z.Rd"
                            AddCalcDetails(s)
                        End If
                    Else
                        mHighAxialFactorZ = 1.0 - (((n - af) / (1 - af)) ^ 2)

                        If PrintIt Then
                            s = "6.2.9.1, (6.38)"
                            AddCalcDetails(s)
                        End If
                        If PrintIt Then
                            s = "a = " & Format(af, "0.000") _
                            & "  1-[ ((n-a)/(1-a))^2 ] = " & mHighAxialFactorZ.ToString("0.000")
                            AddCalcDetails(s)

                        End If
                    End If
                End If

            Case "[]"
                'Box section  6.2.9.1 (5)(6.40)

                If NedAbs <= 0 Then
                    mHighAxialFactorZ = 1.0
                Else
                    'get 'a'
                    aw = Math.Min(0.5, ((mS.Area - 2 * (mS.Depth - 2 * mS.Tflange) * mS.tweb) / mS.Area))

                    mHighAxialFactorZ = Math.Min(1, (1 - n) / (1 - 0.5 * aw))

                    If PrintIt Then
                        s = "6.2.9.1, (6.39)"
                        AddCalcDetails(s)
                    End If
                    If PrintIt Then
                        s = "a = " & Format(aw, "0.000") _
                        & "   (1-n)/(1-0.5*af) = " & mHighAxialFactorZ.ToString("0.000")
                        AddCalcDetails(s)
                    End If
                End If

            Case "O"
                'CHS
                If NedAbs <= 0 Then
                    mHighAxialFactorZ = 1.0
                Else
                    ' The minor axis CHS factor omits the 1.04 multiplier used for the major axis.
                    mHighAxialFactorZ = Math.Min(1, 1 - n ^ 1.7)
                End If

            Case Else
                mHighAxialFactorZ = 1

        End Select

        Return mHighAxialFactorZ

    End Function
    ''' <summary>
    ''' Z-direction shear check. It computes Vpl.Rd = Av·fy/(√3·γM0) and, for non-circular shapes,
    ''' compares hw/tw with the EN 1993-1-5 limit. If the web is slender, it replaces Vc.Rd with
    ''' Vbw.Rd before storing |VzEd|/Vc.Rd as the 6.17 ratio.
    ''' </summary>
    Private Sub C_6_2_6_Shear_Z()

        Dim Av, hw, lambdaBarW As Double
        Dim k_tep_new, k_sigma_E As Double
        Dim VbwRd As Double


        AddCalcDetails("6.2.6 - Shear in Z direction")
        AddCalcDetails(" " & mchrNeta & " = " & Format(mNeta, "0.0"))

        '6.2.6(3) shear area
        Av = ShearAreaAvZ()
        ' The applied shear stress keeps the sign of VzEd. Only the 6.17 ratio below uses the
        ' absolute value.
        mFv = mVzEd / Av  'applied shear stress
        mVplRd = Av * (mFy / Math.Sqrt(3)) / mGammaM0

        AddCalcDetails(" shear area Av = " & Format(Av, "0.0"))
        AddCalcDetails(" Vpl.Rd  (kN) = " & Format(mVplRd * mNTokN, "0.0"))

        mVcRd = mVplRd

        'Check for shear buckling of the web (6.2.6(6))
        If mS.Shape <> "O" Then
            ' hw is taken between the flanges (h − 2tf), without deducting root radii.
            hw = mS.Depth - 2 * mS.Tflange
            lambdaBarW = hw / mS.tweb

            AddCalcDetails(" check web buckling to BS EN 1993-1-5")
            AddCalcDetails(" Vb.Rd = Vbw.Rd (assume flanges are fully utilized)")

            'hw/t limit (EN 1993-1-5 5.1(2))
            If mS.WebStiffenerCentres > 0 Then
                AddCalcDetails(" web stiffs at " & Format(mS.WebStiffenerCentres, "0.0") & "  mm c/c")
                ' With transverse stiffeners, the limit is 31ε/η·√kτ, where kτ depends on the
                ' stiffener spacing. Without them it is 72ε/η. For example, ε = 0.814 and η = 1.2
                ' give 48.8.
                k_tep_new = 31 * mEpsilon / mNeta
                k_sigma_E = k_tep_new * Math.Sqrt(KtShear(mS.WebStiffenerCentres, hw))
            Else
                k_sigma_E = 72 * mEpsilon / mNeta
            End If


            mShearBucklingCheckRequired = False
            If lambdaBarW > k_sigma_E Then mShearBucklingCheckRequired = True

            If mShearBucklingCheckRequired Then

                AddWarning(" web hw/t = " & Format(lambdaBarW, "0.0") & "> hw/t lim =" & Format(k_sigma_E, "0.00"))

                AddCalcDetails(" web hw/t = " & Format(lambdaBarW, "0.0") & "> hw/t lim =" & Format(k_sigma_E, "0.00") _
                & "  Check web buckling.")

                Dim kTau, kTauNoStiff, tau_cr_New, slenderness_w, xw As Double

                tau_cr_New = mNeta * mFy * hw * mS.tweb / (Math.Sqrt(3) * (mGammaM1))

                'shear buckling coefficient and Euler stress (EN 1993-1-5 Annex A)
                kTau = KtShear((mS.WebStiffenerCentres), hw)
                ' σE = 190000·(tw/hw)² N/mm². For example, hw/tw = 80 gives 29.7, and with kτ =
                ' 5.34 and fy = 355, λ̄w = 0.76 × √(355/158.5) = 1.14.
                kTauNoStiff = 190000 * (mS.tweb / hw) ^ 2
                slenderness_w = 0.76 * Math.Sqrt(mFy / (kTau * kTauNoStiff))

                'X_w as per EN 1993-1-5 5.3(1) Table 5.1
                If mS.WebStiffenerCentres > 0 Then
                    ' χw is η for stocky webs and 0.83/λ̄w beyond the limit. For example, λ̄w =
                    ' 1.14 gives χw = 0.73.
                    If slenderness_w < 0.83 / mNeta Then
                        xw = mNeta
                    ElseIf slenderness_w < 1.08 Then
                        xw = 0.83 / slenderness_w
                    Else
                        xw = 0.83 / slenderness_w
                    End If
                Else
                    If slenderness_w < 0.83 Then
                        xw = mNeta
                    Else
                        xw = 0.83 / slenderness_w
                    End If

                End If

                AddCalcDetails(" EN 1993-1-5, Annex A, (ktsl=0)   kt = " & Format(kTau, "0.00") _
                    & "     " & mchrSigma & "E = " & Format(kTauNoStiff, "0.00"))

                AddCalcDetails(" EN 1993-1-5 5.3(3) (5.3)." _
                    & "   " & mchrLambda & "bar_w = " & Format(slenderness_w, "0.00") _
                    & "     Xw = " & Format(xw, "0.00"))

                'Vbw.Rd  EN 1993-1-5 5.2(1) (5.2)
                VbwRd = Math.Min(xw, mNeta) * mFy * Av / (Math.Sqrt(3) * mGammaM1)
                AddCalcDetails(" Vba.Rd  (kN) = " & Format(VbwRd * mNTokN, "0.0") & vbNewLine)

                mVcRd = VbwRd

            Else
                AddCalcDetails(" web hw/t = " & Format(lambdaBarW, "0.0") & "< hw/t lim =" & Format(k_sigma_E, "0.00") _
                & "  Check not required.")
            End If
        Else
            'CHS
            mVcRd = mVplRd
        End If

        AddCalcDetails(" VczRd  (kN) = " & Format(mVcRd * mNTokN, "0.0"))

        'Get VzEd / VczRd ratio   (6.17) 
        mIR6_17_Z = Math.Abs(mVzEd) / mVcRd

        ' The ratio is capped at 99.99 before printing.
        If mIR6_17_Z > 99.99 Then mIR6_17_Z = 99.99
        AddCalcDetails(" VzEd / VczRd = " & Format(mIR6_17_Z, "0.00") & "   (6.17)")

        AddCalcDetails("")


    End Sub
    ''' <summary>
    ''' Y-direction shear check on the flange shear area. It has the same structure as the Z check,
    ''' but tests the flange plate width over tf against 72ε/η.
    ''' </summary>
    Private Sub C_6_2_6_Shear_Y()

        Dim Av, lambdaBarW As Double
        Dim k_sigma_E As Double
        Dim VbyRd, hs As Double

        AddCalcDetails("6.2.6 - Shear in Y direction")

        '6.2.6(3) shear area
        Av = ShearAreaAvY()

        mFv_Y = mVyEd / Av  'applied shear stress
        mVplyRd = Av * (mFy / Math.Sqrt(3)) / mGammaM0

        AddCalcDetails(" shear area Av.Y = " & Format(Av, "0.0"))
        AddCalcDetails(" Vpl.Rd.Y  (kN) = " & Format(mVplyRd * mNTokN, "0.0"))

        mVcyRd = mVplyRd

        'Check for shear buckling of the flanges
        If mS.Shape <> "O" Then
            If mS.Shape = "[]" Then
                hs = mS.Bflange - 2 * mS.tweb
                lambdaBarW = hs / mS.Tflange
            Else
                hs = mS.Bflange
                lambdaBarW = hs / mS.Tflange
            End If

            AddCalcDetails(" check flange buckling to BS EN 1993-1-5")
            AddCalcDetails(" Vb.Rd = Vbw.Rd (assume flanges are fully utilized)")

            'hw/t limit (EN 1993-1-5 5.1(2))
            k_sigma_E = 72 * mEpsilon / mNeta


            Dim FlangeBucklingCheckRequired As Boolean = False
            If lambdaBarW > k_sigma_E Then FlangeBucklingCheckRequired = True

            If FlangeBucklingCheckRequired Then

                AddWarning(" flange hw/t = " & Format(lambdaBarW, "0.0") & "> hw/t lim =" & Format(k_sigma_E, "0.00"))

                AddCalcDetails(" flange hw/t = " & Format(lambdaBarW, "0.0") & "> hw/t lim =" & Format(k_sigma_E, "0.00") _
                & "  Check flange buckling.")

                Dim kTau, kTauNoStiff, tau_cr_New, slenderness_w, xw As Double

                tau_cr_New = mNeta * mFy * hs * mS.tweb / (Math.Sqrt(3) * (mGammaM1))

                ' kτ uses the web stiffener spacing of the section, while σE uses the flange
                ' thickness.
                kTau = KtShear((mS.WebStiffenerCentres), hs)
                kTauNoStiff = 190000 * (mS.Tflange / hs) ^ 2
                slenderness_w = 0.76 * Math.Sqrt(mFy / (kTau * kTauNoStiff))

                'X_w as per EN 1993-1-5 5.3(1) Table 5.1

                If mS.WebStiffenerCentres > 0 Then
                    If slenderness_w < 0.83 / mNeta Then
                        xw = mNeta
                    ElseIf slenderness_w < 1.08 Then
                        xw = 0.83 / slenderness_w
                    Else
                        xw = 0.83 / slenderness_w
                    End If
                Else
                    'Uses < rather than <= to match the UKSCM spreadsheet.
                    If slenderness_w < 0.83 Then
                        xw = mNeta
                    Else
                        xw = 0.83 / slenderness_w
                    End If
                End If

                AddCalcDetails(" EN 1993-1-5, Annex A, (ktsl=0)   kt = " & Format(kTau, "0.00") _
                    & "     " & mchrSigma & "E = " & Format(kTauNoStiff, "0.00"))

                AddCalcDetails(" EN 1993-1-5 5.3(3) (5.3)." _
                    & "   " & mchrLambda & "bar_w = " & Format(slenderness_w, "0.00") _
                    & "     Xw = " & Format(xw, "0.00"))

                'Vbw.Rd  EN 1993-1-5 5.2(1) (5.2)
                VbyRd = Math.Min(xw, mNeta) * mFy * Av / (Math.Sqrt(3) * mGammaM1)
                AddCalcDetails(" Vba.Rd_Y  (kN) = " & Format(VbyRd * mNTokN, "0.0") & vbNewLine)

                mVcyRd = VbyRd

            Else
                AddCalcDetails(" flange hw/t = " & Format(lambdaBarW, "0.0") & "< hw/t lim =" & Format(k_sigma_E, "0.00") _
                & "  Check not required.")
            End If
        Else
            'CHS
            mVcyRd = mVplyRd
        End If

        AddCalcDetails(" VcyRd  (kN) = " & Format(mVcyRd * mNTokN, "0.0"))

        'Get VyEd / VcyRd ratio   (6.17) 
        mIR6_17_Y = Math.Abs(mVyEd) / mVcyRd

        ' Capped like the Z ratio, after which it is printed and exposed by ir6_17_Y.
        If mIR6_17_Y > 99.99 Then mIR6_17_Y = 99.99
        AddCalcDetails(" VyEd / Vcy.Rd = " & Format(mIR6_17_Y, "0.00") & "   (6.17)")

        AddCalcDetails("")


    End Sub

    Private Function ShearAreaAvY() As Double
        'Shear area for shear in the Y direction  Cl 6.2.6(3)  1993-1-1:2005

        Dim hw As Double
        Dim d As Double
        Dim AvY As Double

        AvY = 0.0
        hw = mS.Depth
        d = mS.Depth - 2 * mS.Tflange
        Select Case mS.Shape
            Case "I", "["
                'Area less the web area
                AvY = mS.Area - d * mS.tweb
            Case "[]"
                If mIsRolled Then
                    'Rolled RHS, load parallel to width
                    AvY = mS.Area * mS.Bflange / (mS.Bflange + mS.Depth)
                Else
                    'Welded box
                    AvY = mS.Area - 2 * d * mS.tweb
                End If

            Case "O"
                'Circular tube
                AvY = 2 * mS.Area / mPi
            Case Else
                ' An unknown shape returns 0, and later divisions by this area then give Infinity
                ' or NaN.
                MsgBox("Fall through in calculating shear area Y")
        End Select

        Return AvY

    End Function
    Private Function ShearAreaAvZ() As Double
        'Shear area for shear in the Z direction  Cl 6.2.6(3)  1993-1-1:2005

        Dim hw As Double
        Dim d As Double
        Dim AvZ As Double

        hw = mS.Depth                                               'Height of I beam
        d = mS.Depth - 2 * mS.Tflange

        Select Case mS.Shape
            Case "I"
                If mIsRolled Then
                    AvZ = mS.Area - 2 * mS.Bflange * mS.Tflange + (mS.tweb + 2 * mS.radius) * mS.Tflange
                    AvZ = Math.Max(AvZ, mNeta * d * mS.tweb)   '(EN 1993-1-1:2005  Cl 6.2.6(3))
                Else
                    AvZ = mNeta * d * mS.tweb
                End If
            Case "["
                If mIsRolled Then
                    'Rolled channel (6.2.6(3))
                    AvZ = (mS.Area - 2 * mS.Bflange * mS.Tflange + (mS.tweb + 1 * mS.radius) * mS.Tflange)

                Else
                    'Welded channel
                    AvZ = d * mS.tweb
                End If
            Case "[]"
                If mIsRolled Then
                    'Rolled RHS, load parallel to depth
                    AvZ = mS.Area * mS.Depth / (mS.Bflange + mS.Depth)
                Else
                    'Welded box
                    AvZ = 2 * mNeta * d * mS.tweb

                End If
            Case "O"
                '6.2.6(3)
                AvZ = 2 * mS.Area / mPi

            Case Else
                MsgBox("Fall through in calculating shear area Z")
        End Select
        Return AvZ

    End Function
    ''' <summary>
    ''' Shear buckling coefficient kτ. For a/hw ≥ 1 it is 5.34 + 4(hw/a)², otherwise 4 +
    ''' 5.34(hw/a)², and 5.34 when there are no stiffeners. For example, a = hw gives 9.34. Neither
    ''' ByRef argument is changed.
    ''' </summary>
    Private Function KtShear(ByRef A As Double, ByRef hw As Double) As Double
        '1993-1-5  Annex A.3   Shear buckling coefficient k_tau (no longitudinal stiffeners)

        If (A > 0) Then
            'transverse stiffs
            If A / hw >= 1 Then
                KtShear = 5.34 + 4 * (hw / A) ^ 2
            Else
                KtShear = 4 + 5.34 * (hw / A) ^ 2
            End If
        Else
            'No transverse web stiffs
            KtShear = 5.34
        End If

    End Function

    ''' <summary>
    ''' Splits the section into plates, classes each plate for both axes, and takes the worst
    ''' element class per axis. It then picks the class that governs the applied loading, resets the
    ''' effective properties to the gross ones, and builds the class 4 reductions when needed.
    ''' </summary>
    Private Sub C_5_5_Classification()

        Dim i As Integer
        Dim x As Double
        Dim [Class] As cElement
        Dim s As String
        Dim Class_Major_axis, Class_Minor_axis As Double


        s = "Section 5.5 Classification of cross-sections"
        AddCalcDetails(s)
        s = "Class = 0 means section is in tension or is not loaded."
        AddCalcDetails(s)


        'Set up the elements
        SetSectionElements()

        'Class elements in the section for Major axis
        SetElementClassMajor()

        'Class elements in the section for Minor axis
        SetElementClassMinor()

        Class_Major_axis = 0.0
        Class_Minor_axis = 0.0
        [Class] = New cElement

        'Get the section class as the highest element class
        For Each [Class] In mcElements
            ' The section class for each axis is the highest element class. For example, a class 1
            ' flange and a class 3 web give class 3.
            Class_Major_axis = Math.Max(Class_Major_axis, [Class].ClassMajor)
            Class_Minor_axis = Math.Max(Class_Minor_axis, [Class].ClassMinor)
        Next [Class]



        mSectionClassMajor = Class_Major_axis
        mSectionClassMinor = Class_Minor_axis

        s = " Section class, major axis (y-y) =" & mSectionClassMajor
        AddCalcDetails(s)
        s = " Section class, minor axis (z-z) =" & mSectionClassMinor
        AddCalcDetails(s)

        'No loads: class is 0.
        'Axial and/or My only: major axis class.
        'Mz only: minor axis class.
        'Otherwise the maximum of both.

        If Math.Abs(mNed) = 0 And mMzed = 0 And mMyed = 0 Then
            'no loads are applied
            mSectionClassification = 0 ' (0 means no loads)
        Else

            ' The first true case wins. N or My without Mz uses the major axis class, Mz alone
            ' uses the minor axis class, and any other mix takes the worse of the two.
            Select Case True
                Case (Math.Abs(mNed) > 0 Or mMyed > 0) And mMzed = 0
                    mSectionClassification = Class_Major_axis
                Case Math.Abs(mNed) = 0 And mMyed = 0 And mMzed > 0
                    mSectionClassification = Class_Minor_axis
                Case Else
                    mSectionClassification = Math.Max(Class_Major_axis, Class_Minor_axis)
            End Select

        End If
        s = " Section class. for applied loading =" & mSectionClassification
        AddCalcDetails(s)

        ' The effective properties are reset to gross or elastic values on every run, so a
        ' previous class 4 reduction does not persist.
        mS.EffArea = mS.Area
        mS.Weffy = mS.Wely
        mS.Weffz = mS.Welz
        mS.SectionClass = mSectionClassification

        If mSectionClassification = 4 Then
            ' Only class 4 sections get Aeff, Weff.y or Weff.z reduced, each for the actions that
            ' are present.
            ReducedSectionProperties()
        End If
        s = ""
        AddCalcDetails(s)

    End Sub
    Private Sub PassSectionData()
        Dim s As String

        'Section properties
        s = "Section = " & mS.ID
        AddCalcDetails(s)
        s = "Descriptor = " & mS.Descriptor
        AddCalcDetails(s)
        s = "Shape = " & mS.Shape
        AddCalcDetails(s)
        s = "Depth = " & mS.Depth
        AddCalcDetails(s)
        s = "Bf     = " & mS.Bflange
        AddCalcDetails(s)
        s = "Tf     = " & mS.Tflange
        AddCalcDetails(s)
        s = "tw     = " & mS.tweb
        AddCalcDetails(s)

        s = "Area = " & mS.Area
        AddCalcDetails(s)
        s = "Ixx    = " & mS.Ixx
        AddCalcDetails(s)
        s = "Iyy    = " & mS.Iyy
        AddCalcDetails(s)
        s = "Sxx    = " & mS.Sxx
        AddCalcDetails(s)
        s = "Syy    = " & mS.Syy
        AddCalcDetails(s)
        s = "Jtor   = " & mS.Jtorsion
        AddCalcDetails(s)
        s = "Iwarp = " & mS.Iwarping
        AddCalcDetails(s)
        s = "rx     = " & Format(mS.rxx, "0.00")
        AddCalcDetails(s)
        s = "ry     = " & Format(mS.ryy, "0.00")
        AddCalcDetails(s)
        s = "rt     = " & Format(mS.rt, "0.00")
        AddCalcDetails(s)
        s = "Zxx    = " & Format(mS.Zxx, "0.00")
        AddCalcDetails(s)
        s = "Zyy    = " & Format(mS.Zyy, "0.00")
        AddCalcDetails(s)


        s = "Steel Fy  = " & Format(mFy, "0.00")
        AddCalcDetails(s)
        s = "Steel Fu  = " & Format(mFu, "0.00")
        AddCalcDetails(s)


    End Sub
    Private Sub CheckInputData_nu(ByRef DataError As Boolean)
        DataError = False
    End Sub
    ''' <summary>
    ''' Every report line goes through here and ends with a newline. Callers pass a blank string to
    ''' leave an empty line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        'Add a line to the calculation details
        mCalcDetails = mCalcDetails & s & vbNewLine
    End Sub
    ''' <summary>
    ''' Computes the gross-section elastic stresses N/A, My/Wel.y and Mz/Wel.z and stores them. The
    ''' shear stresses are only printed. This must run before classification, which reads mfax.
    ''' </summary>
    Private Sub ElasticStresses()


        Dim fby, fax, fbz, tauVzEd, tauVyEd As Double
        fax = mNed / mS.Area
        fby = mMyed / mS.Wely
        fbz = mMzed / mS.Welz

        mfbyy = fby
        mfax = fax
        mfbzz = fbz

        'shear stresses
        tauVzEd = mVzEd / ShearAreaAvZ()
        tauVyEd = mVyEd / ShearAreaAvY()

        AddCalcDetails("Section elastic stresses")
        AddCalcDetails("fax = " & Format(mfax, "0.00"))
        AddCalcDetails("fby = " & Format(mfbyy, "0.00"))
        AddCalcDetails("fbz = " & Format(mfbzz, "0.00"))
        AddCalcDetails("fvz = " & Format(tauVzEd, "0.00"))
        AddCalcDetails("fvy = " & Format(tauVyEd, "0.00") & vbNewLine)


    End Sub
    Private Function WebAlpha(ByRef fw As Double) As Double
        'alpha (proportion of the web in compression) for web classification, Table 5.2

        Dim a, d, Hw As Double
        Dim fwm As Double

        ' This fw-based value is kept only for shapes not matched below. Listed shapes overwrite
        ' it with the geometric formula.
        a = mGammaM0 * fw / mFy
        a = 0.5 * (1 + a)

        'd is the web depth between the flanges
        d = mS.Depth - (mS.Tflange1 + mS.Tflange2)

        Hw = mS.Depth


        Select Case mS.Shape
            Case "[", "I"
                a = (1 / d) * ((Hw / 2) + 0.5 * mNed / (mS.tweb * mFy) - (mS.Tflange - mS.radius))

            Case "[]"
                'Box or RHS, two webs share the axial load
                fwm = mMzed / (mS.Bflange - mS.tweb)
                ' For boxes, each web takes half of NEd and also the term Mz/(b − tw).
                a = (1 / d) * ((Hw / 2) + 0.5 * ((0.5 * mNed) + fwm) / (mS.tweb * mFy) - (mS.Tflange - mS.radius))
        End Select


        If (a < 0.1) Then a = 0.1
        If (a > 1) Then a = 1

        WebAlpha = a

    End Function

    ''' <summary>
    ''' A CHS is classed from D/t against 50ε², 70ε² and 90ε². For example, fy = 355 gives limits of
    ''' 33.1, 46.3 and 59.6, so D/t = 40 is class 2.
    ''' </summary>
    Private Sub SectionCompactnessCHS()

        Dim LocalBuckle As Double
        Dim s As String

        'CHS classification, Table 5.2 (d/t limits)

        LocalBuckle = mS.Depth / mS.tweb
        If LocalBuckle <= 50 * mEpsilon ^ 2 Then 'Class 1
            mSectionClassMajor = 1

        ElseIf (LocalBuckle <= 70 * mEpsilon ^ 2) Then 'Class 2
            mSectionClassMajor = 2

        ElseIf (LocalBuckle <= 90 * mEpsilon ^ 2) Then 'Class 3
            mSectionClassMajor = 3

        Else
            mSectionClassMajor = 4
        End If
        mSectionClassMinor = mSectionClassMajor

        s = mS.ID & "   Classification = " & mSectionClassMajor
        AddCalcDetails(s)


    End Sub

    ''' <summary>
    ''' Class 1 limit for internal parts. For α &gt; 0.5 it is 396ε/(13α − 1), which gives 33ε in
    ''' pure compression (α = 1). Otherwise it is 36ε/α, which gives 72ε in pure bending (α = 0.5).
    ''' </summary>
    Private Function WebClass1(ByRef alpha As Double) As Double
        'Table 5.2 internal compression parts, class 1

        If alpha > 0.5 Then
            WebClass1 = 396 * mEpsilon / (13 * alpha - 1)
        Else
            WebClass1 = 36 * mEpsilon / alpha
        End If
    End Function
    ''' <summary>
    ''' Class 2 limit, the same shape as class 1 with 456 and 41.5. It gives 38ε at α = 1 and 83ε at
    ''' α = 0.5.
    ''' </summary>
    Private Function WebClass2(ByRef alpha As Double) As Double
        'Table 5.2 internal compression parts, class 2
        If alpha > 0.5 Then
            WebClass2 = 456 * mEpsilon / (13 * alpha - 1)
        Else
            WebClass2 = 41.5 * mEpsilon / alpha
        End If
    End Function
    ''' <summary>
    ''' Class 3 limit from the stress ratio ψ: 42ε/(0.67 + 0.33ψ) for ψ &gt; −1 (42ε at ψ = 1), and
    ''' 62ε(1 − ψ)√(−ψ) for ψ ≤ −1 (124ε at ψ = −1).
    ''' </summary>
    Private Function WebClass3(ByVal fmax As Double, ByVal fmin As Double) As Double
        'Table 5.2 internal compression parts, class 3

        Dim Psi As Double
        Psi = WebPsi(fmax, fmin)
        If Psi > -1 Then
            WebClass3 = 42 * mEpsilon / (0.67 + 0.33 * Psi)
        ElseIf Psi <= -1 Then
            WebClass3 = 62 * mEpsilon * (1 - Psi) * Math.Sqrt(-Psi)
        Else
            WebClass3 = 99
        End If

    End Function
    ''' <summary>
    ''' Stress ratio ψ = fmin/fmax for the class 3 web limit. Zero stress gives ψ = −1. A
    ''' non-positive fmax, meaning the web is not in compression, gives ψ = −10, so the class 3
    ''' limit becomes very large (about 2156ε).
    ''' </summary>
    Private Function WebPsi(ByVal fmax As Double, ByVal fmin As Double) As Double
        'Stress ratio psi for web class 3
        Dim Psi As Double
        Dim s As String

        'load ratio
        If fmax = 0 And fmin = 0 Then
            Psi = -1.0
            s = "no web stress. psi set as" & Format(Psi, "0.00")

            AddCalcDetails(s)
        ElseIf fmax <= 0 Then
            Psi = -10.0
            s = "web in tension. psi set as" & Format(Psi, "0.00")
            AddCalcDetails(s)
        ElseIf fmax < 0 And fmin < 0 Then
            Psi = -10.0
            s = "web in tension. set psi as" & Format(Psi, "0.00")
            AddCalcDetails(s)
        Else
            Psi = (fmin / fmax)
            s = "web fmin=" & Format(fmin, "0.00")
            AddCalcDetails(s)
            s = "web fmax=" & Format(fmax, "0.00")
            AddCalcDetails(s)
            s = "web " & mchrpsi & " =" & Format(Psi, "0.00")
            AddCalcDetails(s)
        End If
        Return Psi

    End Function
    ''' <summary>
    ''' Outstand flange limits of 9ε, 10ε and 14ε, which for fy = 355 are 7.33, 8.14 and 11.4.
    ''' </summary>
    Private Function FlangeOutClass1() As Double
        'table 5.2 Outstand flanges, class 1  (c / tf <= 9 eps)

        FlangeOutClass1 = 9 * mEpsilon

    End Function
    Private Function FlangeOutClass2() As Double
        'table 5.2 Outstand flanges, class 2  (c / tf <= 10 eps)

        FlangeOutClass2 = 10 * mEpsilon

    End Function
    Private Function FlangeOutClass3() As Double
        'table 5.2 Outstand flanges, class 3  (c / tf <= 14 eps)

        FlangeOutClass3 = 14 * mEpsilon

    End Function
    ''' <summary>
    ''' Internal flange limits for box flanges, 33ε, 38ε and 42ε, the same values as the pure
    ''' compression web limits.
    ''' </summary>
    Private Function FlangeInternalClass1() As Double
        'table 5.2 internal flanges, class 1

        FlangeInternalClass1 = 33 * mEpsilon

    End Function
    Private Function FlangeInternalClass2() As Double
        'table 5.2 internal flanges, class 2

        FlangeInternalClass2 = 38 * mEpsilon

    End Function
    Private Function FlangeInternalClass3() As Double
        'table 5.2 internal flanges, class 3

        FlangeInternalClass3 = 42 * mEpsilon

    End Function

    ''' <summary>
    ''' Outstand buckling factor kσ. With ψ clamped to at least −3, ψ ≥ 1 gives 0.43. With maximum
    ''' compression at the tip it is 0.57 − 0.21ψ + 0.07ψ². With maximum compression at the root, ψ
    ''' is also clamped to −1 and it is 1.7 − 5ψ + 17.1ψ² for ψ ≤ 0 or 0.578/(ψ + 0.34) for ψ &gt;
    ''' 0. Because psi is ByRef, the clamp also changes the caller's variable.
    ''' </summary>
    Private Function KthetaOutstand(ByRef MaxCompressionAtTip As Boolean, ByRef psi As Double) As Double
        'Buckling factor k_sigma for outstand elements (EN 1993-1-5 Table 4.2)

        If psi < -3.0 Then psi = -3.0               'Range for k_sigma

        If (psi >= 1.0) Then
            'both ends in compression
            KthetaOutstand = 0.43
        Else
            'psi of less than 1
            If MaxCompressionAtTip Then
                KthetaOutstand = 0.57 - 0.21 * psi + 0.07 * (psi ^ 2)
            Else
                If psi < -1.0 Then psi = -1.0          'Range for k_sigma

                Select Case psi
                    Case Is <= 0 And psi >= -1.0
                        KthetaOutstand = 1.7 - 5 * psi + 17.1 * psi ^ 2
                    Case Is > 0 And psi >= -1.0
                        KthetaOutstand = 0.578 / (psi + 0.34)
                    Case Else
                        KthetaOutstand = -99
                End Select

            End If
        End If

    End Function
    ''' <summary>
    ''' Internal buckling factor kσ after clamping ψ to the range −3 to 1. For example, ψ = 1 gives
    ''' 4.0, 0.5 gives 8.2/1.55 = 5.29, 0 gives 7.81, −1 gives 23.9 and −2 gives 5.98 × 9 = 53.8.
    ''' </summary>
    Private Function KthetaInternal(ByRef psi As Double) As Double
        'Buckling factor k_sigma for internal elements (EN 1993-1-5 Table 4.1)

        If psi < -3.0 Then psi = -3.0               'Range for k_sigma
        If psi > 1.0 Then psi = 1.0               'Range for k_sigma

        Select Case psi
            Case Is >= 1.0
                'both ends in compression
                KthetaInternal = 4.0
            Case Is > 0
                KthetaInternal = 8.2 / (1.05 + psi)
            Case Is = 0
                KthetaInternal = 7.81
            Case Is > -1
                KthetaInternal = 7.81 - 6.29 * psi + 9.78 * psi ^ 2
            Case Is = -1
                KthetaInternal = 23.9
            Case Is >= -3
                KthetaInternal = 5.98 * (1 - psi) ^ 2
            Case Else
                KthetaInternal = -99

        End Select
    End Function
    ''' <summary>
    ''' Reduction factor ρ for class 4 plates. For internal plates, ρ = (λp − 0.055(3 + ψ))/λp²
    ''' above λp = 0.673. For outstands, ρ = (λp − 0.188)/λp² above 0.748. Both are capped at 1. For
    ''' example, λp = 1 and ψ = 1 give 0.78 internal and 0.812 outstand.
    ''' </summary>
    Private Function RhoClass4(ByRef IsInternalElement As Boolean,
                       ByRef lambdaP As Double, ByRef psi As Double) As Double
        'Class 4 element reduction factor rho (EN 1993-1-5 4.4(2))

        If IsInternalElement Then
            'Internal
            If 3 + psi < 0 Then psi = -3.0

            If lambdaP <= 0.673 Then
                RhoClass4 = 1
            Else
                RhoClass4 = Math.Min((lambdaP - 0.055 * (3 + psi)) / lambdaP ^ 2, 1)
            End If

        Else
            'outstand element
            If lambdaP <= 0.748 Then
                RhoClass4 = 1
            Else
                RhoClass4 = Math.Min((lambdaP - 0.188) / lambdaP ^ 2, 1)
            End If
        End If

    End Function
    ''' <summary>
    ''' Splits the effective width of an internal plate. In compression, be = ρ·b, be1 = 2be/(5 − ψ)
    ''' and be2 = be − be1, which gives halves when ψ = 1. With tension, only bc = b/(1 − ψ) is
    ''' compressed and is split 0.4/0.6. For example, b = 400, ψ = −1 and ρ = 0.8 give bc = 200, be
    ''' = 160, be1 = 64, be2 = 96 and bt = 200.
    ''' </summary>
    Private Sub BeffInternalClass4(ByRef rho As Double,
                                    ByRef psi As Double,
                                    ByRef bbar As Double,
                                    ByRef be1 As Double,
                                    ByRef be2 As Double,
                                    ByRef bt As Double)

        'Effective widths of a class 4 internal element (EN 1993-1-5 Table 4.1)
        Dim temp As Double
        Dim be As Double


        Select Case psi
            Case Is < 0 And psi >= -1.0
                'part of the element in tension
                temp = bbar / (1 - psi)
                be = rho * temp
                bt = bbar - temp

                be1 = 0.4 * be
                be2 = 0.6 * be
            Case Is > 0 And psi <= 1.0
                'whole element in compression
                be = rho * bbar
                bt = 0
                be1 = (2 * be) / (5 - psi)
                be2 = be - be1
            Case Else
                bt = -99

        End Select


    End Sub
    ''' <summary>
    ''' Effective width of an outstand. In compression it is ρ·b, with no tension zone. With tension
    ''' it is ρ·b/(1 − ψ), and bt is the length in tension.
    ''' </summary>
    Private Sub BeffOutstandClass4(ByRef rho As Double, ByRef psi As Double, ByRef bbar As Double, ByRef beff As Double, ByRef bt As Double)

        'Effective width of a class 4 outstand element (EN 1993-1-5 Table 4.2)
        Dim temp, be_version As Double


        be_version = bbar

        Select Case psi
            Case Is >= 0 And psi <= 1.0
                'whole element in compression
                beff = rho * be_version
                bt = 0
            Case Is < 0 And psi >= -1.0
                'part of the element in tension
                temp = be_version / (1 - psi)
                beff = rho * be_version / (1 - psi)
                bt = bbar - temp
            Case Else
                bt = -99

        End Select

    End Sub
    ''' <summary>
    ''' Builds each class 4 reduction only for the action that needs it: Aeff when the axial stress
    ''' is compressive, Weff.y for positive My and Weff.z for positive Mz. Values not recalculated
    ''' keep the gross or elastic values set in C_5_5_Classification.
    ''' </summary>
    Private Sub ReducedSectionProperties()

        'Effective section properties for class 4 sections (6.2.2.5)
        'Aeff for axial load, Weff.y for major axis bending and Weff.z for minor axis bending
        'are calculated separately.

        Dim s As String

        If mfax > 0 Then
            'Calc reduced area for compression only
            s = "Calculating Reduced area Aeff"
            AddCalcDetails(s)
            ReducedArea()
        End If

        If mMyed > 0 Then
            'Calc reduced modulus for major axis bending only
            s = "Calculating Weff.y for bending (only)"
            AddCalcDetails(s)
            ReducedZmajor()
        End If

        If mMzed > 0 Then
            'Calc reduced modulus for minor axis bending only
            s = "Calculating Weff.z for bending (only)"
            AddCalcDetails(s)
            ReducedZminor()
        End If

        'print
        s = "Reduced area (axial loading), Aeff =" & Format(mS.EffArea, "0.0") _
                    & "    [" & Format(mS.Area, "0.0") & "]"
        AddCalcDetails(s)
        s = "Reduced major axis bending,  Weff.y =" & Format(mS.Weffy, "0.0") _
                    & "    [" & Format(mS.Wely, "0.0") & "]"
        AddCalcDetails(s)
        s = "Reduced minor axis bending,  Weff.z =" & Format(mS.Weffz, "0.0") _
                    & "    [" & Format(mS.Welz, "0.0") & "]"
        AddCalcDetails(s)
    End Sub

    ''' <summary>
    ''' Builds the plate elements with breadths and edge stresses (compression positive) from the
    ''' elastic stresses. Classification and the class 4 routines read these elements later. CHS
    ''' sections get no elements.
    ''' </summary>
    Private Sub SetSectionElements()
        'This sub divides the section into its components - flanges and webs

        If mS.Shape = "O" Then Exit Sub

        Dim Elem As cElement

        'bending stresses (+ve compression)
        Dim fbyTop, fbyBottom, fbzLeft, fbzRight As Double
        Dim fbyWeb, fbzFlange As Double

        ' Top and bottom take the same My stress magnitude. Signs are added below, so the top
        ' fibres gain and the bottom fibres lose axial compression.
        fbyTop = mMyed / mS.Wely
        fbyBottom = mMyed / mS.Wely
        fbzLeft = mMzed / mS.WelzLeft
        fbzRight = mMzed / mS.WelzRight

        'bending stresses at the ends of the web and flange elements
        If mS.Shape = "[]" Then
            ' Extreme-fibre bending stress is scaled linearly to the end of the plate. A rolled
            ' box deducts 3tf from the depth, and other shapes deduct 2tf.
            fbyWeb = fbyTop * (mS.Depth - 3 * mS.Tflange) / mS.Depth
            fbzFlange = fbzRight * (mS.Bflange - 3 * mS.tweb) / mS.Bflange
        Else
            fbyWeb = fbyTop * (mS.Depth - 2 * mS.Tflange) / mS.Depth
            fbzFlange = fbzRight * (mS.Bflange - 2 * mS.tweb) / mS.Bflange
        End If

        'flange tip stresses
        Dim fTopLeft, fTopRight, fBottomLeft, fBottomRight As Double
        ' Corner stresses combine axial, My and Mz. The left edge subtracts the Mz stress and the
        ' right edge adds it.
        fTopLeft = mfax + fbyTop - fbzLeft
        fTopRight = mfax + fbyTop + fbzRight
        fBottomLeft = mfax - fbyBottom - fbzLeft
        fBottomRight = mfax - fbyBottom + fbzRight

        'web stresses (I and channel)
        Dim fWebTop, fWebBottom, fWebTopLeft, fWebBottomLeft As Double
        fWebTop = mfax + fbyWeb
        fWebBottom = mfax - fbyWeb
        fWebTopLeft = mfax + fbyWeb - fbzLeft
        fWebBottomLeft = mfax - fbyWeb - fbzLeft

        'RHS flange stresses
        Dim fRhsTopLeft, fRhsTopRight, fRhsBottomLeft, fRhsBottomRight As Double
        fRhsTopLeft = mfax + fbyTop - fbzFlange
        fRhsTopRight = mfax + fbyTop + fbzFlange
        fRhsBottomLeft = mfax - fbyBottom - fbzFlange
        fRhsBottomRight = mfax - fbyBottom + fbzFlange

        'RHS web stresses
        Dim fWeb1Top, fWeb1Bottom, fWeb2Top, fWeb2Bottom As Double
        fWeb1Top = mfax + fbyWeb - fbzLeft
        fWeb2Top = mfax + fbyWeb + fbzRight
        fWeb1Bottom = mfax - fbyWeb - fbzLeft
        fWeb2Bottom = mfax - fbyWeb + fbzRight


        'Create collection of elements
        mcElements = New Collection

        '************************************************************************************
        'Top (1) flange

        Elem = New cElement()
        Elem.Length = mS.Bflange1


        'breadth depends on shape.  Welded, RHS or rolled
        If mS.Shape = "[]" Then
            If mIsRolled Then
                Elem.Breadth = mS.Bflange - (3 * mS.tweb)
            Else
                Elem.Breadth = mS.Bflange - (2 * mS.tweb)
            End If
        Else
            If mS.Shape = "I" Then
                Elem.Breadth = (mS.Bflange1 - mS.tweb - 2 * mS.radius) / 2
            Else
                Elem.Breadth = mS.Bflange1 - mS.tweb - mS.radius
            End If
        End If
        Elem.thickness = mS.Tflange1

        'Stresses at the edges of the element
        If mS.Shape = "I" Then
            Elem.Stress1 = (fTopLeft + fTopRight) / 2
            Elem.Stress2 = fTopRight
        ElseIf mS.Shape = "[" Then
            Elem.Stress1 = fTopLeft
            Elem.Stress2 = fTopRight
        ElseIf mS.Shape = "[]" Then
            Elem.Stress1 = fRhsTopLeft
            Elem.Stress2 = fRhsTopRight
        End If

        If mS.Shape = "[]" Then
            Elem.Internal = True
        Else
            Elem.Outstand = True
        End If
        ' Elements are keyed by text, so later code can fetch them either by key ("1") or by the
        ' 1-based position, which matches because of the insertion order.
        mcElements.Add(Elem, "1")

        '************************************************************************************
        'Bottom (2) flange

        Elem = New cElement()
        Elem.Length = mS.Bflange2
        If mS.Shape = "[]" Then
            If mIsRolled Then
                Elem.Breadth = mS.Bflange - (3 * mS.tweb)
            Else
                Elem.Breadth = mS.Bflange - (2 * mS.tweb)
            End If
        Else
            If mS.Shape = "I" Then
                Elem.Breadth = (mS.Bflange2 - mS.tweb - 2 * mS.radius) / 2
            Else
                Elem.Breadth = mS.Bflange1 - mS.tweb - mS.radius
            End If
        End If
        Elem.thickness = mS.Tflange2

        If mS.Shape = "I" Then
            Elem.Stress1 = (fBottomLeft + fBottomRight) / 2
            Elem.Stress2 = fBottomRight
        ElseIf mS.Shape = "[" Then
            Elem.Stress1 = fBottomLeft
            Elem.Stress2 = fBottomRight
        ElseIf mS.Shape = "[]" Then
            Elem.Stress1 = fRhsBottomLeft
            Elem.Stress2 = fRhsBottomRight
        End If

        If mS.Shape = "[]" Then
            Elem.Internal = True
        Else
            Elem.Outstand = True
        End If


        mcElements.Add(Elem, "2")

        '************************************************************************************
        'web (3)
        Elem = New cElement()
        Elem.Length = mS.Depth - mS.Tflange1 - mS.Tflange2
        If mS.Shape = "[]" And mIsRolled Then
            Elem.Breadth = mS.Depth - (3 * mS.Tflange)
        Else

            ' The web's flat breadth deducts both flanges and both root radii, except for a rolled
            ' box, which deducts 3tf.
            Elem.Breadth = mS.Depth - (2 * mS.Tflange) - (2 * mS.radius)
        End If
        Elem.thickness = mS.tweb

        If mS.Shape = "I" Then
            Elem.Stress1 = fWebTop
            Elem.Stress2 = fWebBottom
        ElseIf mS.Shape = "[" Then
            Elem.Stress1 = fWebTopLeft
            Elem.Stress2 = fWebBottomLeft
        ElseIf mS.Shape = "[]" Then
            Elem.Stress1 = fWeb1Top
            Elem.Stress2 = fWeb1Bottom
        End If
        Elem.Internal = True
        mcElements.Add(Elem, "3")

        '***********************************************************************************
        'RHS second web  (4)

        If mS.Shape = "[]" Then
            ' Only boxes get a second web. Its stresses use the right-hand Mz stress, while the
            ' first web uses the left.
            Elem = New cElement()
            Elem.Length = mS.Depth - mS.Tflange1 - mS.Tflange2

            If mS.Shape = "[]" And mIsRolled Then
                Elem.Breadth = mS.Depth - (3 * mS.Tflange)
            Else
                Elem.Breadth = mS.Depth - (2 * mS.Tflange)
            End If
            Elem.thickness = mS.tweb
            Elem.Stress1 = fWeb2Top
            Elem.Stress2 = fWeb2Bottom
            Elem.Internal = True
            mcElements.Add(Elem, "4")
        End If

    End Sub
    ''' <summary>
    ''' Classes each element for major axis bending: flanges by width-to-thickness ratio, and webs
    ''' with α from WebAlpha and ψ from their edge stresses.
    ''' </summary>
    Private Sub SetElementClassMajor()
        'This subroutine sets the major axis class of the flanges and webs

        Dim class1 As cElement
        Dim s As String

        s = "Classification for major axis bending."
        AddCalcDetails(s)
        class1 = New cElement
        'Comp flange
        class1 = mcElements("1")
        SetElementFlangeMajor(class1)
        s = " top flange, class = " & class1.ClassMajor
        AddCalcDetails(s)

        'Tension flange
        class1 = mcElements("2")
        SetElementFlangeMajor(class1)
        s = " bottom flange, class = " & class1.ClassMajor
        AddCalcDetails(s)

        'Web
        class1 = mcElements("3")
        SetElementWebMajor(class1)
        s = " web, class = " & class1.ClassMajor
        AddCalcDetails(s)



        If mS.Shape = "[]" Then
            'RHS second web
            class1 = mcElements("4")
            SetElementWebMajor(class1)
            s = " RHS web2, class = " & class1.ClassMajor
            AddCalcDetails(s)
        End If
    End Sub
    Private Sub SetElementClassMinor()
        'This subroutine sets the minor axis class of the flanges and webs
        Dim class1 As cElement
        Dim s As String
        class1 = New cElement

        s = "Classification for minor axis bending."
        AddCalcDetails(s)

        Select Case mS.Shape
            Case "I", "["
                'flanges take their major axis class
                mcElements("1").ClassMinor = mcElements("1").ClassMajor
                mcElements("2").ClassMinor = mcElements("2").ClassMajor
                s = " flange1, class = " & mcElements("1").ClassMajor
                AddCalcDetails(s)
                s = " flange2, class = " & mcElements("2").ClassMajor
                AddCalcDetails(s)
            Case "[]"
                'Comp flange
                class1 = mcElements("3")
                SetElementFlangeMinor(class1)
                s = " RHS top flange, class = " & class1.ClassMinor
                AddCalcDetails(s)
                'Tension flange
                class1 = mcElements("4")
                SetElementFlangeMinor(class1)
                s = " RHS bottom flange, class = " & class1.ClassMinor
                AddCalcDetails(s)
        End Select


        'Web
        Select Case mS.Shape
            Case "I", "["
                With mcElements("3")
                    .ClassMinor = 1
                    s = " I,[ web, class = " & .ClassMinor
                    AddCalcDetails(s)
                End With
            Case "[]"
                'RHS web1  
                class1 = mcElements("1")
                SetElementWebMinor(class1)
                s = " RHS web1, class = " & class1.ClassMinor
                AddCalcDetails(s)

                'RHS web2  
                class1 = mcElements("2")
                SetElementWebMinor(class1)
                s = " RHS web2, class = " & class1.ClassMinor
                AddCalcDetails(s)
        End Select


    End Sub

    Private Sub SetElementFlangeMajor(ByRef obj As cElement)
        'Determines the class of outstand and internal flange elements

        Dim e As cElement
        Dim x As Object

        e = obj

        Select Case mS.Shape
            Case "I", "["


                x = e.Breadth / e.thickness
                If x <= FlangeOutClass1() Then
                    e.ClassMajor = 1
                ElseIf x <= FlangeOutClass2() Then
                    e.ClassMajor = 2
                ElseIf x <= FlangeOutClass3() Then
                    e.ClassMajor = 3
                Else
                    e.ClassMajor = 4
                End If
            Case "[]"
                'Flange, internal element
                'Table 5.2  max width to thickness

                x = e.Breadth / e.thickness
                If x <= FlangeInternalClass1() Then
                    e.ClassMajor = 1
                ElseIf x <= FlangeInternalClass2() Then
                    e.ClassMajor = 2
                ElseIf x <= FlangeInternalClass3() Then
                    e.ClassMajor = 3
                Else
                    e.ClassMajor = 4
                End If
            Case Else
                MsgBox("Fall through in SetElementFlangeMajor")
        End Select

        e = Nothing

    End Sub
    ''' <summary>
    ''' Classes a web for major axis bending. The average axial stress in the web goes to WebAlpha
    ''' to get α for the class 1 and 2 limits, and the element's own edge stresses give ψ for the
    ''' class 3 limit.
    ''' </summary>
    Private Sub SetElementWebMajor(ByRef elem As cElement)

        Dim Nsd As Double

        Dim Breadth As Double
        Breadth = elem.Breadth

        Select Case mS.Shape
            Case "I"
                ' The axial stress is spread over the web breadth. Channels add the Mz stress at
                ' the web side, and boxes split NEd between the two webs.
                Nsd = mNed / (Breadth * mS.tweb)


            Case "["
                Nsd = (mNed / (Breadth * mS.tweb)) + (mMzed / mS.WelzLeft)

            Case "[]"
                Nsd = (mNed / (2 * Breadth * mS.tweb)) + (mMzed / (Breadth * mS.tweb * (mS.Bflange - mS.tweb)))

            Case Else
                MsgBox("cEurocode3, sub SetElementWebMajor.-fall through fw")
        End Select


        Dim alpha As Double
        alpha = WebAlpha(Nsd)

        Dim s As String
        s = "Web, major axis."
        AddCalcDetails(s)
        s = "For class 1 and 2 webs " & mchralpha & " = 1 / cw * (h / 2 + 1 / 2 * Ned / (tw.fy) - (tf - r)) <= 1"
        AddCalcDetails(s)


        'Get web class using breadth and thickness
        With elem
            Dim tw As Single
            ' This Single holds the width-to-thickness ratio of the plate, not a thickness.
            tw = (.Breadth / .thickness)

            ' Class 1
            If tw <= WebClass1(alpha) Then
                .ClassMajor = 1
                ' Class 2
            ElseIf tw <= WebClass2(alpha) Then
                .ClassMajor = 2
            ElseIf tw <= WebClass3(.StressMax, .StressMin) Then
                'Web class 3 

                .ClassMajor = 3

                'Class 4
            Else
                .ClassMajor = 4
            End If
        End With
    End Sub

    ''' <summary>
    ''' The same outstand and internal limits as SetElementFlangeMajor, stored in ClassMinor. Other
    ''' shapes are left unclassified.
    ''' </summary>
    Private Sub SetElementFlangeMinor(ByRef obj As cElement)
        'Determines the class of outstand and internal flange elements for minor axis bending

        Dim e As cElement
        Dim x As Object

        e = obj

        Select Case mS.Shape
            Case "I", "["
                'Flange, outstand element
                x = e.Breadth / e.thickness
                If x <= FlangeOutClass1() Then
                    e.ClassMinor = 1
                ElseIf x <= FlangeOutClass2() Then
                    e.ClassMinor = 2
                ElseIf x <= FlangeOutClass3() Then
                    e.ClassMinor = 3
                Else
                    e.ClassMinor = 4
                End If
            Case "[]"
                'Flange, internal element
                x = e.Breadth / e.thickness

                If x <= FlangeInternalClass1() Then
                    e.ClassMinor = 1
                ElseIf x <= FlangeInternalClass2() Then
                    e.ClassMinor = 2
                ElseIf x <= FlangeInternalClass3() Then
                    e.ClassMinor = 3
                Else
                    e.ClassMinor = 4
                End If
            Case Else

        End Select

        e = Nothing

    End Sub
    ''' <summary>
    ''' Classes a box flange acting as a web about z, with α fixed at 0.5 for the class 1 and 2
    ''' limits and ψ from the element stresses for class 3.
    ''' </summary>
    Private Sub SetElementWebMinor(ByRef obj As cElement)
        'Web class for minor axis bending. The axial load is assigned to the major axis
        'web check, so alpha is 0.5 (pure bending).
        Dim alpha As Double = 0.5
        Dim s As String

        s = "Web, minor axis. Axial load has been assigned to"
        AddCalcDetails(s)
        s = "major axis web. Alpha(minor axis) is 0.5, pure bending."
        AddCalcDetails(s)

        Dim tw As Single

        tw = (obj.Breadth / obj.thickness)
        'Class 1
        If tw <= WebClass1(alpha) Then
            obj.ClassMinor = 1
            'Class 2
        ElseIf tw <= WebClass2(alpha) Then
            obj.ClassMinor = 2

        ElseIf tw <= WebClass3(obj.StressMax, obj.StressMin) Then

            obj.ClassMinor = 3
            'Class 4
        Else
            obj.ClassMinor = 4
        End If

    End Sub

    ''' <summary>
    ''' Effective breadth of an outstand in uniform compression (ψ = 1, kσ = 0.43). It is the full
    ''' breadth below 14ε. For example, b/t = 15 with ε = 0.814 gives λp = 15 / (28.4 × 0.814 ×
    ''' 0.656) = 0.99 and ρ = 0.82.
    ''' </summary>
    Private Function Class4OutEffectiveBreadth(ByRef e As cElement) As Double
        'Effective breadth of a class 4 outstand element in pure compression

        Dim c As Double
        Dim d, e1, bt As Double
        Dim lambdaP, rho As Double
        Dim s As String

        s = "Class 4 Outstand element in pure compression, fmax=fmin=1"
        AddCalcDetails(s)

        'Fully effective if within the class 3 limit
        If e.Breadth / e.thickness < FlangeOutClass3() Then
            c = e.Breadth

        Else

            e1 = 1.0 'pure compression
            Dim ktheta As Double
            ktheta = KthetaOutstand(True, e1)
            lambdaP = fncLambdaP(e, ktheta)

            rho = RhoClass4(False, lambdaP, e1)   'outstand element

            BeffOutstandClass4(rho, e1, CDbl(e.Breadth), d, bt)
            c = d
        End If

        Return c
    End Function
    ''' <summary>
    ''' Effective breadth of an internal plate in uniform compression. It is the full breadth below
    ''' 42ε (WebClass3 at ψ = 1); otherwise it is ρ·b with kσ = 4, returned as be1 + be2.
    ''' </summary>
    Private Function Class4IntEffectiveBreadth(ByRef e As cElement) As Double
        'Effective breadth of a class 4 internal element in pure compression


        Dim be_1, be_2, rho, ktheta, lambdaP, e1 As Double
        Dim bt As Double
        Dim s As String

        s = "Class 4 Internal element in pure compression, fmax=fmin=1"
        AddCalcDetails(s)

        If (e.Breadth / e.thickness) < WebClass3(1, 1) Then
            Class4IntEffectiveBreadth = e.Breadth

        Else
            e1 = 1.0
            ktheta = KthetaInternal(e1)
            lambdaP = fncLambdaP(e, ktheta)

            rho = RhoClass4(True, lambdaP, e1)
            BeffInternalClass4(rho, e1, CDbl(e.Breadth), be_1, be_2, bt)
            Class4IntEffectiveBreadth = be_1 + be_2

        End If

        Return Class4IntEffectiveBreadth
    End Function

    ''' <summary>
    ''' Plate slenderness λp = (b/t)/(28.4ε√kσ).
    ''' </summary>
    Private Function fncLambdaP(ByRef e As cElement,
                                ByRef ktheta As Double) As Double
        fncLambdaP = (e.Breadth / e.thickness) / (28.4 * mEpsilon * Math.Sqrt(ktheta))
    End Function
    Private Sub ReducedArea()
        'Calc's reduced area for cross section

        Dim c As cElement
        Dim be, areaWeb, areaFlange, areaFlange2, areaFlangesEff, Area As Double
        Dim i As Short
        Dim ind As Double
        Dim s As String

        Area = 0
        s = mS.Shape
        Select Case s
            Case "I", "["
                'Flanges
                c = mcElements(1)
                be = c.Breadth
                be = Math.Min(be, Class4OutEffectiveBreadth(c))
                areaFlange = be * c.thickness
                If mS.Shape = "I" Then
                    areaFlange = 2 * areaFlange
                    areaFlangesEff = 2 * c.Breadth * c.thickness
                End If

                areaFlange2 = areaFlange
                areaFlangesEff = 2 * areaFlange


                s = " effective area of flanges = " & Format(areaFlange + areaFlange2, "0.0") _
                            & "     [" & Format(areaFlangesEff, "0.0") & "]"
                AddCalcDetails(s)


                'Web
                c = mcElements(3)
                ' The web keeps the smaller of its flat breadth and its effective breadth in
                ' compression.
                be = Math.Min(CDbl(c.Breadth), Class4IntEffectiveBreadth(c))
                areaWeb = be * c.thickness

                s = " effective area of web = " & Format(areaWeb, "0.0") _
                            & "     [" & Format(c.Breadth * c.thickness, "0.0") & "]"
                AddCalcDetails(s)

                Area = areaFlange + areaFlange2 + areaWeb

            Case "[]"
                'all four elements are internal elements
                Area = mS.Area
                For i = 1 To 4
                    c = mcElements(i)

                    be = Math.Min(CDbl(c.Breadth), Class4IntEffectiveBreadth(c))
                    ' For boxes, the ineffective length is measured from the element Length, which
                    ' runs between the flange thicknesses, while the effective breadth is based on
                    ' the flat Breadth.
                    ind = c.Length - be
                    areaWeb = ind * c.thickness
                    Area = Area - areaWeb
                    s = " element (i) = " & i _
                    & "  compression breadth =" & Format(c.Breadth, "0.0")
                    AddCalcDetails(s)
                    s = " effective breadth  =" & Format(be, "0.0") _
                            & " ineffective breadth =" & Format(ind, "0.0")
                    AddCalcDetails(s)


                Next i
        End Select


        mS.EffArea = Area

        mEny = 0
        mEnz = 0

    End Sub
    Private Sub ReducedZmajor()
        'determines properties for the reduced section, major axis bending

        Dim class1 As cElement
        Dim BeffTemp, WebThickness As Double
        Dim s As String

        'Compression flange first
        class1 = mcElements(1)
        BeffTemp = class1.Breadth
        If mS.Shape = "[]" Then
            If mIsRolled Then
                BeffTemp = Math.Min(BeffTemp, Class4IntEffectiveBreadth(class1) + 3 * mS.tweb)
            Else
                BeffTemp = Math.Min(BeffTemp, Class4IntEffectiveBreadth(class1) + 2 * mS.tweb)
            End If
        Else
            BeffTemp = Math.Min(BeffTemp, Class4OutEffectiveBreadth(class1) + mS.tweb)
        End If
        'Beff for the I section flange is twice the outstand
        If mS.Shape = "I" Then
            BeffTemp = 2 * BeffTemp
        End If

        'Section with the reduced compression flange
        Dim flangeS As cSectionProperties
        flangeS = New cSectionProperties()

        If mS.Shape = "[]" Then
            WebThickness = 2 * mS.tweb
        Else
            WebThickness = mS.tweb
        End If
        flangeS.SetDimensionsByShape("I", mS.Depth, BeffTemp, mS.Tflange, mS.Bflange, mS.Tflange, WebThickness)

        'Web stresses for the reduced flange section
        Dim f1, f2 As Double
        ' The extreme-fibre stresses are scaled to the flange–web junctions, with xbar treated as
        ' the neutral axis height from the bottom. f2 is negative, so the web's lower end is in
        ' tension.
        f1 = mMyed / flangeS.Zxxt * (flangeS.Depth - flangeS.xbar - flangeS.Tflange1) / (flangeS.Depth - flangeS.xbar)
        f2 = -mMyed / flangeS.Zxxb * (flangeS.xbar - flangeS.Tflange2) / flangeS.xbar

        s = " comp. flange Beff = " & Format(BeffTemp, "0.0")
        AddCalcDetails(s)

        'Then the web
        class1 = mcElements(3)
        ' The web element's stresses are overwritten with the reduced-flange values before ψ is
        ' taken from them.
        class1.Stress1 = f1
        class1.Stress2 = f2

        Dim psi, ktheta, lambdaP, rho As Double
        Dim be1, be2, btef As Double

        psi = class1.StressMin / class1.StressMax
        ktheta = KthetaInternal(psi)
        lambdaP = fncLambdaP(class1, ktheta)
        rho = RhoClass4(True, lambdaP, psi)

        BeffInternalClass4(rho, psi, CDbl(class1.Breadth), be1, be2, btef)

        s = " Weff.y - web, for reduced flange"
        AddCalcDetails(s)
        s = " ktheta = " & Format(ktheta, "0.00") _
                & "   rho = " & Format(rho, "0.00")
        AddCalcDetails(s)
        s = " be1 = " & Format(be1, "0.0") _
        & "   be2 = " & Format(be2, "0.0") _
        & "   bt = " & Format(btef, "0.0")
        AddCalcDetails(s)

        s = " stresses, f1 = " & Format(f1, "0.0") _
                        & "  f2 = " & Format(f2, "0.0")
        AddCalcDetails(s)


        'Calculate new section with effective plates.
        Dim newS As cSectionProperties
        newS = New cSectionProperties()
        s = mS.Shape
        newS.ReducedSection(s, mS.Depth, BeffTemp, mS.Tflange, mS.Bflange,
                            mS.Tflange, mS.tweb, be1, be2, btef)
        s = " Ieff.y = " & Format(newS.Imajor, "0.0")
        AddCalcDetails(s)
        ' Weff.y is the top-fibre modulus of the reduced section, because the compression flange
        ' is at the top.
        mS.Weffy = newS.Zxxt

    End Sub
    Private Sub ReducedZminor()
        'determines properties for the reduced section, minor axis bending

        Dim Class1 As cElement
        Dim BeffTemp As Double
        Dim newS As cSectionProperties
        Dim ktheta, lambdap, rho, psi As Double
        Dim be1, be2, btef, b_effin_1 As Double
        Dim s As String


        Select Case mS.Shape
            Case "I", "["
                'Outstand flanges in bending about the minor axis
                Class1 = mcElements(1)

                psi = 0.0
                ' 1.7 is the KthetaOutstand value at ψ = 0 with maximum compression at the root.
                ktheta = 1.7
                lambdap = fncLambdaP(Class1, ktheta)
                rho = RhoClass4(False, lambdap, psi)  'outstand element

                BeffOutstandClass4(rho, psi, CDbl(Class1.Breadth), b_effin_1, btef)

                BeffTemp = Math.Min(CDbl(Class1.Breadth), b_effin_1)

                If mS.Shape = "I" Then
                    'I section flange is two outstands
                    BeffTemp = 2 * BeffTemp
                End If

                newS = New cSectionProperties()
                newS.SetDimensionsByShape(mS.Shape, mS.Depth, BeffTemp, mS.Tflange, BeffTemp, mS.Tflange, mS.tweb)

                ' The minor axis modulus of the rebuilt section becomes Weff.z, and the shift is
                ' zeroed.
                mS.Weffz = newS.Zyy
                mEnz = 0

            Case "[]"
                Class1 = mcElements(4)

                'Compression web treated as the flange for minor axis bending
                If mIsRolled Then
                    BeffTemp = Math.Min(CDbl(Class1.Breadth), Class4IntEffectiveBreadth(Class1)) +
                                    (3 * mS.tweb)
                Else
                    BeffTemp = Math.Min(CDbl(Class1.Breadth), Class4IntEffectiveBreadth(Class1)) +
                                    (2 * mS.tweb)

                End If

                'Section rotated about the minor axis with the reduced web
                newS = New cSectionProperties()
                ' The rotated box: depth is the flange breadth, flanges are the webs (thickness
                ' tw), and the web is both flanges combined (2tf).
                newS.SetDimensionsByShape("I", mS.Bflange, BeffTemp, mS.tweb, mS.Depth, mS.tweb, 2 * mS.Tflange)

                'Get stresses for reduced web
                Dim f1, f2 As Double
                f1 = mMzed / newS.Zxxt * (newS.Depth - newS.xbar - newS.Tflange1) / (newS.Depth - newS.xbar)
                f2 = -mMzed / newS.Zxxb * (newS.xbar - newS.Tflange2) / newS.xbar

                ' The web stresses of the rotated section are applied to element 1, the flange
                ' that acts as a web about z.
                Class1 = mcElements(1)

                Class1.Stress1 = f1
                Class1.Stress2 = f2

                psi = Class1.StressMin / Class1.StressMax
                ktheta = KthetaInternal(psi)

                lambdap = fncLambdaP(Class1, ktheta)

                rho = RhoClass4(True, lambdap, psi)

                BeffInternalClass4(rho, psi, CDbl(Class1.Breadth), be1, be2, btef)

                s = " RHS z-z - web, for reduced flange"
                AddCalcDetails(s)
                s = " ktheta = " & Format(ktheta, "0.00") _
                        & "   rho = " & Format(rho, "0.00") _
                        & "   Bbar = " & Format(Class1.Breadth, "0.00")
                AddCalcDetails(s)
                s = " be1 = " & Format(be1, "0.0") _
                & "   be2 = " & Format(be2, "0.0") _
                & "   bt = " & Format(btef, "0.0")
                AddCalcDetails(s)

                s = " stresses, f1 = " & Format(f1, "0.0") _
                & "  f2 = " & Format(f2, "0.0")

                AddCalcDetails(s)
                '************************************************************************************************

                'Calculate new section with effective plates.
                Dim reducedS As cSectionProperties
                reducedS = New cSectionProperties()

                s = mS.Shape
                reducedS.ReducedSection(s, mS.Bflange, BeffTemp, mS.tweb, mS.Depth,
                                    mS.tweb, mS.Tflange, be1, be2, btef)

                mS.EffZyy = reducedS.Zxxt


            Case Else

        End Select


    End Sub
    ''' <summary>
    ''' Wraps the text in a cMessage and appends it to the warnings that WarningsCollection exposes.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        'This subroutine adds a warning message object to a collection

        Dim g As cMessage
        g = New cMessage
        g.Message = wng
        mcWarnings.Add(g)
    End Sub
    Private Sub AddError(ByRef e As String)
        'This subroutine adds an error message object to a collection

        Dim g As cMessage
        g = New cMessage
        g.Message = e
        mcErrors.Add(g)
    End Sub

End Class
