''' <summary>
''' Checks one steel member cross-section under axial force, biaxial bending and biaxial shear,
''' following the clause sequence named in mTitle, and writes every step as text into mCalcDetails.
''' Callers set the section, steel strengths, partial factors, lengths, moment factors and design
''' actions through the write-only properties, call CodeCheck, then read resistances, interaction
''' ratios, flags, warnings and the report. CodeCheck classifies the section and derives shear and
''' axial factors that lower the yield stress behind the moment resistances. It then runs the shear,
''' combined, column buckling, lateral-torsional buckling and bending-with-compression checks, each
''' reading fields that earlier steps filled. Forces are held in N and moments in Nmm, and the
''' getters convert them to kN and kNm.
''' </summary>
Public Class cEurocode3_2005

  Public Event InputDataError(ByRef Description As String)
  ''' <summary>
  ''' CodeCheck reads this section object throughout and also writes back SectionClass, EffArea,
  ''' Weffy and Weffz (and EffZyy for a class 4 RHS). The object handed to Section is therefore
  ''' altered by a run, and it must be set before CodeCheck is called.
  ''' </summary>
  Private mS As cSectionProperties
  ''' <summary>
  ''' Plate elements of the section, rebuilt by SetSectionElements on each classification. Keys "1"
  ''' and "2" are the two flanges, "3" is the web, and "4" is the second web of a "[]" only.
  ''' ReducedArea reads them by position 1 to 4, which matches the keys because they are added in
  ''' that order.
  ''' </summary>
  Private mcElements As Collection
  ''' <summary>
  ''' Rolled and Welded each set both flags to opposite values, so whichever setter runs last
  ''' decides. The calculations read only mIsRolled.
  ''' </summary>
  Private mIsRolled As Boolean
  Private mWelded As Boolean
  Private mLb As Double
  Private mIs_Use_6322_4 As Boolean = False
  Private mIs_Use_6312_4 As Boolean = False
  ''' <summary>
  ''' Buckling lengths about y, about z and for torsional buckling, in the same length unit as the
  ''' section dimensions. A zero column length makes the Euler load infinite and the slenderness 0,
  ''' and chiAxial then caps the factor at 1.
  ''' </summary>
  Private mLcolY As Double
  Private mLcolZ As Double
  Private mLcrT As Double

  ''' <summary>
  ''' Equivalent moment factors used only by the interaction factor functions fnckyy, fnckzz and
  ''' fnckzy. mCmLT appears in a denominator as mCmLT - 0.25, so it must not equal 0.25.
  ''' </summary>
  Private mCmy As Double
  Private mCmz As Double
  Private mCmLT As Double
  ''' <summary>
  ''' C1 and C2 feed the critical moment in M_cr_LTB_F4 and the channel method. A C2 above zero
  ''' lowers Mcr through the -C2*zj term and switches the channel factor D from 1.0 to 1.2.
  ''' </summary>
  Private mC1LTB As Double
  Private mC2LTB As Double
  Private mkcLTB As Double = 1.0
  Private mkLTB As Double

  ''' <summary>
  ''' Yield strength in N/mm2, consistent with forces in N and areas in mm2. CodeCheck lowers it in
  ''' place for a class 4 CHS, so after such a run the Fy getter returns the reduced value.
  ''' </summary>
  Private mFy As Double
  Private mFyCode As Double
  Private mFu As Double
  ''' <summary>
  ''' mGammaM0 divides the cross-section resistances and mGammaM1 divides the buckling and
  ''' web-buckling resistances. mNeta scales the shear areas of welded plates and the web
  ''' slenderness limits.
  ''' </summary>
  Private mGammaM0 As Double
  Private mGammaM1 As Double
  Private mNeta As Double

  ''' <summary>
  ''' Design actions in N and Nmm. A positive mNed is compression: it triggers column buckling and
  ''' 6.3.3, while a negative value is tension. GetLoadingCombination and ReducedSectionProperties
  ''' test moments with &gt; 0, so a negative moment counts there as no moment.
  ''' </summary>
  Private mNed As Double
  Private mMzed As Double
  Private mMyed As Double
  Private mMtsd As Double
  Private mVzEd As Double
  Private mVyEd As Double

  ''' <summary>
  ''' Elastic stresses set by ElasticStresses from gross Area, Wely and Welz. They drive the plate
  ''' edge stresses in SetSectionElements and the class 3 and class 4 checks in Eq_6_42 and Eq_6_43.
  ''' </summary>
  Private mfbzz As Double
  Private mfax As Double
  Private mfbyy As Double

  Private mFv As Double
  Private mFv_Y As Double
  Private mAvshear As Double
  Private mVcRd As Double
  Private mVplRd As Double
  ''' <summary>
  ''' Multipliers on Fy from 6.2.8. Each is 1.0 while the shear is under half its plastic
  ''' resistance, and otherwise 1 - rho with a floor of 0.01. The Z factor reduces the major-axis
  ''' moment resistance and the Y factor reduces the minor-axis one.
  ''' </summary>
  Private mHighShearFactorZ As Double
  Private mHighShearFactorY As Double
  Private mAvshear_Y As Double
  Private mVcyRd As Double
  Private mVplyRd As Double

  ''' <summary>
  ''' Resistances in N and Nmm. The public getters multiply by mNTokN or mNmmTokNm, so the stored
  ''' values must stay in these base units.
  ''' </summary>
  Private mNtRd As Double
  Private mNplRd As Double
  Private mNcRd As Double
  ''' <summary>
  ''' Multipliers on Fy for high axial load, set by fncMny_Rd and fncMnz_Rd. Eq_6_2 divides them
  ''' back out again.
  ''' </summary>
  Private mHighAxialFactorZ As Double
  Private mHighAxialFactorY As Double

  Private mMcyRd As Double
  Private mMplyRd As Double
  Private mMnyRd As Double
  Private mMczRd As Double
  Private mMplzRd As Double
  Private mMnzRd As Double
  Private mMvRd As Double

  Private mNbyRd As Double
  Private mNbzRd As Double
  Private mNbtRd As Double
  ''' <summary>
  ''' mMbRd holds the LTB moment resistance. Both 6.3.3 My terms divide by it, so the LTB step must
  ''' run before C_6_3_3_BendingAndCompression.
  ''' </summary>
  Private mN_Rk As Double
  Private mMbRd As Double
  ''' <summary>
  ''' Set only by the channel method in C_LTB_channel_P362. The Mcr getter returns it in Nmm without
  ''' conversion.
  ''' </summary>
  Private mMcr As Double

  ''' <summary>
  ''' Slenderness and reduction factors from C_6_3_1_CompressionBuckling. The 6.3.3 interaction
  ''' factors read them, and they are recomputed only when the axial load is compression.
  ''' </summary>
  Private mLambdaBarY As Double
  Private mLambdaBarZ As Double
  Private mLambdabarT As Double
  Private mChiY As Double
  Private mChiZ As Double
  Private mChiT As Double
  Private mChiLT As Double
  Private mEpsilon As Double
  ''' <summary>
  ''' Class per axis (taken from the worst element) and the class used for the applied loading. A
  ''' value of 0 means there is no axial load and no moment.
  ''' </summary>
  Private mSectionClassMajor As Short
  Private mSectionClassMinor As Short
  Private mSectionClassification As Short
  Private mEny As Double
  Private mEnz As Double
  ''' <summary>
  ''' mShearBucklingCheckRequired is set by the Z shear check. The two buckling flags start True and
  ''' are cleared by exemptions, and GetLoadingCombination reads them to choose the governing
  ''' equations.
  ''' </summary>
  Private mShearBucklingCheckRequired As Boolean
  Private mLTBcheckIsRequired As Boolean = True
  Private mColBucklingIsRequired As Boolean = True
  ''' <summary>
  ''' Case code and text from GetLoadingCombination. mLoadCombNumberandDesc is written only when the
  ''' code is not zero.
  ''' </summary>
  Private mLoadCombination As Integer
  Private mLoadCombDesc As String
  Private mLoadCombNumberandDesc As String

  Private mTitle As String = "BS EN 1993-1-1:2005"
  ''' <summary>
  ''' Symbol characters concatenated into report labels. They affect only the text of mCalcDetails.
  ''' </summary>
  Private mchrPhi As Object = ChrW(&H3A6)
  Private mchrGamma As String = ChrW(&H263)
  Private mchrLambda As String = ChrW(&H3BB)
  Private mchrOmega As String = ChrW(&H3A9)
  Private mchrBeta As String = ChrW(&H3B2)
  Private mchrSigma As String = ChrW(&H3C3)
  Private mchrRho As String = ChrW(&H3C1)
  Private mchrChi As String = ChrW(&H3A7)
  Private mchralpha As String = ChrW(&H3B1)
  Private mchrNeta As String = ChrW(&H3B7)
  Private mchrpsi As String = ChrW(&H3A8)
  Private mchrSqrt As String = Char.ConvertFromUtf32(Integer.Parse("221A", System.Globalization.NumberStyles.HexNumber))
  Private mchrEpsilon As String = ChrW(&H3B5)
  Private mEqLTB As String
  Private mEqColBuckl As String
  Private mEqYield As String
  ''' <summary>
  ''' Interaction ratios exposed through the ir getters. mIR1 to mIR3 come from Eq_6_2, mIR4 to mIR9
  ''' from 6.3.3, and mIR21 to mIR23 from the 6.2.9 equations. Their producers cap them at 99 or
  ''' 99.99.
  ''' </summary>
  Private mIR1 As Double
  Private mIR2 As Double
  Private mIR3 As Double
  Private mIR4 As Double
  Private mIR5 As Double
  Private mIR6 As Double
  Private mIR7 As Double
  Private mIR8 As Double
  Private mIR9 As Double
  Private mIR21 As Double
  Private mIR22 As Double
  Private mIR23 As Double
  Private mIR6_17_Z As Double
  Private mIR6_17_Y As Double
  Private mIR6_5 As Double 'N tension 6.5
  Private mIR6_9 As Double 'Nc compr 6.9
  Private mIR6_12_Y As Double
  Private mIR6_12_Z As Double
  Private mIR6_54 As Double
  Private mIR6_314_torsion As Double
  Private mIR6_46_Y As Double
  Private mIR6_46_Z As Double
  ''' <summary>
  ''' Report text. It is reset at the start of CodeCheck and grows one line per AddCalcDetails call.
  ''' </summary>
  Private mCalcDetails As String

  ''' <summary>
  ''' AddWarning appends cMessage objects here and CodeCheck does not clear them, so repeated runs
  ''' on one instance keep adding to the same collection.
  ''' </summary>
  Private mcErrors As Collection = New Collection
  Private mcWarnings As Collection = New Collection

  'constants
  Private Const mE_Young As Integer = 210000
  ''' <summary>
  ''' Shear modulus from E and a Poisson ratio of 0.3: 210000 / 2.6 is about 80769. It is used in
  ''' the torsion terms of Mcr and of torsional buckling.
  ''' </summary>
  Private Const mGshear As Double = mE_Young / (2 * (1 + 0.3))
  Private Const mPi As Double = 3.141592653589793
  ''' <summary>
  ''' Unit factors. A stored resistance of 1,500,000 N reads as 1500 kN, and 250,000,000 Nmm reads
  ''' as 250 kNm.
  ''' </summary>
  Private Const mkNToN As Double = 1000.0
  Private Const mNTokN As Double = 1 / 1000.0
  Private Const mkNmToNmm As Double = 1000.0 * 1000.0
  Private Const mNmmTokNm As Double = 1 / (1000.0 * 1000.0)
  ''' <summary>
  ''' Caller-supplied imperfection factors for four LTB curves. C_6_3_2_LTB picks b or c for rolled
  ''' sections and c or d for welded sections, depending on depth over flange width.
  ''' </summary>
  Private mAlphaLT_a As Double
  Private mAlphaLT_b As Double
  Private mAlphaLT_c As Double
  Private mAlphaLT_d As Double

  Public Property GammaM0() As Double
    Get
      Return mGammaM0
    End Get
    Set(ByVal value As Double)
      mGammaM0 = value
    End Set
  End Property
  Public Property GammaM1() As Double
    Get
      GammaM1 = mGammaM1
    End Get
    Set(ByVal value As Double)
      mGammaM1 = value
    End Set
  End Property
  Public Property Neta() As Double
    Get
      Neta = mNeta
    End Get
    Set(ByVal value As Double)
      mNeta = value
    End Set
  End Property
  Public WriteOnly Property Use_6_3_2_2__4_LTB() As Boolean
    Set(ByVal value As Boolean)
      mIs_Use_6322_4 = value
    End Set
  End Property
  Public WriteOnly Property Use_6_3_1_2__4_COL() As Boolean
    Set(ByVal value As Boolean)
      mIs_Use_6312_4 = value
    End Set
  End Property
  Public WriteOnly Property aLT_a() As Double
    Set(ByVal value As Double)
      mAlphaLT_a = value
    End Set
  End Property
  Public WriteOnly Property aLT_b() As Double
    Set(ByVal value As Double)
      mAlphaLT_b = value
    End Set
  End Property
  Public WriteOnly Property aLT_c() As Double
    Set(ByVal value As Double)
      mAlphaLT_c = value
    End Set
  End Property
  Public WriteOnly Property aLT_d() As Double
    Set(ByVal value As Double)
      mAlphaLT_d = value
    End Set
  End Property
  ''' <summary>
  ''' Must be set before CodeCheck, because every step reads from the section object.
  ''' </summary>
  Public WriteOnly Property Section() As cSectionProperties
    Set(ByVal Value As cSectionProperties)
      mS = Value
    End Set
  End Property
  Public ReadOnly Property YoungsModulus() As Double
    Get
      YoungsModulus = mE_Young
    End Get
  End Property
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
  ''' Buckling length used only for torsional buckling of "I" and "[" sections in
  ''' C_6_3_1_CompressionBuckling.
  ''' </summary>
  Public WriteOnly Property LcolTorsion() As Double
    Set(ByVal Value As Double)
      mLcrT = Value
    End Set
  End Property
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
    Set(ByVal Value As Double)
      mFy = Value
    End Set
    Get
      Return mFy
    End Get
  End Property
  Public Property Fu() As Double
    Set(ByVal Value As Double)
      mFu = Value
    End Set
    Get
      Return mFu
    End Get
  End Property
  ''' <summary>
  ''' Design axial force in N, with compression positive.
  ''' </summary>
  Public WriteOnly Property Pdaxial() As Double
    Set(ByVal Value As Double)
      mNed = Value
    End Set
  End Property
  Public WriteOnly Property MdMinor() As Double
    Set(ByVal Value As Double)
      mMzed = Value
    End Set
  End Property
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
  ''' <summary>
  ''' Sets the Z-direction shear in N. That value drives Av,z, the major-axis high-shear factor and
  ''' the web-buckling test.
  ''' </summary>
  Public WriteOnly Property VSd() As Double
    Set(ByVal Value As Double)
      mVzEd = Value
    End Set
  End Property
  Public WriteOnly Property VyEd() As Double
    Set(ByVal Value As Double)
      mVyEd = Value
    End Set
  End Property
  Public ReadOnly Property Title() As String
    Get
      Title = mTitle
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
  ''' <summary>
  ''' Set by C_6_2_6_Shear_Z from the web hw/tw test. The flange test in the Y check does not change
  ''' it.
  ''' </summary>
  Public ReadOnly Property c6_2_6_WebBucklingCheckRequired() As Boolean
    Get
      Return mShearBucklingCheckRequired
    End Get
  End Property
  ''' <summary>
  ''' Converts N to kN, so a stored 1,500,000 returns 1500.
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
  ''' <summary>
  ''' Converts Nmm to kNm. The value already includes the shear and axial reductions on Fy.
  ''' </summary>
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
  ''' <summary>
  ''' LTB resistance in kNm. It equals Mc,y,Rd for shapes not checked for LTB, and Mpl,y,Rd when Lb
  ''' is 0.
  ''' </summary>
  Public ReadOnly Property MbyRd() As Double
    Get
      Return mMbRd * mNmmTokNm
    End Get
  End Property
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
  ''' <summary>
  ''' Z shear resistance, replaced by the web-buckling resistance when the web exceeds its
  ''' slenderness limit.
  ''' </summary>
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
  ''' The Integer case code is returned as text through implicit conversion.
  ''' </summary>
  Public ReadOnly Property LoadCombination() As String
    Get
      LoadCombination = mLoadCombination
    End Get
  End Property
  Public ReadOnly Property LoadCombinationDescription() As String
    Get
      LoadCombinationDescription = mLoadCombDesc
    End Get
  End Property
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

  ''' <summary>
  ''' Runs the whole check in a fixed order: report header, elastic stresses, classification, silent
  ''' shear and axial reductions, cross-section resistances, shear, combined and buckling checks,
  ''' then the final case selection. Each step reads fields that earlier ones wrote, so this order
  ''' is required, and all inputs must be set before the call.
  ''' </summary>
  Public Sub CodeCheck()

    Dim DataError As Boolean

    ' Clears the report so each run starts a fresh text. The warnings collection is not cleared.
    mCalcDetails = ""

    If DataError Then
      Exit Sub
    End If

    AddCalcDetails(mTitle)
    AddCalcDetails("Design loads")
    AddCalcDetails("N.Ed = " & Format(mNed * mNTokN, "0.00"))
    AddCalcDetails("My.Ed = " & Format(mMyed * mNmmTokNm, "0.00"))
    AddCalcDetails("Mz.Ed = " & Format(mMzed * mNmmTokNm, "0.00"))
    AddCalcDetails("Vz.Ed = " & Format(mVzEd * mNTokN, "0.00"))
    AddCalcDetails("Vy.Ed = " & Format(mVyEd * mNTokN, "0.00"))

    ' Strength ratio used by every classification and web limit; Fy = 355 gives sqrt(235/355) =
    ' 0.814. It must be set before classification and before the shear checks.
    mEpsilon = Math.Sqrt(235 / mFy)

    AddCalcDetails("Section = " & mS.ID)
    ' For "O" the tweb value is printed as the wall thickness, and flange data are not shown.
    If mS.Shape = "O" Then
      AddCalcDetails("D = " & Format(mS.Depth, "0.00") & "   Tw = " & Format(mS.tweb, "0.00"))
    Else
      AddCalcDetails("D = " & Format(mS.Depth, "0.00") & "   B = " & Format(mS.Bflange, "0.00"))
      AddCalcDetails("Tf = " & Format(mS.Tflange, "0.00") & "   Tw = " & Format(mS.tweb, "0.00"))
    End If
    AddCalcDetails("Fy  = " & mFy)
    AddCalcDetails(mchrEpsilon & " = " & mchrSqrt & "(235/Fy) = " & Format(mEpsilon, "0.000") & vbCrLf)
    AddCalcDetails("NAD values")
    AddCalcDetails(mchrGamma & "M0 = " & Format(mGammaM0, "0.000"))
    AddCalcDetails(mchrGamma & "M1 = " & Format(mGammaM1, "0.000"))
    AddCalcDetails("6.3.2.2 (2) Table 6.3")
    AddCalcDetails("a  = " & Format(mAlphaLT_a, "0.000"))
    AddCalcDetails("b  = " & Format(mAlphaLT_b, "0.000"))
    AddCalcDetails("c  = " & Format(mAlphaLT_c, "0.000"))
    AddCalcDetails("d  = " & Format(mAlphaLT_d, "0.000") & vbCrLf)

    ' Elastic stresses come first because classification builds its plate stresses from mfax.
    ' ReducedSectionProperties also tests mfax > 0 to decide on a reduced area.
    ElasticStresses()
    ' Early pass only. It uses the buckling flags left from construction or a previous run, and
    ' the class stored on the section before this run's classification. The pass at the end
    ' overwrites the code and text once the flags are final.
    GetLoadingCombination()

    Select Case mS.Shape
      ' Tubes are classed by D/t alone in SectionCompactnessCHS rather than plate by plate.
      Case "O"
        AddCalcDetails("Section 5.5 Classification of cross-sections")
        SectionCompactnessCHS()
        If mSectionClassMajor = 4 Then
          ' A class 4 tube is treated as class 3 by lowering Fy to 90*235*t/D, the stress at which
          ' D/t sits exactly on the class 3 limit. Example: Fy = 460, D = 300 and t = 6 give D/t =
          ' 50, over the limit 90*235/460 = 46.0, so Fy becomes 423 for all later steps.
          Dim FyRed As Double = 90 * 235 * mS.tweb / mS.Depth
          AddCalcDetails("CHS is class 4. Reduce Fy to get class 3 for code check .")
          AddCalcDetails("Fy for class 3 = 90 * 235 * thickness/diameter")
          AddCalcDetails("Fy reduced from " & mFy.ToString("0.00") & " to = " & FyRed.ToString("0.00"))
          mS.SectionClass = 3
          mFy = FyRed
        End If
        ' Tubes use the gross area and elastic moduli as their effective values, and
        ' SetSectionElements is not run for them.
        mS.EffArea = mS.Area
        mS.Weffy = mS.Wely
        mS.Weffz = mS.Welz
        AddCalcDetails("")
        ' An unloaded tube gets class 0. Any load takes the major-axis class, which equals the
        ' minor-axis class for a tube.
        If Math.Abs(mNed) = 0 And mMzed = 0 And mMyed = 0 Then mSectionClassification = 0 Else mSectionClassification = mSectionClassMajor
      Case Else
        ' Plate-by-plate classification for I, channel and RHS shapes, including class 4 effective
        ' properties.
        C_5_5_Classification()
    End Select

    '6.2.8
    C_6_2_8_BendingAndShear(False)
    '6.2.3
    mNplRd = mS.EffArea * mFy / mGammaM0

    'resistance moments, including high shear effects
    fncMny_Rd(False)
    ' These silent calls, together with the 6.2.8 pass and Npl,Rd just above, set the high-shear
    ' and high-axial factors before C_6_2_ResistanceOfCrossSections multiplies Fy by them. Npl,Rd
    ' must come first because both factor functions divide the axial force by it. In any other
    ' order the moment resistances would use factors left from a previous run, or the initial 0.
    fncMnz_Rd(False)

    ' Computes the Nt, Nc, Mc and Mpl resistances with the reduced Fy, and the 6.2.1, 6.5, 6.9 and
    ' 6.12 ratios.
    C_6_2_ResistanceOfCrossSections()
    '6.2.6 
    C_6_2_6_Shear_Z()
    ' Shear checks in both directions. They compute their own shear areas and resistances,
    ' separate from the 6.2.8 pass.
    C_6_2_6_Shear_Y()
    ' Second 6.2.8 pass with printing on. For unchanged input it produces the same factors and
    ' only adds the report lines.
    C_6_2_8_BendingAndShear()         '6.2.8 & Figure 6.5
    ' Runs the 6.41 to 6.43 checks. For class 1 and 2 it reruns the axial factor functions with
    ' printing on.
    C_6_2_9_BendingAndAxialForce()
    ' Report-only summary of the reductions applied.
    C_2_10_BendingShearAxialForce()   '6.2.10
    '6.3.1
    If mNed > 0 Then
      ' Column buckling runs only for compression. It fills the slenderness and chi values that
      ' 6.3.3 reads.
      C_6_3_1_CompressionBuckling()
    Else
      AddCalcDetails("6.3. Buckling resistance of members")
      AddCalcDetails("6.3.1 Uniform members in compression")
      AddCalcDetails("The axial load is tension or zero. Column buckling is not considered")
    End If

    'LTB
    Select Case mS.Shape
      Case "I"
        C_6_3_2_LTB()
      Case "["
        C_LTB_channel_P362()
      Case "[]"
        If mS.Depth = mS.Bflange Then
          mMbRd = mMcyRd
          mLTBcheckIsRequired = False
          AddWarning("Section is SHS. LTB effects ignored")
        Else
          C_6_3_2_LTB()
        End If
      Case Else
        AddCalcDetails("6.3.2 Uniform members in bending")
        AddCalcDetails(" Section ( " & mS.Shape & " ) is not susceptible to LTB (6.3.2.1 (2))")
        AddCalcDetails(" X_LT = 1.0 (6.55)" & vbCrLf)
        mMbRd = mMcyRd
        mLTBcheckIsRequired = False
        AddWarning("6.3.2.1(2) LTB effects ignored")
    End Select

    ' 6.3.3 runs last among the checks because it needs chi from column buckling and Mb,Rd from
    ' the LTB step.
    If mNed <= 0 Then
      AddCalcDetails("6.3.3 is not applicable as axial load is tension or zero" & vbCrLf)
    Else

      '6.3.3 Flexural buckling
      C_6_3_3_BendingAndCompression()

    End If

    ' Final case selection, now using the LTB and buckling flags from this run.
    GetLoadingCombination()

    AddCalcDetails("Loading (case) & components = " & mLoadCombNumberandDesc)
    AddCalcDetails("")


  End Sub
  ''' <summary>
  ''' Chooses a case code and a text naming the governing equations, from the sign of the axial
  ''' force, the LTB and buckling flags, the section class and which moments are positive. Example:
  ''' no axial load, LTB not required, My &gt; 0 and Mz = 0 give code 12, "My only. Use (6.12)".
  ''' Code 0 means no case matched, and only the description is set.
  ''' </summary>
  Private Sub GetLoadingCombination()

    Dim xx As Integer
    Dim sComb As String = ""


    ' Tension branch. The trailing test overrides any earlier choice with code 3 when both moments
    ' are zero.
    If mNed < 0 Then
      If mLTBcheckIsRequired Then
        If mMyed > 0 Then
          xx = 1
          sComb = "Nt+MyLTB+Mz Use (6.5)+(6.54)+(6.12Z)"
        ElseIf mMyed = 0 Then
          ' Class 1 and 2 use the 6.41 interaction, while class 3 and 4 use separate 6.5 and 6.12
          ' checks.
          If mS.SectionClass <= 2 Then
            xx = 2
            sComb = "Nt+My+Mz     Use (6.41)"
          Else
            xx = 20
            sComb = "Nt+My+Mz     Use (6.5)+(6.12Y)+(6.12Z). Class 3,4"
          End If
        End If
      Else
        If mS.SectionClass <= 2 Then
          xx = 2
          sComb = "Nt+My+Mz     Use (6.41)"
        Else
          xx = 20
          sComb = "Nt+My+Mz     Use (6.5)+(6.12Y)+(6.12Z). Class 3,4"
        End If
      End If
      If mMyed = 0 And mMzed = 0 Then
        xx = 3
        sComb = "Nt  only.  use (6.5)"
      End If
    ElseIf mNed > 0 Then
      If mLTBcheckIsRequired Then
        xx = 4
        sComb = "Nc+MyLTB+Mz     Use (6.61) and (6.62)"
      Else
        xx = 5
        sComb = "Nc+My+Mz      Use (6.61) and (6.62)"
      End If
      If mMyed = 0 And mMzed = 0 Then
        If mColBucklingIsRequired Then
          xx = 7
          sComb = "Nc only. Use (6.46) (Y and Z)"
        Else
          xx = 6
          sComb = "Nc only.  Use (6.9) No buckling required"
        End If
      End If
    Else
      If mLTBcheckIsRequired Then
        If mMzed > 0 Then
          xx = 8
          sComb = "MyLTB + Mz   Use (6.54) and (6.12Z)"
        ElseIf mMyed > 0 Then
          xx = 10
          sComb = "MyLTB only.  Use (6.54)"
        Else
          xx = 0
        End If
      Else
        ' Without LTB, two positive moments give 6.41 for class 1 and 2, or separate 6.12 checks
        ' for class 3 and 4.
        If mMyed > 0 And mMzed > 0 Then
          If mS.SectionClass <= 2 Then
            xx = 9
            sComb = "My+Mz     Use (6.41)"
          Else
            xx = 21
            sComb = "My+Mz   Use (6.12Y) + (6.12Z). Class 3,4"
          End If
        ElseIf mMyed = 0 And mMzed > 0 Then
          xx = 11
          sComb = "Mz only.     Use (6.12)"
        ElseIf mMyed > 0 And mMzed = 0 Then
          xx = 12
          sComb = "My only.     Use (6.12)"
        Else
          xx = 0
        End If
      End If
    End If

    mLoadCombination = xx

    If xx = 0 Then
      mLoadCombDesc = "No loading applied."
    Else
      mLoadCombDesc = sComb
      mLoadCombNumberandDesc = "(" & xx & ") " & sComb
    End If

  End Sub
  ''' <summary>
  ''' Bending with compression by 6.61 and 6.62, using interaction factors from the functions below.
  ''' An eccentricity moment |N|*eN is added to each moment, and ReducedArea sets mEny and mEnz to
  ''' 0.
  ''' </summary>
  Private Sub C_6_3_3_BendingAndCompression()
    Dim kzy As Double
    Dim kyy As Double
    Dim kzz As Double
    Dim Nbyrk As Double
    Dim Nbzrk As Double

    'ignore torsion
    '   treat as in plane frame
    AddCalcDetails("6.3.3 Uniform members in bending and compression")
    '   Use Annex B (Table B.2) to calculate kyy, kyz, kzy, kzz
    AddCalcDetails("Use Annex B (Table B.2) to calculate kyy, kyz, kzy, kzz")

    kyy = fnckyy()
    kzz = fnckzz()
    Dim kyz_temp As Double

    ' kyz is 0.6 kzz for class 1 and 2, and kzz for class 3 and 4.
    If mSectionClassification <= 2 Then
      kyz_temp = 0.6 * kzz
    Else
      kyz_temp = kzz
    End If
    If mSectionClassification <= 2 Then
      kzy = 0.6 * kyy
    Else
      kzy = 0.8 * kyy
    End If
    kzy = fnckzy()
    ' Buckling resistances rebuilt from chi, Aeff and GammaM1. They match Nb,y,Rd and Nb,z,Rd from
    ' C_6_3_1_CompressionBuckling when no exemption was applied.
    Nbyrk = mChiY * mS.EffArea * mFy / mGammaM1
    Nbzrk = mChiZ * mS.EffArea * mFy / mGammaM1

    ' The 6.61 terms (IR4 to IR6) use Nb,y and the 6.62 terms (IR7 to IR9) use Nb,z. Both My terms
    ' divide by Mb,Rd, so LTB reduces the major-axis term of each equation. The printed sums are
    ' the two utilisations.
    mIR4 = mNed / Nbyrk
    mIR5 = kyy * (mMyed + Math.Abs(mNed) * mEny) / mMbRd
    mIR6 = kyz_temp * (mMzed + Math.Abs(mNed) * mEnz) / mMczRd
    mIR7 = mNed / Nbzrk
    mIR8 = kzy * (mMyed + Math.Abs(mNed) * mEny) / mMbRd
    mIR9 = kzz * (mMzed + Math.Abs(mNed) * mEnz) / mMczRd

    AddCalcDetails("CmLT = " & Format(mCmLT, "0.00") & "     Cmy = " & Format(mCmy, "0.00") & "     Cmz = " & Format(mCmz, "0.00"))
    AddCalcDetails("C1 = " & Format(mC1LTB, "0.00") & "     C2 = " & Format(mC2LTB, "0.00") & "     kc = " & Format(mkcLTB, "0.00"))
    AddCalcDetails("Lc.LTB = " & Format(mLb, "0.00"))
    AddCalcDetails("")
    AddCalcDetails("kyy = " & Format(kyy, "0.000") & "     kyz = " & Format(kyz_temp, "0.000"))
    AddCalcDetails("kzy = " & Format(kzy, "0.000") & "     kzz = " & Format(kzz, "0.000"))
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


    ' Caps are applied after printing, so the report shows uncapped values. For the 6.62 terms a
    ' negative ratio is also reported as 99.
    If mIR4 > 99 Then mIR4 = 99
    If mIR5 > 99 Then mIR5 = 99
    If mIR6 > 99 Then mIR6 = 99
    If mIR7 > 99 Or mIR7 < 0 Then mIR7 = 99
    If mIR8 > 99 Or mIR8 < 0 Then mIR8 = 99
    If mIR9 > 99 Or mIR9 < 0 Then mIR9 = 99


  End Sub
  ''' <summary>
  ''' kyy is the smaller of a slenderness-dependent and a limiting expression, each scaled by Cmy.
  ''' Class 1 and 2 use (lambda_bar_y - 0.2) and 0.8; class 3 and 4 use 0.6*lambda_bar_y and 0.6.
  ''' Example, class 2: Cmy = 0.9, lambda_bar_y = 0.6 and N/Nb,y = 0.5 give 0.9(1 + 0.4*0.5) = 1.08
  ''' against 0.9(1 + 0.8*0.5) = 1.26, so 1.08.
  ''' </summary>
  Private Function fnckyy() As Double

    Dim k1 As Double
    Dim k2 As Double

    Dim Nbyrk As Double
    Nbyrk = mChiY * mS.EffArea * mFy / mGammaM1

    If mSectionClassification <= 2 Then
      k1 = mCmy * (1 + (mLambdaBarY - 0.2) * mNed / Nbyrk)
      k2 = mCmy * (1 + 0.8 * mNed / Nbyrk)
    Else
      k1 = mCmy * (1 + 0.6 * mLambdaBarY * mNed / Nbyrk)
      k2 = mCmy * (1 + 0.6 * mNed / Nbyrk)
    End If

    fnckyy = Math.Min(k1, k2)

  End Function
  ''' <summary>
  ''' kzz follows the same scheme about z. For class 1 and 2, an RHS uses the kyy-style terms and
  ''' other shapes use (2*lambda_bar_z - 0.6) and 1.4. Class 3 and 4 use the 0.6 terms for every
  ''' shape.
  ''' </summary>
  Private Function fnckzz() As Double

    Dim k1 As Double
    Dim k2 As Double
    Dim Nbzrk As Double

    Nbzrk = mChiZ * mS.EffArea * mFy / mGammaM1

    If mSectionClassification <= 2 Then
      If mS.Shape = "[]" Then
        k1 = mCmz * (1 + (mLambdaBarZ - 0.2) * mNed / Nbzrk)
        k2 = mCmz * (1 + 0.8 * mNed / Nbzrk)
      Else
        k1 = mCmz * (1 + (2 * mLambdaBarZ - 0.6) * mNed / Nbzrk)
        k2 = mCmz * (1 + 1.4 * mNed / Nbzrk)
      End If
    Else
      k1 = mCmz * (1 + 0.6 * mLambdaBarZ * mNed / Nbzrk)
      k2 = mCmz * (1 + 0.6 * mNed / Nbzrk)
    End If
    fnckzz = Math.Min(k1, k2)

  End Function
  ''' <summary>
  ''' kzy for class 1 and 2 with lambda_bar_z &gt;= 0.4 is the larger of two expressions. Below 0.4
  ''' it is the smaller of 0.6 + lambda_bar_z and the first expression. Class 3 and 4 use 0.05
  ''' coefficients and the larger value. Example, class 3: lambda_bar_z = 1.2, CmLT = 0.6 and N/Nb,z
  ''' = 0.5 give 1 - 0.06/0.35*0.5 = 0.914 and 1 - 0.05/0.35*0.5 = 0.929, so 0.929.
  ''' </summary>
  Private Function fnckzy() As Double
    Dim k1 As Double
    Dim k2 As Double

    Dim Nbzrk As Double

    Nbzrk = mChiZ * mS.EffArea * mFy / mGammaM1


    If mSectionClassification <= 2 Then
      If mLambdaBarZ >= 0.4 Then
        k1 = 1 - (0.1 * mLambdaBarZ) / (mCmLT - 0.25) * mNed / Nbzrk
        k2 = 1 - (0.1) / (mCmLT - 0.25) * mNed / Nbzrk
        fnckzy = Math.Max(k1, k2)
      Else
        k1 = (0.6 + mLambdaBarZ)
        k2 = 1 - (0.1 * mLambdaBarZ) / (mCmLT - 0.25) * mNed / Nbzrk
        fnckzy = Math.Min(k1, k2)
      End If
    Else
      k1 = 1 - (0.05 * mLambdaBarZ) / (mCmLT - 0.25) * mNed / Nbzrk
      k2 = 1 - (0.05) / (mCmLT - 0.25) * mNed / Nbzrk
      fnckzy = Math.Max(k1, k2)
    End If

  End Function
  Private Sub C_6_3_2_LTB()
    Dim alpha_LT As Double
    Dim beta As Double
    Dim lambda_LT_0 As Double
    Dim lambda_bar_LT As Double
    Dim hb As Double
    Dim f_LT As Double
    Dim Phi_LT As Double
    Dim Wy As Double
    Dim My_Cr As Double
    Dim SectionClass As Short

    AddCalcDetails("6.3.2 Uniform members in bending")
    ' Reset here because a previous run or branch may have cleared it.
    mLTBcheckIsRequired = True

    ' Zero LTB length means no buckling: Mb,Rd is taken as Mpl,y,Rd, while the 6.54 ratio is taken
    ' against Mc,y,Rd. The method exits before Mcr is computed.
    If mLb = 0 Then
      mLTBcheckIsRequired = False
      mMbRd = mMplyRd
      AddCalcDetails("Lcr.LTB=0, no LTB check required" & vbCrLf)
      AddWarning("Note: Lcr.LTB = 0")
      mIR6_54 = mMyed / mMcyRd
      Exit Sub
    End If

    ' Class 0 (unloaded) falls into the first case and uses the plastic modulus.
    SectionClass = mSectionClassification
    Select Case SectionClass
      Case Is <= 2
        Wy = mS.Wply
      Case 3
        Wy = mS.Wely
      Case 4
        Wy = mS.Weffy
    End Select

    ' Rolled sections use lambda_LT_0 = 0.4 and beta = 0.75; welded sections use 0.2 and 1.0.
    If mIsRolled Then
      lambda_LT_0 = 0.4
      beta = 0.75
    Else
      lambda_LT_0 = 0.2
      beta = 1
    End If
    My_Cr = M_cr_LTB_F4()
    ' Example: Wy = 1.0e6 mm3, Fy = 355 and Mcr = 710e6 Nmm give sqrt(0.5) = 0.707.
    lambda_bar_LT = (Wy * mFy / My_Cr) ^ 0.5
    AddCalcDetails(" Mcr = " & Format(My_Cr * mNmmTokNm, "0.00") & "    " & mchrLambda & " bar.LT = " & Format(lambda_bar_LT, "0.00"))

    If mIs_Use_6322_4 Then
      ' The exemption applies when lambda_bar_LT <= lambda_LT_0, or when MEd/Mcr <= lambda_LT_0
      ' squared (0.16 rolled, 0.04 welded). A negative My passes the ratio test whenever Mcr is
      ' positive.
      If lambda_bar_LT <= lambda_LT_0 Or (mMyed / My_Cr) <= lambda_LT_0 ^ 2 Then
        mLTBcheckIsRequired = False
        AddWarning("6.3.2.2(4) LTB effects may be ignored.")
        ' The exempt resistance uses the full modulus at Fy over GammaM1, with no chi factor.
        mMbRd = Wy * mFy / mGammaM1
        AddCalcDetails("6.3.2.2 (4)")
        If lambda_bar_LT <= lambda_LT_0 Then AddCalcDetails(" " & mchrLambda & " bar.LT =" & Format(lambda_bar_LT, "0.00") & " <= " & lambda_LT_0 & "  No LTB check required (X.LT = 1).")
        If (mMyed / My_Cr) <= lambda_LT_0 ^ 2 Then
          AddCalcDetails( _
           "My.Ed/Mcr =" & Format(mMyed / My_Cr, "0.00") _
           & " <= " & Format(lambda_LT_0 ^ 2, "0.00") & "   No LTB check required (X.LT = 1).")
        End If

      Else
        mLTBcheckIsRequired = True
        AddCalcDetails("6.3.2.2 (4) test. LTB effects must be considered")
      End If
    Else
      mLTBcheckIsRequired = True
      AddCalcDetails("6.3.2.2 (4) test is not applied")
    End If

    '6.3.2.3
    If mLTBcheckIsRequired Then

      ' Depth over width picks the curve from the caller's aLT values. Below 2 it gives b (rolled)
      ' or c (welded); otherwise it gives c or d.
      hb = mS.Depth / mS.Bflange
      If mIsRolled Then
        If hb < 2 Then
          alpha_LT = mAlphaLT_b
        Else
          alpha_LT = mAlphaLT_c
        End If
      Else
        If hb < 2 Then
          alpha_LT = mAlphaLT_c
        Else
          alpha_LT = mAlphaLT_d
        End If
      End If

      'chiLT
      Phi_LT = 0.5 * (1 + alpha_LT * (lambda_bar_LT - lambda_LT_0) + beta * lambda_bar_LT ^ 2)
      ' Reduction factor from Phi_LT. For small lambda_bar_LT it can exceed 1, and it is capped
      ' below.
      f_LT = 1 / (Phi_LT + Math.Sqrt(Phi_LT ^ 2 - beta * lambda_bar_LT ^ 2))

      'XLT mod (2)
      Dim f_temp As Double
      ' Modification factor f = 1 - 0.5(1 - kc)(1 - 2(lambda_bar_LT - 0.8)^2), at most 1. Example:
      ' kc = 0.94 and lambda_bar_LT = 1.0 give 1 - 0.03*0.92 = 0.972, and chi_LT is divided by it.
      f_temp = 1 - 0.5 * (1 - mkcLTB) * (1 - 2 * (lambda_bar_LT - 0.8) ^ 2)
      f_temp = Math.Min(f_temp, 1.0)
      Dim xlt_temp1 As Double
      xlt_temp1 = Math.Min(f_LT / Math.Min(f_temp, 1), 1.0)
      ' chi_LT,mod is the smallest of chi_LT/f, 1 and 1/lambda_bar_LT^2. Example: chi_LT = 0.6 and
      ' f = 0.972 at lambda_bar_LT = 1.0 give 0.617.
      mChiLT = Math.Min(Math.Min(xlt_temp1, 1.0), 1 / (lambda_bar_LT ^ 2))

      ' Mb,Rd in Nmm. For class 4, Wy is the effective modulus Weffy.
      mMbRd = mChiLT * Wy * mFy / mGammaM1


      AddCalcDetails("6.3.2.3 ")
      AddCalcDetails(" " & mchrLambda & "LT.0 =" & Format(lambda_LT_0, "0.00") & "     " & mchrBeta & " = " & CStr(beta))
      AddCalcDetails(" " & mchralpha & "LT = " & Format(alpha_LT, "0.00") & "      " & mchrPhi & "LT = " & Format(Phi_LT, "0.00"))
      AddCalcDetails(" X_LT = " & Format(f_LT, "0.00"))
      AddCalcDetails(" 6.3.2.3 (2)")
      AddCalcDetails(mchrChi & ".LT.mod = X.LT / f")
      AddCalcDetails(" f = " & Format(f_temp, "0.00") & "    kc = " & CStr(mkcLTB))
      AddCalcDetails(" X_LT.mod = " & mChiLT.ToString("0.00"))
    End If

    ' mMbRd here is either the exempt value Wy*Fy/GammaM1 or the reduced resistance from above.
    mIR6_54 = mMyed / mMbRd

    AddCalcDetails(" Wy = " & Format(Wy, "0.00"))
    AddCalcDetails(" Mb.Rd = " & Format(mMbRd * mNmmTokNm, "0.00"))
    AddCalcDetails(" My.Ed/Mb.Rd = " & Format(mIR6_54, "0.00") & "  (6.54) " & vbCrLf)
    ' The cap is applied after printing, as in the other checks.
    If mIR6_54 > 99 Then mIR6_54 = 99
  End Sub
  Private Function M_cr_LTB_F1_nu() As Double
    Dim m0 As Double
    Dim m1 As Double
    Dim m2 As Double
    Dim mcr As Double

    'F.1 for information, not verified.
    If mLb = 0 Then
      M_cr_LTB_F1_nu = 100 * mMplzRd
    Else
      m0 = 2072616.924228765 * mS.Iminor / (mLb ^ 2)
      m1 = mS.Iwarping / mS.Iminor
      m2 = mLb ^ 2 * mGshear * mS.Jtorsion / (2072616.924228765 * mS.Iminor)
      mcr = m0 * (m1 + m2) ^ 0.5
      M_cr_LTB_F1_nu = mcr
    End If
  End Function
  Private Sub C_LTB_channel_P362()
    'SCI-P362, Method 3, p72.
    Dim X_LT As Double
    Dim bw As Double
    Dim wf As Double
    Dim lambda_bar_z As Double
    Dim lambda_1 As Double
    Dim U As Double, D As Double, V As Double
    Dim beta_w As Double
    Dim lambda_bar_LT_0 As Double
    Dim lambda_bar_LT As Double
    Dim Phi_LT As Double
    Dim phi As Double
    Dim pp As Double
    Dim sU As String
    Dim Wy As Double
    Select Case mSectionClassification
      Case Is <= 2
        Wy = mS.Wply
      Case 3
        Wy = mS.Wely
      Case 4
        Wy = mS.Weffy
    End Select
    ' lambda_bar_z holds sqrt(Iminor/Area), so wf = Lb / lambda_bar_z is the z slenderness ratio.
    ' bw divides that by lambda_1 = pi*sqrt(E/Fy); Fy = 275 gives lambda_1 of about 86.8.
    lambda_bar_z = Math.Sqrt(mS.Iminor / mS.Area)
    wf = mLb / lambda_bar_z
    lambda_1 = mPi * Math.Sqrt(mE_Young / mFy)
    bw = wf / lambda_1
    ' beta_w is Wy over Wply: 1.0 for class 1 and 2, and Wel/Wpl for class 3.
    beta_w = Wy / mS.Wply
    U = fncU_buckle()
    ' V depends on wf, the flange thickness and the depth. It is 1 for wf = 0 and falls as wf
    ' grows.
    V = 1 / ((1 + 0.05 * (wf * mS.Tflange / mS.Depth) ^ 2) ^ 0.25)
    ' C2 <= 0 is taken as a stabilising load (D = 1.0). Any positive C2 is taken as destabilising
    ' (D = 1.2), which raises lambda_bar_LT by 20 percent.
    If mC2LTB <= 0 Then
      D = 1.0
      sU = " (stabilising load)"
    Else
      D = 1.2
      sU = " (de-stabilising load)"
    End If

    lambda_bar_LT = 1 / Math.Sqrt(mC1LTB) * U * V * D * bw * Math.Sqrt(beta_w)
    ' Fixed values: phi plays the beta role, pp is the imperfection factor and 0.4 is the plateau
    ' slenderness.
    phi = 0.75
    lambda_bar_LT_0 = 0.4
    pp = 0.76
    Phi_LT = 0.5 * (1 + pp * (lambda_bar_LT - lambda_bar_LT_0) + phi * lambda_bar_LT ^ 2)
    X_LT = 1 / (Phi_LT + Math.Sqrt(Phi_LT ^ 2 - phi * lambda_bar_LT ^ 2))
    X_LT = Math.Min(X_LT, 1.0)

    ' The 1/lambda_bar_LT^2 limit applies here as in the general method.
    X_LT = Math.Min(X_LT, 1 / lambda_bar_LT ^ 2)
    mMbRd = X_LT * Wy * mFy / mGammaM1
    ' Mcr is recovered from lambda_bar_LT = sqrt(Wy*Fy/Mcr). Example: Wy*Fy = 355e6 Nmm and
    ' lambda_bar_LT = 0.707 give 710e6 Nmm.
    mMcr = Wy * mFy / lambda_bar_LT ^ 2
    mIR6_54 = mMyed / mMbRd
    AddCalcDetails("LTB SCI-P362, 8.2 Method 3 to get " & mchrLambda & "bar.LT then use 1993-1-1 6.3.2.3")
    AddCalcDetails(mchrLambda & " bar.LT = 1/" & mchrSqrt & "(C1) * U * V * D * " & mchrLambda & "bar.z  " & mchrSqrt & "(" & mchrBeta & "w)")
    AddCalcDetails("C1   = " & mC1LTB.ToString("0.00"))
    AddCalcDetails("U    = " & U.ToString("0.00") & "         V = " & V.ToString("0.00") & "    D = " & CStr(D) & sU)
    AddCalcDetails(mchrBeta & ".w = " & beta_w.ToString("0.00"))
    AddCalcDetails(mchrLambda & ".bar.LT = " & lambda_bar_LT.ToString("0.00"))
    AddCalcDetails("1993-1-1 6.3.2.3")
    AddCalcDetails(mchrBeta & "        = " & phi.ToString("0.00"))
    AddCalcDetails(mchrLambda & ".LT,0 = " & lambda_bar_LT_0.ToString("0.00"))
    AddCalcDetails(mchrPhi & ".LT = " & Phi_LT.ToString("0.00"))
    AddCalcDetails("X.LT = " & X_LT.ToString("0.00"))
    AddCalcDetails("Mb.Rd = " & (mMbRd / mkNmToNmm).ToString("0.00"))
    AddCalcDetails("M.cr = " & (mMcr / mkNmToNmm).ToString("0.00"))
    AddCalcDetails("My.Ed / Mb.Rd = " & Format(mIR6_54, "0.00") & vbCrLf)

  End Sub
  ''' <summary>
  ''' U = sqrt(Wply*rho/A)*(Iminor/Iwarping)^0.25, with rho = sqrt(1 - Iminor/Imajor). Iminor must
  ''' not exceed Imajor, or Math.Sqrt returns NaN.
  ''' </summary>
  Private Function fncU_buckle() As Double
    Dim m_rho As Double
    Dim mU As Double

    m_rho = Math.Sqrt(1 - (mS.Iminor / mS.Imajor))
    mU = (mS.Wply * m_rho / mS.Area) ^ 0.5 * (mS.Iminor / mS.Iwarping) ^ 0.25
    fncU_buckle = mU

  End Function
  ''' <summary>
  ''' Elastic critical moment from C1, C2, the LTB length factor and the section's Iminor, Iwarping
  ''' and Jtorsion. The load height zj is taken at half depth and C3 is fixed at 1. A positive C2
  ''' subtracts C2*zj inside the bracket, which lowers Mcr.
  ''' </summary>
  Private Function M_cr_LTB_F4() As Double
    Dim f1 As Double
    Dim f2 As Double
    Dim f3 As Double
    Dim mcr As Double
    Dim mcrF1 As Double
    'page84 f.4 f.5
    Dim C3 As Double = 1.0
    Dim zj As Double = 0.0
    zj = mS.Depth / 2
    If mLb = 0 Then
      M_cr_LTB_F4 = 100 * mMplzRd
    Else
      ' f1 uses the effective length kLTB*Lb, so the whole result scales with 1/(kLTB*Lb)^2
      ' outside the bracket.
      f1 = mC1LTB * Math.PI ^ 2 * mE_Young * mS.Iminor / (mkLTB * mLb) ^ 2
      f2 = (mkLTB / C3) ^ 2 * mS.Iwarping / mS.Iminor
      f3 = (mkLTB * mLb) ^ 2 * mGshear * mS.Jtorsion / (2072616.924228765 * mS.Iminor) + (mC2LTB * zj) ^ 2
      mcr = f1 * ((f2 + f3) ^ 0.5 - mC2LTB * zj)
      mcrF1 = f1 * Math.Sqrt((mkLTB * mLb) ^ 2 * mGshear * mS.Jtorsion / (2072616.924228765 * mS.Iminor))
      M_cr_LTB_F4 = mcr
    End If
  End Function
  Private Sub C_6_3_1_CompressionBuckling()
    'rule as usual unless N is significant portion of My resistance.
    Dim NcrY As Double
    Dim NcrZ As Double
    Dim Ncr_T As Double 'elastic torsional and torsional-flexural buck

    AddCalcDetails("6.3 Buckling resistance of members")
    AddCalcDetails("6.3.1 Uniform members in compression")

    Dim lambda1 As Double
    lambda1 = 93.9 * mEpsilon
    NcrY = 2072616.924228765 * mS.Imajor / mLcolY ^ 2
    ' Slenderness is sqrt(Aeff*Fy/Ncr). Example: Aeff = 10,000 mm2, Fy = 355 and Ncr = 7.1e6 N
    ' give 0.707.
    mLambdaBarY = Math.Sqrt(mS.EffArea * mFy / NcrY)
    ' The axis letter selects the buckling curve in AxialBucklingCurve.
    mChiY = chiAxial(mLambdaBarY, "Y")
    mNbyRd = mChiY * mS.EffArea * mFy / mGammaM1

    NcrZ = 2072616.924228765 * mS.Iminor / mLcolZ ^ 2
    mLambdaBarZ = Math.Sqrt(mS.EffArea * mFy / NcrZ)
    mChiZ = chiAxial(mLambdaBarZ, "Z")
    mNbzRd = mChiZ * mS.EffArea * mFy / mGammaM1

    If mIs_Use_6312_4 Then
      AddCalcDetails("6.3.1.2(4)")

      ' The exemption applies when the larger slenderness is at most 0.2, or when N.Ed is under 4
      ' percent of the smaller Euler load. Both resistances then become Aeff*Fy/GammaM1.
      If Math.Max(mLambdaBarY, mLambdaBarZ) <= 0.2 Or (mNed / Math.Min(NcrY, NcrZ)) < 0.04 Then
        AddCalcDetails("Buckling effects may be ignored and only cross sectional checks apply.")
        AddCalcDetails("X.y and X.z are set to 1 in Annexe B, table 2.")
        mColBucklingIsRequired = False 'set buckling check to ignored. my.Rd only
        AddWarning("6.3.1.2(4) Col buckling effects ignored")
        mNbyRd = mS.EffArea * mFy / mGammaM1
        mNbzRd = mNbyRd
        AddCalcDetails(mchrLambda & " bar.y = " & mLambdaBarY.ToString("0.00") & "    " & mchrLambda & " bar.z = " & mLambdaBarZ.ToString("0.00"))
        AddCalcDetails(" Ncr.y = " & Format(NcrY * mNTokN, "0.00") & "   Ncr.z = " & Format(NcrZ * mNTokN, "0.00"))
        AddCalcDetails("N.Ed / Ncr.y = " & Format(mNed / NcrY, "0.00") & "   N.Ed / Ncr.z = " & Format(mNed / NcrZ, "0.00"))
        AddCalcDetails(" Nby.Rd = " & Format(mNbyRd * mNTokN, "0.00"))
        AddCalcDetails(" Nbz.Rd = " & Format(mNbzRd * mNTokN, "0.00"))
        AddCalcDetails(" ")
      Else
        mColBucklingIsRequired = True
        AddCalcDetails("Column buckling effects may not be ignored.")
        AddCalcDetails(" Lcr.y = " & Format(mLcolY, "0.00") & ".   Lcr.z = " & Format(mLcolZ, "0.00"))
        AddCalcDetails(" Ncr.y = " & Format(NcrY * mNTokN, "0.00") & "   Ncr.z = " & Format(NcrZ * mNTokN, "0.00"))
        AddCalcDetails(" " & mchrLambda & " bar(y) = " & Format(mLambdaBarY, "0.00") & ".   " & mchrLambda & " bar(z) = " & Format(mLambdaBarZ, "0.00"))
        AddCalcDetails(" X (y) = " & Format(mChiY, "0.00") & "    X (z) = " & Format(mChiZ, "0.00"))
        AddCalcDetails(" Nby.Rd = " & Format(mNbyRd * mNTokN, "0.00") & ".   N.Ed / Nby.Rd = " & (mNed / mNbyRd).ToString("0.00") & "   (6.46)")
        AddCalcDetails(" Nbz.Rd = " & Format(mNbzRd * mNTokN, "0.00") & ".   N.Ed / Nbz.Rd = " & (mNed / mNbzRd).ToString("0.00") & "   (6.46)")
        AddCalcDetails(" ")
        mIR6_46_Y = mNed / mNbyRd
        mIR6_46_Z = mNed / mNbzRd
      End If
    Else
      mColBucklingIsRequired = True 'set buckling check to full colBuckl.
      AddCalcDetails("6.3.1.2(4) test is not applied")
      AddCalcDetails(" Lcr.y = " & Format(mLcolY, "0.00") & ".   Lcr.z = " & Format(mLcolZ, "0.00"))
      AddCalcDetails(" Ncr.y = " & Format(NcrY * mNTokN, "0.00") & "   Ncr.z = " & Format(NcrZ * mNTokN, "0.00"))
      AddCalcDetails(" " & mchrLambda & " bar(y) = " & Format(mLambdaBarY, "0.00") & ".   " & mchrLambda & " bar(z) = " & Format(mLambdaBarZ, "0.00"))
      AddCalcDetails(" X (y) = " & Format(mChiY, "0.00") & "    X (z) = " & Format(mChiZ, "0.00"))
      AddCalcDetails(" Nby.Rd = " & Format(mNbyRd * mNTokN, "0.00") & ".   N.Ed / Nby.Rd = " & (mNed / mNbyRd).ToString("0.00") & "   (6.46)")
      AddCalcDetails(" Nbz.Rd = " & Format(mNbzRd * mNTokN, "0.00") & ".   N.Ed / Nbz.Rd = " & (mNed / mNbzRd).ToString("0.00") & "   (6.46)")
      AddCalcDetails(" ")
      mIR6_46_Y = mNed / mNbyRd
      mIR6_46_Z = mNed / mNbzRd
    End If

    Dim yT As Double
    Dim zT As Double

    Select Case mS.Shape
      Case "I"
        yT = 0
        zT = 0
      Case "["
        yT = 0
        zT = mS.AISCtorsion_Eo + mS.ybar - mS.tweb / 2
    End Select

    '6.3.1.3 not required for H, I and HSS sections, but required for channels
    If mS.Shape = "I" Or mS.Shape = "[" Then
      Dim Rco As Double
      Rco = Math.Sqrt(mS.rmajor ^ 2 + mS.rminor ^ 2 + yT ^ 2 + zT ^ 2)
      ' Torsional Euler load: G*J plus the warping term over Lcr,T squared, all divided by the
      ' polar radius squared.
      Ncr_T = 1 / Rco ^ 2 * (mGshear * mS.Jtorsion + 2072616.924228765 * mS.Iwarping / (mLcrT ^ 2))
      mLambdabarT = Math.Sqrt(mS.EffArea * mFy / Ncr_T)
      AddCalcDetails("6.3.1.4 Slenderness for torsional and torsional-flexural buckling")
      ' Torsional slenderness uses the z-axis curve.
      mChiT = chiAxial(mLambdabarT, "Z")
      mNbtRd = mChiT * mS.EffArea * mFy / mGammaM1
      AddCalcDetails(" Lcr.T = " & Format(mLcrT, "0.00"))
      AddCalcDetails(" Ncr.T = " & Format(Ncr_T * mNTokN, "0.00"))
      AddCalcDetails(" " & mchrLambda & " bar(T) = " & Format(mLambdabarT, "0.00"))
      AddCalcDetails(" X (T) = " & Format(mChiT, "0.00"))
      AddCalcDetails(" Nbt.Rd = " & Format(mNbtRd * mNTokN, "0.00"))
      mIR6_314_torsion = mNed / mNbtRd
      AddCalcDetails(" N.Ed / Nbt.Rd = " & mIR6_314_torsion.ToString("0.00"))
    Else
      AddCalcDetails("6.3.1.4 Slenderness for torsional and torsional-flexural buckling")
      AddCalcDetails("is not considered. Section is closed.")
    End If
    AddCalcDetails(" ")
  End Sub
  ''' <summary>
  ''' Buckling reduction for one axis. Alpha comes from the curve letter, Phi = 0.5(1 +
  ''' alpha(lambda_bar - 0.2) + lambda_bar^2), and chi = 1/(Phi + sqrt(Phi^2 - lambda_bar^2)),
  ''' capped at 1. Example, curve B at lambda_bar = 1.0: Phi = 1.136 and chi = 1/(1.136 + 0.539) =
  ''' 0.597.
  ''' </summary>
  Private Function chiAxial(ByVal lambdabar As Double, ByVal axis As String) As Double
    Dim alpha As Double
    Dim phi As Double

    Dim sCurve As String
    sCurve = AxialBucklingCurve(axis)
    Select Case UCase(sCurve)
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
      ' An unrecognised curve letter shows a message box and leaves alpha at 0.
      Case Else
        MsgBox("chiAxial, alpha not set")
    End Select

    phi = 0.5 * (1 + alpha * (lambdabar - 0.2) + lambdabar ^ 2)
    chiAxial = 1 / (phi + (phi ^ 2 - lambdabar ^ 2) ^ 0.5)
    AddCalcDetails(" buckling about " & axis & "    curve " & sCurve)

    ' Below lambda_bar = 0.2 the formula gives more than 1, so the result is capped at 1.
    chiAxial = Math.Min(chiAxial, 1.0)
  End Function
  Private Function AxialBucklingCurve(ByVal axis As String) As String
    Dim hd As Boolean = True
    Dim cc As String = ""
    Select Case mS.Shape
      Case "I"
        If mIsRolled Then
          Select Case axis
            Case "Y"
              If mS.Depth / mS.Bflange > 1.2 Then
                If mS.Tflange <= 40 Then
                  If mFy >= 460 Then cc = "A0" Else cc = "A"
                Else
                  If mFy >= 460 Then cc = "A" Else cc = "B"
                End If
              Else
                If mS.Tflange <= 100 Then
                  If mFy >= 460 Then cc = "A" Else cc = "B"
                Else
                  If mFy >= 460 Then cc = "C" Else cc = "D"
                End If
              End If
            Case "Z"
              If mS.Depth / mS.Bflange > 1.2 Then
                If mS.Tflange <= 40 Then
                  If mFy >= 460 Then cc = "A0" Else cc = "B"
                Else
                  If mFy >= 460 Then cc = "A" Else cc = "C"
                End If
              Else
                If mS.Tflange <= 100 Then
                  If mFy >= 460 Then cc = "A" Else cc = "C"
                Else
                  If mFy >= 460 Then cc = "C" Else cc = "D"
                End If
              End If
          End Select
        Else
          Select Case axis
            Case "Y"
              If mS.Tflange <= 40 Then cc = "B" Else cc = "C"
            Case "Z"
              If mS.Tflange <= 40 Then cc = "C" Else cc = "D"
          End Select
        End If
      ' Rolled RHS use one curve for both axes. Welded boxes compare a plate's width-to-thickness
      ' ratio with 30.
      Case "[]"
        If mIsRolled Then
          If mFy >= 460 Then cc = "A0" Else cc = "A"
        Else
          Select Case axis
            Case "Y"
              If mS.Bflange / mS.Tflange < 30 Then cc = "C" Else cc = "B"
            Case "Z"
              If mS.Depth / mS.tweb < 30 Then cc = "C" Else cc = "B"
          End Select
        End If
      Case "["
        cc = "C"
      Case "O"
        If mFy >= 460 Then cc = "A0" Else cc = "A"
      Case Else
        MsgBox("Axialbucklingcurve, fall through")
    End Select
    AxialBucklingCurve = cc

  End Function
  ''' <summary>
  ''' High-shear reduction factors for both moment resistances. CodeCheck calls it once silently
  ''' before the resistances and once with printing, and unchanged input gives the same factors both
  ''' times.
  ''' </summary>
  Private Sub C_6_2_8_BendingAndShear(Optional ByVal PrintIt As Boolean = True)
#Region "6.2.8 My.Rd reduced for high shear ... MORE"
    Dim Av_z As Double
    Dim Av_Y As Double
    Dim ftemp As Double
    Dim tau As Double
    Dim VplRd As Double
    Dim w As Double

    If PrintIt Then AddCalcDetails("6.2.8 Bending and shear")
    'Inputs tau, VplRd and Fy
    tau = Math.Abs(mVzEd)
    ' Z shear is compared with Av,z*Fy/sqrt(3), without GammaM0.
    Av_z = ShearAreaAvZ()
    VplRd = Av_z * mFy / Math.Sqrt(3)
    ' rho = (2V/Vpl - 1)^2. V/Vpl = 0.75 gives rho = 0.25 and a factor of 0.75. At V = Vpl, rho is
    ' 1 and the factor would be 0, which the floor turns into 0.01.
    w = (2 * tau / VplRd - 1) ^ 2
    ftemp = tau / VplRd
    If PrintIt Then AddCalcDetails("Check shear in Z direction.  VplzRd = " & (VplRd * mNTokN).ToString("0.00") & "   " & mchrRho & "= " & w.ToString("0.00"))
    If PrintIt Then AddCalcDetails("VzEd / VplzRd < " & ftemp.ToString("0.00"))

    ' Below half the plastic shear the factor stays at 1.0.
    If tau / VplRd < 0.5 Then
      mHighShearFactorZ = 1.0
      If PrintIt Then AddCalcDetails("VzEd / VplzRd < " & ftemp.ToString("0.00") & "  < 0.5  Fy is not reduced for McyRd")
    Else
      If PrintIt Then AddCalcDetails("Z direction shear. VzEd / VplzRd = " & ftemp.ToString("0.00") & "   " & mchrRho & "= " & w.ToString("0.00"))
      mHighShearFactorZ = 1.0 - w
      If mHighShearFactorZ <= 0 Then mHighShearFactorZ = 0.01
      If PrintIt Then AddCalcDetails("Note. High shear reduces Mcy.Rd to " & (mHighShearFactorZ).ToString("0.00") & " Mcy.Rd" & vbCrLf)

    End If


    'check tau, VplRd and Fy
    tau = Math.Abs(mVyEd)
    ' Same steps for Y shear on Av,y, giving the factor for the minor-axis moment.
    Av_Y = ShearAreaAvY()
    VplRd = Av_Y * mFy / Math.Sqrt(3)
    w = (2 * tau / VplRd - 1) ^ 2
    ftemp = tau / VplRd

    If PrintIt Then AddCalcDetails("Check shear in Y direction.  VplyRd = " & (VplRd * mNTokN).ToString("0.00") & "   " & mchrRho & "= " & w.ToString("0.00"))
    If PrintIt Then AddCalcDetails("VzEd / VplzRd < " & ftemp.ToString("0.00"))
    If tau / VplRd < 0.5 Then
      mHighShearFactorY = 1.0
      If PrintIt Then AddCalcDetails("VyEd / VplyRd < " & ftemp.ToString("0.00") & "  < 0.5. Fy is not reduced for MczRd")
    Else
      If PrintIt Then AddCalcDetails("Y direction shear. VyEd / VplyRd = " & ftemp.ToString("0.00") & "   " & mchrRho & "= " & w.ToString("0.00"))
      mHighShearFactorY = 1.0 - w
      If mHighShearFactorY <= 0 Then mHighShearFactorY = 0.01
      If PrintIt Then AddCalcDetails("Note. High shear reduces Mcz.Rd to " & (mHighShearFactorY).ToString("0.00") & " Mcz.Rd" & vbCrLf)
    End If
    AddCalcDetails("")

#End Region
  End Sub
  ''' <summary>
  ''' Cross-section resistances. Fy for My is reduced by the y axial factor and the Vz shear factor,
  ''' Fy for Mz by the z axial factor and the Vy shear factor, so fncMny_Rd, fncMnz_Rd and the 6.2.8
  ''' pass must have run first.
  ''' </summary>
  Private Sub C_6_2_ResistanceOfCrossSections()
    '6.2.9
    Dim fyZred As Double
    Dim fyYred As Double
    'NOTE. Fy used is reduced by axial load and by shear (Z) and (Y)

    fyZred = mFy * mHighAxialFactorZ * mHighShearFactorY
    ' Example: Fy = 355 with a Y axial factor of 0.9 and a Z shear factor of 0.75 gives
    ' 355*0.9*0.75 = 239.6 for the major-axis moment resistance.
    fyYred = mFy * mHighAxialFactorY * mHighShearFactorZ

    ' Tension uses the gross area and compression uses the effective area, which is smaller only
    ' for class 4 under compression.
    mNtRd = mS.Area * mFy / mGammaM0
    mIR6_5 = Math.Abs(mNed) / mNtRd
    If mIR6_5 > 99 Then mIR6_5 = 99

    mNcRd = mS.EffArea * mFy / mGammaM0
    ' Npl,Rd is reset to Nc,Rd, the same value CodeCheck used for the axial factors.
    mNplRd = mNcRd
    mIR6_9 = Math.Abs(mNed) / mNcRd
    If mIR6_9 > 99 Then mIR6_9 = 99

    mMczRd = mS.Wplz * fyZred / mGammaM0
    ' The plastic resistances use Wpl regardless of class. Mpl,y,Rd is what LTB uses as Mb,Rd when
    ' Lb is 0.
    mMplzRd = mS.Wplz * fyZred / mGammaM0
    mMplyRd = mS.Wply * fyYred / mGammaM0
    ' For each axis, class 1 and 2 take Wpl and other classes take Weff. Weff equals Wel unless a
    ' class 4 run reduced it.
    Select Case mSectionClassMajor
      Case 1, 2
        mMcyRd = mS.Wply * fyYred / mGammaM0
      Case Else
        mMcyRd = mS.Weffy * fyYred / mGammaM0
    End Select
    Select Case mSectionClassMinor
      Case 1, 2
        mMczRd = mS.Wplz * fyZred / mGammaM0
      Case Else
        mMczRd = mS.Weffz * fyZred / mGammaM0
    End Select

    ' 6.12 ratios. Negative moments give negative ratios, which only the upper cap affects.
    mIR6_12_Y = mMyed / mMcyRd
    If mIR6_12_Y > 99 Then mIR6_12_Y = 99
    mIR6_12_Z = mMzed / mMczRd
    If mIR6_12_Z > 99 Then mIR6_12_Z = 99

    ' Mn starts equal to Mc because Fy already carries the axial reduction. Eq_6_2 then removes
    ' that reduction for the 6.2.1 check.
    mMnyRd = mMcyRd
    mMnzRd = mMczRd
    Eq_6_2()

    AddCalcDetails("6.2 Resistance of cross-sections")
    AddCalcDetails("Fy adjusted for high shear and axial effects. See 6.2.8 and 6.2.9 for details")
    AddCalcDetails("Fy_Y = " & fyYred.ToString("0.00") & "    Fy_Z = " & fyZred.ToString("0.00"))
    AddCalcDetails(" ")

    AddCalcDetails("6.2.1 General")

    AddCalcDetails("6.2.1(7) Yield check, conservative approximation.")
    AddCalcDetails("Npl.Rd = " & (mNplRd * mNTokN).ToString("0.00") & "    Mcy.Rd = " & (mMcyRd * mNmmTokNm).ToString("0.00") & "    Mcz.Rd = " & (mMczRd * mNmmTokNm).ToString("0.00"))
    AddCalcDetails("N.Ed / N.Rd = " & mIR1.ToString("0.00") & "    My.Ed / My.Rd = " & mIR2.ToString("0.00") & "   Mz.Ed / Mz.Rd = " & mIR3.ToString("0.00"))
    AddCalcDetails("Sum IR  = " & Format(mIR1 + mIR2 + mIR3, "0.00"))
    AddCalcDetails(" ")

    '6.2.3
    AddCalcDetails("6.2.3 Tension")
    AddCalcDetails(" Nt.Rd = " & Format(mNtRd * mNTokN, "0.00"))
    If mNed < 0 Then AddCalcDetails(" N.Ed / Nt.Rd = " & (Format(mIR6_5, "0.00")) & "  (6.5)")
    AddCalcDetails(" ")

    '6.2.4
    AddCalcDetails("6.2.4 Compression")
    AddCalcDetails(" Nc.Rd = " & (Format(mNcRd * mNTokN, "0.00")))
    If mNed > 0 Then AddCalcDetails(" N.Ed / Nc.Rd = " & mIR6_9.ToString("0.00") & "  (6.9)")
    AddCalcDetails(" ")

    '6.2.5
    AddCalcDetails("6.2.5 Bending moment")
    AddCalcDetails("McyRd = " & (Format(mMcyRd * mNmmTokNm, "0.00")) & "      MyEd / McyRd = " & (mIR6_12_Y.ToString("0.00")) & "   (6.12)")
    AddCalcDetails("MczRd = " & (Format(mMczRd * mNmmTokNm, "0.00")) & "      MzEd / MczRd = " & (mIR6_12_Z.ToString("0.00")) & "   (6.12)")
    AddCalcDetails(" ")


  End Sub

  ''' <summary>
  ''' Picks the 6.2.9 check by the loading class. Class 0 to 2 use the 6.41 biaxial interaction;
  ''' class 3 and 4 use the summed elastic stress over Fy.
  ''' </summary>
  Private Sub C_6_2_9_BendingAndAxialForce()

    AddCalcDetails("6.2.9 Bending and axial force")

    Dim I As Integer
    Dim fMax As Double


    Select Case mSectionClassification
      Case Is <= 2
        ' Rerunning the factor functions here only adds their report lines, because Mn,y,Rd and
        ' Mn,z,Rd were already set from Mc.
        I = fncMny_Rd
        I = fncMnz_Rd
        AddCalcDetails("Section class = 1 or 2.   ")
        AddCalcDetails(" Mny.Rd = " & Format(mMnyRd * mNmmTokNm, "0.00") & "    MyEd / MnyRd = " & (mMyed / mMnyRd).ToString("0.00") & "   (6.31)")
        AddCalcDetails(" Mnz.Rd = " & Format(mMnzRd * mNmmTokNm, "0.00") & "    MzEd / MnzRd = " & (mMzed / mMnzRd).ToString("0.00") & "   (6.31)")
        AddCalcDetails("6.2.9.1(6)")
        Eq_6_41()
        AddCalcDetails(" My IR = " & Format(mIR21, "0.000"))
        AddCalcDetails(" Mz IR = " & Format(mIR22, "0.000"))
        AddCalcDetails("Sum IR = " & (mIR21 + mIR22).ToString("0.00") & "  (6.41)")
      Case 3
        ' Sum of absolute elastic stresses from gross properties. Example: 100 + 150 + 50 = 300
        ' N/mm2 gives 300/355 = 0.845 for Fy = 355.
        fMax = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
        Eq_6_42()
        AddCalcDetails("Section class = 3.  Use (6.42)")
        AddCalcDetails(mchrSigma & "x.Ed = " & fMax.ToString("0.00") & "    " & mchrSigma & " / fy = " & mIR21.ToString("0.00") & "  (6.42)")
      Case 4
        fMax = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
        Eq_6_43()
        AddCalcDetails("Section class = 4.  Use (6.43)")
        AddCalcDetails(mchrSigma & "x.Ed = " & fMax.ToString("0.00") & "    " & mchrSigma & " / fy = " & mIR21.ToString("0.00") & "  (6.42)")
    End Select
    AddCalcDetails(" ")
  End Sub
  Private Sub C_6_2_Verifications_nu()
    AddCalcDetails("6.2.1 General.")
    AddCalcDetails("Check yield state equations")
    Eq_6_2()
    AddCalcDetails("")


  End Sub
  ''' <summary>
  ''' Report-only. It states how much the shear and axial factors reduced each moment resistance; a
  ''' factor of 0.75 prints as 25.00 %.
  ''' </summary>
  Private Sub C_2_10_BendingShearAxialForce()
    'simplify to check combined N, for information only.
    AddCalcDetails("6.2.10 Bending, shear and axial force")
    AddCalcDetails("The resistance moments McyRd and MczRd can be affected by high shear or high axial load.")

    AddCalcDetails("Shear effects:")
    ' Tests for exact equality with 1, which holds when the factor was assigned 1.0 directly.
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
    'disuse
    'This expression does not give a result because moments are not mag & algebraic.
    mIR21 = Math.Abs(mNed) / (mS.EffArea * mFy)
    mIR22 = (mMyed + Math.Abs(mNed) * mEny) / mMcyRd
    mIR23 = (mMzed + Math.Abs(mNed) * mEnz) / (mS.Weffz * mFy)


    If mIR21 > 99.99 Then mIR21 = 99.99
    If mIR22 > 99.99 Then mIR22 = 99.99
    If mIR23 > 99.99 Then mIR23 = 99.99
  End Sub
  ''' <summary>
  ''' Class 4 stress check: the sum of absolute axial and bending stresses over Fy, capped at 99.99.
  ''' </summary>
  Private Sub Eq_6_43()
    Dim fMax As Double
    fMax = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
    mIR21 = fMax / (mFy)
    If mIR21 > 99.99 Then mIR21 = 99.99
  End Sub
  ''' <summary>
  ''' Class 3 stress check, using the same formula as Eq_6_43.
  ''' </summary>
  Private Sub Eq_6_42()
    Dim fMax As Double
    fMax = Math.Abs(mfax) + Math.Abs(mfbyy) + Math.Abs(mfbzz)
    mIR21 = fMax / (mFy)
    If mIR21 > 99.99 Then mIR21 = 99.99
  End Sub
  ''' <summary>
  ''' Biaxial interaction (My/Mn,y)^alpha + (Mz/Mn,z)^beta, with exponents chosen by shape. The two
  ''' terms are stored in mIR21 and mIR22, and mIR23 is cleared.
  ''' </summary>
  Private Sub Eq_6_41()
    'for cls 1, 2 (I, [, RHS, CHS shape). 
    Dim n As Double
    Dim alpha As Double
    Dim beta As Double
    Dim MCmax_y As Double
    Dim MCmax_z As Double

    mIR21 = 0
    mIR22 = 0
    mIR23 = 0


    n = Math.Abs(mNed) / mNplRd

    Select Case mS.Shape
      Case "I"
        alpha = 2.0
        beta = Math.Max(1.0, 5.0 * n)
      Case "["
        alpha = 2.0
        beta = Math.Max(1.0, 5.0 * n)
      Case "[]"
        ' RHS use alpha = beta = min(6, 1.66/(1 - 1.13n^2)). Example: n = 0.3 gives 1.66/0.898 =
        ' 1.848.
        alpha = Math.Min(6, 1.66 / (1 - 1.13 * n ^ 2))
        beta = alpha
      Case "O"
        alpha = 2.0
        beta = 2.0
      Case Else

    End Select


    AddCalcDetails("Eq 6.41   n = " & Format(n, "0.000") & ".     " & mchralpha & " = " & Format(alpha, "0.000") & "    " & mchrBeta & " = " & Format(beta, "0.000"))
    AddCalcDetails("My.Ed = " & (mMyed * mNmmTokNm).ToString("0.00") & "      Mn.y.Rd = " & (mMnyRd * mNmmTokNm).ToString("0.00"))
    AddCalcDetails("Mz.Ed = " & (mMzed * mNmmTokNm).ToString("0.000") & "      Mn.z.Rd = " & (mMnzRd * mNmmTokNm).ToString("0.00"))
    ' A zero or negative Mn sets the term to 99 instead of dividing.
    If mMnyRd <= 0 Then
      mIR21 = 99
      AddCalcDetails("My term. Mny.Ed <= 0")
    Else
      MCmax_y = Math.Abs(mMyed) / mMnyRd
      mIR21 = MCmax_y ^ alpha
      AddCalcDetails("My term = " & Format(MCmax_y, "0.000") & ".   (My term )^ " & mchralpha & " = " & Format(mIR21, "0.000"))
    End If
    If mMnzRd <= 0 Then
      mIR22 = 99
      AddCalcDetails("Mz term. Mnz.Ed <= 0")
    Else
      MCmax_z = (mMzed) / (mMnzRd)
      mIR22 = (MCmax_z) ^ beta
      AddCalcDetails("Mz term = " & Format(MCmax_z, "0.000") & ".   (Mz term )^ " & mchrBeta & " = " & Format(mIR22, "0.000"))
    End If

    If mIR21 > 99.99 Then mIR21 = 99.99
    If mIR22 > 99.99 Then mIR22 = 99.99
    mIR23 = 0

  End Sub
  ''' <summary>
  ''' Linear yield check |N|/Npl + My/My,R + Mz/Mz,R. Dividing Mc by the axial factor restores the
  ''' resistance before the axial reduction but keeps the shear reduction. Example: Mc,y,Rd = 300
  ''' kNm with an axial factor of 0.8 gives 375 kNm.
  ''' </summary>
  Private Sub Eq_6_2()

    Dim MyReduced As Double
    Dim MzReduced As Double
    MyReduced = mMcyRd / mHighAxialFactorY
    MzReduced = mMczRd / mHighAxialFactorZ
    mIR1 = Math.Abs(mNed) / mNplRd
    mIR2 = mMyed / MyReduced
    mIR3 = mMzed / MzReduced

    If mIR1 > 99.99 Then mIR1 = 99.99
    If mIR2 > 99.99 Then mIR2 = 99.99
    If mIR3 > 99.99 Then mIR3 = 99.99
    AddCalcDetails("")

  End Sub
  ''' <summary>
  ''' Axial reduction factor for the major-axis moment, stored in mHighAxialFactorY and returned.
  ''' mNplRd must be set first. Class 3 and 4 always get 1.0.
  ''' </summary>
  Private Function fncMny_Rd(Optional ByVal PrintIt As Boolean = True) As Double

    Dim n As Double
    Dim a As Double
    Dim f As Double
    Dim b As Double

    f = mS.Depth - 2 * mS.Tflange

    n = Math.Abs(mNed) / mNplRd
    If PrintIt Then AddCalcDetails("M.N.y.Rd")
    If PrintIt Then AddCalcDetails("Npl.Rd = " & Format(mNplRd * mNTokN, "0.000"))
    If PrintIt Then AddCalcDetails("N.Ed/Npl.Rd = n = " & Format(n, "0.000"))

    If mS.SectionClass <= 2 Then
      Select Case mS.Shape
        Case "I", "["

          If Math.Abs(mNed) <= 0.25 * mNplRd And Math.Abs(mNed) <= 0.5 * f * mS.tweb * mFy / mGammaM0 Then
            mHighAxialFactorY = 1.0
            If PrintIt Then AddCalcDetails("6.2.9.1(4)")
            If PrintIt Then AddCalcDetails("(6.33) and (6.34) are met. Mpl.y.Rd is not reduced. M.N.y.Rd = Mpl.y.Rd")
          Else
            a = Math.Min(0.5, (mS.Area - 2 * mS.Bflange * mS.Tflange) / mS.Area)
            mHighAxialFactorY = Math.Min(1.0, (1 - n) / (1 - 0.5 * a))
            If PrintIt Then AddCalcDetails("6.2.9.1, (6.36)")
            If PrintIt Then AddCalcDetails("a = " & Format(a, "0.000") & "   (1-n)/(1-0.5*a) = " & Format((1 - n) / (1 - 0.5 * a), "0.000"))
          End If
        Case "[]"
          If Math.Abs(mNed) <= 0 Then

            mHighAxialFactorY = 1.0
          Else
            ' RHS use the same form with the flange-based ratio, applied for any non-zero axial
            ' force.
            b = Math.Min(0.5, (mS.Area - 2 * mS.Bflange * mS.Tflange) / mS.Area)
            mHighAxialFactorY = Math.Min(1.0, (1 - n) / (1 - 0.5 * b))
            If PrintIt Then AddCalcDetails("6.2.9.1, (6.39)")
            If PrintIt Then AddCalcDetails("a = " & Format(b, "0.000") & "   (1-n)/(1-0.5*aw) = " & (mHighAxialFactorY).ToString("0.000"))
          End If
        Case "O"
          If Math.Abs(mNed) <= 0 Then

            mHighAxialFactorY = 1.0
          Else
            ' CHS use 1.04(1 - n^1.7), capped at 1. Example: n = 0.2 gives 1.04*0.935 = 0.973.
            mHighAxialFactorY = Math.Min(1.0, 1.04 * (1.0 - n ^ 1.7))
          End If
      End Select
    Else
      mHighAxialFactorY = 1.0
    End If
    fncMny_Rd = mHighAxialFactorY

  End Function

  ''' <summary>
  ''' Axial reduction factor for the minor-axis moment, stored in mHighAxialFactorZ and returned.
  ''' Unlike the major-axis version, it applies for every class.
  ''' </summary>
  Private Function fncMnz_Rd(Optional ByVal PrintIt As Boolean = True) As Double

    Dim n As Double
    Dim a As Double
    Dim b As Double
    Dim f As Double

    f = mS.Depth - 2 * mS.Tflange

    n = Math.Abs(mNed) / mNplRd
    If PrintIt Then AddCalcDetails("M.N.z.Rd")
    If PrintIt Then AddCalcDetails("Npl.Rd = " & Format(mNplRd * mNTokN, "0.000"))
    If PrintIt Then AddCalcDetails("N.Ed/Npl.Rd = n = " & Format(n, "0.000"))


    Select Case mS.Shape
      Case "I", "["
        If mS.Shape = "I" And Math.Abs(mNed) <= f * mS.tweb * mFy / mGammaM0 Then
          mHighAxialFactorZ = 1.0
          If PrintIt Then AddCalcDetails("(6.35) is met. Mpl.z.Rd is not reduced.  M.N.z.Rd = Mpl.z.Rd")

        Else '*if (6.35) not met then ... mpl.rd reduced
          a = Math.Min(0.5, (mS.Area - 2 * mS.Bflange * mS.Tflange) / mS.Area)
          ' With a = min(0.5, (A - 2b*tf)/A), there is no reduction while n <= a; otherwise the
          ' factor is 1 - ((n - a)/(1 - a))^2. Example: a = 0.4 and n = 0.6 give 1 - (0.2/0.6)^2 =
          ' 0.889.
          If n <= a Then
            mHighAxialFactorZ = 1.0
            If PrintIt Then AddCalcDetails("6.2.9.1, (6.37)   Mpl.z.Rd is not reduced.  M.N.z.Rd = Mpl.z.Rd")
          Else
            mHighAxialFactorZ = 1 - ((n - a) / (1 - a)) ^ 2
            If PrintIt Then AddCalcDetails("6.2.9.1, (6.38)")

            If PrintIt Then AddCalcDetails("a = " & Format(a, "0.000") & "  1-[ ((n-a)/(1-a))^2 ] = " & (mHighAxialFactorZ).ToString("0.000"))
          End If
        End If
      Case "[]"
        If Math.Abs(mNed) <= 0 Then

          mHighAxialFactorZ = 1.0
        Else
          ' For the RHS minor axis, the ratio uses the web area 2*hw*tw instead of the flange
          ' area.
          b = Math.Min(0.5, (mS.Area - 2 * (mS.Depth - 2 * mS.Tflange) * mS.tweb) / mS.Area)
          mHighAxialFactorZ = Math.Min(1.0, (1 - n) / (1 - 0.5 * b))
          If PrintIt Then AddCalcDetails("6.2.9.1, (6.39)")
          If PrintIt Then AddCalcDetails("a = " & Format(b, "0.000") & "   (1-n)/(1-0.5*af) = " & (mHighAxialFactorZ).ToString("0.000"))
        End If
      Case "O"
        If Math.Abs(mNed) <= 0 Then
          mHighAxialFactorZ = 1.0
        Else
          ' CHS use 1 - n^1.7, without the 1.04 factor used about y.
          mHighAxialFactorZ = Math.Min(1.0, 1 - n ^ 1.7)
        End If
      Case Else
        mHighAxialFactorZ = 1.0
    End Select
    fncMnz_Rd = mHighAxialFactorZ

  End Function

  ''' <summary>
  ''' Z-direction shear. It computes the plastic resistance from Av,z, then a web slenderness test
  ''' that may replace it with a web-buckling resistance, and finally the 6.17 ratio.
  ''' </summary>
  Private Sub C_6_2_6_Shear_Z()
    '6.2.6
    Dim AvZ As Double
    Dim hw As Double
    Dim hwLim As Double
    Dim e As Double
    Dim sigma_E As Double
    Dim kty1 As Double
    Dim lambda_bar_Vw As Double
    Dim VbwRd As Double

    AddCalcDetails("6.2.6 - Shear in Z direction")
    AddCalcDetails(" " & mchrNeta & " = " & Format(mNeta, "0.0"))

    AvZ = ShearAreaAvZ()
    ' Average shear stress on Av,z, exposed through ElasticStress_fv.
    mFv = mVzEd / AvZ
    mVplRd = AvZ * (mFy / Math.Sqrt(3)) / mGammaM0

    AddCalcDetails(" shear area Av = " & Format(AvZ, "0.0"))
    AddCalcDetails(" Vpl.Rd  (kN) = " & Format(mVplRd * mNTokN, "0.0"))

    mVcRd = mVplRd
    Dim SSigmaE As Double
    Dim cce As Double

    ' Tubes skip the slenderness test and keep Vpl,Rd.
    If mS.Shape <> "O" Then
      hw = mS.Depth - 2 * mS.Tflange
      e = hw / mS.tweb
      AddCalcDetails(" check web buckling to BS EN 1993-1-5")
      AddCalcDetails(" Vb.Rd = Vbw.Rd (assume flanges are fully utilized)")
      ' With stiffeners the limit is 31*eps/eta*sqrt(k_tau); without them it is 72*eps/eta.
      ' Example: eps = 0.814 and eta = 1.2 give 72*0.814/1.2 = 48.8.
      If mS.WebStiffenerCentres > 0 Then
        AddCalcDetails(" web stiffs at " & Format(mS.WebStiffenerCentres, "0.0") & "  mm c/c")
        hwLim = 31 * mEpsilon / mNeta * Math.Sqrt(KtShear(mS.WebStiffenerCentres, hw))
      Else
        hwLim = 72 * mEpsilon / mNeta
      End If

      mShearBucklingCheckRequired = False
      If e > hwLim Then mShearBucklingCheckRequired = True
      If mShearBucklingCheckRequired Then
        AddWarning(" web hw/t = " & Format(e, "0.0") & "> hw/t lim =" & Format(hwLim, "0.00"))
        AddCalcDetails(" web hw/t = " & Format(e, "0.0") & "> hw/t lim =" & Format(hwLim, "0.00") & "  Check web buckling.")
        SSigmaE = mNeta * mFy * hw * mS.tweb / (Math.Sqrt(3) * mGammaM1)
        kty1 = KtShear((mS.WebStiffenerCentres), hw)
        ' Web buckling uses sigma_E = 190000(tw/hw)^2 and lambda_bar_w =
        ' 0.76*sqrt(Fy/(k_tau*sigma_E)). Example: tw = 8 and hw = 600 give sigma_E = 33.8; with
        ' k_tau = 5.34 and Fy = 355, lambda_bar_w = 1.07.
        sigma_E = 190000 * (mS.tweb / hw) ^ 2
        lambda_bar_Vw = 0.76 * Math.Sqrt(mFy / (kty1 * sigma_E))
        If mS.WebStiffenerCentres > 0 Then
          If lambda_bar_Vw < 0.83 / mNeta Then
            cce = mNeta
          ElseIf lambda_bar_Vw < 1.08 Then
            cce = 0.83 / lambda_bar_Vw
          Else
            cce = 0.83 / lambda_bar_Vw
          End If
        Else
          ' Without stiffeners, chi_w = eta below lambda_bar_w = 0.83 and 0.83/lambda_bar_w above
          ' it. Example: lambda_bar_w = 1.07 gives 0.78.
          If lambda_bar_Vw < 0.83 Then cce = mNeta Else cce = 0.83 / lambda_bar_Vw
        End If

        AddCalcDetails(" EN 1993-1-5, Annex A, (ktsl=0)   kt = " & Format(kty1, "0.00") & "     " & mchrSigma & "E = " & Format(sigma_E, "0.00"))
        AddCalcDetails(" EN 1993-1-5 5.3(3) (5.3).   " & mchrLambda & "bar_w = " & Format(lambda_bar_Vw, "0.00") & "     Xw = " & Format(cce, "0.00"))
        ' chi_w is capped at eta, and the buckling resistance then replaces Vc,Rd.
        VbwRd = Math.Min(cce, mNeta) * mFy * AvZ / (Math.Sqrt(3) * mGammaM1)
        AddCalcDetails(" Vba.Rd  (kN) = " & Format(VbwRd * mNTokN, "0.0") & vbCrLf)
        mVcRd = VbwRd
      Else
        AddCalcDetails(" web hw/t = " & Format(e, "0.0") & "< hw/t lim =" & Format(hwLim, "0.00") & "  Check not required.")
      End If
    Else
      mVcRd = mVplRd
    End If

    AddCalcDetails(" VczRd  (kN) = " & Format(mVcRd * mNTokN, "0.0"))

    ' The ratio uses |V|, so the sign of the shear does not matter.
    mIR6_17_Z = Math.Abs(mVzEd) / mVcRd
    If mIR6_17_Z > 99.99 Then mIR6_17_Z = 99.99
    AddCalcDetails(" VzEd / VczRd = " & Format(mIR6_17_Z, "0.00") & "   (6.17)")
    AddCalcDetails("")


  End Sub
  ''' <summary>
  ''' Same method for Y shear, with the flange as the plate: b - 2t for RHS and the full flange
  ''' width otherwise, each over the flange thickness.
  ''' </summary>
  Private Sub C_6_2_6_Shear_Y()
    '6.2.6
    Dim hw As Double
    Dim hwLim As Double
    Dim e As Double
    Dim sigma_E As Double
    Dim kty1 As Double
    Dim lambda_bar_Vw As Double
    Dim cce As Double
    Dim VbwRd As Double

    AddCalcDetails("6.2.6 - Shear in Y direction")

    Dim AvY As Double
    AvY = ShearAreaAvY()
    mFv_Y = mVyEd / AvY
    mVplyRd = AvY * (mFy / Math.Sqrt(3)) / mGammaM0

    AddCalcDetails(" shear area Av.Y = " & Format(AvY, "0.0"))
    AddCalcDetails(" Vpl.Rd.Y  (kN) = " & Format(mVplyRd * mNTokN, "0.0"))

    mVcyRd = mVplyRd
    If mS.Shape <> "O" Then
      If mS.Shape = "[]" Then
        hw = mS.Bflange - 2 * mS.tweb
        e = hw / mS.Tflange
      Else
        hw = mS.Bflange
        e = hw / mS.Tflange
      End If

      AddCalcDetails(" check flange buckling to BS EN 1993-1-5")
      AddCalcDetails(" Vb.Rd = Vbw.Rd (assume flanges are fully utilized)")
      ' The limit here is always 72*eps/eta, while k_tau below still reads the web stiffener
      ' spacing.
      hwLim = 72 * mEpsilon / mNeta

      Dim FlangeBucklingCheckRequired As Boolean = False
      If e > hwLim Then FlangeBucklingCheckRequired = True
      If FlangeBucklingCheckRequired Then
        AddWarning(" flange hw/t = " & Format(e, "0.0") & "> hw/t lim =" & Format(hwLim, "0.00"))
        AddCalcDetails(" flange hw/t = " & Format(e, "0.0") & "> hw/t lim =" & Format(hwLim, "0.00") & "  Check flange buckling.")
        Dim SSigmaE As Double
        SSigmaE = mNeta * mFy * hw * mS.tweb / (Math.Sqrt(3) * mGammaM1)
        kty1 = KtShear((mS.WebStiffenerCentres), hw)
        ' sigma_E here uses the flange thickness over the plate width.
        sigma_E = 190000 * (mS.Tflange / hw) ^ 2
        lambda_bar_Vw = 0.76 * Math.Sqrt(mFy / (kty1 * sigma_E))
        If mS.WebStiffenerCentres > 0 Then
          If lambda_bar_Vw < 0.83 / mNeta Then
            cce = mNeta
          ElseIf lambda_bar_Vw < 1.08 Then
            cce = 0.83 / lambda_bar_Vw
          Else
            cce = 0.83 / lambda_bar_Vw
          End If
        Else
          If lambda_bar_Vw < 0.83 Then cce = mNeta Else cce = 0.83 / lambda_bar_Vw
        End If


        AddCalcDetails(" EN 1993-1-5, Annex A, (ktsl=0)   kt = " & Format(kty1, "0.00") & "     " & mchrSigma & "E = " & Format(sigma_E, "0.00"))
        AddCalcDetails(" EN 1993-1-5 5.3(3) (5.3).   " & mchrLambda & "bar_w = " & Format(lambda_bar_Vw, "0.00") & "     Xw = " & Format(cce, "0.00"))
        VbwRd = Math.Min(cce, mNeta) * mFy * AvY / (Math.Sqrt(3) * mGammaM1)
        AddCalcDetails(" Vba.Rd_Y  (kN) = " & Format(VbwRd * mNTokN, "0.0") & vbCrLf)
        mVcyRd = VbwRd
      Else
        AddCalcDetails(" flange hw/t = " & Format(e, "0.0") & "< hw/t lim =" & Format(hwLim, "0.00") & "  Check not required.")
      End If
    Else
      mVcyRd = mVplyRd
    End If

    AddCalcDetails(" VcyRd  (kN) = " & Format(mVcyRd * mNTokN, "0.0"))
    mIR6_17_Y = Math.Abs(mVyEd) / mVcyRd
    If mIR6_17_Y > 99.99 Then mIR6_17_Y = 99.99
    AddCalcDetails(" VyEd / Vcy.Rd = " & Format(mIR6_17_Y, "0.00") & "   (6.17)")
    AddCalcDetails("")

  End Sub
  Private Function ShearAreaAvY() As Double
    Dim hw As Double
    Dim h As Double

    h = mS.Depth
    hw = mS.Depth - 2 * mS.Tflange

    Select Case mS.Shape
      Case "I", "["
        ShearAreaAvY = mS.Area - hw * mS.tweb
      Case "[]"
        If mIsRolled Then
          ShearAreaAvY = mS.Area * mS.Bflange / (mS.Bflange + mS.Depth)
        Else
          ShearAreaAvY = mS.Area - 2 * hw * mS.tweb
        End If
      Case "O"
        ShearAreaAvY = 2 * mS.Area / mPi
      Case Else
        MsgBox("Fall through in calculating shear area Y")
    End Select

  End Function
  Private Function ShearAreaAvZ() As Double
    Dim hw As Double
    Dim h As Double

    h = mS.Depth
    hw = mS.Depth - 2 * mS.Tflange

    Select Case mS.Shape
      Case "I"
        If mIsRolled Then
          ShearAreaAvZ = mS.Area - 2 * mS.Bflange * mS.Tflange + (mS.tweb + 2 * mS.radius) * mS.Tflange
          ShearAreaAvZ = Math.Max(ShearAreaAvZ, mNeta * hw * mS.tweb)
        Else
          ShearAreaAvZ = mNeta * hw * mS.tweb
        End If
      Case "["
        If mIsRolled Then
          ShearAreaAvZ = mS.Area - 2 * mS.Bflange * mS.Tflange + (mS.tweb + 1 * mS.radius) * mS.Tflange
        Else
          ShearAreaAvZ = hw * mS.tweb
        End If
      Case "[]"
        If mIsRolled Then
          ShearAreaAvZ = mS.Area * mS.Depth / (mS.Bflange + mS.Depth)
        Else
          ShearAreaAvZ = 2 * mNeta * hw * mS.tweb
        End If
      Case "O"
        ShearAreaAvZ = 2 * mS.Area / mPi
      Case Else
        MsgBox("Fall through in calculating shear area Z")
    End Select

  End Function
  ''' <summary>
  ''' Shear buckling coefficient from stiffener spacing A and panel depth hw. A &gt;= hw gives 5.34
  ''' + 4(hw/A)^2, closer spacing gives 4 + 5.34(hw/A)^2, and A &lt;= 0 (no stiffeners) gives 5.34.
  ''' Example: A = 1200 and hw = 600 give 5.34 + 1 = 6.34.
  ''' </summary>
  Private Function KtShear(ByRef A As Double, ByRef hw As Double) As Double
    'EN 1993-1-5 A.3(2)
    If A > 0 Then
      If A / hw >= 1 Then
        KtShear = 5.34 + 4.0 * (hw / A) ^ 2
      Else
        KtShear = 4.0 + 5.34 * (hw / A) ^ 2
      End If
    Else
      KtShear = 5.34
    End If

  End Function
  ''' <summary>
  ''' Builds the plate elements, classes each one for both axes and takes the worst per axis. It
  ''' then chooses the class for the loading and sets the effective properties. Example: major class
  ''' 2 and minor class 3 give class 2 for axial force or My alone, and class 3 once Mz is also
  ''' present.
  ''' </summary>
  Private Sub C_5_5_Classification()
    AddCalcDetails("Section 5.5 Classification of cross-sections")
    AddCalcDetails("Class = 0 means section is in tension or is not loaded.")
    SetSectionElements()
    SetElementClassMajor()
    SetElementClassMinor()
    Dim cl As Double = 0
    Dim cl_minor As Double = 0
    Dim c As New cElement
    For Each c In mcElements
      cl = Math.Max(cl, c.ClassMajor)
      cl_minor = Math.Max(cl_minor, c.ClassMinor)
    Next

    mSectionClassMajor = cl
    mSectionClassMinor = cl_minor
    AddCalcDetails(" Section class, major axis (y-y) =" & CStr(mSectionClassMajor))
    AddCalcDetails(" Section class, minor axis (z-z) =" & CStr(mSectionClassMinor))
    ' Any axial force counts, whatever its sign. Pure Mz takes the minor class, and mixed loading
    ' takes the worse of the two.
    If Math.Abs(mNed) = 0 And mMzed = 0 And mMyed = 0 Then
      mSectionClassification = 0
    ElseIf (Math.Abs(mNed) > 0 Or mMyed > 0) And mMzed = 0 Then
      mSectionClassification = cl
    ElseIf Math.Abs(mNed) = 0 And mMyed = 0 And mMzed > 0 Then
      mSectionClassification = cl_minor
    Else
      mSectionClassification = Math.Max(cl, cl_minor)
    End If
    AddCalcDetails(" Section class. for applied loading =" & CStr(mSectionClassification))
    ' Defaults to gross properties, so every class below 4 uses Area, Wely and Welz; class 4 then
    ' overwrites them.
    mS.EffArea = mS.Area
    mS.Weffy = mS.Wely
    mS.Weffz = mS.Welz
    mS.SectionClass = mSectionClassification

    If mSectionClassification = 4 Then ReducedSectionProperties()
    AddCalcDetails("")


  End Sub
  Private Sub PassSectionData()
    AddCalcDetails("Section = " & mS.ID)
    AddCalcDetails("Descriptor = " & mS.Descriptor)
    AddCalcDetails("Shape = " & mS.Shape)
    AddCalcDetails("Depth = " & mS.Depth)
    AddCalcDetails("Bf     = " & mS.Bflange)
    AddCalcDetails("Tf     = " & mS.Tflange)
    AddCalcDetails("tw     = " & mS.tweb)
    AddCalcDetails("Area = " & mS.Area)
    AddCalcDetails("Ixx    = " & mS.Ixx)
    AddCalcDetails("Iyy    = " & mS.Iyy)
    AddCalcDetails("Sxx    = " & mS.Sxx)
    AddCalcDetails("Syy    = " & mS.Syy)
    AddCalcDetails("Jtor   = " & mS.Jtorsion)
    AddCalcDetails("Iwarp = " & mS.Iwarping)
    AddCalcDetails("rx     = " & Format(mS.rxx, "0.00"))
    AddCalcDetails("ry     = " & Format(mS.ryy, "0.00"))
    AddCalcDetails("rt     = " & Format(mS.rt, "0.00"))
    AddCalcDetails("Zxx    = " & Format(mS.Zxx, "0.00"))
    AddCalcDetails("Zyy    = " & Format(mS.Zyy, "0.00"))

    AddCalcDetails("Steel Fy  = " & Format(mFy, "0.00"))
    AddCalcDetails("Steel Fu  = " & Format(mFu, "0.00"))
  End Sub

  Private Sub CheckInputData_nu(ByRef DataError As Boolean)
    DataError = False
  End Sub
  ''' <summary>
  ''' Each call ends its line with CRLF, so text that already ends in vbCrLf leaves a blank line
  ''' after it.
  ''' </summary>
  Private Sub AddCalcDetails(ByRef s As String)
    mCalcDetails = mCalcDetails & s & vbCrLf
  End Sub
  ''' <summary>
  ''' Signed elastic stresses from gross properties: axial stress from Area, and bending stresses
  ''' from Wely and Welz. The two shear stresses are only printed.
  ''' </summary>
  Private Sub ElasticStresses()
    Dim fvz As Double
    Dim fvy As Double
    mfax = mNed / mS.Area
    mfbyy = mMyed / mS.Wely
    mfbzz = mMzed / mS.Welz
    fvz = mVzEd / Me.ShearAreaAvZ
    fvy = mVyEd / Me.ShearAreaAvY
    AddCalcDetails("Section elastic stresses")
    AddCalcDetails("fax = " & Format(mfax, "0.00"))
    AddCalcDetails("fby = " & Format(mfbyy, "0.00"))
    AddCalcDetails("fbz = " & Format(mfbzz, "0.00"))
    AddCalcDetails("fvz = " & Format(fvz, "0.00"))
    AddCalcDetails("fvy = " & Format(fvy, "0.00") & vbCrLf)


  End Sub
  Private Function WebAlpha(ByRef fw As Double) As Double
    'EN 1993-1-5  Annex B, Table B.2
    'fw = f_minor*mGammaM0/mFy

    Dim a As Double = 0.5 * (1 + mGammaM0 * fw / mFy)
    Dim hw As Double
    Dim hwz As Double
    Dim Mz As Double

    hw = mS.Depth
    hwz = mS.Depth - (mS.Tflange1 + mS.Tflange2)

    Select Case mS.Shape
      Case "[", "I"
        a = 1 / hwz * (hw / 2 + 0.5 * mNed / (mS.tweb * mFy) - (mS.Tflange - mS.radius)) 'paper 501, dec 2010.
      Case "[]"
        'Pure bending only to find alpha.
        Mz = mMzed / (mS.Bflange - mS.tweb)
        ' For RHS, half the axial force plus a force from Mz divided by the web-centre spacing
        ' both shift the neutral axis.
        a = 1 / hwz * (hw / 2 + 0.5 * (0.5 * mNed + Mz) / (mS.tweb * mFy) - (mS.Tflange - mS.radius)) 'paper 501, dec 2010. 

    End Select

    If a < 0.1 Then a = 0.1
    If a > 1.0 Then a = 1.0
    WebAlpha = a

  End Function
  ''' <summary>
  ''' CHS class from D/t against 50, 70 and 90 times eps^2. Fy = 355 gives limits of 33.1, 46.3 and
  ''' 59.6, so D/t = 40 is class 2. The minor class copies the major one.
  ''' </summary>
  Private Sub SectionCompactnessCHS()
    Dim dt As Double
    dt = mS.Depth / mS.tweb
    If dt <= 50 * mEpsilon ^ 2 Then
      mSectionClassMajor = 1
    ElseIf dt <= 70 * mEpsilon ^ 2 Then
      mSectionClassMajor = 2
    ElseIf dt <= 90 * mEpsilon ^ 2 Then
      mSectionClassMajor = 3
    Else
      mSectionClassMajor = 4
    End If
    mSectionClassMinor = mSectionClassMajor
    AddCalcDetails(mS.ID & "   Classification = " & CStr(mSectionClassMajor))

  End Sub
  ''' <summary>
  ''' Class 1 web limit: 396*eps/(13*alpha - 1) above alpha = 0.5, and 36*eps/alpha otherwise; the
  ''' two meet at 72*eps for alpha = 0.5. Example: alpha = 0.527 and eps = 1 give 67.7.
  ''' </summary>
  Private Function WebClass1(ByRef alpha As Double) As Double

    If alpha > 0.5 Then
      WebClass1 = 396 * mEpsilon / (13 * alpha - 1)
    Else
      WebClass1 = 36 * mEpsilon / alpha
    End If
  End Function
  ''' <summary>
  ''' Class 2 web limit: 456*eps/(13*alpha - 1) above alpha = 0.5, and 41.5*eps/alpha otherwise,
  ''' about 83*eps at alpha = 0.5.
  ''' </summary>
  Private Function WebClass2(ByRef alpha As Double) As Double

    If alpha > 0.5 Then
      WebClass2 = 456 * mEpsilon / (13 * alpha - 1)
    Else
      WebClass2 = 41.5 * mEpsilon / alpha
    End If
  End Function
  ''' <summary>
  ''' Class 3 web limit from the stress ratio psi. For psi &gt; -1 it is 42*eps/(0.67 + 0.33*psi),
  ''' which is 42*eps at psi = 1. Otherwise it is 62*eps*(1 - psi)*sqrt(-psi), which is 124*eps at
  ''' psi = -1.
  ''' </summary>
  Private Function WebClass3(ByVal fmax As Double, ByVal fmin As Double) As Double
    Dim psi As Double
    psi = WebPsi(fmax, fmin)

    If psi > -1 Then
      WebClass3 = 42 * mEpsilon / (0.67 + 0.33 * psi)
    ElseIf psi <= -1 Then
      WebClass3 = 62 * mEpsilon * (1 - psi) * Math.Sqrt(-psi)
    Else
      WebClass3 = 99
    End If
  End Function
  ''' <summary>
  ''' psi = fmin/fmax. Zero stress on both edges gives -1, and a non-positive fmax gives -10. At psi
  ''' = -10, WebClass3 returns 62*11*sqrt(10)*eps, about 2157*eps, so such a web is not class 4 by
  ''' this test.
  ''' </summary>
  Private Function WebPsi(ByVal fmax As Double, ByVal fmin As Double) As Double
    Dim psi As Double

    If fmax = 0 And fmin = 0 Then
      psi = -1
      AddCalcDetails("no web stress. psi set as" & Format(psi, "0.00"))
    ElseIf fmax <= 0 Then
      psi = -10
      AddCalcDetails("web in tension. psi set as" & Format(psi, "0.00"))
    ElseIf fmax < 0 And fmin < 0 Then
      psi = -10
      AddCalcDetails("web in tension. set psi as" & Format(psi, "0.00"))
    Else
      psi = fmin / fmax
      AddCalcDetails("web fmin=" & Format(fmin, "0.00"))
      AddCalcDetails("web fmax=" & Format(fmax, "0.00"))
      AddCalcDetails("web " & mchrpsi & " =" & Format(psi, "0.00"))
    End If
    WebPsi = psi

  End Function
  ''' <summary>
  ''' Outstand flange limits are 9*eps, 10*eps and 14*eps; eps = 0.814 gives 7.3, 8.1 and 11.4.
  ''' </summary>
  Private Function FlangeOutClass1() As Double
    FlangeOutClass1 = 9 * mEpsilon
  End Function
  Private Function FlangeOutClass2() As Double
    FlangeOutClass2 = 10 * mEpsilon

  End Function
  Private Function FlangeOutClass3() As Double
    FlangeOutClass3 = 14 * mEpsilon
  End Function
  ''' <summary>
  ''' Internal plate limits are 33*eps, 38*eps and 42*eps.
  ''' </summary>
  Private Function FlangeInternalClass1() As Double
    FlangeInternalClass1 = 33 * mEpsilon
  End Function
  Private Function FlangeInternalClass2() As Double
    FlangeInternalClass2 = 38 * mEpsilon
  End Function
  Private Function FlangeInternalClass3() As Double
    FlangeInternalClass3 = 42 * mEpsilon
  End Function
  ''' <summary>
  ''' Buckling factor k_sigma for an outstand. psi is ByRef and is clipped to -3 (and to -1 in the
  ''' last branch), so the caller's variable changes. psi &gt;= 1 gives 0.43; with the largest
  ''' compression at the tip it is 0.57 - 0.21*psi + 0.07*psi^2; otherwise it is 1.7 - 5*psi +
  ''' 17.1*psi^2 for psi &lt;= 0 and 0.578/(psi + 0.34) for psi &gt; 0.
  ''' </summary>
  Private Function KthetaOutstand(ByRef MaxCompressionAtTip As Boolean, ByRef psi As Double) As Double

    'check psi

    If psi < -3 Then psi = -3

    If psi >= 1 Then
      KthetaOutstand = 0.43
    ElseIf MaxCompressionAtTip Then
      KthetaOutstand = 0.57 - 0.21 * psi + 0.07 * psi ^ 2
    Else
      If psi < -1 Then psi = -1
      Select Case psi
        Case Is <= 0 And psi >= -1
          KthetaOutstand = 1.7 - 5 * psi + 17.1 * psi ^ 2
        Case Is > 0 And psi >= -1
          KthetaOutstand = 0.578 / (psi + 0.34)
        Case Else
          KthetaOutstand = -99

      End Select
    End If
  End Function
  ''' <summary>
  ''' k_sigma for an internal plate, with psi clipped ByRef to the range -3 to 1. The values are 4
  ''' at psi = 1, 8.2/(1.05 + psi) between 0 and 1, and 7.81 at 0. Between 0 and -1 it is 7.81 -
  ''' 6.29*psi + 9.78*psi^2, then 23.9 at -1, where the quadratic gives 23.88. Below -1 it is 5.98(1
  ''' - psi)^2.
  ''' </summary>
  Private Function KthetaInternal(ByRef psi As Double) As Double
    'For web internal to element. Pure bending
    'check psi value.
    If psi < -3 Then psi = -3
    If psi > 1 Then psi = 1

    Select Case psi
      Case Is >= 1
        KthetaInternal = 4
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
  ''' Plate reduction factor rho. Internal plates keep 1 up to lambda_p = 0.673, then (lambda_p -
  ''' 0.055(3 + psi))/lambda_p^2. Outstands keep 1 up to 0.748, then (lambda_p - 0.188)/lambda_p^2.
  ''' Both are capped at 1. Example: lambda_p = 1 gives 0.78 for an internal plate with psi = 1, and
  ''' 0.812 for an outstand.
  ''' </summary>
  Private Function RhoClass4(ByRef IsInternalElement As Boolean, ByRef lambdaP As Double, ByRef psi As Double) As Double
    'check psi
    If IsInternalElement Then
      If 3 + psi < 0 Then psi = -3
      If lambdaP <= 0.673 Then
        RhoClass4 = 1.0
      Else
        RhoClass4 = Math.Min((lambdaP - 0.055 * (3 + psi)) / lambdaP ^ 2, 1.0)
      End If
    Else
      'outstand, class 4 checks apply.
      If lambdaP <= 0.748 Then
        RhoClass4 = 1.0
      Else
        RhoClass4 = Math.Min((lambdaP - 0.188) / lambdaP ^ 2, 1.0)
      End If
    End If

  End Function
  ''' <summary>
  ''' Effective widths of an internal plate, returned through be1, be2 and bt. For negative psi, the
  ''' compressed length is bbar/(1 - psi); rho reduces it, it splits 0.4/0.6, and bt is the tension
  ''' length. For positive psi, beff = rho*bbar and be1 = 2*beff/(5 - psi). Example: psi = -1, bbar
  ''' = 600 and rho = 0.8 give bt = 300, be1 = 96 and be2 = 144.
  ''' </summary>
  Private Sub BeffInternalClass4(ByRef rho As Double, ByRef psi As Double, ByRef bbar As Double, ByRef be1 As Double, ByRef be2 As Double, ByRef bt As Double)

    Dim beff As Double
    'if any stiffeners then be1 only applies for 3 subelements
    Select Case psi
      Case Is < 0 And psi >= -1
        be1 = bbar / (1 - psi)
        beff = rho * be1
        bt = bbar - be1
        be1 = 0.4 * (beff)
        be2 = 0.6 * beff
      Case Is > 0 And psi <= 1
        beff = rho * bbar
        bt = 0.0
        be1 = 2 * beff / (5 - psi)
        be2 = beff - be1

      Case Else
        bt = -99
    End Select
  End Sub
  ''' <summary>
  ''' Outstand effective width. For psi &gt;= 0, beff = rho*bbar. For negative psi, rho applies to
  ''' the compressed length bbar/(1 - psi), and bt is the remaining tension length.
  ''' </summary>
  Private Sub BeffOutstandClass4(ByRef rho As Double, ByRef psi As Double, ByRef bbar As Double, ByRef beff As Double, ByRef bt As Double)

    Dim ttt As Double
    'if any stiffeners then be1 only applies for 3 subelements
    Select Case psi
      Case Is >= 0 And psi <= 1
        beff = rho * bbar
        bt = 0.0
      Case Is < 0 And psi >= -1
        ttt = bbar / (1 - psi)
        beff = rho * bbar / (1 - psi)
        bt = bbar - ttt
      Case Else
        bt = -99
    End Select
  End Sub
  ''' <summary>
  ''' Class 4 only. It reduces the area when the axial stress is positive, and each elastic modulus
  ''' when its moment is positive, leaving gross values otherwise. It then prints the reduced values
  ''' against the gross ones.
  ''' </summary>
  Private Sub ReducedSectionProperties()
    'sets up the section elements and the associated dimensions
    'Effective areas reduce for compression
    'Effective widths reduce elements with compression for bending
    'Resistance moments reduce as a consequence of reduced section properties

    If mfax > 0 Then
      AddCalcDetails("Calculating Reduced area Aeff")
      ReducedArea()
    End If
    If mMyed > 0 Then
      AddCalcDetails("Calculating Weff.y for bending (only)")
      ReducedZmajor()
    End If
    If mMzed > 0 Then
      AddCalcDetails("Calculating Weff.z for bending (only)")
      ReducedZminor()
    End If
    AddCalcDetails("Reduced area (axial loading), Aeff =" & Format(mS.EffArea, "0.0") & "    [" & Format(mS.Area, "0.0") & "]")
    AddCalcDetails("Reduced major axis bending,  Weff.y =" & Format(mS.Weffy, "0.0") & "    [" & Format(mS.Wely, "0.0") & "]")
    AddCalcDetails("Reduced minor axis bending,  Weff.z =" & Format(mS.Weffz, "0.0") & "    [" & Format(mS.Welz, "0.0") & "]")
  End Sub
  ''' <summary>
  ''' Builds the plate elements with breadth, thickness and edge stresses taken from the elastic
  ''' stresses. Tubes return at once and get no elements.
  ''' </summary>
  Private Sub SetSectionElements()
    Dim f1 As Double
    Dim f2 As Double
    Dim f3 As Double
    Dim f4 As Double
    Dim fr1 As Double
    Dim fr2 As Double
    Dim fr3 As Double
    Dim fr4 As Double
    Dim ts1 As Double
    Dim tb1 As Double
    Dim ts2 As Double
    Dim tb2 As Double
    Dim tw1 As Double
    Dim tw2 As Double
    Dim tw3 As Double
    Dim tw4 As Double
    Dim c As cElement 'part of the overall section
    Dim MyTopFlangeRange As Double
    Dim MyBtmFlangeRange As Double
    Dim MzOutstandRangeLeft As Double
    Dim MzOutstandRangeRight As Double
    Dim ytwct As Double 'major axis bending stress at the web toes
    Dim zfwct As Double 'minor axis bending stress at the flange toes

    'Calculate Elastic bending stresses
    'Essential to Properly calc Weff.y with reduced top flange.

    If mS.Shape = "O" Then Exit Sub
    ' Extreme-fibre stresses: My gives the same value for both flanges from Wely, and Mz gives one
    ' per side. The toe values ytwct and zfwct scale them by (D - 2tf)/D, or (D - 3tf)/D for RHS,
    ' and by the matching width ratio.
    MyTopFlangeRange = mMyed / mS.Wely 'top and bottom flanges
    MyBtmFlangeRange = mMyed / mS.Wely 'This is not Weff.y top
    MzOutstandRangeLeft = mMzed / mS.WelzLeft 'outstand only
    MzOutstandRangeRight = mMzed / mS.WelzRight 'outstand only

    If mS.Shape = "[]" Then
      ytwct = MyTopFlangeRange * (mS.Depth - 3 * mS.Tflange) / mS.Depth
      zfwct = MzOutstandRangeRight * (mS.Bflange - 3 * mS.tweb) / mS.Bflange
    Else
      ytwct = MyTopFlangeRange * (mS.Depth - 2 * mS.Tflange) / mS.Depth
      zfwct = MzOutstandRangeRight * (mS.Bflange - 2 * mS.tweb) / mS.Bflange
    End If

    ' f1 to f4 are the four flange corner stresses, combining the axial stress with plus or minus
    ' My and plus or minus Mz.
    f1 = mfax + MyTopFlangeRange - MzOutstandRangeLeft '+ is tension - neg is comp
    f2 = mfax + MyTopFlangeRange + MzOutstandRangeRight
    f3 = mfax - MyBtmFlangeRange - MzOutstandRangeLeft
    f4 = mfax - MyBtmFlangeRange + MzOutstandRangeRight

    ts1 = mfax + ytwct
    tb1 = mfax - ytwct
    ts2 = mfax + ytwct - MzOutstandRangeLeft
    tb2 = mfax - ytwct - MzOutstandRangeLeft

    fr1 = mfax + MyTopFlangeRange - zfwct
    fr2 = mfax + MyTopFlangeRange + zfwct
    fr3 = mfax - MyBtmFlangeRange - zfwct
    fr4 = mfax - MyBtmFlangeRange + zfwct

    tw1 = mfax + ytwct - MzOutstandRangeLeft
    tw2 = mfax + ytwct + MzOutstandRangeRight
    tw3 = mfax - ytwct - MzOutstandRangeLeft
    tw4 = mfax - ytwct + MzOutstandRangeRight
    mcElements = New Collection
    'first flange Y
    c = New cElement
    c.Length = mS.Bflange1
    If mS.Shape = "[]" Then
      If mIsRolled Then
        c.Breadth = mS.Bflange - 3 * mS.tweb 'between web toes
      Else
        c.Breadth = mS.Bflange - 2 * mS.tweb
      End If
    ElseIf mS.Shape = "I" Then
      c.Breadth = (mS.Bflange1 - mS.tweb - 2 * mS.radius) / 2

    Else
      c.Breadth = mS.Bflange1 - mS.tweb - mS.radius

    End If


    c.thickness = mS.Tflange1
    If mS.Shape = "I" Then
      c.Stress1 = (f1 + f2) / 2
      c.Stress2 = f2
    ElseIf mS.Shape = "[" Then
      c.Stress1 = f1
      c.Stress2 = f2

    ElseIf mS.Shape = "[]" Then
      c.Stress1 = fr1
      c.Stress2 = fr2

    End If
    If mS.Shape = "[]" Then
      c.Internal = True
    Else
      c.Outstand = True
    End If
    mcElements.Add(c, "1")
    '2nd flange Y
    c = New cElement
    c.Length = mS.Bflange2
    If mS.Shape = "[]" Then
      If mIsRolled Then
        c.Breadth = mS.Bflange - 3 * mS.tweb 'between web toes
      Else
        c.Breadth = mS.Bflange - 2 * mS.tweb
      End If
    ElseIf mS.Shape = "I" Then
      c.Breadth = (mS.Bflange2 - mS.tweb - 2 * mS.radius) / 2
    Else
      c.Breadth = mS.Bflange1 - mS.tweb - mS.radius
    End If

    c.thickness = mS.Tflange2
    If mS.Shape = "I" Then
      c.Stress1 = (f3 + f4) / 2
      c.Stress2 = f4
    ElseIf mS.Shape = "[" Then
      c.Stress1 = f3
      c.Stress2 = f4
    ElseIf mS.Shape = "[]" Then
      c.Stress1 = fr3
      c.Stress2 = fr4
    End If
    If mS.Shape = "[]" Then
      c.Internal = True
    Else
      c.Outstand = True
    End If
    mcElements.Add(c, "2")
    'the web
    c = New cElement
    ' The web clear width excludes both flanges and both root radii; rolled RHS use D - 3tf.
    c.Length = mS.Depth - mS.Tflange1 - mS.Tflange2 'web depth between flanges
    If mS.Shape = "[]" And mIsRolled Then
      c.Breadth = mS.Depth - 3 * mS.Tflange
    Else
      c.Breadth = mS.Depth - 2 * mS.Tflange - 2 * mS.radius
    End If
    c.thickness = mS.tweb

    If mS.Shape = "I" Then
      c.Stress1 = ts1
      c.Stress2 = tb1
    ElseIf mS.Shape = "[" Then
      c.Stress1 = ts2
      c.Stress2 = tb2
    ElseIf mS.Shape = "[]" Then
      c.Stress1 = tw1
      c.Stress2 = tw3
    End If
    c.Internal = True
    mcElements.Add(c, "3")

    ' A second web is added for RHS only, stored under key "4".
    If mS.Shape = "[]" Then
      c = New cElement
      c.Length = mS.Depth - mS.Tflange1 - mS.Tflange2 'web depth between flanges
      If mS.Shape = "[]" And mIsRolled Then
        c.Breadth = mS.Depth - 3 * mS.Tflange
      Else
        c.Breadth = mS.Depth - 2 * mS.Tflange
      End If

      c.thickness = mS.tweb
      c.Stress1 = tw2
      c.Stress2 = tw4
      c.Internal = True
      mcElements.Add(c, "4")
    End If

  End Sub
  ''' <summary>
  ''' Classes the flanges and web or webs for major-axis bending, in place on the stored elements.
  ''' C_5_5_Classification then reads ClassMajor from each element.
  ''' </summary>
  Private Sub SetElementClassMajor()
    Dim ele As New cElement

    AddCalcDetails("Classification for major axis bending.")
    ele = mcElements.Item("1")
    SetElementFlangeMajor(ele)
    AddCalcDetails(" top flange, class = " & CStr(ele.ClassMajor))

    ele = mcElements.Item("2")
    SetElementFlangeMajor(ele)
    AddCalcDetails(" bottom flange, class = " & CStr(ele.ClassMajor))

    ele = mcElements.Item("3")
    SetElementWebMajor(ele)
    AddCalcDetails(" web, class = " & CStr(ele.ClassMajor))
    If mS.Shape = "[]" Then
      ele = mcElements.Item("4")
      SetElementWebMajor(ele)
      AddCalcDetails(" RHS web2, class = " & CStr(ele.ClassMajor))
    End If


  End Sub
  Private Sub SetElementClassMinor()

    Dim e As Object
    Dim ele As New cElement
    AddCalcDetails("Classification for minor axis bending.")

    Select Case mS.Shape
      Case "I", "["
        mcElements.Item("1").ClassMinor = mcElements.Item("1").ClassMajor
        mcElements.Item("2").ClassMinor = mcElements.Item("2").ClassMajor
        AddCalcDetails(" flange1, class = " & mcElements.Item("1").ClassMajor)
        AddCalcDetails(" flange2, class = " & mcElements.Item("2").ClassMajor)
      Case "[]"
        ele = mcElements.Item("3")
        SetElementFlangeMinor(ele)
        AddCalcDetails(" RHS top flange, class = " & CStr(ele.ClassMinor))
        ele = mcElements.Item("4")
        SetElementFlangeMinor(ele)
        AddCalcDetails(" RHS bottom flange, class = " & CStr(ele.ClassMinor))
    End Select

    Select Case mS.Shape
      Case "I", "["
        e = mcElements.Item("3")
        e.ClassMinor = 1 'almost irrelevant. Pure MZ axial stress doesn't get considered for W.eff.z
        AddCalcDetails(" I,[ web, class = " & e.ClassMinor)
        e = Nothing
      Case "[]"
        ele = mcElements.Item("1")
        SetElementWebMinor(ele)
        AddCalcDetails(" RHS web1, class = " & CStr(ele.ClassMinor))
        ele = mcElements.Item("2")
        SetElementWebMinor(ele)
        AddCalcDetails(" RHS web2, class = " & CStr(ele.ClassMinor))
    End Select

  End Sub
  Private Sub SetElementFlangeMajor(ByRef obj As cElement)
    'get the element breadth from the tip of the element to the base fillet
    'get the width to thickness ratio and assign the cls.

    With obj
      If mS.Shape = "I" Or mS.Shape = "[" Then
        Dim t2t As Object 'flange breadth to thickness ratio
        t2t = .Breadth / .thickness
        If t2t <= FlangeOutClass1() Then
          .ClassMajor = 1
        ElseIf t2t <= FlangeOutClass2() Then
          .ClassMajor = 2
        ElseIf t2t <= FlangeOutClass3() Then
          .ClassMajor = 3
        Else
          .ClassMajor = 4
        End If
      ElseIf mS.Shape = "[]" Then
        Dim t2t As Object 'flange breadth to thickness ratio
        t2t = .Breadth / .thickness
        If t2t <= FlangeInternalClass1() Then
          .ClassMajor = 1
        ElseIf t2t <= FlangeInternalClass2() Then
          .ClassMajor = 2
        ElseIf t2t <= FlangeInternalClass3() Then
          .ClassMajor = 3
        Else
          .ClassMajor = 4
        End If
      Else
        MsgBox("Fall through in SetElementFlangeMajor")
      End If

    End With

  End Sub
  ''' <summary>
  ''' Web class: the class 1 and 2 limits come from alpha (WebAlpha), and the class 3 limit from the
  ''' element's edge stress ratio through WebClass3.
  ''' </summary>
  Private Sub SetElementWebMajor(ByRef elem As cElement)
    'This gets the web breadth between the fillets
    'and the axial and minor axis stress acting on the web

    Dim fmax As Double
    Dim bHere As Double
    Dim alpha As Double

    bHere = elem.Breadth

    Dim t2d As Single   'thickness to depth ratio

    Select Case mS.Shape
      Case "I"
        ' Web stress estimates: axial force over the web area, plus an Mz term for channels; RHS
        ' split the axial force over two webs.
        fmax = (mNed) / (bHere * mS.tweb)
      Case "["
        fmax = (mNed) / (bHere * mS.tweb) + mMzed / mS.WelzLeft
      Case "[]"
        fmax = (mNed) / (2 * bHere * mS.tweb) + mMzed / (bHere * mS.tweb * (mS.Bflange - mS.tweb))
      Case Else
        MsgBox("cEurocode3, sub SetElementWebMajor.-fall through fw")
    End Select

    alpha = WebAlpha(fmax)
    AddCalcDetails("Web, major axis.")
    AddCalcDetails("For class 1 and 2 webs " & mchralpha & " = 1 / cw * (h / 2 + 1 / 2 * Ned / (tw.fy) - (tf - r)) <= 1")

    With elem

      t2d = .Breadth / .thickness
      If t2d <= WebClass1(alpha) Then
        .ClassMajor = 1
      ElseIf t2d <= WebClass2(alpha) Then
        .ClassMajor = 2
      ElseIf t2d <= WebClass3(.StressMax, .StressMin) Then
        .ClassMajor = 3
      Else
        .ClassMajor = 4
      End If

    End With


  End Sub
  Private Sub SetElementFlangeMinor(ByRef obj As cElement)
    'get the element breadth from the tip of the element to the base fillet
    'get the width to thickness ratio and assign the cls.

    With obj
      If mS.Shape = "I" Or mS.Shape = "[" Then
        Dim t2t As Object 'flange breadth to thickness ratio
        t2t = .Breadth / .thickness
        If t2t <= FlangeOutClass1() Then
          .ClassMinor = 1
        ElseIf t2t <= FlangeOutClass2() Then
          .ClassMinor = 2
        ElseIf t2t <= FlangeOutClass3() Then
          .ClassMinor = 3
        Else
          .ClassMinor = 4
        End If
      ElseIf mS.Shape = "[]" Then
        Dim t2t As Object 'flange breadth to thickness ratio
        t2t = .Breadth / .thickness
        If t2t <= FlangeInternalClass1() Then
          .ClassMinor = 1
        ElseIf t2t <= FlangeInternalClass2() Then
          .ClassMinor = 2
        ElseIf t2t <= FlangeInternalClass3() Then
          .ClassMinor = 3
        Else
          .ClassMinor = 4
        End If
      End If
    End With

  End Sub
  ''' <summary>
  ''' RHS flanges acting as webs under Mz. Alpha is fixed at 0.5, so the class 1 and 2 limits are
  ''' 72*eps and 83*eps.
  ''' </summary>
  Private Sub SetElementWebMinor(ByRef obj As cElement)
    Dim d2t As Single
    Dim alpha As Double = 0.5

    AddCalcDetails("Web, minor axis. Axial load has been assigned to")
    AddCalcDetails("major axis web. Alpha(minor axis) is 0.5, pure bending.")

    With obj

      d2t = .Breadth / .thickness
      If d2t <= WebClass1(alpha) Then
        .ClassMinor = 1
      ElseIf d2t <= WebClass2(alpha) Then
        .ClassMinor = 2
      ElseIf d2t <= WebClass3(.StressMax, .StressMin) Then
        .ClassMinor = 3
      Else
        .ClassMinor = 4
      End If

    End With

  End Sub
  ''' <summary>
  ''' Outstand under uniform compression. The full breadth is kept below 14*eps; otherwise psi = 1
  ''' and k_sigma = 0.43 give rho. Example: b/t = 20 and eps = 1 give lambda_p = 20/(28.4*0.656) =
  ''' 1.074 and rho = 0.768.
  ''' </summary>
  Private Function Class4OutEffectiveBreadth(ByRef e As cElement) As Double
    'this applies only to flanges with max compression at tip
    'taper is considered only using psi.

    Dim beff As Double
    Dim bt As Double
    Dim Lambdap As Double
    Dim psi As Double
    Dim ktheta As Double
    Dim rho As Double

    AddCalcDetails("Class 4 Outstand element in pure compression, fmax=fmin=1")
    'check the slenderness of element.
    If e.Breadth / e.thickness < FlangeOutClass3() Then
      Class4OutEffectiveBreadth = e.Breadth
    Else
      psi = 1
      ktheta = KthetaOutstand(True, psi)
      Lambdap = fncLambdaP(e, ktheta)
      rho = RhoClass4(False, Lambdap, psi)
      BeffOutstandClass4(rho, psi, e.Breadth, beff, bt)
      Class4OutEffectiveBreadth = beff
    End If
  End Function
  ''' <summary>
  ''' Internal plate under uniform compression. The full breadth is kept below the 42*eps class 3
  ''' limit; otherwise k_sigma = 4 and be1 + be2 = rho*b. Example: b/t = 50 and eps = 1 give
  ''' lambda_p = 0.880 and rho = 0.852.
  ''' </summary>
  Private Function Class4IntEffectiveBreadth(ByRef e As cElement) As Double
    'bbar will change for internal elements with a reducing tip stress.
    Dim be1 As Double
    Dim bt As Double
    Dim be2 As Double
    Dim Lambdap As Double
    Dim psi As Double
    Dim ktheta As Double
    Dim rho As Double

    AddCalcDetails("Class 4 Internal element in pure compression, fmax=fmin=1")

    If e.Breadth / e.thickness < WebClass3(1, 1) Then
      Class4IntEffectiveBreadth = e.Breadth
    Else                                  'class 4 section effective areas.
      psi = 1
      ktheta = KthetaInternal(psi)
      Lambdap = fncLambdaP(e, ktheta)
      rho = RhoClass4(True, Lambdap, psi)
      BeffInternalClass4(rho, psi, e.Breadth, be1, be2, bt)
      Class4IntEffectiveBreadth = be1 + be2
    End If

  End Function
  ''' <summary>
  ''' Plate slenderness (b/t)/(28.4*eps*sqrt(k_sigma)).
  ''' </summary>
  Private Function fncLambdaP(ByRef e As cElement, ByRef ktheta As Double) As Double
    'only applies for class 4
    fncLambdaP = (e.Breadth / e.thickness) / (28.4 * mEpsilon * Math.Sqrt(ktheta))
  End Function
  Private Sub ReducedArea()
    Dim Aw As Double
    Dim At As Double
    Dim Ar As Double
    Dim Aeff As Double
    Dim b As Double
    Dim c As cElement 'part of the overall section
    Dim x As Short

    Select Case mS.Shape
      Case "I", "["
        'flange 1
        Dim AeffWeb As Double
        Dim ARectPart As Double
        c = mcElements.Item(1)
        b = c.Breadth 'b rect
        b = Math.Min(b, Class4OutEffectiveBreadth(c))
        Aw = b * c.thickness
        If mS.Shape = "I" Then
          Aw = 2 * Aw
          ARectPart = 2 * c.Breadth * c.thickness
        End If
        At = Aw
        ARectPart = 2 * Aw
        AddCalcDetails(" effective area of flanges = " & Format(Aw + At, "0.0") & "     [" & Format(ARectPart, "0.0") & "]")
        c = mcElements.Item(3)
        b = Math.Min(c.Breadth, Class4IntEffectiveBreadth(c))
        AeffWeb = b * c.thickness
        AddCalcDetails(" effective area of web = " & Format(AeffWeb, "0.0") & "     [" & Format(c.Breadth * c.thickness, "0.0") & "]")
        Aeff = Aw + At + AeffWeb

      Case "[]"


        Ar = mS.Area
        For x = 1 To 4
          c = mcElements.Item(x)
          b = Math.Min(c.Breadth, Class4IntEffectiveBreadth(c))
          Dim e As Double
          e = c.Breadth - b
          At = e * c.thickness
          Ar = Ar - At
          AddCalcDetails(" element (i) = " & CStr(x) & "  compression breadth =" & Format(c.Breadth, "0.0"))
          AddCalcDetails(" effective breadth  =" & Format(b, "0.0") & " ineffective breadth =" & Format(e, "0.0"))
        Next
        Aeff = Ar
    End Select

    mS.EffArea = Aeff
    ' Zero eccentricities remove the |N|*eN terms in 6.3.3.
    mEny = 0 'for LTB
    mEnz = 0

  End Sub
  Private Sub ReducedZmajor()
    Dim be1 As Double
    Dim be2 As Double
    Dim bt As Double
    Dim ktheta As Double
    Dim lambdap As Double
    Dim psi As Double
    Dim rho As Double
    Dim MuzTopHere As Double
    Dim MuzBtmHere As Double

    Dim Fbreadth As Double
    Dim W1 As cSectionProperties
    Dim c As cElement 'part of the overall section

    'Calculate Elastic bending stresses
    'Essential to Properly calc Weff.y with reduced top flange.

    'Take the compression flange from the toe to the web inner.
    c = mcElements.Item(1)

    'Note that the flange toe to inner web is Breadth.
    Fbreadth = c.Breadth

    If mS.Shape = "[]" Then
      If mIsRolled Then
        Fbreadth = Math.Min(Fbreadth, Class4IntEffectiveBreadth(c) + 3 * mS.tweb)
      Else
        Fbreadth = Math.Min(Fbreadth, Class4IntEffectiveBreadth(c) + 2 * mS.tweb)
      End If
    Else
      Fbreadth = Math.Min(Fbreadth, Class4OutEffectiveBreadth(c) + mS.tweb)
    End If
    If mS.Shape = "I" Then Fbreadth = 2 * Fbreadth
    W1 = New cSectionProperties
    Dim tws As Double
    If mS.Shape = "[]" Then
      tws = 2 * mS.tweb
    Else
      tws = mS.tweb
    End If

    W1.SetDimensionsByShape("I", mS.Depth, Fbreadth, mS.Tflange, mS.Bflange, mS.Tflange, tws)

    ' The extreme-fibre stresses are scaled linearly to the inside face of each flange of W1; the
    ' bottom value is negative.
    MuzTopHere = mMyed / W1.Zxxt * (W1.Depth - W1.xbar - W1.Tflange1) / (W1.Depth - W1.xbar)
    MuzBtmHere = -mMyed / W1.Zxxb * (W1.xbar - W1.Tflange2) / W1.xbar
    AddCalcDetails(" comp. flange Beff = " & Format(Fbreadth, "0.0"))
    'The web
    c = mcElements.Item(3)
    With c
      .Stress1 = MuzTopHere
      .Stress2 = MuzBtmHere
      'Do not use effstressmin=0 for fmin stress as it is only true for
      'the width between the cl and start of taper etc.
      psi = c.StressMin / c.StressMax
      ktheta = KthetaInternal(psi)
      lambdap = fncLambdaP(c, ktheta)

      rho = RhoClass4(True, lambdap, psi)
      BeffInternalClass4(rho, psi, c.Breadth, be1, be2, bt)
      AddCalcDetails(" Weff.y - web, for reduced flange")
      AddCalcDetails(" ktheta = " & Format(ktheta, "0.00") & "   rho = " & Format(rho, "0.00"))
      AddCalcDetails(" be1 = " & Format(be1, "0.0") & "   be2 = " & Format(be2, "0.0") & "   bt = " & Format(bt, "0.0"))
      AddCalcDetails(" stresses, f1 = " & Format(MuzTopHere, "0.0") & "  f2 = " & Format(MuzBtmHere, "0.0"))

    End With
    Dim w2 As cSectionProperties
    w2 = New cSectionProperties
    w2.ReducedSection(mS.Shape, mS.Depth, Fbreadth, mS.Tflange, mS.Bflange, mS.Tflange, mS.tweb, be1, be2, bt)
    AddCalcDetails(" Ieff.y = " & Format(w2.Imajor, "0.0"))
    mS.Weffy = w2.Zxxt

  End Sub
  Private Sub ReducedZminor()
    Dim be1 As Double
    Dim be2 As Double
    Dim bt As Double
    Dim ktheta As Double
    Dim lambdap As Double
    Dim psi As Double
    Dim rho As Double
    Dim MuzTopHere As Double
    Dim MuzBtmHere As Double

    Dim Fbreadth As Double
    Dim W1 As cSectionProperties
    Dim c As cElement 'part of the overall section

    If mS.Shape = "I" Or mS.Shape = "[" Then
      c = mcElements.Item(1)

      psi = 0 'assume web to flange junction is at half depth.
      ktheta = 1.7
      lambdap = fncLambdaP(c, ktheta)
      rho = RhoClass4(False, lambdap, psi)
      BeffOutstandClass4(rho, psi, c.Breadth, be1, bt)

      Fbreadth = Math.Min(c.Breadth, be1)
      If mS.Shape = "I" Then Fbreadth = 2 * Fbreadth

      W1 = New cSectionProperties
      W1.SetDimensionsByShape(mS.Shape, mS.Depth, Fbreadth, mS.Tflange, Fbreadth, mS.Tflange, mS.tweb)
      mS.Weffz = W1.Zyy
      mEnz = 0
    ElseIf mS.Shape = "[]" Then
      'Take the compression flange from the toe to the web inner.
      c = mcElements.Item(4)
      'Note that the flange toe to inner web is Breadth.
      If mIsRolled Then
        Fbreadth = Math.Min(c.Breadth, Class4IntEffectiveBreadth(c)) + 3 * mS.tweb
      Else
        Fbreadth = Math.Min(c.Breadth, Class4IntEffectiveBreadth(c)) + 2 * mS.tweb
      End If

      W1 = New cSectionProperties
      W1.SetDimensionsByShape("I", mS.Bflange, Fbreadth, mS.tweb, mS.Depth, mS.tweb, 2 * mS.Tflange)

      MuzTopHere = mMzed / W1.Zxxt * (W1.Depth - W1.xbar - W1.Tflange1) / (W1.Depth - W1.xbar)
      MuzBtmHere = -mMzed / W1.Zxxb * (W1.xbar - W1.Tflange2) / W1.xbar
      'Take flange 1 as tension flange for Mz.

      c = mcElements.Item(1)
      With c
        .Stress1 = MuzTopHere
        .Stress2 = MuzBtmHere
        'Do not use effstressmin=0 for fmin stress as it is only true for
        'the width between the cl and start of taper etc.
        psi = c.StressMin / c.StressMax
        ktheta = KthetaInternal(psi)
        lambdap = fncLambdaP(c, ktheta)
        rho = RhoClass4(True, lambdap, psi)
        BeffInternalClass4(rho, psi, c.Breadth, be1, be2, bt)
        AddCalcDetails(" RHS z-z - web, for reduced flange")
        AddCalcDetails(" ktheta = " & Format(ktheta, "0.00") & "   rho = " & Format(rho, "0.00") & "   Bbar = " & Format(c.Breadth, "0.00"))
        AddCalcDetails(" be1 = " & Format(be1, "0.0") & "   be2 = " & Format(be2, "0.0") & "   bt = " & Format(bt, "0.0"))
        AddCalcDetails(" stresses, f1 = " & Format(MuzTopHere, "0.0") & "  f2 = " & Format(MuzBtmHere, "0.0"))
      End With
      Dim w2 As cSectionProperties
      w2 = New cSectionProperties
      w2.ReducedSection(mS.Shape, mS.Bflange, Fbreadth, mS.tweb, mS.Depth, mS.tweb, mS.Tflange, be1, be2, bt)

      mS.EffZyy = w2.Zxxt
    End If


  End Sub

  ''' <summary>
  ''' Wraps the text in a cMessage and appends it to mcWarnings.
  ''' </summary>
  Private Sub AddWarning(ByRef wng As String)
    Dim ww As New cMessage
    ww.Message = wng
    mcWarnings.Add(ww)
  End Sub
  Private Sub AddError(ByRef e As String)
    Dim ee As New cMessage
    ee.Message = e
    mcErrors.Add(ee)
  End Sub

End Class
