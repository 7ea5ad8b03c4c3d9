Option Strict Off
Option Explicit On
Friend Class cBSEN19902
    'relates to BS EN ISO 19902:2007

    'event used for reporting an input data error
    Public Event InputDataError(ByRef Description As String)

    Private mS As cSectionProperties
    Private mLcolY As Double, mLcolZ As Double, mLstiffeners As Double
    Private mCmy As Double, mCmz As Double
    Private mFy As Double
    Private mPd As Double, mMdz As Double, mMdy As Double, mMdt As Double, mVd As Double
    Private mHz As Double 'water depth corresponding to the z-location to which mp, mvd, mmd, mmd, mmd are applied
    Private mHydroCapForceIsInPd As Boolean 'flag to indicate that hydrostatic capform force is already included in mPd.

    Private mWaveL As Single, mWaveH As Single, mSWD As Single, mMemberDepth As Single
    'wave and water data used for calculations when the member is submerged
    'hmean -> mSWD; hmemb -> mMemberDepth, hw -> mWaveH, wavelength -> mWaveL

    Public WriteOnly Property GammaRt() As Double
        Set(ByVal Value As Double)
            mGammaRt = Value
        End Set
    End Property

    Public WriteOnly Property GammaRc() As Double
        Set(ByVal Value As Double)
            mGammaRc = Value
        End Set
    End Property

    Public WriteOnly Property GammaRb() As Double
        Set(ByVal Value As Double)
            mGammaRb = Value
        End Set
    End Property

    Public WriteOnly Property GammaRv() As Double
        Set(ByVal Value As Double)
            mGammaRv = Value
        End Set
    End Property

    Public WriteOnly Property GammafG1() As Double
        Set(ByVal Value As Double)
            mGammafG1 = Value
        End Set
    End Property

    Public WriteOnly Property GammaRh() As Double
        Set(ByVal Value As Double)
            mGammaRh = Value
        End Set
    End Property

    Public Property HaveALSload() As Boolean
        Get
            HaveALSload = mHaveALSload
        End Get

        Set(ByVal Value As Boolean)
            mHaveALSload = Value
        End Set
    End Property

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

    '^^^^^^^^^ properties relevant to beam-column ^^^^^^^^^^^^^
    Public WriteOnly Property Cmy() As Double
        Set(ByVal Value As Double)
            mCmy = Value
        End Set
    End Property

    Public WriteOnly Property Cmz() As Double
        Set(ByVal Value As Double)
            mCmz = Value
        End Set
    End Property

    Public Property Fy() As Double
        Get
            Fy = mFy
        End Get
        Set(ByVal Value As Double)
            mFy = Value
        End Set
    End Property

    Public WriteOnly Property Pdaxial() As Double
        Set(ByVal Value As Double)
            mPd = Value
        End Set
    End Property

    Public WriteOnly Property MdMinor() As Double
        'moment about z axis
        Set(ByVal Value As Double)
            mMdz = Value
        End Set
    End Property

    Public WriteOnly Property MdMajor() As Double
        'moment about y axis
        Set(ByVal Value As Double)
            mMdy = Value
        End Set
    End Property

    Public WriteOnly Property MdTorsion() As Double
        'moment about x axis
        Set(ByVal Value As Double)
            mMdt = Value
        End Set
    End Property

    Public WriteOnly Property VSd() As Double
        'beam shear
        Set(ByVal Value As Double)
            mVd = Value
        End Set
    End Property

    '^^^^^^^^^ hydrostatic factored load on ring stiffener ^^^^^^^^^^^^^
    Private mApplyHydro As Boolean
    Public WriteOnly Property ApplyHydrostaticLoad() As Boolean
        Set(ByVal Value As Boolean)
            mApplyHydro = Value
        End Set
    End Property

    Public WriteOnly Property HydrostaticCapForceIsInPd() As Boolean
        'if capform force is included in pd then set true
        Set(ByVal Value As Boolean)
            mHydroCapForceIsInPd = Value
        End Set
    End Property

    Public WriteOnly Property WaveLength() As Single
        Set(ByVal Value As Single)
            mWaveL = Value
        End Set
    End Property

    Public WriteOnly Property WaveHeight() As Single
        Set(ByVal Value As Single)
            mWaveH = Value
        End Set
    End Property

    Public WriteOnly Property StillWaterDepth() As Single
        Set(ByVal Value As Single)
            mSWD = Value
        End Set
    End Property

    Public WriteOnly Property MemberDepth() As Single
        Set(ByVal Value As Single)
            mMemberDepth = Value
        End Set
    End Property
    '^^^^^^^^^ hydrostatic factored load on ring stiffener ^^^^^^^^^^^^^

    '^^^^^^^^^ properties for stiffening rings ^^^^^^^^^^^^^^^^^
    Private mHaveALSload As Boolean
    Private mRingSpacing As Double
    Private mRingType As String, mRingtw As Double, mRingWebD As Double, mRingTf As Double, mRingBf As Double
    Private mRingI As Double, mRingWeight As Double, mIcRing As Double 'second moment of area for a ring of effective width
    Public WriteOnly Property RingType() As String
        Set(ByVal Value As String) 'can be internal/external
            mRingType = Value
        End Set
    End Property

    Public WriteOnly Property RingSpacing() As Double
        Set(ByVal Value As Double) 'distance between ring stiffeners - m
            mRingSpacing = Value
        End Set
    End Property

    Public WriteOnly Property RingWebT() As Double
        'web thickness, m
        Set(ByVal Value As Double)
            mRingtw = Value
        End Set
    End Property

    Public WriteOnly Property RingWebD() As Double
        'web height, m
        Set(ByVal Value As Double)
            mRingWebD = Value
        End Set
    End Property

    Public WriteOnly Property RingFlangeT() As Double
        Set(ByVal Value As Double)
            mRingTf = Value
        End Set
    End Property

    Public WriteOnly Property RingFlangeB() As Double
        Set(ByVal Value As Double)
            mRingBf = Value
        End Set
    End Property

    Public ReadOnly Property RingExists() As Boolean
        Get
            If mRingtw > 0 Then
                RingExists = True
            Else
                RingExists = False
            End If
        End Get
    End Property

    '^^^^^^^^^ properties for stiffening rings ^^^^^^^^^^^^^^^^^

    'outputs
    Private mIR1 As Double, mIR2 As Double, mIR3 As Double, mIR4 As Double
    Private mIR5 As Double, mIR6 As Double
    Private mIR10 As Double, mIR11 As Double
    Private mIR15 As Double
    Private mIR20 As Double, mIR21 As Double, mIR22 As Double, mIR23 As Double

    Private mcUnityChecks As New Microsoft.VisualBasic.Collection
    'stores the parameters used in the unity checks to be displayed in the spreadsheet
    'and used in the code check

    Private mMemberPassesCheck As Boolean
    'this is set as default true - if any unity check exceeds 1 then it is set false

    Private mTitle As String = "BS EN ISO 19902:2007"
    Private mCalcDetails As String

    Public ReadOnly Property Title() As String
        Get
            Title = mTitle
        End Get
    End Property

    Public ReadOnly Property CalcDetails() As String
        Get
            CalcDetails = mCalcDetails
        End Get
    End Property

    '^^^^^^^^^^^^^^^^ plotting elastic stresses etc ^^^^^^^^^^^^^^^^^^^
    Private mfdax As Double, mfdmy As Double, mfdmz As Double 'design elastic stress due to axial force, moment y and moment z
    Private mfdbres As Double
    Private mfdcap As Double 'axial tension in shell at depth cap due to hydrostatic pressure
    Private mfdh As Double 'meridional stress due to hydrostatic pressure

    Private mfdvb As Double 'design elastic stress due to shear and torsion
    Private mfdvt As Double

    Private mHydroPressurekPa As Double 'design pressure due to hydrostatic head in kPa

    Private mft As Double, mfb As Double
    Private mfyc As Double, mfxe As Double

    Private mfh As Double, mfhe As Double

    Private mLamy As Double, mLamz As Double, mfcy As Double, mfcz As Double, mfey As Double, mfez As Double
    Private mfcmin As Double
    Private mfbh As Double 'design elastic stress due to bending and hydrostatic pressure

    Private mHydro_13_4_17_Used As Boolean

    Public ReadOnly Property StressD_fdax() As Double
        Get
            StressD_fdax = mfdax
        End Get
    End Property

    Public ReadOnly Property StressD_fdmy() As Double
        Get
            StressD_fdmy = mfdmy
        End Get
    End Property

    Public ReadOnly Property StressD_fdmz() As Double
        Get
            StressD_fdmz = mfdmz
        End Get
    End Property

    Public ReadOnly Property StressD_fdbres() As Double
        Get
            StressD_fdbres = mfdbres
        End Get
    End Property

    Public ReadOnly Property StressD_fdvb() As Double
        Get
            StressD_fdvb = mfdvb
        End Get
    End Property

    Public ReadOnly Property StressD_fdvt() As Double
        Get
            StressD_fdvt = mfdvt
        End Get
    End Property

    Public ReadOnly Property StressD_fdh() As Double
        Get
            StressD_fdh = mfdh
        End Get
    End Property

    Public ReadOnly Property StressE_fb() As Double
        Get
            StressE_fb = mfb
        End Get
    End Property

    Public ReadOnly Property StressE_fh() As Double
        Get
            StressE_fh = mfh
        End Get
    End Property

    Public ReadOnly Property StressE_fcy() As Double
        'compression strength about the local y axis
        Get
            StressE_fcy = mfcy
        End Get
    End Property

    Public ReadOnly Property StressE_fcz() As Double
        'compression strength about the local z axis
        Get
            StressE_fcz = mfcz
        End Get
    End Property

    Public ReadOnly Property StressE_fcmin() As Double
        'lowest compression strength about y or z axis
        Get
            StressE_fcmin = mfcmin
        End Get
    End Property

    Public ReadOnly Property StressE_LamY() As Double
        Get
            StressE_LamY = mLamy
        End Get
    End Property

    Public ReadOnly Property StressE_LamZ() As Double
        Get
            StressE_LamZ = mLamz
        End Get
    End Property

    Public ReadOnly Property Hydro_13_4_17_Used() As Boolean
        Get
            Hydro_13_4_17_Used = mHydro_13_4_17_Used
        End Get
    End Property

    Public ReadOnly Property HydroDesignPressure() As Double
        'hydrostatic pressure in kPa to display at end of design.
        Get
            HydroDesignPressure = mHydroPressurekPa
        End Get
    End Property

    Public ReadOnly Property HydroHz() As Double
        'hydrostatic head at the z location of the section
        Get
            HydroHz = mHz
        End Get
    End Property

    Public ReadOnly Property RingIc() As Double
        Get
            RingIc = mIcRing
        End Get
    End Property

    Private mchrGamma As String = "Ɣ"
    Private mchrLambda As String = "λ"

    ''' <summary>
    ''' These defaults are used unless the Gamma properties are set before CodeCheck.
    ''' </summary>
    Private mGammaRt As Double = 1.05
    Private mGammaRc As Double = 1.18
    Private mGammaRb As Double = 1.05
    Private mGammaRv As Double = 1.05
    Private mGammafG1 As Double = 1.3
    Private mGammaRh As Double = 1.25

    Private mcErrors As New Microsoft.VisualBasic.Collection 'stores error text
    Private mcWarnings As New Microsoft.VisualBasic.Collection

    ReadOnly Property WarningsCollection() As Microsoft.VisualBasic.Collection
        Get
            WarningsCollection = mcWarnings
        End Get
    End Property

    ReadOnly Property ErrorsCollection() As Microsoft.VisualBasic.Collection
        Get
            ErrorsCollection = mcErrors
        End Get
    End Property

    Private Const mcvL As Short = 1
    Private Const mcvW As Short = 1
    ''' <summary>
    ''' Young's modulus is in MPa, and stresses throughout are in MPa, so section dimensions must be
    ''' in mm.
    ''' </summary>
    Private Const mE_Young As Integer = 205000
    ''' <summary>
    ''' E/(2(1 + 0.3)) = 205000/2.6 = 78846 MPa.
    ''' </summary>
    Private Const mGshear As Integer = 78846

    Private Const mPi As Double = 3.14159265

    '^^^^^^^^^^^^^^^^^^ PUBLIC FUNCTIONS ^^^^^^^^^^^^^^^^^^^

    '^^^^^^^^^^^^^^^^^   OTHER SUBS and FUNCTIONS ^^^^^^^^^^^^^
    Public ReadOnly Property UnityChecks() As Microsoft.VisualBasic.Collection
        Get
            UnityChecks = mcUnityChecks
        End Get
    End Property

    Public ReadOnly Property MemberPassesUnityChecks() As Boolean
        Get
            MemberPassesUnityChecks = mMemberPassesCheck
        End Get
    End Property

    Public ReadOnly Property ir1() As Double
        Get
            ir1 = mIR1
        End Get
    End Property

    Public ReadOnly Property ir2() As Double
        Get
            ir2 = mIR2
        End Get
    End Property

    Public ReadOnly Property ir3() As Double
        Get
            ir3 = mIR3
        End Get
    End Property

    Public ReadOnly Property ir4() As Double
        Get
            ir4 = mIR4
        End Get
    End Property

    Public ReadOnly Property ir5() As Double
        Get
            ir5 = mIR5
        End Get
    End Property

    Public ReadOnly Property ir6() As Double
        Get
            ir6 = mIR6
        End Get
    End Property

    Public ReadOnly Property ir10() As Double
        Get
            ir10 = mIR10
        End Get
    End Property

    Public ReadOnly Property ir11() As Double
        Get
            ir11 = mIR11
        End Get
    End Property

    Public ReadOnly Property ir15() As Double
        Get
            ir15 = mIR15
        End Get
    End Property

    Public ReadOnly Property ir20() As Double
        Get
            ir20 = mIR20
        End Get
    End Property

    Public ReadOnly Property ir21() As Double
        Get
            ir21 = mIR21
        End Get
    End Property

    Public ReadOnly Property ir22() As Double
        Get
            ir22 = mIR22
        End Get
    End Property

    Public ReadOnly Property ir23() As Double
        Get
            ir23 = mIR23
        End Get
    End Property

    ''' <summary>
    ''' Section, Fy, buckling lengths and loads must be set first. mS is read throughout, so an
    ''' unset section raises an error at its first use. Positive Pd is compression and negative is
    ''' tension, because mfdax &lt; 0 selects the tension branches.
    ''' </summary>
    Public Sub CodeCheck()

        ' The report text and unity checks are reset here; the warning collection keeps earlier
        ' entries.
        mCalcDetails = ""
        mcUnityChecks.Clear()
        AddCalcDetails("BS EN ISO 19902:2007")
        AddCalcDetails("Section = " & mS.ID)
        AddCalcDetails("diameter = " & mS.Depth)
        AddCalcDetails("thickness = " & mS.tweb)
        AddCalcDetails("Steel yield = " & CStr(mFy) & vbCrLf)

        AddCalcDetails("Design loads (actions) E.g (8.2-1).")
        AddCalcDetails("Pd  (kN)   = " & CStr(mPd))
        AddCalcDetails("Mdy (kNm) = " & CStr(mMdy))
        AddCalcDetails("Mdz (kNm) = " & CStr(mMdz))
        AddCalcDetails("Mdt (kNm) = " & CStr(mMdt))
        AddCalcDetails("Vd  (kN)   = " & CStr(mVd))
        If mApplyHydro Then
            AddCalcDetails("Hydro load is applied")
        Else
            AddCalcDetails("Hydro load not applied")
        End If

        AddCalcDetails("")
        AddCalcDetails("Partial resistance factors (gamma) ")
        AddCalcDetails(mchrGamma & "R,t (13.2-1) = " & Format(mGammaRt, "0.00"))
        AddCalcDetails(mchrGamma & "R,c (13.2-3) = " & Format(mGammaRc, "0.00"))
        AddCalcDetails(mchrGamma & "R,b (13.2-11) = " & Format(mGammaRb, "0.00"))
        AddCalcDetails(mchrGamma & "R,v (13.2-16) = " & Format(mGammaRv, "0.00"))
        AddCalcDetails(mchrGamma & "R,h (13.2-22) = " & Format(mGammaRh, "0.00") & vbCrLf)
        AddCalcDetails("Cmy= " & Format(mCmy, "0.00"))
        AddCalcDetails("Cmz= " & Format(mCmz, "0.00") & vbCrLf)

        ' Order matters here. GetElasticStresses fills the design stresses every later step reads.
        ' s13_2_2_tension sets mft, which s13_3_2 reuses. s13_2_3_3_fxe sets mfyc for column
        ' buckling and the hydro checks. s13_2_4_Bending sets mfb for all combined checks.
        GetElasticStresses()
        s13_2_2_tension()
        s13_2_3_3_fxe()
        s13_2_3_2_ColumnBuckling()
        s13_2_4_Bending()
        s13_2_5_Shear()

        ' With hydro applied, the 13.3 combined checks are replaced by 13.4.
        ' s13_6_2_1_HydroPressure must run first because it sets mfdh. Hoop buckling then sets mfh
        ' and mfhe, which 13.4 and the ring check read.
        If mApplyHydro Then
            s13_6_2_1_HydroPressure() 'sets mHz and hydro pressure from mSWD, mz, mWaveL, mWaveH & MGammafG1
            s13_2_6_2_Hoopbuckling() 'take account of the stiffening rings where fitted
            If mHydroCapForceIsInPd Then
                AddCalcDetails("Cap load is included in Pd")
            Else
                AddCalcDetails("Cap load is not included in Pd")
            End If

            s13_4_CombinedWithHydro()
            ' Both web thickness and web depth must be above zero, so mRingI is never zero in the
            ' ring check. RingExists looks at web thickness only.
            If mRingtw > 0 And mRingWebD > 0 Then s13_2_6_3_RingStiff()
        Else
            If mfdax < 0 Then
                s13_3_2_TensionAndBending()
            Else
                s13_3_3_CompressionAndBending()
            End If
        End If

        AddCalcDetails(" ")
        ' This caps only the ir fields. The ratios already stored in mcUnityChecks keep their full
        ' values, so the pass/fail result and the listed unity checks below are not capped.
        SetIRlimits() 'set any unity ratios higher than 99.99 to that value for the available data storage
        mMemberPassesCheck = fncMemberPassesCheck() 'sets true if none of the unity checks >1

        AddCalcDetails("Unity checks")

        Dim cUC As cUnityCheck
        For Each cUC In mcUnityChecks
            AddCalcDetails(cUC.Reference & "   Um = " & Format(cUC.IR, "0.00"))
        Next cUC
    End Sub

    ''' <summary>
    ''' Returns True when no stored ratio exceeds 1, so exactly 1.00 passes. An empty collection
    ''' also gives True, though CodeCheck always stores the 13.2-2, 13.2-4, 13.2-12 and shear
    ''' entries first.
    ''' </summary>
    Private Function fncMemberPassesCheck() As Boolean
        Dim memberPasses As Boolean
        memberPasses = True

        Dim cUC As cUnityCheck
        For Each cUC In mcUnityChecks
            If cUC.IR > 1 Then
                memberPasses = False
                Exit For
            End If
        Next cUC

        fncMemberPassesCheck = memberPasses
    End Function

    Private Sub s13_3_3_CompressionAndBending()
        'interaction of combined bending and axial compression
        'has ir1-ir4 set in the subroutine
        AddCalcDetails("13.3.2 Axial compression and bending")
        mIR1 = (mGammaRc * mfdax / mfcmin)
        ' The moment amplifier 1/(1 - fdax/fe) requires fdax below fe,y and fe,z; at equality it
        ' divides by zero. With a zero buckling length fe is 1e9, so the amplifier is effectively
        ' 1.
        mIR2 = (mGammaRb / mfb * (((mCmy * mfdmy) / (1 - (mfdax / mfey))) ^ 2 + ((mCmz * mfdmz) / (1 - (mfdax / mfez))) ^ 2) ^ 0.5)
        mIR3 = (mGammaRc * mfdax / mfyc)
        mIR4 = (mGammaRb * Math.Sqrt(mfdmy ^ 2 + mfdmz ^ 2) / mfb)

        AddCalcDetails("(13.3-3,7)")
        AddCalcDetails("Um axial = " & Format(mIR1, "0.00"))
        AddCalcDetails("Um bending = " & Format(mIR2, "0.00"))
        AddCalcDetails("Um total = " & Format(mIR1 + mIR2, "0.00") & vbCrLf)

        AddCalcDetails("(13.3-4,8)")
        AddCalcDetails("Um axial = " & Format(mIR3, "0.00"))
        AddCalcDetails("Um bending = " & Format(mIR4, "0.00"))
        AddCalcDetails("Um total = " & Format(mIR3 + mIR4, "0.00") & vbCrLf)

        AddUnityCheck("13.3-7", CSng(mIR1 + mIR2))
        AddUnityCheck("13.3-8", CSng(mIR3 + mIR4))
    End Sub

    ''' <summary>
    ''' This uses the absolute axial stress, so the ratio is recorded for tension and compression
    ''' alike. mft is set here and reused by s13_3_2_TensionAndBending, so this must run before it.
    ''' </summary>
    Private Sub s13_2_2_tension()
        'axial tension Um
        AddCalcDetails("13.2.2 Axial tension")
        mft = mFy
        Dim axt As Single 'inteaction ratio for axial tension described in clause 13.2.2
        axt = (mGammaRt * Math.Abs(mfdax) / mft)

        AddCalcDetails("(13.2-2)")
        AddCalcDetails("ft = " & Format(mFy, "0.00"))
        AddCalcDetails("Um axial = " & Format(axt, "0.00") & vbCrLf)

        AddUnityCheck("13.2-2", axt)
    End Sub

    Private Sub s13_3_2_TensionAndBending()
        'clause 13.3.2, when axial load is tensile and hydro not applied
        mIR1 = (mGammaRt * Math.Abs(mfdax) / mft)
        mIR2 = (mGammaRb * Math.Sqrt(mfdmy ^ 2 + mfdmz ^ 2) / mfb)
        AddCalcDetails("Um tension = " & Format(mIR1, "0.00"))
        AddCalcDetails("Um bending = " & Format(mIR2, "0.00"))
        AddCalcDetails("Um total = " & Format(mIR1 + mIR2, "0.00") & vbCrLf)

        AddUnityCheck("13.3-2", CSng(mIR1 + mIR2))
    End Sub

    Private Sub s13_2_5_Shear()
        'beam and torsional shear
        Dim fdvok As Double
        AddCalcDetails("13.2.5.1 Beam shear")

        ' fy/sqrt(3) is the shear yield stress, shared by the beam and torsion checks. Example: fy
        ' = 355 gives 205 MPa.
        fdvok = mFy / Math.Sqrt(3) 'shear resistance
        mIR10 = (mGammaRv * mfdvb / fdvok)
        AddCalcDetails("tau_b (13.2-16)  = " & Format(mfdvb, "0.00"))
        AddCalcDetails("Um    (13.2-17)  = " & Format(mIR10, "0.00") & vbCrLf)

        AddCalcDetails("13.2.5.2 Torsional shear")
        mIR11 = (mGammaRv * mfdvt / fdvok)
        AddCalcDetails("Ip     = " & Format(mS.Jtorsion, "0.00"))
        AddCalcDetails("tau_t  = " & Format(mfdvt, "0.00"))
        AddCalcDetails("Um (13.2-19)  = " & Format(mIR11, "0.00") & vbCrLf)

        AddUnityCheck("13.2-17", CSng(mIR10))
        AddUnityCheck("13.2-19", CSng(mIR11))
    End Sub

    Private Sub s13_2_6_2_Hoopbuckling()
        'fhe to derive stress in the shell (or ring if specified) due to bending
        Dim geta As Double, ch As Double 'buckling coefficients
        Dim mu As Double
        AddCalcDetails("13.2.6.2 hoop buckling")

        '13.2.6.2.3 load carrying capacity
        Dim gmsht As Double, Gittp As Double 'geometry factor for shell, ratio of shell thickness to diameter
        gmsht = mS.Depth / mS.tweb 'used for hoop buckling
        Gittp = mS.tweb / mS.Depth 'used to calculate bending stress in xyplane

        ' The unsupported length for hoop buckling is the shorter non-zero buckling length, reduced
        ' further to the ring spacing when rings are closer.
        mLstiffeners = System.Math.Min(mLcolY, mLcolZ)
        If mLstiffeners <= 0 Then mLstiffeners = System.Math.Max(mLcolY, mLcolZ)

        If mApplyHydro And mRingSpacing > 0 Then mLstiffeners = System.Math.Min(mLstiffeners, mRingSpacing)

        ' mu is L/D * sqrt(2D/t). Example: L = 3000, D = 1000 and t = 20 give D/t = 50 and mu =
        ' 3*10 = 30.
        mu = (mLstiffeners / mS.Depth) * System.Math.Sqrt(2 * gmsht)

        ' Cases run from the largest bound down. In the example, mu = 30 is below 0.825*50 = 41.25
        ' and above 1.5, so Ch = 0.737/(30 - 0.579) = 0.0251.
        Select Case mu
            Case Is >= (1.6 * gmsht)
                ch = 0.44 * Gittp
            Case Is >= (0.825 * gmsht)
                ch = 0.44 * Gittp + 0.21 * gmsht ^ 3 / mu ^ 4
            Case Is >= 1.5
                ch = 0.737 / (mu - 0.579)
            Case Is < 1.5
                ch = 0.8
            Case Else
                MsgBox("cBSEN19902, fall through in s13_2_6_2Hoopbuckling, mu")
        End Select

        ' Continuing the example: fhe = 2*0.0251*205000/50 = 205 MPa.
        mfhe = 2 * ch * mE_Young / gmsht

        ' With fy = 355, 205 MPa lies between 0.55 fy = 195 and 2.44 fy = 866, so fh =
        ' 0.7*355*(205/355)^0.4 ≈ 200 MPa. The middle formula gives about 0.55 fy and 1.0 fy at
        ' its two bounds, so fh is continuous.
        Select Case mfhe
            Case Is > 2.44 * mFy
                mfh = mFy
            Case Is > 0.55 * mFy
                mfh = 0.7 * mFy * (mfhe / mFy) ^ 0.4
                If mfh > mFy Then mfh = mFy
            Case Is <= 0.55 * mFy
                mfh = mfhe
            Case Else
                MsgBox("cBSEN19902, fall through in s13_2_6_2Hoopbuckling, fh")
        End Select

        'check - adequate behaviour of the plate between the rings
        mIR15 = (mfdh * mGammaRh / mfh)

        AddCalcDetails("fhe = " & Format(mfhe, "0.00") & "   (13.2-26)")
        AddCalcDetails("fh = " & Format(mfh, "0.00") & "   fhe/fy =" & Format(mfh / mFy, "0.00"))
        AddCalcDetails("mu = " & Format(mu, "0.00") & "   L = " & CStr(mLstiffeners))
        AddCalcDetails("Ch = " & Format(ch, "0.000"))
        AddCalcDetails("(13.2-31)  fh*GamR,h /sigmah =" & Format(mIR15, "0.00"))
        AddCalcDetails("For effective use, rings should have Lr/D <1.13 sqr(D/t)")
        AddCalcDetails("Lr/D = " & Format(mLstiffeners / mS.Depth, "0.00") & "   1.13*sqr(D/t) = " & Format(1.13 * Math.Sqrt(mS.Depth / mS.tweb), "0.00") & vbCrLf)

        AddUnityCheck("13.2-31", CSng(mIR15))
    End Sub

    Private Sub s13_4_CombinedWithHydro()
        'combined hydrostatic pressure, principally for a smooth shell without ring stiffener
        'for a ring stiffener this will only be included once (with potentially greater axial compression)
        Dim fcc As Double, fq As Double, ftc As Double
        Dim mu As Double
        ' End-cap pressure gives an axial stress of p D/(4t), half the hoop stress p D/(2t), hence
        ' fq = 0.5 fdh.
        fq = 0.5 * mfdh 'axial component of the hydrostatic element of the load effect
        mu = 0.5
        mHydro_13_4_17_Used = False
        AddCalcDetails("13.4 Combined and hydro")

        ' When Pd already carries the end-cap force, fq must not be added a second time, so the
        ' axial stress is used as it stands.
        If mHydroCapForceIsInPd Then
            'treat the axial strength in the normal way
            If mfdax < 0 Then
                s13_4_2_HydroT(Math.Abs(mfdax)) ' axial tension
            Else
                s13_4_3_HydroC(mfdax) ' axial compression
            End If
            Exit Sub
        End If
        'otherwise cap force not considered in pd

        AddCalcDetails("fq = " & Format(fq, "0.00"))
        ' Net tension is reduced by the cap compression. If fq exceeds the tension, the member is
        ' checked in compression with fcc = fq - |fdax|.
        If mfdax < 0 Then 'design axial stress is tension
            If Math.Abs(mfdax) >= fq Then
                ftc = Math.Abs(mfdax) - fq
                AddCalcDetails("(13.4-1), ft,c = " & Format(ftc, "0.00"))
                s13_4_2_HydroT(ftc) 'hydro tension + axial tension
            Else
                fcc = fq - Math.Abs(mfdax)
                AddCalcDetails("(13.4-12)")
                s13_4_3_HydroC(fcc) 'combined compression
            End If
        Else
            fcc = mfdax + fq
            AddCalcDetails("(13.4-3)")
            s13_4_3_HydroC(fcc) 'combined compression
        End If

    End Sub

    Private Sub s13_4_2_HydroT(ByRef ftc As Double)
        '13.4-8 to 12 cases 4 to 6
        Dim fth As Double, fbh As Double
        Dim neta As Double, B As Double
        'calculate the actual hydrostatic part of the load effect
        neta = 5 - 4 * mfh / mFy
        ' B is the hoop ratio capped at 1. At B = 0, bsig = 1 and the full fy and fb apply. At B =
        ' 1, bsig = sqrt(1.09 - 1) - 0.3 = 0, so fth and fbh become zero and the ratios below
        ' divide by zero.
        B = System.Math.Min(mGammaRh * mfdh / mfh, 1)
        Dim bsig1 As Double, bsig2 As Double
        bsig1 = Math.Sqrt(1 + 0.09 * B ^ 2 - B ^ (2 * neta))
        bsig2 = 0.3 * B
        Dim bsig As Double
        bsig = bsig1 - bsig2

        fth = mFy * bsig
        fbh = mfb * bsig
        mIR1 = (mGammaRt * ftc / fth) 'eq 13.4-7
        mIR2 = (mGammaRb * mfdbres / fbh) 'eq 13.4-7

        AddCalcDetails("13.4.2 Axial tension, bending and hydrostatic")
        AddCalcDetails("B = " & Format(B, "0.00") & "   neta =" & Format(neta, "0.00"))
        AddCalcDetails("ft,h = " & Format(fth, "0.00") & "   (13.4-8)")
        AddCalcDetails("fb,h = " & Format(fbh, "0.00") & "   (13.4-9)")
        AddCalcDetails("(13.4-7 axial) = " & Format(mIR1, "0.00"))
        AddCalcDetails("(13.4-7 bending) = " & Format(mIR2, "0.00"))
        AddCalcDetails("(13.4-7 total) = " & Format(mIR1 + mIR2, "0.00") & vbCrLf)

        AddUnityCheck("13.4-12", CSng(mIR1 + mIR2))
    End Sub

    Private Sub s13_4_3_HydroC(ByRef fcc As Double)
        'hydrostatic pressure acting with combined compression and bending (13.4-13 to 21)
        'dim the variables
        Dim fch As Double
        Dim fxc As Double, fx As Double
        Dim B As Double, neta As Double, mfbh As Double, mu As Double
        Dim halfmfh As Double 'half of the hydro component of the load effect

        AddCalcDetails("13.4.3 Axial and hydro")
        AddCalcDetails("fcc = " & Format(fcc, "0.00"))
        If mfdax < 0 Then
            AddCalcDetails("fq >= ft (13.4-1,2,3) ")
            AddWarning("fq > ft, (13.4-1,2,3). Hence compression")
        End If

        halfmfh = 0.5 * mfdh
        neta = 5 - 4 * mfh / mFy
        B = System.Math.Min(mGammaRh * mfdh / mfh, 1)

        Dim bsig As Double
        bsig = Math.Sqrt(1 + 0.09 * B ^ 2 - B ^ (2 * neta)) - 0.3 * B
        mfbh = mfb * bsig

        'use (convervatively?) the smaller of the lambda values
        Dim lambda As Double
        lambda = System.Math.Min(mLamy, mLamz)
        ' With no hydro stress the limit reduces to 1.34, and (13.4-16a to d) reduce to (1 - 0.278
        ' lambda^2) fyc, matching fnc_fc. When mfdh exceeds mfyc the root is NaN, the comparison
        ' is false and the elastic branch is used.
        If lambda <= (1.34 * Math.Sqrt(1 / (1 - 2 * halfmfh / mfyc))) Then
            'eq 13.4-15
            Dim a As Double, B1 As Double, ch As Double

            a = 1 - 0.278 * lambda ^ 2 'eq 13.4-16a
            B1 = 2 * halfmfh / mfyc 'eq 13.4-16b
            ch = Math.Sqrt((1 - 0.278 * lambda ^ 2) ^ 2 + 1.12 * lambda ^ 2 * halfmfh / mfyc) 'eq 13.4-16c
            fch = 0.5 * mfyc * (a - B1 + ch) 'eq 13.4-16d
            AddCalcDetails("fch = " & Format(fch, "0.00") & "     (13.4-15)")
        Else
            'eq 13.4-16
            fch = 0.9 / lambda ^ 2 * mfyc
            AddCalcDetails("fch = " & Format(fch, "0.00") & "     (13.4-16)")
        End If

        mIR1 = (mGammaRc * fcc / mfyc) 'first parts of eq 13.4-19
        mIR2 = (mGammaRb * mfdbres / mfbh)
        mIR3 = (mGammaRc * mfdax / fch) 'first parts of eq 13.4-20
        mIR4 = (mGammaRb / mfbh * (((mCmy * mfdmy) / (1 - (mfdax / mfey))) ^ 2 + ((mCmz * mfdmz) / (1 - (mfdax / mfez))) ^ 2) ^ 0.5)

        AddCalcDetails("(13.4-19)")
        AddCalcDetails("U1 axial = " & Format(mIR1, "0.00"))
        AddCalcDetails("U2 moment = " & Format(mIR2, "0.00"))
        AddCalcDetails("Um total = " & Format(mIR1 + mIR2, "0.00") & vbCrLf)

        AddCalcDetails("(13.4-20)")
        AddCalcDetails("U1 axial = " & Format(mIR3, "0.00"))
        AddCalcDetails("U2 moment = " & Format(mIR4, "0.00"))
        AddCalcDetails("Um total  = " & Format(mIR3 + mIR4, "0.00") & vbCrLf)

        AddUnityCheck("13.4-19", CSng(mIR1 + mIR2))
        AddUnityCheck("13.4-20", CSng(mIR3 + mIR4))

        '13.4.3.2
        fx = mfdbres + fcc '(13.4-17)
        AddCalcDetails("(13.4-17)")
        AddCalcDetails("fx = " & Format(fx, "0.00"))
        AddCalcDetails("0.5 fhe/gamR,h = " & Format(0.5 * mfhe / mGammaRh, "0.00"))
        AddCalcDetails("fxe/gamR,c      = " & Format(mfxe / mGammaRc, "0.00"))
        AddCalcDetails("0.5 fhe/gamR,h = " & Format(0.5 * mfhe / mGammaRh, "0.00"))
        'check that fx > 0.5 * fhe/gamr,h
        If fx > 0.5 * mfhe / mGammaRh And mfxe / mGammaRc > 0.5 * mfhe / mGammaRh Then
            mHydro_13_4_17_Used = True
            mIR5 = (fx - 0.5 * mfhe / mGammaRh) / (mfxe / mGammaRc - 0.5 * mfhe / mGammaRh)
            mIR6 = (mGammaRh * mfdh / mfhe) ^ 2
            AddCalcDetails("Limits of (13.4-17) exceeded")
            AddCalcDetails("(13.4-18,21)")
            AddCalcDetails("U1  = " & Format(mIR5, "0.00"))
            AddCalcDetails("U2  = " & Format(mIR6, "0.00"))
            AddCalcDetails("Um  = " & Format(mIR5 + mIR6, "0.00"))

            AddUnityCheck("13.4-21", CSng(mIR5 + mIR6))
        End If
        If mHydro_13_4_17_Used = False Then AddCalcDetails("(13.4-18) not invoked")
        AddCalcDetails("")

    End Sub

    Private Sub s13_2_3_2_ColumnBuckling()
        AddCalcDetails("13.2.3.2 Column buckling")

        'lambda is the Euler buckling strpp length at slenderness ratio the cylinder is expected to fail by inelastic buckling
        mLamy = (mLcolY / (mPi * mS.ryy)) * Math.Sqrt(mfyc / mE_Young) 'column slenderness parameter for buckling about the minor axis
        mLamz = (mLcolZ / (mPi * mS.ryy)) * Math.Sqrt(mfyc / mE_Young) 'column slenderness parameter for buckling about the major axis
        mfcy = fnc_fc(mLamy)
        mfcz = fnc_fc(mLamz)
        mfcmin = System.Math.Min(mfcy, mfcz)

        'use Eule buckling load to get elastic column buckling load due to local buckling
        If mLcolY = 0 Then
            'no buckling about y-y if length is 0
            AddCalcDetails("KLy=0 ; set fe,y = 1e9")
            ' A zero length would divide by zero. 1e9 MPa makes fdax/fe negligible, so the 13.3
            ' and 13.4 amplifiers reduce to 1.
            mfey = 1000000000.0#
        Else
            ' This is the Euler stress pi^2 E/(L/r)^2. Example: L/r = 100 gives 9.87*205000/10000
            ' = 202 MPa.
            mfey = ((System.Math.PI ^ 2 * mE_Young) / (mLcolY / mS.ryy) ^ 2)
        End If

        'use Euler buckling load to get elastic column buckling load due to local buckling
        If mLcolZ = 0 Then
            'no buckling about z-z if length is 0.
            AddCalcDetails("KLz=0 ; set fe,z = 1e9")
            mfez = 1000000000.0#
        Else
            mfez = ((System.Math.PI ^ 2 * mE_Young) / (mLcolZ / mS.ryy) ^ 2)
        End If

        AddCalcDetails(" " & mchrLambda & ",y = " & Format(mLamy, "0.00"))
        AddCalcDetails(" fe.y   = " & Format(mfey, "0.00"))
        AddCalcDetails(" fc.y = " & Format(mfcy, "0.00"))
        AddCalcDetails(" " & mchrLambda & ",z = " & Format(mLamz, "0.00"))
        AddCalcDetails(" fe.z = " & Format(mfez, "0.00"))
        AddCalcDetails(" fc.z = " & Format(mfcz, "0.00"))
        AddCalcDetails(" fc.min = " & Format(mfcmin, "0.00") & vbCrLf)

        ' The ratio keeps its sign, so a tensile fdax gives a negative value that never fails.
        AddUnityCheck("13.2-4", CSng(mfdax * mGammaRc / mfcmin))
    End Sub

    Private Function fnc_fc(ByRef lambda As Double) As Double
        Dim mfc As Double
        'used to get fc for member buckling

        If lambda <= 1.34 Then
            ' At lambda 1.34 both branches give 0.501 fyc (1 - 0.278*1.34^2 and 0.9/1.34^2), so fc
            ' is continuous.
            mfc = (1 - 0.278 * (lambda ^ 2)) * mfyc
        Else
            mfc = 0.9 / lambda ^ 2 * mfyc
        End If

        fnc_fc = mfc
    End Function

    Private Sub s13_2_4_Bending()
        Dim gamm_p As Double, D_over_t_parameter As Double
        Dim use13_2_13_14_or15 As String = ""

        ' gamm_p is fy D/(E t). Example: fy = 355 and D/t = 50 give 0.0866, so (13.2-14) applies
        ' with factor 1.13 - 2.58*0.0866 = 0.907 on Zp/Ze fy.
        gamm_p = (mFy * mS.Depth / (mE_Young * mS.tweb))
        'truss chords - eq13.2-13 applies
        'tubs that catch the deck - eq 13.2-13 applies if also < 0.0517
        ' - eq 13.2-14 applies if <0.1034.
        'otherwise 13.2-15 applies

        D_over_t_parameter = gamm_p

        ' Cases are tested top down, so each later bound applies only above the one before. For fy
        ' = 355 the upper limit 120 fy/E is 0.208.
        Select Case D_over_t_parameter
            Case Is < 0.0517
                mfb = mS.Sxx / mS.Zxx * mFy
                use13_2_13_14_or15 = "(13.2-13)"
            Case Is <= 0.1034
                mfb = (1.13 - 2.58 * gamm_p) * mS.Sxx / mS.Zxx * mFy
                use13_2_13_14_or15 = "(13.2-14)"
            Case Is <= (120 * mFy / mE_Young)
                mfb = (0.94 - 0.76 * gamm_p) * mS.Sxx / mS.Zxx * mFy
                use13_2_13_14_or15 = "(13.2-15)"
            Case Is > (120 * mFy / mE_Young)
                MsgBox("D/t * fy/E > 120. fb set = 10 MPa")
                ' Beyond the range, fb is fixed at 10 MPa after a message box, which drives the
                ' bending ratios very high.
                mfb = 10
            Case Else
                ' Only a NaN parameter, for instance zero depth with zero thickness, misses every
                ' case. End then terminates the whole application, not just this check.
                MsgBox("cBSEN19902, Fall through in s13_2_4Bending", , "ERROR")
                End
        End Select

        AddCalcDetails("13.2.4 Bending")
        AddCalcDetails("120 fy/E (limit) = " & Format(120 * mFy / mE_Young, "0.0000"))
        AddCalcDetails("fyD/Et = " & Format(gamm_p, "0.0000"))
        AddCalcDetails("Zp/Ze   = " & Format(mS.Sxx / mS.Zxx, "0.000"))
        AddCalcDetails("fb = " & Format(mfb, "0.00"))
        AddCalcDetails("use eq. " & use13_2_13_14_or15 & vbCrLf)

        AddUnityCheck("13.2-12", CSng(Math.Sqrt(mfdmy ^ 2 + mfdmz ^ 2) * mGammaRb / mfb))
    End Sub

    Private Sub s13_2_3_3_fxe()
        '13.2.3.3 linear - elastic strength for local buckling
        Dim parameter As Double
        Dim a As Double
        a = 0.3  ' long elastic cylinders containing internal pressure
        ' Example: D/t = 50 gives fxe = 2*0.3*205000/50 = 2460 MPa. With fy = 355, fy/fxe = 0.144,
        ' which is within 0.17, so fyc = fy. Thinner walls drop fyc below fy.
        mfxe = 2 * a * mE_Young * mS.tweb / mS.Depth

        parameter = mFy / mfxe
        ' At fy/fxe = 0.17 the reduced formula gives 1.047 - 0.274*0.17 = 1.00, so the two
        ' branches meet.
        If parameter <= 0.17 Then
            mfyc = mFy
        Else
            mfyc = (1.047 - 0.274 * mFy / mfxe) * mFy
        End If

        AddCalcDetails("13.2.3.3 Local buckling")
        AddCalcDetails("fxe = " & Format(mfxe, "0.00"))
        AddCalcDetails("fyc = " & Format(mfyc, "0.00"))
        AddCalcDetails("fy/fxe = " & Format(mFy / mfxe, "0.00") & vbCrLf)
    End Sub

    Private Sub s13_6_2_1_HydroPressure()
        'calculate and pass back the design hydrostatic pressure on the shell depth.
        Dim Hz As Double, Rho As Double '(Rho is density of seawater)
        Dim gamfG1 As Double
        mfdh = 0
        AddCalcDetails("13.2.6.1 hydrostatic pressure")
        ' The result is written to mHz; the Hz argument is left unchanged, and the lines below
        ' read mHz.
        eq13_2_21(Hz)

        Rho = 10.05 'weight density of seawater, kN/m3
        ' Rho is a weight density, so kN/m3 times m gives kPa. Example: GammafG1 = 1.3 and Hz = 50
        ' m give 1.3*10.05*50 = 653 kPa. That is 0.653 MPa, and with D/t = 50 the hoop stress is
        ' 0.653*50/2 = 16.3 MPa.
        mHydroPressurekPa = mGammafG1 * Rho * mHz 'pressure with gamma factor included
        gamfG1 = mHydroPressurekPa / 1000 'pressure * gamma factor, used for stress, converted back to MPa
        mfdh = gamfG1 * mS.Depth / (2 * mS.tweb)

        AddCalcDetails("Hz = " & Format(mHz, "0.00"))
        AddCalcDetails("Gammaf,G1 = " & CStr(mGammafG1))
        AddCalcDetails("(13.2-20) p    kPa  = " & Format(mHydroPressurekPa, "0.00"))
        AddCalcDetails("(13.2-22) fdh  MPa  = " & Format(mfdh, "0.00") & vbCrLf)

    End Sub

    Private Sub eq13_2_21(ByRef Hz As Double)
        'pass back the effective water height above the level of the centre of the shell
        Dim snh As Double, csh As Double
        Dim sx As Double, sy As Double

        AddCalcDetails("(13.2-21) Effective hydrostatic head")
        AddCalcDetails("Still water depth, d = " & Format(mSWD, "0.00"))
        AddCalcDetails("Member depth, z = " & Format(mMemberDepth, "0.00"))
        AddCalcDetails("Hw = " & Format(mWaveH, "0.0"))

        AddCalcDetails("Wave L = " & Format(mWaveL, "0.0"))

        ' A wave length of zero or less means no wave, so the head is the member depth alone.
        If mWaveL > 0 Then
            Dim a As Double, x As Double, y As Double
            a = 6.28318531 / mWaveL
            x = a * (mSWD - mMemberDepth)
            y = a * mSWD

            On Error GoTo L0
            snh = (Math.Exp(x) + Math.Exp(-x)) / 2 'cosh((d-z)  *2pi/L)
            csh = (Math.Exp(y) + Math.Exp(-y)) / 2 'cosh((d)  *2pi/L)
            ' Example: L = 100, d = 100, z = 20 and Hw = 10 give k = 0.0628 and a ratio of about
            ' e^(5.03 - 6.28) = 0.285, so Hz = 21.4 m. The wave term shrinks as the member gets
            ' deeper.
            mHz = mMemberDepth + (mWaveH / 2) * (snh / csh)

            On Error GoTo 0
        Else
            mHz = mMemberDepth 'water depth equals the member depth
        End If
        Exit Sub
L0:
        'wave data error
        MsgBox("Wave data inconsistant (length too short)", MsgBoxStyle.Exclamation, "ERROR")
    End Sub

    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

    Private Sub GetElasticStresses()
        'gets dlastic stresses from applied load for unity checks.
        'note that there are no stresses about y-y or z-z as the element is a truss member.  If use for beam then can be found

        'unit conversion factors, mm for metres, N for kN
        mfdax = mPd * 1000# / mS.Area  'MPa
        ' kNm times 1e6 gives Nmm, and dividing by the elastic modulus in mm3 gives MPa.
        mfdmy = mMdy * 1000000.0# / mS.Wely
        mfdmz = mMdz * 1000000.0# / mS.Welz
        ' A tube has no preferred bending axis, so the two moments combine as a vector resultant.
        mfdbres = Math.Sqrt(mfdmy ^ 2 + mfdmz ^ 2)

        ' For a thin circular tube the peak beam shear stress is twice the mean, hence 2V/A.
        ' Example: Vd = 500 kN on A = 20000 mm2 gives 50 MPa.
        mfdvb = 2 * mVd * 1000# / mS.Area 'elastic stress due to design beam shear
        ' Torsional shell shear is T r / Ip with r = D/2, using Jtorsion as the polar moment.
        mfdvt = mMdt * 1000000.0# * mS.Depth / (2 * mS.Jtorsion) 'torsional shear stress in the shell

        AddCalcDetails("Section elastic stresses  (MPa, N/mm2)")
        AddCalcDetails("fdax = " & Format(mfdax, "0.00"))
        AddCalcDetails("fdmy = " & Format(mfdmy, "0.00"))
        AddCalcDetails("fdmz = " & Format(mfdmz, "0.00"))
        AddCalcDetails("fdbend = " & Format(mfdbres, "0.00"))

        AddCalcDetails("fdv beam   = " & Format(mfdvb, "0.00"))
        AddCalcDetails("fdv torsion = " & Format(mfdvt, "0.00") & vbCrLf)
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

    End Sub

    Private Sub SetIRlimits()
        'set all properties to be within the maximum that can be displayed.
        'this prevents overflow if values are too great
        If mIR1 > 99.99 Then mIR1 = 99.99
        If mIR2 > 99.99 Then mIR2 = 99.99
        If mIR3 > 99.99 Then mIR3 = 99.99
        If mIR4 > 99.99 Then mIR4 = 99.99
        If mIR5 > 99.99 Then mIR5 = 99.99
        If mIR6 > 99.99 Then mIR6 = 99.99
        If mIR10 > 99.99 Then mIR10 = 99.99
        If mIR11 > 99.99 Then mIR11 = 99.99
        If mIR15 > 99.99 Then mIR15 = 99.99
        If mIR20 > 99.99 Then mIR20 = 99.99
        If mIR21 > 99.99 Then mIR21 = 99.99
        If mIR22 > 99.99 Then mIR22 = 99.99
    End Sub

    Private Sub s13_2_6_3_RingStiff()
        'ring stiffener rules
        Dim webAndStiffenerThickness As Double
        Dim ct As Double
        Dim R_rs As Double

        Dim ZTmp1 As Double, ZTmp2 As Double
        Dim mas As Double, atn As Double, mIz As Double, Iy As Double, mIr As Double
        'effective width of stiffener
        'see EN 1993_1_6  figure D.7

        AddCalcDetails("13.2.6.3 Ring stiffener design")

        AddCalcDetails("web depth = " & Format(mRingWebD * mcvL, "0.00") & "    web thickness = " & Format(mRingtw * mcvL, "0.00"))
        AddCalcDetails("flange width = " & Format(mRingBf * mcvL, "0.00") & "    flange thickness = " & Format(mRingTf * mcvL, "0.00"))

        ' Example: D = 1000 and t = 20 give a shell width of 1.1*sqrt(20000) = 156. The width is
        ' then limited to the ring spacing.
        webAndStiffenerThickness = 1.1 * Math.Sqrt(mS.Depth * mS.tweb) 'factor of t is used in EN1993-1-6:2007 Annex C for 'externally pressurised cylinders - ring stiffeners'
        AddCalcDetails("calculated shell width = " & Format(webAndStiffenerThickness * mcvL, "0.0"))
        'limit p to the ring spacing
        If webAndStiffenerThickness > mRingSpacing Then webAndStiffenerThickness = mRingSpacing

        AddCalcDetails("shell width used = " & Format(webAndStiffenerThickness * mcvL, "0.0") & "   (<=ring spacing/2)")

        'calculate parameters required for the effective ring (inc area of part of the shell as well as stiffener elements)
        'see EN-1993-6 figure D.7 for determination of Ic for an internal ring.
        Dim area1 As Double, area2 As Double, area3 As Double, areaTot As Double, yA1 As Double
        areaTot = webAndStiffenerThickness * mS.tweb + mRingWebD * mRingtw + mRingBf * mRingTf
        'use A1*y1 + A2*y2 + A3*y3 / (A1+A2+A3) - inc the part of shell that resists pressure
        'measure y1 from inner edge of section
        area1 = webAndStiffenerThickness * mS.tweb ^ 2 / 2
        area2 = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb)
        area3 = mRingBf * mRingTf * (mS.tweb + mRingWebD + mRingTf / 2)
        yA1 = (area1 + area2 + area3) / areaTot
        Dim Iz1 As Double, Iy1 As Double, Iy2 As Double, Iz2 As Double, Iy3 As Double, Iz3 As Double
        'Note that Iz is the same as Ixx since an axi-symmetric structure (RP3 is ambiguous and applies Ixx as the lowest SM of the section)
        'Iy = Iz for a symmetric element (shell + rings)
        'get the second moment of area of the effective ring
        Iz1 = webAndStiffenerThickness * mS.tweb ^ 3 / 12 + webAndStiffenerThickness * mS.tweb * (yA1 - mS.tweb / 2) ^ 2
        Iy2 = mRingtw * mRingWebD ^ 3 / 12
        Iz2 = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb - yA1) ^ 2
        Iy3 = mRingBf * mRingTf ^ 3 / 12
        Iz3 = mRingBf * mRingTf * (mRingTf / 2 + mRingWebD + mS.tweb - yA1) ^ 2
        mRingI = Iz1 + Iy2 + Iz2 + Iy3 + Iz3

        ' Only "EXT", in any letter case, selects an external ring. Any other RingType, including
        ' "INT", empty or Nothing, is treated as internal.
        If UCase(mRingType) = "EXT" Then
            'calculate minimum I of a ring required to prevent hoop buckling
            ZTmp1 = mS.Depth - 2 * mS.tweb + 2 * yA1 'for a stiffener on the exterior of the cylinder
            ' Example: t = 20, spacing 3000, diameter 1000 and fhe = 205 give
            ' 0.125*20*3000*1000^2*205/205000 ≈ 7.5e6, in input length units to the fourth power.
            mIcRing = 0.125 * mS.tweb * mRingSpacing * ZTmp1 ^ 2 * mfhe / mE_Young  'eq 13.2-33  m4
            'NOTE - the clause 13.2.6.3 in the code is not clear. If hand calcs are followed, clause 9.2.8.1 of
            'reference document RP3 is used, but this uses sigma_h (hoop stress) rather than f_he (elastic buckling strength).
            'Subsequent clauses specifically state application of f_he so hand calcs could not be followed in this respect.
        Else
            'internal stiffener on the interior of the cylinder
            mIcRing = 0.125 * mfhe * mS.tweb * mRingSpacing * mS.Depth ^ 2 / mE_Young  'eq 13.2-33  m4
        End If

        AddCalcDetails("Ring I = " & Format(mRingI * mcvW, "0.00E+00"))
        AddCalcDetails("Required ring Ic = " & Format(mIcRing * mcvW, "0.00E+00"))
        ' This is required over provided stiffness, so the ring is adequate at 1 or below. The
        ' value is capped before it is stored, so this entry holds at most 99.99.
        mIR20 = (mIcRing / mRingI) 'eq 13.2-34
        AddCalcDetails("Ratio Ic/I (<=1?)  = " & Format(mIR20, "0.00"))
        If mIR20 > 99.99 Then mIR20 = 99.99
        AddUnityCheck("13.2-33,34", CSng(mIR20))
        Dim limitLambda As Double
        If mRingBf > 0 Then
            'T or L section to give local stability
            'check that the web (depth) has Dr/tr< 1.1sqr(E/fyr)
            limitLambda = 1.1 * Math.Sqrt(mE_Young / mFy)
            ' mIR21 and mIR22 are exposed only through ir21 and ir22. They are not added to
            ' mcUnityChecks, so they never change MemberPassesUnityChecks. Example: fy = 355 gives
            ' the limit 1.1*sqrt(205000/355) = 26.4.
            mIR21 = mRingWebD / mRingtw / limitLambda
            If mRingWebD / mRingtw <= limitLambda Then
                AddCalcDetails("(13.2-35) h/tw      OK")
            Else
                AddCalcDetails("(13.2-35) h/tw      FAILS")
                AddWarning("(13.2-35) h/tw FAILS")
            End If
            'check b/t (ring stiffener)
            limitLambda = 0.6 * Math.Sqrt(mE_Young / mFy)
            mIR22 = 0.5 * mRingBf / mRingTf / limitLambda
            If 0.5 * mRingBf / mRingTf <= limitLambda Then
                AddCalcDetails("(13.2-36) b/tf      OK")
            Else
                AddCalcDetails("(13.2-36) b/tf      FAILS")
                AddWarning("(13.2-36)  b/tf  FAILS")
            End If
        Else
            ' A flat bar ring has no flange to brace its web, so the tighter 0.6 sqrt(E/fy) limit
            ' applies, 14.4 for fy = 355.
            limitLambda = 0.6 * Math.Sqrt(mE_Young / mFy)
            mIR21 = mRingWebD / mRingtw / limitLambda
            If mRingWebD / mRingtw <= limitLambda Then
                AddCalcDetails("(13.2-37) h/tw OK")
            Else
                AddCalcDetails("(13.2-37) h/tw FAILS")
                AddWarning("(13.2-37) h/tw FAILS")
            End If

        End If

        'calculate the weight of the ring, assuming that the shell is in a 7.85 Te/m3 volume
        Dim mrho As Double, mTmp3 As Double, mTmp4 As Double
        ' 7.85e-6 kg/mm3 is 7850 kg/m3, so dimensions must be in mm for the weight to come out in
        ' kg.
        mrho = 0.00000785 'rho kg/mm3

        If UCase(mRingType) = "EXT" Then
            mTmp3 = mS.Depth + mRingWebD  ' for external ring stiffeners
        Else
            mTmp3 = mS.Depth - mRingWebD
        End If

        ' Each part's volume is its cross-section times pi times the diameter at its own centre.
        ' The web centre sits webD/2 beyond the shell radius, so its diameter is D ± webD.
        ZTmp1 = mRingWebD * mRingtw * mPi * mTmp3 * mrho  'convert depth and thickness to mm3 then use kg/m3
        'then flange
        If UCase(mRingType) = "EXT" Then
            ' The flange centre is webD + tf/2 beyond the shell radius, giving D ± (2 webD + tf).
            mTmp4 = mS.Depth + 2 * mRingWebD + mRingTf ' for external ring stiffeners
        Else
            mTmp4 = mS.Depth - 2 * mRingWebD - mRingTf
        End If
        'tmp4 = depth of the center of the flange
        'so circumference is pi * d
        ZTmp2 = mRingTf * mRingBf * mPi * mTmp4 * mrho
        mRingWeight = ZTmp1 + ZTmp2

        AddCalcDetails("weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " kg" & vbCrLf)

    End Sub

    Private Sub AddUnityCheck(ByRef Reference As String, ByRef IR As Single)
        'add the unity check parameters to the collection
        Dim cUC As New cUnityCheck
        cUC.Reference = Reference
        cUC.IR = IR
        ' The reference string is also the collection key. Collection.Add raises an error when the
        ' key already exists, so CodeCheck clears mcUnityChecks before each run and each reference
        ' is added once per run.
        mcUnityChecks.Add(cUC, Reference)
    End Sub

    Private Sub AddWarning(ByRef wng As String)
        Dim oMsg As New cMessage
        oMsg.Message = wng
        ' Warnings accumulate, because CodeCheck does not clear this collection.
        mcWarnings.Add(oMsg)
    End Sub

    Private Sub AddError(ByRef e As String)
        Dim oMsg As New cMessage
        oMsg.Message = e
        mcErrors.Add(oMsg)
    End Sub

End Class
