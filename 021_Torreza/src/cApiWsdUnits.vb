' Checks a circular tubular member against the allowable-stress rules whose clause numbers appear
' in its report text, and reports interaction ratios, capacities and a step-by-step calculation
' log. The caller sets the section, yield stress, loads, lengths, factors and optional wave and
' ring data through write-only properties, then calls Codecheck. Codecheck runs the section
' stresses, the axial and bending allowables, and the shear check. It then takes either the
' hydrostatic route (head, hoop buckling, rings, combined hydro checks) or the plain
' combined-stress route, and finishes with moment capacities. All inputs are stored and computed
' in kips, inches and ksi, and only the result getters and the log apply the unit factors chosen
' through InputUnits.
Option Strict Off
Option Explicit On
Imports System.Math
Friend Class cApiWsdUnits
    ''' <summary>
    ''' Section geometry (Depth, tweb, Area, Zxx, Zyy, rxx, ryy) read by every check, so it must be
    ''' assigned before Codecheck runs.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Yield stress held in ksi. The setter stores the value as given, while the getter scales it
    ''' to output units.
    ''' </summary>
    Private mFy As Single
    Private mCmy As Single
    Private mCmx As Single
    Private mCb As Single
    ''' <summary>
    ''' Effective column lengths in inches. A value of zero gives a slenderness term of zero and an
    ''' fa/F'e of zero in the checks below.
    ''' </summary>
    Private mLcoly As Single
    Private mLcolx As Single
    Private mLb As Single
    ''' <summary>
    ''' Elastic modulus in ksi. It is used unconverted in every formula, so any input must also be
    ''' in ksi and inches.
    ''' </summary>
    Private Const mE_young As Short = 29000 'ksi
    Private Const mGshear As Short = 11200 'ksi
    Private Const mPi As Double = 3.14159265

    ''' <summary>
    ''' Design actions in kips and kip-in, stored without conversion. A negative Pax selects the
    ''' tension branches of the combined checks.
    ''' </summary>
    Private mMy As Double
    Private mPax As Double
    Private mMx As Double
    Private mVy As Double

    ''' <summary>
    ''' Multiplies every allowable stress and divides the hydrostatic safety factors, so a value of
    ''' 1 gives the base allowables. Left unset, it is zero.
    ''' </summary>
    Dim mAllowSF As Single


    Public ReadOnly Property title() As String
        Get
            title = mTitle
        End Get
    End Property
    ''' <summary>
    ''' Any value other than "US", including an empty string, selects the metric output factors from
    ''' cCodeUnitConvert. The stored inputs are not rescaled, so only reported values change.
    ''' </summary>
    Public WriteOnly Property InputUnits() As String
        Set(Value As String)
            mUnits = UCase(Value)
            Dim cvu As New cCodeUnitConvert
            Select Case UCase(mUnits)
                Case "US"
                    mcvL = 1.0F
                    mcvA = 1.0F
                    mcvP = 1.0F
                    mcvF = 1.0F
                    mcvM = 1.0F
                    mcvW = 1.0F  'kips
                    ' Hydrostatic lengths are stored in inches but reported in feet, so 1200 in is
                    ' shown as 100 ft.
                    mcvLhyd = 1 / 12.0F
                    mUnitLength = "in"
                    mUnitHydroLength = "ft"
                    mUnitPressure = "ksi"
                Case Else
                    mcvL = cvu.inch_mm
                    mcvA = cvu.inch2_mm2
                    mcvP = cvu.kip_kN
                    mcvF = cvu.ksi_MPa
                    mcvM = cvu.kipin_kNm
                    mcvLhyd = cvu.inch_metre
                    ' Factor applied to the ring weight for the non-US report, which labels the
                    ' result in kg instead of lb.
                    mcvW = 0.454F
                    mUnitLength = "mm"
                    mUnitHydroLength = "m"
                    mUnitPressure = "MPa"
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Only the reference is kept, so later changes to the section object are seen by the next
    ''' Codecheck.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(Value As cSectionProperties)
            mS = Value
        End Set
    End Property
    Public ReadOnly Property YoungsModulus() As Single
        Get
            YoungsModulus = mE_young 'ALWAYS use ksi for property internally
        End Get
    End Property
    Public Property Fy() As Single
        Get
            Fy = mFy * mcvF
        End Get
        Set(Value As Single)
            mFy = Value
        End Set
    End Property
    ''' <summary>
    ''' Axial load in kips. Compression is positive and tension negative, and the sign chooses the
    ''' tension or compression branch in Section3_3_1 and Section3_3_Hydro.
    ''' </summary>
    Public WriteOnly Property Pax() As Double
        Set(Value As Double)
            mPax = Value
        End Set
    End Property
    Public WriteOnly Property Mxx() As Double
        Set(Value As Double)
            mMx = Value
        End Set
    End Property
    Public WriteOnly Property Myy() As Double
        Set(Value As Double)
            mMy = Value
        End Set
    End Property
    Public WriteOnly Property Vy() As Double
        Set(Value As Double)
            mVy = Value
        End Set
    End Property
    Public WriteOnly Property AllowableSF() As Single
        Set(Value As Single)
            mAllowSF = Value
        End Set
    End Property
    Private mAddHydroEndForce As Boolean
    ''' <summary>
    ''' When True, Section3_3_Hydro adds 0.5*fh to the axial stress in its interaction checks. When
    ''' False, it adds zero.
    ''' </summary>
    Public WriteOnly Property AddHydrostaticEndForce As Boolean
        Set(Value As Boolean)
            mAddHydroEndForce = Value
        End Set
    End Property

    Private mApplyAPIhydro As Boolean
    ''' <summary>
    ''' When True, Codecheck runs the hydrostatic head, hoop and ring checks and the hydro combined
    ''' checks instead of Section3_3_1.
    ''' </summary>
    Public WriteOnly Property ApplyAPIhydrostatic As Boolean
        Set(Value As Boolean)
            mApplyAPIhydro = Value
        End Set
    End Property

    ''' <summary>
    ''' Wave length, wave height and still water depth in inches. A wave length of zero makes the
    ''' head equal to the member depth alone.
    ''' </summary>
    Private mWaveL As Single
    Private mWaveH As Single
    Private mSWD As Single
    Public WriteOnly Property WaveLength() As Single
        Set(Value As Single)
            mWaveL = Value
        End Set
    End Property
    Public WriteOnly Property WaveHeight() As Single
        Set(Value As Single)
            mWaveH = Value
        End Set
    End Property
    Public WriteOnly Property StillWaterDepth() As Single
        Set(Value As Single)
            mSWD = Value
        End Set
    End Property
    Private mMemberDepth As Single
    ''' <summary>
    ''' Depth of the member below still water, in inches. It enters the head as z and the cosh
    ''' argument as k*(d - z).
    ''' </summary>
    Public WriteOnly Property MemberDepth() As Single
        Set(Value As Single)
            mMemberDepth = Value
        End Set
    End Property
    Private mRingSpacing As Single
    ''' <summary>
    ''' Ring spacing in inches. When it is zero, Section3_2_5b uses M = 1.6*D/t, which lands in the
    ''' last C_h branch.
    ''' </summary>
    Public WriteOnly Property RingSpacing As Single
        Set(ByVal Value As Single)
            mRingSpacing = Value
        End Set
    End Property
    Private mRingType As String
    ''' <summary>
    ''' Compared without regard to case. "EXT" selects external-ring diameters, and any other value
    ''' selects internal-ring diameters.
    ''' </summary>
    Public WriteOnly Property RingType As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property
    Private mRingtw As Single
    Public WriteOnly Property RingWebT As Single
        Set(ByVal Value As Single)
            mRingtw = Value
        End Set
    End Property
    Private mRingWebD As Single
    Public WriteOnly Property RingWebD As Single
        Set(ByVal Value As Single)
            mRingWebD = Value
        End Set
    End Property
    Private mRingTf As Single
    Public WriteOnly Property RingFlangeT As Single
        Set(ByVal Value As Single)
            mRingTf = Value
        End Set
    End Property
    Private mRingBf As Single
    Public WriteOnly Property RingFlangeB As Single
        Set(ByVal Value As Single)
            mRingBf = Value
        End Set
    End Property
    Public WriteOnly Property Lb() As Single
        Set(Value As Single)
            mLb = Value
        End Set
    End Property
    Public WriteOnly Property Lcolx() As Single
        Set(Value As Single)
            mLcolx = Value
        End Set
    End Property
    Public WriteOnly Property Lcoly() As Single
        Set(Value As Single)
            mLcoly = Value
        End Set
    End Property
    Public WriteOnly Property Cb() As Single
        Set(Value As Single)
            mCb = Value
        End Set
    End Property
    Public WriteOnly Property Cmx() As Single
        Set(Value As Single)
            mCmx = Value
        End Set
    End Property
    Public WriteOnly Property Cmy() As Single
        Set(Value As Single)
            mCmy = Value
        End Set
    End Property

    ''' <summary>
    ''' Smaller of the two axial safety factors found in Section3_2. Section3_3_Hydro uses it as the
    ''' axial factor for compression.
    ''' </summary>
    Private mSFx As Double
    Private mfac As Double
    Private mfat As Double
    Private mfbx As Double
    Private mfby As Double
    Private mFv As Double
    Private mfh As Double

    ''' <summary>
    ''' Allowable and elastic buckling stresses in ksi. Section3_2, Section3_2_5b and Section3_2_5c
    ''' fill them, and the combined checks read them, so the call order in Codecheck matters.
    ''' </summary>
    Private mFxc As Double
    Private mFxe As Double
    Private mFbxAllow As Double
    Private mFbyAllow As Double
    Private mFacx As Double
    Private mFacy As Double
    Private mFvAllow As Double
    Private mFhe As Double
    Private mFhc As Double
    Private mHz As Double
    Private mRingIreq As Double
    Private mRingI As Double
    Private mRingWeight As Double
    Private mPvAllow As Double
    Private mPcxSafe As Double
    Private mPtension As Double
    Private mPcysafe As Double
    Private mMbx As Double
    Private mMby As Double

    ''' <summary>
    ''' Set when fa/F'e reaches 1 on an axis during the amplified compression check in Section3_3_1.
    ''' </summary>
    Private mfac_Fex_warn As Boolean
    Private mfac_Fey_warn As Boolean


    ''' <summary>
    ''' Each result getter multiplies the stored kip-inch value by the factor for its quantity, so
    ''' results come back in the units chosen by InputUnits.
    ''' </summary>
    Public ReadOnly Property FbxActual() As Double
        Get
            FbxActual = mfbx * mcvF
        End Get
    End Property
    Public ReadOnly Property FbyActual() As Double
        Get
            FbyActual = mfby * mcvF
        End Get
    End Property
    Public ReadOnly Property FcActual() As Double
        Get
            FcActual = mfac * mcvF
        End Get
    End Property
    Public ReadOnly Property FvyActual() As Double
        Get
            FvyActual = mFv * mcvF
        End Get
    End Property
    Public ReadOnly Property FhActual() As Double
        Get
            FhActual = mfh * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Head is stored in inches and scaled by the hydrostatic length factor, giving feet for US
    ''' units.
    ''' </summary>
    Public ReadOnly Property Headz() As Double
        Get
            Headz = mHz * mcvLhyd
        End Get
    End Property
    Public ReadOnly Property FbxAllow() As Double
        Get
            FbxAllow = mFbxAllow * mcvF
        End Get
    End Property
    Public ReadOnly Property FbyAllow() As Double
        Get
            FbyAllow = mFbyAllow * mcvF
        End Get
    End Property
    Public ReadOnly Property FcxAllow() As Double
        Get
            FcxAllow = mFacx * mcvF
        End Get
    End Property
    Public ReadOnly Property FcyAllow() As Double
        Get
            FcyAllow = mFacy * mcvF
        End Get
    End Property
    Public ReadOnly Property FvyAllow() As Double
        Get
            FvyAllow = mFvAllow * mcvF
        End Get
    End Property
    Public ReadOnly Property Ptension() As Double
        Get
            Ptension = mPtension * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Axial compression capacities are the allowable stress on each axis times the gross area.
    ''' </summary>
    Public ReadOnly Property PcxSafe() As Double
        Get
            PcxSafe = mPcxSafe * mcvP
        End Get
    End Property
    Public ReadOnly Property PcySafe() As Double
        Get
            PcySafe = mPcysafe * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Shear capacity uses half the gross area as the shear area (see Section3_2_4).
    ''' </summary>
    Public ReadOnly Property Pvy() As Double
        Get
            Pvy = mPvAllow * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Mbx and Mby both come from Fb*Zxx in Codecheck, so they are equal.
    ''' </summary>
    Public ReadOnly Property Mbx() As Double
        Get
            Mbx = mMbx * mcvM
        End Get
    End Property
    Public ReadOnly Property Mby() As Double
        Get
            Mby = mMby * mcvM
        End Get
    End Property

    Public ReadOnly Property fa_Fex_Warning() As Boolean
        Get
            fa_Fex_Warning = mfac_Fex_warn
        End Get
    End Property
    Public ReadOnly Property fa_Fey_Warning() As Boolean
        Get
            fa_Fey_Warning = mfac_Fey_warn
        End Get
    End Property
    ''' <summary>
    ''' Equation labels recorded by GetFbAllow and Section3_2 for whichever formula branch set each
    ''' allowable.
    ''' </summary>
    Private mFbxeqn As String
    Private mFbyeqn As String
    Private mFcyeqn As String
    Private mFcxeqn As String
    Private mFveqn As String
    Public ReadOnly Property FbxEqn() As String
        Get
            FbxEqn = mFbxeqn
        End Get
    End Property
    Public ReadOnly Property FbyEqn() As String
        Get
            FbyEqn = mFbyeqn
        End Get
    End Property
    Public ReadOnly Property FcxEqn() As String
        Get
            FcxEqn = mFcxeqn
        End Get
    End Property
    Public ReadOnly Property FcyEqn() As String
        Get
            FcyEqn = mFcyeqn
        End Get
    End Property
    Public ReadOnly Property FvEqn() As String
        Get
            FvEqn = mFveqn
        End Get
    End Property
    ''' <summary>
    ''' Weight of a single ring (web plus flange) from Section3_2_5c, scaled by mcvW.
    ''' </summary>
    Public ReadOnly Property RingWeight() As Double
        Get
            RingWeight = mRingWeight * mcvW
        End Get
    End Property
    ''' <summary>
    ''' Messages are appended by AddWarning and AddError and are never cleared, so repeated checks
    ''' on one object accumulate entries.
    ''' </summary>
    Dim mcErrors As New Collection
    Dim mcWarnings As New Collection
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
    ''' <summary>
    ''' Interaction ratios. Their meaning depends on the route: 1-6 are the 3.3.1 terms, or the
    ''' 3.3.3/3.3.4 hydro terms; 7-8 are the 3.3.4-3 terms, 10 is shear, and 20 is ring Ic/I. Each
    ''' is capped at 99 or 99.99 once its log line is written.
    ''' </summary>
    Private mIR3, mIR1, mIR2, mIR4, mIR7, mIR5, mIR6, mIR8, mIR10, mIR20 As Single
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
    Public ReadOnly Property ir20() As Single
        Get
            ir20 = mIR20
        End Get
    End Property
    ''' <summary>
    ''' Report text built line by line through AddCalcDetails. Nothing clears it, so a second
    ''' Codecheck appends to the first.
    ''' </summary>
    Private mCalcDetails As String
    Public ReadOnly Property CalculationDetails() As String
        Get
            CalculationDetails = mCalcDetails
        End Get
    End Property
    Private mTitle As String = "Code check to API RP 2A-WSD : 21st Ed, supp 3, 2007"
    Private mUnits As String
    'units
    Dim mcvL As Single = 1.0F
    Dim mcvLhyd As Single = 1.0F / 12.0F
    Dim mcvA As Single = 1.0F
    Dim mcvP As Single = 1.0F
    Dim mcvF As Single = 1.0F
    Dim mcvM As Single = 1.0F
    Dim mcvW As Single = 1.0F
    Dim mUnitLength As String = "in"
    Dim mUnitHydroLength As String = "ft"
    Dim mUnitPressure As String = "ksi"

    ''' <summary>
    ''' Runs the whole check and fills the ratios, allowables, log and message collections. Inputs
    ''' must be in kips, inches and ksi, Section must be set, and on a fresh object AllowableSF must
    ''' be set or the allowables come out as zero.
    ''' </summary>
    Public Sub Codecheck()
        AddCalcDetails(mTitle)
        AddCalcDetails("Units are: " & mUnits)
        If mUnits = "US" Then
            AddCalcDetails("Units used here are kips, inch. Moments are kip-in")
        End If
        AddCalcDetails("Design loads")
        AddCalcDetails("Pax = " & Format(mPax * mcvP, "0.00"))
        AddCalcDetails("Mx = " & Format(mMx * mcvM, "0.00"))
        AddCalcDetails("My = " & Format(mMy * mcvM, "0.00"))
        AddCalcDetails("V = " & Format(mVy * mcvP, "0.00"))
        AddCalcDetails("Section = " & mS.UserDescription & "  Fy=" & Format(mFy * mcvF, "0"))
        AddCalcDetails("")

        ' CalcSectionStresses must come first because the later checks read fa, fbx and fby.
        ' Section3_2 must precede the combined checks because they use Fxc, Fxe, Fb, the axial
        ' allowables and mSFx.
        Call CalcSectionStresses()
        Call Section3_2()
        Call Section3_2_4()
        If mApplyAPIhydro Then
            Call Section3_2_5()
            Call Section3_3_Hydro()
        Else
            Call Section3_3_1()
        End If

        ' Moment capacity is Fb times Zxx. For example, Fb = 36 ksi and Zxx = 200 in^3 give Mbx =
        ' 7200 kip-in.
        mMbx = mFbxAllow * mS.Zxx
        mMby = mMbx
    End Sub
    ''' <summary>
    ''' Picks the bending allowable from D/t against limits that scale as 1/Fy, and records the
    ''' equation label. With Fy = 50 the limits are about 30 and 60. For example, D/t = 40 takes the
    ''' middle formula: 0.84 - 1.74*50*40/29000 = 0.72, so Fb = 36 ksi before the AllowableSF
    ''' factor.
    ''' </summary>
    Private Function GetFbAllow() As Double
        Dim DoverT As Double
        DoverT = mS.Depth / mS.tweb
        '************************************************************************************
        '3.2.3 Bending
        '3.2.3 bending, Allowable bending stress (a) "main load resisting members outside of the tubular node ""can"""
        '3.3.1a bending combined with axial type 1 load in (3.2.3-2a)
        '3.3.1c  axial and bending concurrent  (and type 3 see 3.3.1c for OD/t <= 16,000/Fy)
        If DoverT < 1499.88 / mFy Then
            GetFbAllow = 0.75 * mFy
            mFbxeqn = "(3.2.3-1a)"
        ElseIf DoverT < 2999.992 / mFy Then
            GetFbAllow = (0.84 - 1.74 * mFy * mS.Depth / (mE_young * mS.tweb)) * mFy
            mFbxeqn = "(3.2.3-1b)"
        ElseIf DoverT <= 300 Then
            GetFbAllow = (0.72 - 0.58 * mFy * mS.Depth / (mE_young * mS.tweb)) * mFy
            mFbxeqn = "(3.2.3-1c)"
        Else
            ' For D/t above 300 no branch assigns the result, so the function returns its default
            ' value and an error is logged.
            MsgBox("Fall through in GetFbAllow, CHS", MsgBoxStyle.OkOnly, "ERROR")
            AddError("D/t > 300, allowable bending stress not defined. Invalid result")
        End If
    End Function
    ''' <summary>
    ''' Works out the tension, axial compression and bending allowables, and the axial safety factor
    ''' mSFx, from D/t, Fy and the two column slendernesses.
    ''' </summary>
    Private Sub Section3_2()
        Dim TEMP1, TEMP2 As Double
        Dim Cc, DoverT, L_over_r, Fyc As Double
        Dim Fac1x, Fac1y As Double
        'From section 3
        DoverT = mS.Depth / mS.tweb
        AddCalcDetails("3.2 Allowable stresses   ( D/t = " & Format(DoverT, "0.00") & ")")
        AddCalcDetails("3.2.1 Axial tension")
        ' Tension allowable is 0.6*Fy*AllowableSF. For example, Fy = 50 and AllowableSF = 1 give
        ' Ft = 30 ksi, and with an area of 20 in^2 Ptension = 600 kips.
        mfat = 0.6 * mFy * mAllowSF
        mPtension = mfat * mS.Area
        AddCalcDetails("Ft = " & Format(mfat * mcvF, "0.00"))
        AddCalcDetails("Ptension = " & Format(mPtension * mcvP, "0.00") & vbCrLf)

        'compression
        'if D/t <= 60, Fxc = Fy
        'else
        'Fxc = Fy*(1.64 - 0.23 * (D/t)^(0.25))
        AddCalcDetails("3.2.2 Axial compression")
        ' Elastic local buckling stress is 17400*t/D, that is 0.6 times 29000 times t/D. Local
        ' buckling reduces Fxc only above D/t = 60. For example, D/t = 80 gives Fxe = 217.5 and
        ' Fxc = 50*(1.64 - 0.23*80^0.25), about 47.6.
        mFxe = 17400 * mS.tweb / mS.Depth
        If DoverT <= 60 Then
            mFxc = mFy
        Else
            mFxc = mFy * (1.64 - 0.23 * (DoverT ^ 0.25))
        End If
        AddCalcDetails("3.2.2b  Fxe = " & Format(mFxe * mcvF, "0.00") & "    Fxc = " & Format(mFxc * mcvF, "0.00"))
        ' Above D/t = 60 the column formula uses the smaller of Fxe and Fxc, never more than Fy.
        ' At or below 60 it uses Fy itself.
        If DoverT > 60 Then
            If mFxe < mFxc Then
                Fyc = mFxe
            Else
                Fyc = mFxc
            End If
            If Fyc > mFy Then Fyc = mFy
        Else
            Fyc = mFy
        End If
        ' Slenderness limit between the inelastic and Euler column formulas. For example, Fyc = 50
        ' gives Cc = sqrt(2*pi^2*29000/50), about 107.
        Cc = Sqrt(2 * mPi ^ 2 * mE_young / Fyc)
        AddCalcDetails("Cc = " & Format(Cc, "0.00"))
        AddCalcDetails("Lx/rx " & Format(mLcolx / mS.rxx, "0.00"))
        AddCalcDetails("Ly/ry " & Format(mLcoly / mS.ryy, "0.00"))

        'X axis direction
        If (mLcolx / mS.rxx) < Cc Then
            mFcxeqn = "(3.2.2-1)"
            ' A zero column length makes the relative slenderness zero, so the formula gives
            ' 0.6*Fyc and a safety factor of 5/3.
            If mLcolx > 0 Then
                L_over_r = mLcolx / mS.rxx / Cc
            Else
                L_over_r = 0
            End If

            ' Inelastic column formula on relative slenderness lambda = (KL/r)/Cc. For example,
            ' lambda = 0.5 and Fyc = 50 give 43.75/1.8385, about 23.8 ksi.
            TEMP1 = (1 - 1 / 2 * (L_over_r ^ 2)) * Fyc
            TEMP2 = 5 / 3 + 3 / 8 * L_over_r - 1 / 8 * L_over_r ^ 3
            mFacx = TEMP1 * mAllowSF / TEMP2
            AddCalcDetails("Facx = " & Format(mFacx * mcvF, "0.00") & "   (3.2.2-1)")
            ' This axis's safety factor rises from 5/3 at lambda = 0 toward 23/12 at lambda = 1.
            ' At lambda = 0.5 it is about 1.844.
            Fac1x = 5 / 3 + 1 / 4 * Sin(mLcolx / mS.rxx / Cc * mPi / 2)
        Else 'slenderness > Cc then
            mFcxeqn = "(3.2.2-2)"
            ' Euler branch. For example, KL/r = 120 gives 12*pi^2*29000/(23*14400), about 10.37
            ' ksi before the AllowableSF factor.
            mFacx = 12 * mPi ^ 2 * mE_young / (23 * (mLcolx / mS.rxx) ^ 2) * mAllowSF
            AddCalcDetails("Facx = " & Format(mFacx * mcvF, "0.00") & "   (3.2.2-2)")
            Fac1x = 23 / 12
        End If

        'Y axis direction
        If (mLcoly / mS.ryy) < Cc Then
            mFcyeqn = "(3.2.2-1)"
            If mLcoly > 0 Then
                L_over_r = mLcoly / mS.ryy / Cc
            Else 'pin coneected
                L_over_r = 0
            End If

            TEMP1 = (1 - 1 / 2 * (L_over_r ^ 2)) * Fyc
            TEMP2 = 5 / 3 + 3 / 8 * L_over_r - 1 / 8 * L_over_r ^ 3
            mFacy = TEMP1 * mAllowSF / TEMP2
            AddCalcDetails("Facy = " & Format(mFacy * mcvF, "0.00") & "   (3.2.2-1)")
            Fac1y = 5 / 3 + 1 / 4 * Sin(mLcoly / mS.ryy / Cc * mPi / 2)
        Else 'slenderness > Cc then
            mFcyeqn = "(3.2.2-2)"
            mFacy = 12 * mPi ^ 2 * mE_young / (23 * (mLcoly / mS.ryy) ^ 2) * mAllowSF
            AddCalcDetails("Facy = " & Format(mFacy * mcvF, "0.00") & "   (3.2.2-2)")
            Fac1y = 23 / 12
        End If

        ' The smaller of the two axis safety factors is kept for the hydrostatic compression
        ' checks.
        If Fac1x < Fac1y Then mSFx = Fac1x Else mSFx = Fac1y
        AddCalcDetails("SFx for (3.3.4-3) = " & Format(mSFx, "0.00"))
        AddCalcDetails("")

        'For bending allowable stress
        AddCalcDetails("3.2.3 Bending")
        ' The y-axis bending allowable is set equal to the x-axis value, because the same D/t rule
        ' applies about any axis of a round section.
        mFbxAllow = GetFbAllow() * mAllowSF
        mFbyAllow = mFbxAllow
        AddCalcDetails("Fb = " & Format(mFbxAllow * mcvF, "0.00") & "    " & mFbxeqn & vbCrLf)

        'Facx Axial allowable stress main
        mPcxSafe = mFacx * mS.Area
        ' Axial capacities use the gross area with each axis's allowable stress.
        mPcysafe = mFacy * mS.Area
    End Sub
    ''' <summary>
    ''' Nominal axial and bending stresses from the loads. Because the loads are used with their
    ''' sign, tension gives a negative fa.
    ''' </summary>
    Private Sub CalcSectionStresses()
        mfbx = mMx / mS.Zxx
        mfby = mMy / mS.Zyy
        mfac = mPax / mS.Area
        AddCalcDetails("Axial and bending section stresses")
        AddCalcDetails("fa  = " & Format(mfac * mcvF, "0.00"))
        AddCalcDetails("fby = " & Format(mfby * mcvF, "0.00"))
        AddCalcDetails("fbz = " & Format(mfbx * mcvF, "0.00") & vbCrLf)

    End Sub
    ''' <summary>
    ''' Shear check with the shear area taken as half the gross area. For example, A = 20 and V = 50
    ''' give fv = 5 ksi. With Fy = 50, Fv = 20, so the ratio is 0.25.
    ''' </summary>
    Public Sub Section3_2_4()
        Dim Av As Double
        AddCalcDetails("3.2.4 Shear")
        Av = mS.Area / 2
        mFv = mVy / Av
        mFvAllow = 0.4 * mFy * mAllowSF
        mPvAllow = Av * mFvAllow
        mIR10 = mFv / mFvAllow
        AddCalcDetails("fv = " & Format(mFv * mcvF, "0.00") & "  Fvallow = " & Format(mFvAllow * mcvF, "0.00"))
        AddCalcDetails("fv/Fv = " & Format(mIR10, "0.00") & vbCrLf)
        ' The ratio is capped only after it is logged, so the report can show a larger value than
        ' ir10 returns.
        If mIR10 > 99.99 Then mIR10 = 99.99
    End Sub
    ''' <summary>
    ''' Combined axial and bending check for the non-hydrostatic route. Bending is always taken as
    ''' the vector sum of the two axis stresses over the single allowable Fb.
    ''' </summary>
    Private Sub Section3_3_1()
        'From Section 3
        Dim Fac1, fa_Fex, fa_Fey, Cmx_fbx_1_less_fa_Fex, Cmy_fby_1_less_fa_Fey As Double

        AddCalcDetails("3.3 Combined stresses")
        AddCalcDetails("3.3.1a Compression/tension and bending ")

        ' Tension branch. The sign of fa is flipped so the ratio is positive. For example, Pax =
        ' -100 and A = 20 give fa = -5, so ir1 = 5/30, about 0.167 with Ft = 30.
        If mPax < 0 Then
            mIR1 = -1 * mfac / mfat
            mIR2 = (mfbx ^ 2 + mfby ^ 2) ^ (1 / 2) / mFbxAllow
            mIR3 = mIR1 + mIR2
            AddCalcDetails("3.3.1-2 tension,  " & Format(mIR1, "0.000") & " + " & Format(mIR2, "0.000") & " = " & Format(mIR3, "0.000"))
            If mIR1 > 99.99 Then mIR1 = 99.99
            If mIR2 > 99.99 Then mIR2 = 99.99
            If mIR3 > 99.99 Then mIR3 = 99.99
            ' checking comp/max if negative axial load tens just use simple straight tension load check
            'tension condition
        Else ' compression condition
            ' The governing axial allowable is the smaller of the two axis values.
            If mFacx < mFacy Then Fac1 = mFacx Else Fac1 = mFacy

            ' First ratio compares fa with 0.6*Fy*AllowableSF, which does not depend on
            ' slenderness.
            mIR1 = mfac / (0.6 * mFy * mAllowSF)
            mIR2 = (mfbx ^ 2 + mfby ^ 2) ^ (1 / 2) / mFbxAllow
            mIR3 = mIR1 + mIR2

            AddCalcDetails("(3.3.1-2), " & Format(mIR1, "0.000") & " + " & Format(mIR2, "0.000") & " = " & Format(mIR3, "0.000"))

            If mIR1 > 99.99 Then mIR1 = 99.99
            If mIR2 > 99.99 Then mIR2 = 99.99
            If mIR3 > 99.99 Then mIR3 = 99.99
            ' Ratio of fa to the Euler stress F'e = 12*pi^2*E/(23*(KL/r)^2) times AllowableSF. A
            ' zero length skips amplification on that axis.
            If mLcolx > 0 Then
                fa_Fex = mfac / (12 * mPi ^ 2 * mE_young / (23 * (mLcolx / mS.rxx) ^ 2) * mAllowSF)
            Else
                fa_Fex = 0
            End If
            If mLcoly > 0 Then
                fa_Fey = mfac / (12 * mPi ^ 2 * mE_young / (23 * (mLcoly / mS.ryy) ^ 2) * mAllowSF)
            Else
                fa_Fey = 0
            End If

            mfac_Fex_warn = False
            mfac_Fey_warn = False
            ' Sd_fa/Sd_Fex ratio should not exceed 15% For all load types
            If (mfac / Fac1) > 0.15 Then
                ' Above fa/Fa = 0.15 each bending stress is amplified by Cm/(1 - fa/F'e). At or
                ' below 0.15 the unamplified form in the Else branch is used.
                mIR4 = mfac / Fac1
                ' From section 3.3.1-3&4      One degree of freedom vibration mode
                If fa_Fex >= 1 Then
                    mfac_Fex_warn = True
                    If mfbx <> 0 Then
                        ' 999 is a sentinel meaning the amplifier is undefined while bending is
                        ' present. It forces ir5 to 99 below and logs an error. With no bending on
                        ' that axis the term is zero and only a warning is logged.
                        Cmx_fbx_1_less_fa_Fex = 999
                        AddError("fa / F'ex > 1  (3.3.1-4). Invalid result")
                        AddCalcDetails("ERROR 3.3.1-4, fa/F'ex > 1. Invalid result")
                    Else
                        Cmx_fbx_1_less_fa_Fex = 0
                        AddWarning("fa / F'ex > 1  (3.3.1-4)")
                    End If
                Else 'note the subtraction of fa/Fex here
                    ' For example, Cm = 0.85, fb = 10 and fa/F'e = 0.25 give 0.85*10/0.75, about
                    ' 11.33 ksi.
                    Cmx_fbx_1_less_fa_Fex = mCmx * mfbx / (1 - fa_Fex)
                End If
                If fa_Fey >= 1 Then
                    mfac_Fey_warn = True
                    If mfby <> 0 Then
                        Cmy_fby_1_less_fa_Fey = 999
                        AddError("fa / F'ey > 1  (3.3.1-4). Invalid result")
                        AddCalcDetails("ERROR 3.3.1-4, fa/F'ey > 1. Invalid result")
                    Else
                        Cmy_fby_1_less_fa_Fey = 0
                        AddWarning("fa / F'ey > 1  (3.3.1-4)")
                    End If
                Else 'note the subtraction of fa/Fey here
                    Cmy_fby_1_less_fa_Fey = mCmy * mfby / (1 - fa_Fey)
                End If

                'this check allows the subprog to work with large PaX loads
                If Cmx_fbx_1_less_fa_Fex = 999 Or Cmy_fby_1_less_fa_Fey = 999 Then
                    mIR5 = 99
                Else
                    mIR5 = ((Cmx_fbx_1_less_fa_Fex ^ 2 + Cmy_fby_1_less_fa_Fey ^ 2) ^ (0.5)) / mFbxAllow
                End If
                mIR6 = mIR4 + mIR5
                AddCalcDetails("(3.3.1-4), " & Format(mIR4, "0.000") & " + " & Format(mIR5, "0.000") & " = " & Format(mIR6, "0.000"))
                'note subtraction of fa/Fex and fa/Fey above
            Else
                ' Unamplified check used when fa/Fa is 0.15 or less.
                mIR4 = mfac / Fac1
                mIR5 = (mfbx ^ 2 + mfby ^ 2) ^ (1 / 2) / mFbxAllow
                mIR6 = mIR4 + mIR5
                AddCalcDetails("(3.3.1-3), " & Format(mIR4, "0.000") & " + " & Format(mIR5, "0.000") & " = " & Format(mIR6, "0.000"))
            End If
            ' Caps applied after logging, so the report keeps the raw values.
            If mIR1 > 99.99 Then mIR1 = 99.99
            If mIR2 > 99.99 Then mIR2 = 99.99
            If mIR3 > 99.99 Then mIR3 = 99.99
            If mIR4 > 99.99 Then mIR4 = 99.99
            If mIR5 > 99.99 Then mIR5 = 99.99
            If mIR6 > 99.99 Then mIR6 = 99.99
        End If
    End Sub


    ''' <summary>
    ''' Appends one line and a CR/LF to the report. An empty string gives a blank line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

    ''' <summary>
    ''' Finds the design head and pressure, converts them to hoop stress, checks hoop buckling, and
    ''' checks the rings only when a ring web thickness and depth are both given.
    ''' </summary>
    Private Sub Section3_2_5()
        Dim Pressure As Double

        AddCalcDetails("3.2.5 Hydrostatic loads")
        Call Section3_2_5a(Pressure)

        ' Thin-wall hoop stress p*D/(2t). For example, p = 0.0444 ksi and D/t = 50 give fh of
        ' about 1.11 ksi.
        mfh = Pressure * mS.Depth / (2 * mS.tweb)
        AddCalcDetails("fh (" & mUnitPressure & ") = " & Format(mfh * mcvF, "0.00") & vbCrLf)
        Call Section3_2_5b()
        If mRingtw > 0 And mRingWebD > 0 Then Call Section3_2_5c()
    End Sub

    ''' <summary>
    ''' Finds the design head Hz in inches and returns the matching pressure through the ByRef
    ''' argument.
    ''' </summary>
    Private Sub Section3_2_5a(ByRef Pressure As Double)
        '3.2.5a find the hydrostatic head at Hz
        '3.2.5b also includes fh = h*rhogamma
        Dim Z1, Z2, EZ1, EZ2 As Double
        Dim k, gamma_w As Double
        AddCalcDetails("3.2.5a Design hydrostatic head")

        If mWaveL > 0 Then
            k = 2.0 * mPi / mWaveL
            ' Wave number k = 2*pi/L. Z1 uses the height above the seabed (d - z), so a member at
            ' the seabed gives Z1 = 0.
            Z1 = k * (mSWD - mMemberDepth)
            Z2 = (k * mSWD)
            On Error GoTo ErrHandler
            ' Each ratio is a hyperbolic cosine built from Exp. Hz adds half the wave height
            ' scaled by cosh(k(d-z))/cosh(kd) to the static depth.
            EZ1 = (Exp(Z1) + Exp(-Z1)) / 2
            EZ2 = (Exp(Z2) + Exp(-Z2)) / 2
            'Alternate with hyperbolic cosine
            mHz = mMemberDepth + (mWaveH / 2) * EZ1 / EZ2
            On Error GoTo 0
        Else
            ' With no wave length the head is just the member depth.
            mHz = mMemberDepth
        End If 'HYSTATIC PRESURE FOR API 3.2.5d

        gamma_w = 1 / 27000 'Water weight in kip/(cubic inch)
        ' Pressure in ksi from head in inches. For example, Hz = 1200 in gives 1200/27000, about
        ' 0.0444 ksi.
        Pressure = gamma_w * mHz
        AddCalcDetails("Still water depth, d (" & mUnitHydroLength & ") = " & Format(mSWD * mcvLhyd, "0.0") & "   member depth, z (" & mUnitHydroLength & ")= " & Format(mMemberDepth * mcvLhyd, "0.0"))
        AddCalcDetails("Hw (" & mUnitHydroLength & ")= " & Format(mWaveH * mcvLhyd, "0.0") & "   wave L (" & mUnitHydroLength & ")= " & Format(mWaveL * mcvLhyd, "0.0"))
        AddCalcDetails("Hz (" & mUnitHydroLength & ")= " & Format(mHz * mcvLhyd, "0.00") & "   pressure (" & mUnitPressure & ")= " & Format(Pressure * mcvF, "0.00"))
        Exit Sub
' Reached when Exp overflows for a large k*d. It shows a message and returns without setting
' Pressure, so the caller's variable keeps its value of zero.
ErrHandler:
        MsgBox("Wave data inconsistant (length too short)", MsgBoxStyle.Critical, "ERROR")

    End Sub

    ''' <summary>
    ''' Elastic hoop buckling stress Fhe from the geometric parameter M, then the critical hoop
    ''' stress Fhc from Fhe relative to Fy.
    ''' </summary>
    Private Sub Section3_2_5b()
        Dim C_h, M, DoverEt As Double
        AddCalcDetails("3.2.5b Hoop buckling stress")
        DoverEt = mS.Depth / mS.tweb
        ' M = (L/D)*sqrt(2D/t). For example, L = 120, D = 48 and D/t = 50 give 2.5*10 = 25.
        If mRingSpacing > 0 Then
            M = mRingSpacing / mS.Depth * (2 * mS.Depth / mS.tweb) ^ 0.5
        Else
            M = 1.6 * DoverEt
        End If
        ' see x.x.3-range of eq M for C_h
        If M < 1.5 Then
            C_h = 0.8
        ElseIf (1.5 <= M) And (M < 3.5) Then
            C_h = 0.755 / (M - 0.559)
        ElseIf (3.5 <= M) And (M < 0.825 * DoverEt) Then
            ' Continuing the example, M = 25 lies between 3.5 and 0.825*50 = 41.25, so C_h =
            ' 0.736/(25 - 0.636), about 0.0302.
            C_h = 0.736 / (M - 0.636)
        ElseIf (0.825 * DoverEt <= M) And (M < 1.6 * DoverEt) Then
            C_h = 0.44 / DoverEt + 0.21 * (DoverEt ^ 3) / (M ^ 4)
        ElseIf M >= 1.6 * DoverEt Then
            C_h = 0.44 / DoverEt
        Else
            Call MsgBox("fallthrough in Allowable_stresses, M")
        End If
        ' For example, 2*0.0302*29000/50 gives Fhe of about 35.0 ksi.
        mFhe = 2 * C_h * mE_young * mS.tweb / mS.Depth
        ' With Fy = 50, Fhe = 35.0 falls between 27.5 and 80, so Fhc = 22.5 + 0.18*35.0, about
        ' 28.8 ksi.
        If mFhe <= 0.55 * mFy Then
            mFhc = mFhe
        ElseIf (0.55 * mFy < mFhe) And (mFhe <= 1.6 * mFy) Then
            mFhc = 0.45 * mFy + 0.18 * mFhe
        ElseIf (1.6 * mFy < mFhe) And (mFhe < 6.2 * mFy) Then
            mFhc = 1.31 * mFy / (1.15 + mFy / mFhe)
        ElseIf mFhe > 6.2 * mFy Then
            mFhc = mFy
        Else
            Call MsgBox("Fallthrough in Allowable_stresses, Fhc")
        End If
        AddCalcDetails("Ch = " & Format(C_h, "0.0000") & "     M = " & Format(M, "0.00"))
        AddCalcDetails("Fhe = " & Format(mFhe * mcvF, "0.00"))
        AddCalcDetails("Fhc = " & Format(mFhc * mcvF, "0.00") & vbCrLf)
    End Sub

    ''' <summary>
    ''' Ring stiffener check. It computes the actual moment of inertia of the ring plus an effective
    ''' strip of shell, the required inertia from Fhe, and the weight of one ring.
    ''' </summary>
    Private Sub Section3_2_5c()
        Dim Bf2, yA_shell, yA_web, yA_flange, Ix1, Ix2, Ix3, Ix4, Ix5, Dnew As Double
        Dim Areas2, Xbarshift As Double
        AddCalcDetails("3.2.5c Ring design")

        AddCalcDetails("web depth = " & Format(mRingWebD * mcvL, "0.00") & "    web thickness = " & Format(mRingtw * mcvL, "0.00"))
        AddCalcDetails("flange width = " & Format(mRingBf * mcvL, "0.00") & "    flange thickness = " & Format(mRingTf * mcvL, "0.00"))

        ' Effective shell width 1.1*sqrt(D*t), limited to the ring spacing. For example, D = 48
        ' and t = 1 give about 7.62 in.
        Bf2 = 1.1 * Sqrt(mS.Depth * mS.tweb)
        AddCalcDetails("calculated shell width = " & Format(Bf2 * mcvL, "0.0"))
        If Bf2 > mRingSpacing Then Bf2 = mRingSpacing
        ' Calculate ring I
        AddCalcDetails("shell width used = " & Format(Bf2 * mcvL, "0.0") & "   (<=ring spacing/2)")
        Areas2 = Bf2 * mS.tweb + mRingWebD * mRingtw + mRingBf * mRingTf
        ' First moments are taken from the shell face away from the ring. The web starts at t and
        ' the flange at t plus the web depth, so Xbarshift is the composite centroid from that
        ' face.
        yA_shell = Bf2 * mS.tweb ^ 2 / 2
        yA_web = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb)
        yA_flange = mRingBf * mRingTf * (mS.tweb + mRingWebD + mRingTf / 2)
        Xbarshift = (yA_shell + yA_web + yA_flange) / Areas2
        Debug.Print("ring area = " & Areas2 & "   xbar = " & Xbarshift)
        Ix1 = Bf2 * mS.tweb ^ 3 / 12 + Bf2 * mS.tweb * (Xbarshift - mS.tweb / 2) ^ 2
        Ix2 = mRingtw * mRingWebD ^ 3 / 12
        Ix3 = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb - Xbarshift) ^ 2
        Ix4 = mRingBf * mRingTf ^ 3 / 12
        Ix5 = mRingBf * mRingTf * (mRingTf / 2 + mRingWebD + mS.tweb - Xbarshift) ^ 2
        Debug.Print("wall I = " & Format(Ix1, "0.00"))
        Debug.Print("web I = " & Format(Ix2 + Ix3, "0.00"))
        Debug.Print("flange I = " & Format(Ix4 + Ix5, "0.00"))
        mRingI = Ix1 + Ix2 + Ix3 + Ix4 + Ix5

        ' Required Ic = t*L*D^2*Fhe/(8E). External rings replace D with a diameter moved out by
        ' the centroid offset. For example, t = 1, L = 120, D = 48 and Fhe = 35.04 give about 41.8
        ' in^4.
        If UCase(mRingType) = "EXT" Then
            Dnew = mS.Depth - 2 * mS.tweb + 2 * Xbarshift
            mRingIreq = 1 / 8 * mS.tweb * (mRingSpacing) * Dnew ^ 2 * mFhe / mE_young
            Debug.Print("Dnew = " & Format(Dnew, "0.00"))
        Else
            mRingIreq = 1 / 8 * mS.tweb * (mRingSpacing) * mS.Depth ^ 2 * mFhe / mE_young
        End If
        AddCalcDetails("Ring I = " & Format(mRingI * mcvL ^ 4, "0.00E+00"))
        AddCalcDetails("Required ring Ic = " & Format(mRingIreq * mcvL ^ 4, "0.00E+00"))
        ' A value above 1 means the ring supplies less inertia than required.
        mIR20 = mRingIreq / mRingI
        AddCalcDetails("Ratio Ic/I (<=1?)  = " & Format(mIR20, "0.00"))
        If mIR20 > 99.99 Then mIR20 = 99.99
        'for hydrostatic end load
        Dim D_m2, Dc_m2, Ring_contr_area_m2, Weight_factor_gamma_steel_over_144_m2, Ring_Area_m2 As Double

        ' Multiplies the volumes below to give a weight.
        Weight_factor_gamma_steel_over_144_m2 = 0.291 ' in inch^3 (0.0281659 for SI metric kg/cm^3)

        ' Diameter of the web's mid-depth circle: outside the shell for external rings, inside for
        ' internal ones.
        If UCase(mRingType) = "EXT" Then
            D_m2 = mS.Depth + mRingWebD
        Else
            D_m2 = mS.Depth - mRingWebD
        End If
        Ring_contr_area_m2 = mRingWebD * mRingtw * mPi * D_m2 * Weight_factor_gamma_steel_over_144_m2
        ' Diameter of the flange's mid-thickness circle, on the same side as the web.
        If UCase(mRingType) = "EXT" Then
            Dc_m2 = mS.Depth + 2 * mRingWebD + mRingTf
        Else
            Dc_m2 = mS.Depth - 2 * mRingWebD - mRingTf
        End If
        Ring_Area_m2 = mRingTf * mRingBf * mPi * Dc_m2 * Weight_factor_gamma_steel_over_144_m2


        ' Web and flange volumes come from their cross-section areas times pi times their own
        ' diameters.
        mRingWeight = Ring_contr_area_m2 + Ring_Area_m2  'only one ring weight for API end hyro head force
        If mUnits = "US" Then
            AddCalcDetails("weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " lb" & vbCrLf)
        Else
            AddCalcDetails("weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " kg" & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Combined checks when hydrostatic pressure applies. It uses fh, Fhe and Fhc from Section3_2_5
    ''' and Fxc, Fxe, Fb and mSFx from Section3_2, so both must have run first.
    ''' </summary>
    Private Sub Section3_3_Hydro()
        'From Section3
        Dim fb_StarStar, Coef_fhe_div_fhc, Fxe_over_SFx, SFb_DofT_over_Db As Double
        Dim fxStar, Fhe_over_CFx, SFh As Double
        Dim StressIC, SFx, Tensile_test As Double

        ' Resultant bending stress of both axes, used in every check here.
        fb_StarStar = (mfbx ^ 2 + mfby ^ 2) ^ (1 / 2)

        AddCalcDetails("Section 3.3 Combined stresses for cylindrical members")

        'due to new wording eliminates .5 + 1.5 = 2.0
        If mAddHydroEndForce Then
            ' The optional end-force term is half the hoop stress, added to the axial stress in
            ' each interaction below.
            Coef_fhe_div_fhc = 1 / 2 * mfh
            AddCalcDetails("The end force (0.5*fh) is not applied.")
        Else
            Coef_fhe_div_fhc = 0
            AddCalcDetails("The end force (0.5*fh) is not applied. It is in the design axial load")
        End If
        AddCalcDetails("")

        ' Tension branch. The interaction is the sum ir1 + ir2 + ir3, which the caller must add
        ' itself.
        If mPax < 0 Then ' fa < 0 condition  ('tension')
            AddCalcDetails("3.3.3  Axial tension and hydrostatic pressure")
            AddCalcDetails("fb = " & Format(fb_StarStar * mcvF, "0.00") & "    fh = " & Format(mfh * mcvF, "0.00"))
            ' Safety factors are divided by AllowableSF. For example, AllowableSF = 1.333 gives
            ' SFx of about 1.25 and SFh of 1.5.
            SFx = 1.667 / mAllowSF
            SFh = 2 / mAllowSF
            SFb_DofT_over_Db = 0
            AddCalcDetails("SFx = " & Format(SFx, "0.00") & "    SFh = " & Format(SFh, "0.00"))

            'Equation 3.3.3-1
            StressIC = (-1 * mfac + fb_StarStar - Coef_fhe_div_fhc) * SFx / mFy
            ' A is the axial-plus-bending stress over Fy times SFx, with fa negated so tension
            ' adds. B is the hoop stress over Fhc times SFh.
            Tensile_test = mfh / mFhc * SFh
            mIR1 = StressIC ^ 2
            mIR2 = Tensile_test ^ 2
            mIR3 = 0.6 * Abs(StressIC) * Tensile_test
            AddCalcDetails("A = " & Format(StressIC, "0.00") & "    B = " & Format(Tensile_test, "0.00"))
            AddCalcDetails("(3.3.3-1)")
            AddCalcDetails(Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " + " & Format(mIR3, "0.00") & " = " & Format(mIR1 + mIR2 + mIR3, "0.00"))

        Else 'SD_Pax >=0
            'compression condition
            AddCalcDetails("3.3.4  Axial compression and hydrostatic pressure")

            AddCalcDetails("fb = " & Format(fb_StarStar * mcvF, "0.00") & "    fh = " & Format(mfh * mcvF, "0.00"))
            ' The compression axial factor comes from the slenderness-dependent mSFx found in
            ' Section3_2.
            SFx = mSFx / mAllowSF
            SFh = 2 / mAllowSF
            ' SFb = Fy/Fb, so ir5 reduces to fb/Fb.
            SFb_DofT_over_Db = mFy / mFbxAllow
            AddCalcDetails("SFx = " & Format(SFx, "0.00") & "    SFh = " & Format(SFh, "0.00") & "    SFb = " & Format(SFb_DofT_over_Db, "0.00") & vbCrLf)
            ' Axial check against the local buckling stress Fxc, including the optional end force.
            mIR4 = (mfac + Coef_fhe_div_fhc) * SFx / mFxc
            mIR5 = fb_StarStar / mFy * SFb_DofT_over_Db
            AddCalcDetails("(3.3.4-1)")
            AddCalcDetails(Format(mIR4, "0.00") & " + " & Format(mIR5, "0.00") & " = " & Format(mIR4 + mIR5, "0.00") & vbCrLf)

            AddCalcDetails("fa = " & Format(mfac * mcvF, "0.00") & "  0.5*fh = " & Format(Coef_fhe_div_fhc * mcvF, "0.00") & "  Fxc = " & Format(mFxc * mcvF, "0.00"))
            ' Hoop-only check: fh*SFh/Fhc.
            mIR6 = mfh * SFh / mFhc
            AddCalcDetails("(3.3.4-2)")
            AddCalcDetails(Format(mIR6, "0.00") & vbCrLf)
            ' Faa and Fha are the elastic buckling stresses divided by their safety factors. The
            ' 3.3.4-3 check runs only when the total axial-plus-bending stress exceeds half of
            ' Fha.
            Fxe_over_SFx = mFxe / SFx
            Fhe_over_CFx = mFhe / SFh
            fxStar = mfac + fb_StarStar + Coef_fhe_div_fhc
            If fxStar > Fhe_over_CFx / 2 Then
                mIR7 = (fxStar - Fhe_over_CFx / 2) / (Fxe_over_SFx - Fhe_over_CFx / 2)
                mIR8 = (mfh / Fhe_over_CFx) ^ 2
                AddCalcDetails("(3.3.4-3), fx > 0.5 Fha")
                AddCalcDetails("Faa = " & Format(Fxe_over_SFx * mcvF, "0.00") & "   Fha = " & Format((Fhe_over_CFx) * mcvF, "0.00"))
                AddCalcDetails("fx = " & Format(fxStar * mcvF, "0.00"))
                AddCalcDetails(Format(mIR7, "0.00") & " + " & Format(mIR8, "0.00") & " = " & Format(mIR7 + mIR8, "0.00") & vbCrLf)
            End If
            '*******************Now the code for checking equation 3.3.3-1 for CYL ************************************

            If fb_StarStar > Abs(mfac) + Coef_fhe_div_fhc Then
                ' When bending exceeds the axial compression plus end force, the net face is in
                ' tension, so the tension interaction is also evaluated with fa subtracted.
                StressIC = (fb_StarStar - mfac - Coef_fhe_div_fhc) * SFx / mFy
                Tensile_test = mfh / mFhc * SFh
                mIR1 = StressIC ^ 2
                mIR2 = Tensile_test ^ 2
                mIR3 = 0.6 * Abs(StressIC) * Tensile_test
                AddCalcDetails("fb > fa + 0.5 fh, check 3.3.3-1 and 3.3.4-1")
                AddCalcDetails("A = " & Format(StressIC, "0.00") & "    B = " & Format(Tensile_test, "0.00"))
                AddCalcDetails("(3.3.3-1)")
                AddCalcDetails(Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " + " & Format(mIR3, "0.00") & " = " & Format(mIR1 + mIR2 + mIR3, "0.00") & vbCrLf)
            Else
                AddCalcDetails("fb < fa + 0.5 fh, check of 3.3.3-1 not required")
            End If
        End If

        ' This route caps at 99, while the other checks cap at 99.99. Values are capped after
        ' being logged.
        If mIR1 > 99 Then mIR1 = 99
        If mIR2 > 99 Then mIR2 = 99
        If mIR3 > 99 Then mIR3 = 99
        If mIR4 > 99 Then mIR4 = 99
        If mIR5 > 99 Then mIR5 = 99
        If mIR6 > 99 Then mIR6 = 99
        If mIR7 > 99 Then mIR7 = 99
        If mIR8 > 99 Then mIR8 = 99
    End Sub

    ''' <summary>
    ''' Wraps the text in a cMessage and adds it to the warnings collection.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        Dim w As New cMessage
        w.Message = wng
        mcWarnings.Add(w)
    End Sub
    ''' <summary>
    ''' Same as AddWarning, but for the errors collection read through ErrorsCollection.
    ''' </summary>
    Private Sub AddError(ByRef e As String)
        Dim er As New cMessage
        er.Message = e
        mcErrors.Add(er)
    End Sub
End Class
