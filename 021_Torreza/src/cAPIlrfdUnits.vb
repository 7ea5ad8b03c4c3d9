''' <summary>
''' Checks a tubular member under factored axial load, bending, shear and, optionally, external
''' hydrostatic pressure, and reports interaction ratios for each check. Write-only properties store
''' the section, yield stress, loads, lengths, moment factors, wave data and ring sizes in fields.
''' Codecheck then runs the section-capacity steps (tension, local and column buckling, bending,
''' shear) before the combined checks, because those checks read the capacities, slenderness values
''' and stresses the earlier steps leave in the shared fields. The combined checks run either
''' without pressure (Section_D_3) or, when ApplyAPIhydrostatic is set, after the pressure,
''' hoop-buckling and ring steps (Section_D_3_Hydro). Every step appends lines to
''' CalculationDetails, and results are read back through read-only properties scaled by the unit
''' factors that InputUnits chooses.
''' </summary>
Class cAPIlrfdUnits
    'Version 1.1.2011.06.08
    'On 8 June 2011 this code was converted from version 1.0
    'to trap 99.99 in the element IRs
    '------------------------------------------------------
    'Tubes and rings. From API code cl4. 
    'latest version as per code:
    'API RP 2 A - LRFD Supplement: 1st Ed., July 1, 2000
    'Paragraphs 3.2.2, 3.2.3, 3.2.4, 3.2.5 : Axial, bending, shear and combined.
    'Uses AWS formulae to calc local stress & bucking stress
    'Unstiffened shell subjected to ext pressure (hoop buckling) 3 equations
    'Combined equations for unstiffened shells under axial,bending & hydrostatic loading.
    'Note !!!  Difference with 1st Edition to 2nd Edn. Here is to hoop buckling:
    'Uses different equn for Fhe for Compact, intermediate, non-compact sections.
    '-----------------------------------------------------------------------------
    'March 2003. TERM Version 2 update. These changes are added here:
    '1. Resistance factors changed to 2003 code from 1993 code.
    '2. Permissable moment from rings based on Fhe not Fhc.

    'TERM version 4. June 2005
    '0. Change over from 500 version to TERM version.

#Region " Tube class variables "
    ''' <summary>
    ''' Codecheck divides by its Area, Zxx, Zyy, Depth, tweb, rxx and ryy, so Section has to be
    ''' assigned before Codecheck runs.
    ''' </summary>
    Private mS As cSectionProperties
    ''' <summary>
    ''' Setters store values as given and the formulas use E = 29000 with the fixed constants 17400,
    ''' 27000 and 232000, so stresses are taken as ksi and lengths as inches; the unit factors scale
    ''' reported values only.
    ''' </summary>
    Private mFy, mCmx, mCb, mCmy, mLcolx, mLb, mLcoly As Single
    ''' <summary>
    ''' A positive mPu is compression and a negative one is tension: the sign of mPu (or of mfa =
    ''' mPu / Area) picks the tension or compression branch of the combined checks.
    ''' </summary>
    Private mMuy, mPu, mMux, mVuy As Double
    ''' <summary>
    ''' All four are in inches per their setters; mMemberDepth is the static head at the member, and
    ''' a wave length of zero or less drops the wave term.
    ''' </summary>
    Private mWaveL, mWaveH, mSWD, mMemberDepth As Single
    ''' <summary>
    ''' "EXT", in any letter case, selects the exterior-flange ring formulas; any other value,
    ''' including Nothing, takes the other branch.
    ''' </summary>
    Private mRingType As String
    ''' <summary>
    ''' Zero or less makes the hoop-buckling step treat the shell as unstiffened; a positive value
    ''' also caps the effective shell width in the ring design.
    ''' </summary>
    Private mRingSpacing As Single 'Distance between rings
    Private mRingtw, mRingWebD, mRingTf, mRingBf As Single
    ''' <summary>
    ''' mApplyAPIhydro chooses the pressure path in Codecheck; mAddHydroEndForce adds half the hoop
    ''' stress to the axial stress in the pressure checks.
    ''' </summary>
    Private mApplyAPIhydro, mAddHydroEndForce As Boolean
    ''' <summary>
    ''' 29000 ksi is the steel modulus in the kip and inch system the formulas assume.
    ''' </summary>
    Private Const mE_Young As Double = 29000
    Private Const mGshear As Double = 11200
    Private Const mPi As Double = 3.14159265

    'Design resistance factors from code:
    Private mPhi_t As Single = 0.95, mPhi_c As Single = 0.85, mPhi_b As Single = 0.95, mPhi_v As Single = 0.95, mPhi_h As Single = 0.8

    'Element interaction ratios (IRs) from code section numbers D.3
    Private mFvn, mFcn_min, mFcnx, mFcny, mFbn As Double
    ''' <summary>
    ''' Filled by Section_D_2: mfat = phi_t * Fy, mFxe = 17400 * t / D, mFxc = Fy reduced when D/t
    ''' &gt; 60.
    ''' </summary>
    Private mfat, mFxe, mFxc As Double
    ''' <summary>
    ''' Set by Section_D_2 and read again by eqn_D_3_2_1; a value of zero makes the amplification
    ''' factor there zero.
    ''' </summary>
    Private mLambdaX, mLambdaY As Double
    ''' <summary>
    ''' Member stresses in ksi: axial, bending about each axis, shear on half the area, and the hoop
    ''' stress from pressure.
    ''' </summary>
    Private mFv, mfbx, mfa, mfby, mfh As Double
    'Moment capacities:
    Private mMnx_cap, mMnx, mMny, mMny_cap As Double

    ''' <summary>
    ''' Capacities already multiplied by their resistance factor, in kips.
    ''' </summary>
    Private mPnx_cap, mPnt_cap, mPny_cap As Double
    Private mPx_cap_axial, mPy_cap_axial As Double
    ''' <summary>
    ''' mFhe and mFhc come from Section_D_2_5_2 and are only set on the pressure path; mHz is the
    ''' design head in inches.
    ''' </summary>
    Private mVn, mVn_cap, mFhc, mFhe, mHz As Double
    ''' <summary>
    ''' Moments of inertia in in^4 of the ring with its shell strip, actual and required.
    ''' </summary>
    Private mRingI, mRingIreq As Single
    ''' <summary>
    ''' Assigned only in the tension branch of Section_D_3_Hydro.
    ''' </summary>
    Private mA_negative As Boolean, mRingWeight As Single
    ''' <summary>
    ''' What each ratio holds depends on the branch: tension uses IR1 to IR4, compression IR1 to
    ''' IR6, the pressure check also IR7 and IR8, shear IR10 and rings IR20. A ratio that the branch
    ''' taken does not assign keeps the value it had before.
    ''' </summary>
    Private mIR3, mIR1, mIR2, mIR4, mIR10, mIR7, mIR5, mIR6, mIR8, mIR20 As Single
    ''' <summary>
    ''' Equation labels written into the report; mCalcDetails is the running text that
    ''' AddCalcDetails extends.
    ''' </summary>
    Private mFcy_eqn, mFby_eqn, mFb_eqn, mFcx_eqn, mVn_eqn, mCalcDetails As String
    ''' <summary>
    ''' Set by eqn_D_3_2_1 when fa / (phi_c * Fe) reaches 1 about that axis, which replaces the
    ''' amplified bending stress with a fixed 99.
    ''' </summary>
    Private mfac_Fey_warn, mfac_Fex_warn As Boolean

    Private mTitle As String
    ''' <summary>
    ''' Each entry is a cMessage; the collections are created once per instance and nothing in the
    ''' class removes entries.
    ''' </summary>
    Private mcErrors As New Collection
    Private mcWarnings As New Collection
#End Region

#Region " New and destroy "
    ''' <summary>
    ''' Sets the title that Codecheck writes as the first report line.
    ''' </summary>
    Private Sub Class_Initialize_Renamed()
        'Return code check details:
        mTitle = "Code check to API RP 2A-LRFD : 1st Ed, 1993/2003"
    End Sub
    ''' <summary>
    ''' Runs the base constructor and then the initializer that sets the title.
    ''' </summary>
    Public Sub New()
        MyBase.New()


        Class_Initialize_Renamed()
    End Sub
    Private Sub Class_Terminate_Renamed()

    End Sub
#End Region

    '-----------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------
#Region " Conversion of units variables "
    ''' <summary>
    ''' Upper-case unit code kept for the report header; "US" keeps every factor at 1.
    ''' </summary>
    Private mUnits As String
    ''' <summary>
    ''' Each cv factor multiplies an internal kip, inch or ksi value on output; the inputs are never
    ''' divided by them.
    ''' </summary>
    Private mcvL As Single = 1 'converstion factor for length
    ''' <summary>
    ''' 0.0833 is 1/12, turning a head in inches into feet for the US report.
    ''' </summary>
    Private mcvLhyd As Single = 0.083333336 'converstion factor for hydro length factor for metric
    Private mcvA As Single = 1 'converstion factor for sq length (area)
    Private mcvP As Single = 1 'converstion factor for force (newtons)
    Private mcvF As Single = 1 'converstion factor for stress (mega Pa)
    Private mcvM As Single = 1 'converstion factor for bending moment(KN-m )
    ''' <summary>
    ''' Stays 1 for US (pounds); the metric branch sets 0.454, and the ring report prints "kg" when
    ''' it is not 1.
    ''' </summary>
    Private mcvW As Single = 1 'converstion factor for Weight (kgs)
    ''' <summary>
    ''' Unit labels printed next to reported values; these defaults match the US branch.
    ''' </summary>
    Private mUnitLength As String = "in"
    Private mUnitHydroLength As String = "ft"
    Private mUnitPressure As String = "ksi"
#End Region

    ''' <summary>
    ''' Report heading for this check.
    ''' </summary>
    Public ReadOnly Property title() As String
        Get
            Return mTitle
        End Get
    End Property
    ''' <summary>
    ''' Holds a reference to the caller's section object; its properties are read when Codecheck
    ''' runs.
    ''' </summary>
    Public WriteOnly Property Section() As cSectionProperties
        Set(ByVal Value As cSectionProperties)
            mS = Value
        End Set
    End Property

    ''' <summary>
    ''' Any value other than "US" in any case, including an empty string, takes the metric branch.
    ''' The factors come from cCodeUnitConvert and change only getters and report text, not the
    ''' stored inputs or the check itself.
    ''' </summary>
    Public WriteOnly Property InputUnits() As String
        Set(ByVal value As String)
            ' Upper-cased here so the report header and the Select compare the same text.
            mUnits = UCase(value)

            Dim c As New cCodeUnitConvert

            Select Case UCase(mUnits)
                Case "US"
                    mcvL = 1
                    mcvA = 1
                    mcvP = 1
                    mcvF = 1
                    mcvM = 1
                    mcvW = 1

                    ' Same inch-to-foot factor as the field default, so switching from metric back
                    ' to US restores it.
                    mcvLhyd = 0.083333336F
                    mUnitLength = "in"
                    mUnitHydroLength = "ft"
                    mUnitPressure = "ksi"
                Case Else
                    mcvL = c.inch_mm
                    mcvA = c.inch2_mm2
                    mcvP = c.kip_kN
                    mcvF = c.ksi_MPa
                    mcvM = c.kipin_kNm
                    mcvLhyd = c.inch_metre
                    ' Approximate kilograms per pound, applied to the ring weight computed in
                    ' pounds.
                    mcvW = 0.454
                    mUnitLength = "mm"
                    mUnitHydroLength = "m"
                    mUnitPressure = "MPa"
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Returned in ksi without mcvF, unlike the stress getters.
    ''' </summary>
    Public ReadOnly Property YoungsModulus() As Double
        Get
            Return mE_Young
        End Get
    End Property
    ''' <summary>
    ''' Get scales by mcvF but Set stores the raw value; with metric factors, setting 50 reads back
    ''' as 50 * ksi_MPa.
    ''' </summary>
    Public Property Fy() As Single
        Get
            Return mFy * mcvF
        End Get
        Set(ByVal Value As Single)
            mFy = Value
        End Set
    End Property
    ''' <summary>
    ''' Sign selects the branch: a positive value is compression and a negative one is tension, in
    ''' kips.
    ''' </summary>
    Public WriteOnly Property Pu() As Double
        Set(ByVal Value As Double)
            mPu = Value
        End Set
    End Property
    ''' <summary>
    ''' Moment about x in kip-in; divided by Zxx to give fbx.
    ''' </summary>
    Public WriteOnly Property Muxx() As Double
        Set(ByVal Value As Double)
            mMux = Value
        End Set
    End Property
    Public WriteOnly Property Muyy() As Double
        Set(ByVal Value As Double)
            mMuy = Value
        End Set
    End Property
    ''' <summary>
    ''' Factored shear in kips, checked against half the gross area in Section_D_2_4.
    ''' </summary>
    Public WriteOnly Property Vu() As Double
        Set(ByVal Value As Double)
            mVuy = Value
        End Set
    End Property
    ''' <summary>
    ''' When True the pressure checks add 0.5 * fh to the axial stress; when False the report states
    ''' that the axial load already includes the end force.
    ''' </summary>
    Public WriteOnly Property AddHydrostaticEndForce() As Boolean
        Set(ByVal Value As Boolean)
            mAddHydroEndForce = Value
        End Set
    End Property
    ''' <summary>
    ''' Selects the hydrostatic path in Codecheck: pressure, hoop buckling, rings and then the
    ''' pressure interaction checks.
    ''' </summary>
    Public WriteOnly Property ApplyAPIhydrostatic() As Boolean
        Set(ByVal Value As Boolean)
            mApplyAPIhydro = Value
        End Set
    End Property
    ''' <summary>
    ''' A value of zero or less removes the wave term, leaving the head equal to the member depth.
    ''' </summary>
    Public WriteOnly Property WaveLength() As Single
        Set(ByVal Value As Single)
            mWaveL = Value  'input in inch
        End Set
    End Property
    Public WriteOnly Property WaveHeight() As Single
        Set(ByVal Value As Single)
            mWaveH = Value  'input in inch
        End Set
    End Property
    Public WriteOnly Property StillWaterDepth() As Single
        Set(ByVal Value As Single)
            mSWD = Value    'input in inch
        End Set
    End Property
    Public WriteOnly Property MemberDepth() As Single
        Set(ByVal Value As Single)
            mMemberDepth = Value    'input in inch
        End Set
    End Property
    ''' <summary>
    ''' Zero or less means no ring stiffeners for hoop buckling.
    ''' </summary>
    Public WriteOnly Property RingSpacing() As Single
        Set(ByVal Value As Single)
            mRingSpacing = Value 'input in inch
        End Set
    End Property
    Public WriteOnly Property RingType() As String
        Set(ByVal Value As String)
            mRingType = Value
        End Set
    End Property
    ''' <summary>
    ''' Ring design runs only when this web thickness and RingWebD are both above zero.
    ''' </summary>
    Public WriteOnly Property RingWebT() As Single
        Set(ByVal value As Single)
            mRingtw = value
        End Set
    End Property
    Public WriteOnly Property RingWebD() As Single
        Set(ByVal value As Single)
            mRingWebD = value
        End Set
    End Property
    Public WriteOnly Property RingFlangeT() As Single
        Set(ByVal value As Single)
            mRingTf = value
        End Set
    End Property
    Public WriteOnly Property RingFlangeB() As Single
        Set(ByVal value As Single)
            mRingBf = value
        End Set
    End Property
    Public WriteOnly Property Lb() As Single
        Set(ByVal value As Single)
            mLb = value
        End Set
    End Property
    ''' <summary>
    ''' Effective length for buckling about x, used in mLambdaX; RingFlangeB and RingFlangeT add to
    ''' the ring only when the web check above passes.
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
    Public WriteOnly Property Cb() As Single
        Set(ByVal value As Single)
            mCb = value
        End Set
    End Property
    ''' <summary>
    ''' Reduction factor that multiplies fbx before amplification in eqn_D_3_2_1.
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
    ''' Axial stress fa = Pu / Area, positive in compression, scaled to output units.
    ''' </summary>
    Public ReadOnly Property faxActual() As Double
        Get
            Return mfa * mcvF
        End Get
    End Property
    Public ReadOnly Property FbxActual() As Double
        Get
            Return mfbx * mcvF
        End Get
    End Property
    Public ReadOnly Property FbyActual() As Double
        Get
            Return mfby * mcvF
        End Get
    End Property
    Public ReadOnly Property fvActual() As Double
        Get
            Return mFv * mcvF
        End Get
    End Property
    Public ReadOnly Property FhActual() As Double
        Get
            Return mfh * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Head is held in inches; mcvLhyd reports it in feet (US) or metres.
    ''' </summary>
    Public ReadOnly Property Headz() As Double
        Get
            Return mHz * mcvLhyd
        End Get
    End Property
    ''' <summary>
    ''' Nominal column buckling stresses about each axis; the smaller one drives IR1.
    ''' </summary>
    Public ReadOnly Property Fcnx() As Double
        Get
            Return mFcnx * mcvF
        End Get
    End Property
    Public ReadOnly Property Fcny() As Double
        Get
            Return mFcny * mcvF
        End Get
    End Property
    Public ReadOnly Property Fbn() As Double
        Get
            Return mFbn * mcvF
        End Get
    End Property
    Public ReadOnly Property Fvn() As Double
        Get
            Return mFvn * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Local buckling stresses from Section_D_2; Fxc can also come from the D/t reduction.
    ''' </summary>
    Public ReadOnly Property Fxe() As Double
        Get
            Return mFxe * mcvF
        End Get
    End Property
    Public ReadOnly Property Fxc() As Double
        Get
            Return mFxc * mcvF
        End Get
    End Property
    ''' <summary>
    ''' Resistance factors are unitless and returned unscaled.
    ''' </summary>
    Public ReadOnly Property Phi_t() As Single
        Get
            Return mPhi_t
        End Get
    End Property
    Public ReadOnly Property Phi_c() As Single
        Get
            Return mPhi_c
        End Get
    End Property
    Public ReadOnly Property Phi_b() As Single
        Get
            Return mPhi_b
        End Get
    End Property
    Public ReadOnly Property Phi_v() As Single
        Get
            Return mPhi_v
        End Get
    End Property
    Public ReadOnly Property Phi_h() As Single
        Get
            Return mPhi_h
        End Get
    End Property
    ''' <summary>
    ''' Forces scale by mcvP; the moment capacities below scale by mcvM.
    ''' </summary>
    Public ReadOnly Property Vn_cap() As Double
        Get
            Return mVn_cap * mcvP
        End Get
    End Property
    Public ReadOnly Property Pnx_cap() As Double
        Get
            Return mPnx_cap * mcvP
        End Get
    End Property
    Public ReadOnly Property Pny_cap() As Double
        Get
            Return mPny_cap * mcvP
        End Get
    End Property
    Public ReadOnly Property Pnt_cap() As Double
        Get
            Return mPnt_cap * mcvP
        End Get
    End Property
    ''' <summary>
    ''' Same values as Pnx_cap and Pny_cap, copied in Section_D_2.
    ''' </summary>
    Public ReadOnly Property Px_cap_axial() As Double
        Get
            Return mPx_cap_axial * mcvP
        End Get
    End Property
    Public ReadOnly Property Py_cap_axial() As Double
        Get
            Return mPy_cap_axial * mcvP
        End Get
    End Property
    Public ReadOnly Property Mnx_cap() As Double
        Get
            Return mMnx_cap * mcvM
        End Get
    End Property
    ''' <summary>
    ''' Equal to Mnx_cap, because Section_D_2 sets mMny = mMnx.
    ''' </summary>
    Public ReadOnly Property Mny_cap() As Double
        Get
            Return mMny_cap * mcvM
        End Get
    End Property
    ''' <summary>
    ''' Returns the class's own collection object, so callers see later additions.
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
    Public ReadOnly Property Fb_eqn() As String
        Get
            Return mFb_eqn
        End Get
    End Property
    Public ReadOnly Property Fby_eqn() As String
        Get
            Return mFby_eqn
        End Get
    End Property
    Public ReadOnly Property Fcx_eqn() As String
        Get
            Return mFcx_eqn
        End Get
    End Property
    Public ReadOnly Property Fcy_eqn() As String
        Get
            Return mFcy_eqn
        End Get
    End Property
    ''' <summary>
    ''' Section_D_2_4 sets this to an empty string.
    ''' </summary>
    Public ReadOnly Property Vn_eqn() As String
        Get
            Return mVn_eqn
        End Get
    End Property
    ''' <summary>
    ''' Ring weight in pounds times mcvW; it stays at its last value if the ring step did not run.
    ''' </summary>
    Public ReadOnly Property RingWeight() As Single
        Get
            Return mRingWeight * mcvW
        End Get
    End Property
    ''' <summary>
    ''' Interaction ratios are unitless and capped at 99.99 or 99 by the step that sets them.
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
    Public ReadOnly Property ir20() As Single
        Get
            Return mIR20
        End Get
    End Property


    ''' <summary>
    ''' True when the tension-plus-pressure check took the (D.3.4-1) form.
    ''' </summary>
    Public ReadOnly Property D_3_3_1_A_negative() As Boolean
        Get
            Return mA_negative
        End Get
    End Property
    ''' <summary>
    ''' Text built up by AddCalcDetails; it is never cleared, so a second Codecheck on the same
    ''' object appends a second report.
    ''' </summary>
    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    Public Sub Codecheck()
        'Code checks are in here:
        'Ai flag does the interaction equations use the hydro end stress (flag = Yes) or just fc (=No)
        '1. chk the cross-section for compactness

        AddCalcDetails(mTitle)
        ' Header block of the report: units, loads scaled for output and resistance factors.
        AddCalcDetails("Units are: " & mUnits)
        AddCalcDetails("Design loads")
        AddCalcDetails("Pu = " & Format(mPu * mcvP, "0.00"))
        AddCalcDetails("Mux = " & Format(mMux * mcvM, "0.00"))
        AddCalcDetails("Muy = " & Format(mMuy * mcvM, "0.00"))
        AddCalcDetails("Vu = " & Format(mVuy * mcvP, "0.00"))
        AddCalcDetails("Section = " & mS.ID & "  Fy=" & Format(mFy * mcvF, "0"))
        AddCalcDetails("")
        AddCalcDetails("Resistance factors")
        AddCalcDetails(Chr(248) & "t = " & mPhi_t & "   " & Chr(248) & "c = " & mPhi_c & "   " & Chr(248) & "b = " & mPhi_b & "   " & Chr(248) & "v = " & mPhi_v & "    " & Chr(248) & "h = " & mPhi_h)
        AddCalcDetails("")

        AddCalcDetails("Member stresses for design loads")
        ' Example: Pu = 100 kips on Area = 20 in^2 gives fa = 5 ksi; a negative Pu gives a
        ' negative fa.
        mfa = mPu / mS.Area
        ' Mnx is later Fbn * Zxx, so fbx / Fbn equals Mux / Mnx.
        mfbx = mMux / mS.Zxx
        mfby = mMuy / mS.Zyy

        AddCalcDetails("fc  = " & Format(mfa * mcvF, "0.00"))
        AddCalcDetails("fby = " & Format(mfby * mcvF, "0.00"))
        AddCalcDetails("fbz = " & Format(mfbx * mcvF, "0.00") & vbCrLf)

        ' Has to run first: it sets mFbn, mMnx, mFxe, mFxc, mFcn_min and the slenderness values
        ' that every later step reads.
        Section_D_2()
        ' Factored moment capacities; the y value equals the x value because mMny copies mMnx.
        mMnx_cap = mPhi_b * mMnx
        mMny_cap = mPhi_b * mMny
        Section_D_2_4()
        ' Section_D_2_5 sets mfh, mFhe and mFhc, which Section_D_3_Hydro divides by, so it must
        ' come first.
        If mApplyAPIhydro Then
            Section_D_2_5()
            Section_D_3_Hydro()
        Else
            Section_D_3()
        End If

    End Sub

#Region " D.2, member capacities "
    ''' <summary>
    ''' Shear on an area equal to half the gross area at Fy / sqrt(3). Example: Area 20, Fy 50 gives
    ''' Aw 10, Fvn 28.87, Vn 288.7 and capacity 274.3; Vu 50 gives IR10 = 0.18.
    ''' </summary>
    Private Sub Section_D_2_4()
        'Tension, Compression, bending
        'Section 3.2.1 : Shear
        Dim Aw As Single
        Aw = 0.5 * mS.Area 'from AISC 13th edn
        '//--------------------------------
        '// D.2 strength of sections, tubes
        '//--------------------------------
        '// Section area of web and design
        '// shear strength, Vn
        AddCalcDetails("D.2.4 Shear")
        mFvn = mFy / Math.Sqrt(3)
        mFv = mVuy / Aw
        mVn = mFvn * Aw
        'Capacity:
        mVn_cap = mVn * mPhi_v
        mVn_eqn = ""
        ' A zero Vn (zero Fy or area) is reported as 99.99 rather than dividing by zero.
        If mVn = 0 Then
            mIR10 = 99.99
        Else
            mIR10 = mVuy / mVn_cap
        End If
        AddCalcDetails("Av = " & Format(Aw * mcvA, "0.00") & "      fv = " & Format(mFv * mcvF, "0.00") & "    Fv = " & Format(mFvn * mcvF, "0.00"))
        AddCalcDetails("fv/" & Chr(248) & "Fv = " & Format(mIR10, "0.00") & vbCrLf)
        ' Capped after printing, so the report shows the uncapped ratio.
        If mIR10 > 99.99 Then
            mIR10 = 99.99
        End If
    End Sub
    ''' <summary>
    ''' Tension capacity, local buckling, column buckling about both axes and bending strength, all
    ''' in ksi and kips, left in fields for the combined checks.
    ''' </summary>
    Private Sub Section_D_2()
        Dim Fc As Double
        Dim Fallow, Flocal As Double
        '// D2. Allowable tensile stress on net section
        '// tubes need to stiffen the load introduction point
        mfat = mPhi_t * mFy
        ' Example: Fy 50, Area 20 gives 0.95 * 50 * 20 = 950 kips.
        mPnt_cap = mPhi_t * mFy * mS.Area
        AddCalcDetails("D.2.1  Axial tension")
        AddCalcDetails("Ft = " & Format(mfat * mcvF, "0.00"))
        AddCalcDetails(Chr(248) & "Ptension = " & Format(mPnt_cap * mcvP, "0.00") & vbCrLf)

        AddCalcDetails("D2.2 Axial compression")
        ' Example: D/t = 50 gives Fxe = 17400 / 50 = 348 ksi.
        mFxe = 17400 * mS.tweb / mS.Depth
        ' Reduction for thin walls. Example: D/t = 81, so 81^0.25 = 3 and Fxc = Fy * (1.64 - 0.69)
        ' = 0.95 Fy.
        If mS.Depth / mS.tweb > 60 Then
            mFxc = mFy * (1.64 - 0.23 * (mS.Depth / mS.tweb) ^ 0.25)
        Else
            mFxc = mFy
        End If
        ' The lower of the two local stresses stands in for Fy in the column formulas and the
        ' Euler stress of eqn_D_3_2_1.
        If mFxe < mFxc Then Fc = mFxe Else Fc = mFxc
        AddCalcDetails("D2.2.2  Fxe = " & Format(mFxe * mcvF, "0.00") & "    Fxc = " & Format(mFxc * mcvF, "0.00"))
        AddCalcDetails("Fy used in D2.2.1 = " & Format(Fc * mcvF, "0.00") & vbCrLf)

        ' lambda = KL / (pi r) * sqrt(Fc / E). Example: L 240, r 10, Fc 50 gives 7.64 * 0.0415 =
        ' 0.317, so Fcnx = (1 - 0.025) * 50 = 48.7 ksi.
        mLambdaX = mLcolx / (mPi * mS.rxx) * (Fc / mE_Young) ^ 0.5
        ' Both formulas give 0.5 Fc at lambda = sqrt(2), so the curve is continuous at the switch.
        If mLambdaX < Math.Sqrt(2) Then
            mFcnx = (1.0 - 0.25 * (mLambdaX ^ 2)) * Fc
            mFcx_eqn = "(D.2.2-2a)"
        Else
            mFcnx = (1 / (mLambdaX ^ 2)) * Fc
            mFcx_eqn = "(D.2.2-2b)"
        End If

        mLambdaY = mLcoly / (mPi * mS.ryy) * (Fc / mE_Young) ^ 0.5
        If mLambdaY < Math.Sqrt(2) Then
            mFcny = (1.0 - 0.25 * (mLambdaY ^ 2)) * Fc
            mFcy_eqn = "(D.2.2-2a)"
        Else
            mFcny = (1 / (mLambdaY ^ 2)) * Fc
            mFcy_eqn = "(D.2.2-2b)"
        End If
        AddCalcDetails("LambdaX = " & Format(mLambdaX, "0.00") & "    LambdaY = " & Format(mLambdaY, "0.00"))
        AddCalcDetails("Fcnx = " & Format(mFcnx * mcvF, "0.00") & "   Fcny = " & Format(mFcny * mcvF, "0.00"))
        ' The weaker axis controls the axial ratio IR1 in eqn_D_3_2_1.
        If mFcnx < mFcny Then
            mFcn_min = mFcnx
        Else
            mFcn_min = mFcny
        End If
        mPnx_cap = mPhi_c * mFcnx * mS.Area
        mPny_cap = mPhi_c * mFcny * mS.Area
        mPx_cap_axial = mPnx_cap
        mPy_cap_axial = mPny_cap
        AddCalcDetails(Chr(248) & "Pcnx = " & Format(mPnx_cap * mcvP, "0.00") & "   " & Chr(248) & "Pcny = " & Format(mPny_cap * mcvP, "0.00"))
        AddCalcDetails("")
        '//-----------------------------
        'Bending. these are obtained from codecheck.cl4
        AddCalcDetails("D.2.3 Bending")
        ' Limits scale with 1/Fy: at Fy 50 they are D/t 30 and 60, then 300. At D/t 30, equation b
        ' gives 1.13 - 2.58 * 50 * 30 / 29000 = 0.997, close to equation a.
        If mS.Depth / mS.tweb < 1500 / mFy Then
            mFbn = mS.Sxx / mS.Zxx * mFy
            mFb_eqn = "(D.2.3-2a)"
        ElseIf mS.Depth / mS.tweb <= 3000 / mFy Then
            mFbn = (1.13 - 2.58 * mFy * mS.Depth / (mE_Young * mS.tweb)) * mS.Sxx / mS.Zxx * mFy
            mFb_eqn = "(D.2.3-2b)"
        ElseIf mS.Depth / mS.tweb <= 300 Then
            mFbn = (0.94 - 0.76 * mFy * mS.Depth / (mE_Young * mS.tweb)) * mS.Sxx / mS.Zxx * mFy
            mFb_eqn = "(D.2.3-2c)"
        Else
            ' Beyond D/t 300 a modal message is shown and no bending equation is chosen.
            MsgBox("D/t > 300. Cannot use this section.", MsgBoxStyle.OkOnly, "ERROR")
        End If
        ' Allowable compressive stress
        Fallow = mPhi_b * mFbn
        Flocal = Fallow
        ' With equation a, Fbn * Zxx = Sxx * Fy, so Mnx is the elastic moment.
        mMnx = mFbn * mS.Zxx 'Nominal M for x-x axis
        ' A round tube has the same strength about both axes.
        mMny = mMnx
        AddCalcDetails("D/t = " & Format(mS.Depth / mS.tweb, "0.00"))
        ' Prints D/t times Fy so it can be compared directly with 1500 and 3000.
        AddCalcDetails("D/t = " & Format(mS.Depth / mS.tweb * mFy, "0") & "/Fy")
        AddCalcDetails("use eq. " & mFb_eqn)
        AddCalcDetails("Fbn = " & Format(mFbn * mcvF, "0.00") & vbCrLf)

    End Sub
    ''' <summary>
    ''' Combined checks without pressure; the sign of fa picks tension or compression. In tension,
    ''' IR4 = 1 - cos(pi/2 * IR1) + IR3. Example: IR1 0.5 gives IR2 0.707; with IR3 0.4, IR4 =
    ''' 0.693.
    ''' </summary>
    Public Sub Section_D_3()
        Dim Fex, Fey As Double
        'if fa is -ve the use:
        '                                           2               2(neta)
        '                                          fx              fb
        '                                      (D.3.3-1)   (-ve)(---------)  +(-----------)  <= 1.0
        '                                                      0           0
        '                                                     0.85(Fy)    0.8(Fb)
        '                If fa is +ve then use:
        '
        '                                          fx -0.5(0.8 Fhe)       2(neta)              fh
        '                                      (D.3.4-1)   (-------------------------------)              (+ve. -ve)  + (-------------)  <= 1.0
        '                                                             0.85 Fxe-0.5(0.8Fhe)                               0.8(Fhe)
        '                                       
        '                                                          
        If mfa < 0 Then
            AddCalcDetails("D.3.1, Combined axial tension and bending")
            ' The sign flip makes the tension ratio positive.
            mIR1 = -1 * mfa / (mPhi_t * mFy)
            mIR2 = Math.Cos(mPi / 2 * mIR1)
            ' Bending about x and y combines as a vector, since a round section bends the same in
            ' any direction.
            mIR3 = Math.Sqrt(mfbx ^ 2 + mfby ^ 2) / (mPhi_b * mFbn)
            mIR4 = 1 - mIR2 + mIR3
            AddCalcDetails("(D.2.1-1)   tension")
            AddCalcDetails(" ft/" & Chr(248) & "t.Fy =" & Format(mIR1, "0.00"))
            AddCalcDetails("(D.3.1-1)   tension")
            AddCalcDetails("1-" & Format(mIR2, "0.00") & "+" & Format(mIR3, "0.00") & "=" & Format(mIR4, "0.00"))

            ' Ratios are capped only after being printed.
            If mIR1 > 99.99 Then
                mIR1 = 99.99
            End If
            If mIR2 > 99.99 Then
                mIR2 = 99.99
            End If
            If mIR3 > 99.99 Then
                mIR3 = 99.99
            End If
            If mIR4 > 99.99 Then
                mIR4 = 99.99
            End If
        Else
            AddCalcDetails("D.3.2 Compression and bending")
            'Capacities Fcn
            'member under compressive axial load:
            'API says use 5.3.2.1 if under pure axial load only or axial + bending load
            eqn_D_3_2_1(Fex, Fey)
            ' Called without fh_end, so no pressure end stress is added here.
            eqn_D_3_2_2()
            eqn_D_3_2_3()
            ' The x value is printed under the label "Fez".
            AddCalcDetails("Fey  = " & Format(Fey, "0.00") & "     Fez = " & Format(Fex, "0.00"))
            AddCalcDetails("(D.3.2-1)     " & Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00"))
            AddCalcDetails("(D.3.2-2)     1 - " & Format(mIR4, "0.00") & " + " & Format(mIR5, "0.00") & " = " & Format(1 - mIR4 + mIR5, "0.00"))
            AddCalcDetails("(D.3.2-3)      fa/" & Chr(248) & "cFxc = " & Format(mIR6, "0.00"))

            If mIR1 > 99.99 Then
                mIR1 = 99.99
            End If
            If mIR2 > 99.99 Then
                mIR2 = 99.99
            End If
            If mIR3 > 99.99 Then
                mIR3 = 99.99
            End If
            If mIR4 > 99.99 Then
                mIR4 = 99.99
            End If
            If mIR5 > 99.99 Then
                mIR5 = 99.99
            End If
            If mIR6 > 99.99 Then
                mIR6 = 99.99
            End If
        End If
    End Sub
#End Region

#Region "D.3.2 interaction formulas: set up eqns"
    'Interaction formulae : 5.3.2.1 : check stress on tube under compression
    'This is from codecheck.cl4
    Private Sub eqn_D_3_2_1(ByRef Fex As Double, ByRef Fey As Double)
        '//--------------------------------------------------
        '// D.3.2.1 Member under compressive axial load
        '// ie Pu -ve
        '//--------------------------------------------------
        '// Compute factored stress Q*fa
        Dim fac_x, fac_y As Double
        Dim Fbx, Fby As Single
        Dim s As String
        ' Euler stress Fe = min(Fxe, Fxc) / lambda^2, which equals pi^2 E (r / KL)^2. fac = fa /
        ' (phi_c Fe) feeds the 1 / (1 - fac) amplifier; with zero slenderness fac stays 0 and no
        ' amplification applies.
        If mLambdaX > 0 Then
            Fex = Math.Min(mFxe, mFxc) / mLambdaX ^ 2
            fac_x = mfa / (Phi_c * Fex)
        Else
            fac_x = 0.0
        End If
        If mLambdaY > 0 Then
            Fey = Math.Min(mFxe, mFxc) / mLambdaY ^ 2
            fac_y = mfa / (Phi_c * Fey)
        Else
            fac_y = 0.0
        End If
        '
        ' Check if compressive stress is too big in any orientation.
        If fac_x >= 1.0 Then
            mfac_Fex_warn = True
            s = "Sect D.3.2.1 : fc /" & Chr(248) & ".Fez > 1.0"
            Me.AddWarning(s)
        Else
            mfac_Fex_warn = False
        End If
        '
        If fac_y >= 1.0 Then
            mfac_Fey_warn = True
            s = "Sect D.3.2.1 : fc /" & Chr(248) & ".Fey > 1.0"
            Me.AddWarning(s)
        Else
            mfac_Fey_warn = False
        End If
        '
        '
        '//==========================================================//
        mIR1 = (mfa / (mPhi_c * mFcn_min))  ' the axial stress ratio
        ' Reciprocal of the factored bending strength; Single precision is enough for a
        ' multiplier.
        Dim fac_b As Single = (1.0 / (mPhi_b * mFbn))
        '
        If mfac_Fey_warn Then
            If mfby <> 0.0 Then
                ' 99 forces a failing bending ratio when there is bending stress to
                ' amplify; zero stress gives 0.
                Fby = 99.0
            Else
                Fby = 0.0
            End If
        Else
            ' Amplified bending. Example: Cmy 0.85, fby 10, fac_y 0.2 gives 8.5 / 0.8 = 10.6 ksi.
            Fby = mCmy * mfby / (1.0 - fac_y)
        End If
        '
        If mfac_Fex_warn Then
            If mfbx <> 0.0 Then
                Fbx = 99.0
            Else
                Fbx = 0.0
            End If
        Else
            Fbx = mCmx * mfbx / (1.0 - fac_x)
        End If
        '
        mIR2 = (fac_b * Math.Sqrt(Fby ^ 2 + Fbx ^ 2))
        ' IR3 is the total of (D.3.2-1), which the report prints as IR1 + IR2.
        mIR3 = mIR1 + mIR2
    End Sub
    ''' <summary>
    ''' Cosine term of (D.3.2-2) with the pressure end stress added to fa; the report prints 1 - IR4
    ''' + IR5. Example: a ratio of 0.5 inside the cosine gives IR4 = 0.707. IR5 is unamplified
    ''' resultant bending.
    ''' </summary>
    Private Sub eqn_D_3_2_2(Optional ByRef fh_end As Double = 0)
        'Cyllinders under compression and bending:
        '//--------------------------------------------------------
        '// D.3.2.2 Member under combined compression and
        '//         moment (tensile axial stress)
        '// fc could be +ve.
        '//--------------------------------------------------------

        '// Compute the terms
        mIR4 = Math.Cos(mPi / 2 * (mfa + fh_end) / (mPhi_c * mFxc))

        '// Compute the bending ratio
        mIR5 = (Math.Sqrt(mfbx ^ 2 + mfby ^ 2) / (mPhi_b * mFbn))
    End Sub
    ''' <summary>
    ''' (D.3.2-3): axial plus end stress over the factored local strength.
    ''' </summary>
    Private Sub eqn_D_3_2_3(Optional ByRef fh_end As Double = 0)
        ' // Last condition if both stress is under compression
        mIR6 = (mfa + fh_end) / (mPhi_c * mFxc)
    End Sub
#End Region

    ''' <summary>
    ''' Each call adds one line ending in CR LF; an empty string adds a blank line.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails &= (s & vbCrLf)
    End Sub

    ''' <summary>
    ''' Order matters: pressure from the head, thin-wall hoop stress fh = P D / (2t), hoop buckling,
    ''' then rings, which need mFhe. Example: P 0.05 ksi and D/t 40 give fh = 1.0 ksi.
    ''' </summary>
    Private Sub Section_D_2_5()

        AddCalcDetails("D.2.5 Hydrostatic pressure")
        Dim P As Double
        Section_D_2_5_1(P)
        mfh = P * mS.Depth / (2 * mS.tweb)

        AddCalcDetails("fh (" & mUnitPressure & ") = " & Format(mfh * mcvF, "0.00") & vbCrLf)
        Section_D_2_5_2()
        ' Rings are designed only when both web sizes are positive; otherwise mRingI, mRingIreq
        ' and IR20 stay as they were.
        If mRingtw > 0 And mRingWebD > 0 Then Section_D_2_5_3()
    End Sub
    ''' <summary>
    ''' Head Hz = z + (H/2) * cosh(k(d - z)) / cosh(k d) with k = 2 pi / L, built from exponentials.
    ''' At z = 0 the two cosh terms are equal and Hz = z + H/2.
    ''' </summary>
    Private Sub Section_D_2_5_1(ByRef Pressure As Double)
        'pressure = 1.3 * K * Hz   '//ksi (inch of sea)
        Dim C1, C2, x, Wo, Wd, K As Double

        AddCalcDetails("D.2.5.1 Design hydrostatic head")
        'head Hz (inch)
        If mWaveL > 0 Then

            'wavelength in terms of inch
            Wo = mPi * 2 / mWaveL
            'depth in terms of inch
            Wd = Wo * (mSWD - mMemberDepth)
            x = Wo * (mSWD)
            ' Errors raised by the exponential lines jump to label 1, which shows a message and
            ' leaves Pressure at the caller's value.
            On Error GoTo 1 'skip if error
            C1 = (Math.Exp(Wd) + Math.Exp(-Wd)) / 2
            C2 = (Math.Exp(x) + Math.Exp(-x)) / 2
            mHz = mMemberDepth + mWaveH / 2 * (C1 / C2)
            On Error GoTo 0
        Else
            ' With no wave length only the static depth counts.
            mHz = mMemberDepth
        End If
        'pressure
        K = 1.0# / 27000  '//conversion factor from inch to ksi
        ' Factored pressure in ksi. Example: a head of 1200 in gives 1.3 * 1200 / 27000 = 0.058
        ' ksi.
        Pressure = 1.3 * K * mHz   '//ksi (inch of sea)
        AddCalcDetails("Still water depth, d (" & mUnitHydroLength & ") = " & Format(mSWD * mcvLhyd, "0.0") & "   member depth, z (" & mUnitHydroLength & ")= " & Format(mMemberDepth * mcvLhyd, "0.0"))
        AddCalcDetails("Hw (" & mUnitHydroLength & ")= " & Format(mWaveH * mcvLhyd, "0.0") & "   wave L (" & mUnitHydroLength & ")= " & Format(mWaveL * mcvLhyd, "0.0"))
        AddCalcDetails("Hz (" & mUnitHydroLength & ")= " & Format(mHz * mcvLhyd, "0.00") & "   pressure, including 1.3 load factor (" & mUnitPressure & ")= " & Format(Pressure * mcvF, "0.00"))
        Exit Sub
1:
        MsgBox("Wave data inconsistant (length too short)", MsgBoxStyle.Critical, "ERROR")
    End Sub
    ''' <summary>
    ''' Hoop buckling from the shell geometry parameter d, then an elastic-to-inelastic reduction.
    ''' </summary>
    Private Sub Section_D_2_5_2()
        'Section 3.2.5b : Hoop buckling with no ring stiffeners
        'These are the original 1970's buckling stress equations
        Dim Dbyt, d, C_H As Double
        '//----------------------------------------
        '// Hoop buckling check is based on AWS
        '// Dbyt is D/t and d is diff. as per AWS
        '//----------------------------------------
        AddCalcDetails("D.2.5.2 Hoop buckling stress")
        Dbyt = mS.Depth / mS.tweb

        'unstiffened shell:
        If mRingSpacing <= 0 Then 'No stiffeners
            ' Unstiffened: d = 1.6 D/t lands in the last range, C_H = 0.44 t/D. Example: D/t 50
            ' gives C_H 0.0088 and Fhe = 2 * 0.0088 * 29000 / 50 = 10.2 ksi.
            d = 1.6 * Dbyt
        Else '//Stiffened shell
            ' Stiffened: d = (L/D) * sqrt(2D/t). Example: L 120, D 48, t 1 gives 2.5 * 9.80 =
            ' 24.5.
            d = (mRingSpacing / mS.Depth) * ((2 * mS.Depth) / (mS.tweb)) ^ 0.5
        End If

        ' The four ranges cover every real d, so the message branch is reached only for a
        ' non-numeric d. Example: d 24.5 with D/t 48 (0.825 * 48 = 39.6) gives C_H = 0.737 / 23.9
        ' = 0.0308.
        If d < 1.5 Then
            C_H = 0.8
        ElseIf 1.5 <= d And d < 0.825 * Dbyt Then
            C_H = 0.737 / (d - 0.579)
        ElseIf 0.825 * Dbyt <= d And d < 1.6 * Dbyt Then
            C_H = 0.44 / Dbyt + 0.21 * Dbyt ^ 3 / (d ^ 4)
        ElseIf d >= 1.6 * Dbyt Then
            C_H = 0.44 / Dbyt
        Else
            MsgBox("fallthrough in Allowable_stresses, M")
        End If
        ' Continuing the example: 2 * 0.0308 * 29000 / 48 = 37.2 ksi.
        mFhe = (2 * C_H * mE_Young * mS.tweb) / mS.Depth  '//AWS version
        'The following is actually quite conservative
        If mFhe <= 0.55 * mFy Then

            mFhc = mFhe
        Else
            mFhc = 0.7 * mFy * (mFhe / mFy) ^ 0.4
            If mFhc > mFy Then mFhc = mFy
        End If
        '
        AddCalcDetails("Ch = " & Format(C_H, "0.00"))
        AddCalcDetails("Fhe = " & Format(mFhe * mcvF, "0.00"))
        AddCalcDetails("Fhc = " & Format(mFhc * mcvF, "0.00") & vbCrLf)

    End Sub
    Private Sub Section_D_2_5_3()
        'Ring design:
        'Ring weight and moment of inertia of whole combined ring and shell.
        Dim b As Double
        Dim xbar, Iwall, Iwebx, Iwebx_total As Double
        Dim Iflangex, Iflangex_total As Double
        Dim A_ring, DNEW As Double
        Dim fw, Dhyp_bar, wweb, Dhyp_brim, wflamge As Double


        AddCalcDetails("3.2.5c Ring design")
        AddCalcDetails("web depth = " & Format(mRingWebD * mcvL, "0.00") & "    web thickness = " & Format(mRingtw * mcvL, "0.00"))
        AddCalcDetails("flange width = " & Format(mRingBf * mcvL, "0.00") & "    flange thickness = " & Format(mRingTf * mcvL, "0.00"))
        'Using AISC Volume 1 Page 5-151. For stiffened cylinder:
        b = 1.1 * Math.Sqrt(mS.Depth * mS.tweb)
        ' Strip width is 1.1 * sqrt(D t), limited below to the ring spacing.
        AddCalcDetails("calculated shell width = " & Format(b * mcvL, "0.0"))
        'distance between rings/2
        If b > mRingSpacing Then b = mRingSpacing
        AddCalcDetails("shell width used = " & Format(b * mcvL, "0.0") & "   (<=ring spacing/2)")
        '****************************************************************
        ' Calculate the centre of area of T beam
        '****************************************************************

        A_ring = b * mS.tweb + mRingWebD * mRingtw + mRingBf * mRingTf
        Dim Ay As Double, Aa As Double, Ab As Double
        'Added 31 oct 2008.
        Ay = b * mS.tweb ^ 2 / 2 'wall to toe of wall acting at semi depth of wall
        Aa = mRingtw * mRingWebD * (mRingWebD / 2 + mS.tweb) 'web to base of wall acting at semi depth of ring web above wall
        Ab = mRingBf * mRingTf * (mS.tweb + mRingWebD + mRingTf / 2)
        ' Centroid from the far shell face. Example: b 10, t 1, web 10 x 0.5, flange 4 x 1 gives A
        ' 19 and moments 5 + 30 + 46 = 81, so xbar = 4.26.
        xbar = (Ay + Aa + Ab) / A_ring
        Debug.Print("ring area = " & A_ring & "   xbar = " & xbar)

        '****************************************************************
        'Evaluate Moments of Inertia of Individual Parts
        '****************************************************************

        'I part 1: wall
        Iwall = b * (mS.tweb ^ 3) / 12 + b * mS.tweb * (xbar - mS.tweb / 2) ^ 2

        'I part 2: Web
        Iwebx = mRingtw * mRingWebD ^ 3 / 12
        Iwebx_total = mRingtw * mRingWebD * ((mRingWebD / 2 + mS.tweb - xbar) ^ 2)

        'I part 3: Flange
        Iflangex = mRingBf * mRingTf ^ 3 / 12
        Iflangex_total = mRingBf * mRingTf * ((mRingTf / 2 + mRingWebD + mS.tweb - xbar) ^ 2)

        Debug.Print("wall I = " & Format(Iwall, "0.00"))
        Debug.Print("web I = " & Format(Iwebx + Iwebx_total, "0.00"))
        Debug.Print("flange I = " & Format(Iflangex + Iflangex_total, "0.00"))
        mRingI = Iwall + Iwebx + Iwebx_total + Iflangex + Iflangex_total

        'Flange Cases
        If UCase(mRingType) = "EXT" Then 'Exterior flange
            'DNEW is the buckling diameter of the ring including the flange
            DNEW = mS.Depth - 2 * mS.tweb + 2 * xbar
            ' Exterior rings use the diameter to the composite centroid, D - 2t + 2 xbar, in place
            ' of D.
            mRingIreq = (mS.tweb * mRingSpacing * DNEW ^ 2 * mFhe) / (232000)
            Debug.Print("Dnew = " & Format(DNEW, "0.00"))
        Else
            'the min moment of inertia required for STIFFENER
            mRingIreq = (mS.tweb * mRingSpacing * mS.Depth ^ 2 * mFhe) / (232000)
        End If
        AddCalcDetails("Ring I = " & Format(mRingI * mcvL ^ 4, "0.00E+00"))
        AddCalcDetails("Required ring Ic = " & Format(mRingIreq * mcvL ^ 4, "0.00E+00"))
        ' Required over actual; at or below 1 the ring passes. mRingI is positive when the web
        ' dimensions are.
        mIR20 = mRingIreq / mRingI
        AddCalcDetails("Ratio Ic/I (<=1?)  = " & Format(mIR20, "0.00"))
        If mIR20 > 99.99 Then mIR20 = 99.99

        'Weight is approx by:
        fw = 0.291 'lb/inch ^3 = 8050 kg/cubic metre
        ' : Weight of stiffeners
        If UCase(mRingType) = "EXT" Then 'Exterior flange
            ' Mean diameter of the web: D plus the web depth for exterior rings, minus it
            ' otherwise; flange diameters below follow the same pattern. Weight is area * pi *
            ' diameter * 0.291 lb/in^3.
            Dhyp_bar = mS.Depth + mRingWebD
        Else
            Dhyp_bar = mS.Depth - mRingWebD
        End If
        'weight of web
        wweb = mRingWebD * mRingtw * mPi * Dhyp_bar * fw
        If UCase(mRingType) = "EXT" Then 'Exterior flange
            Dhyp_brim = mS.Depth + 2 * mRingWebD + mRingTf
        Else
            Dhyp_brim = mS.Depth - 2 * mRingWebD - mRingTf
        End If
        'weight of flange
        wflamge = mRingTf * mRingBf * mPi * Dhyp_brim * fw
        'total weight of ring w = web + flange
        mRingWeight = wweb + wflamge
        '****************************************************************
        ' Output ring dimensions
        '****************************************************************

        If mcvW = 1 Then
            ' mcvW equal to 1 marks the US branch, so the label is pounds.
            AddCalcDetails("weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " lb" & vbCrLf)
        Else
            AddCalcDetails("weight of a ring (web+flange) = " & Format(mRingWeight * mcvW, "0.00") & " kg" & vbCrLf)
        End If

    End Sub

#Region " Ring interation formulae "

    'Section 3.2.2 + 3.2.5a (alternative 3.2.5b)
    Public Sub Section_D_3_Hydro()
        ' Combined checks with pressure. Tension uses (D.3.3-1) or (D.3.4-1) depending on the sign
        ' of A; compression reruns the D.3.2 equations with the end stress and adds (D.3.4-1) when
        ' the axial stress is high.
        Dim Fex, Fey As Double
        Dim fbz As Double 'bending stress total
        Dim fh_end As Double 'kip per unit area
        ' Resultant bending stress used in every pressure check.
        fbz = Math.Sqrt(mfbx ^ 2 + mfby ^ 2)
        AddCalcDetails("D.3 Cylindrical members under combined loads")
        If mAddHydroEndForce Then
            ' Half the hoop stress acts as axial compression from the capped ends.
            fh_end = 0.5 * mfh
            AddCalcDetails("The end force (0.5*fh) is applied.")
        Else
            fh_end = 0
            AddCalcDetails("The end force (0.5*fh) is not applied. It is in the design axial load")

        End If
        AddCalcDetails("")
        ' Branches on the sign of Pu, which matches the sign of fa for a positive area.
        If mPu < 0 Then
            '//--------------------------------------------------------//
            '// D.3.3, 3.2.7-B
            AddCalcDetails("D.3.3  Axial tension and hydrostatic pressure")
            AddCalcDetails("fb = " & Format(fbz * mcvF, "0.00") & "    fh = " & Format(mfh * mcvF, "0.00"))
            ' A = (ft + fb - 0.5fh) / (phi_t Fy) with ft = -fa; eta = 5 - 4 Fhc / Fy is 1 when Fhc
            ' = Fy and 2.51 when Fy 50 and Fhc 31.1.
            Dim A As Double = (-1 * mfa + fbz - fh_end) / (mPhi_t * mFy)
            Dim B As Double = mfh / (mPhi_h * mFhc)
            Dim neta As Double = 5 - 4 * mFhc / mFy

            ' Example: A 0.5, B 0.4, eta 1 gives 0.25 + 0.16 + 0.12 = 0.53.
            If A > 0 Then '//*(IR.DAT(10));
                AddCalcDetails("A not -ve, use (D.3.3-1)")
                mA_negative = False
                mIR1 = A ^ 2
                mIR2 = B ^ (2 * neta)
                mIR3 = 0.6 * Math.Abs(A) * B
                AddCalcDetails("neta = " & Format(neta, "0.00") & "     A = " & Format(A, "0.00") & "    B = " & Format(B, "0.00"))
            Else '// *(IR.DAT(11));
                AddCalcDetails("A is -ve, use (D.3.4-1)")
                mA_negative = True
                ' Net axial stress when the tension is small: bending minus tension plus the end
                ' stress.
                Dim fx As Double = (fbz - Math.Abs(mfa) + fh_end)
                Dim numer As Double = fx - 0.5 * mPhi_h * mFhe
                Dim demoner As Double = mPhi_c * mFxe - 0.5 * mPhi_h * mFhe
                mIR1 = numer / demoner
                mIR2 = (mfh / (mPhi_h * mFhe)) ^ 2
                mIR3 = 0
                AddCalcDetails("fx  " & Format(fx, "0.00"))
            End If
            AddCalcDetails(Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " + " & Format(mIR3, "0.00") & " = " & Format(mIR1 + mIR2 + mIR3, "0.00"))
        Else
            '//------------------------------------------------------//
            '// D.3.4, 3.2.7-C
            AddCalcDetails("D.3.4  Axial compression and hydrostatic pressure")
            'if axial compress +
            AddCalcDetails("Check D3.2.1 equations using fc = fax + 0.5fh in (D.3.2-2), (D.3.2-3)")
            ' The end stress enters (D.3.2-2) and (D.3.2-3) but not (D.3.2-1), because eqn_D_3_2_1
            ' takes no end stress.
            eqn_D_3_2_1(Fex, Fey)
            eqn_D_3_2_2(fh_end)
            eqn_D_3_2_3(fh_end)
            AddCalcDetails("Fey  = " & Format(Fey, "0.00") & "     Fez = " & Format(Fex, "0.00"))
            AddCalcDetails("(D.3.2-1)     " & Format(mIR1, "0.00") & " + " & Format(mIR2, "0.00") & " = " & Format(mIR1 + mIR2, "0.00"))
            AddCalcDetails("(D.3.2-2)     1 - " & Format(mIR4, "0.00") & " + " & Format(mIR5, "0.00") & " = " & Format(1 - mIR4 + mIR5, "0.00"))
            AddCalcDetails("(D.3.2-3)      fa/" & Chr(248) & "cFxc = " & Format(mIR6, "0.00"))

            'Now check if (D.3.4-1) controls. Start next page of code check.
            Dim fx As Double = (mfa + fbz + fh_end)
            'check if stress is greater than 50% of Fhe. Assume EQ. (D.3.4-1) not required
            If fx > 0.5 * mPhi_h * mFhe Then
                Dim numer As Double = fx - 0.5 * mPhi_h * mFhe
                Dim demoner As Double = mPhi_c * mFxe - 0.5 * mPhi_h * mFhe

                ' Example: fx 20, Fxe 348, Fhe 37.2 gives (20 - 14.9) / (295.8 - 14.9) = 0.018; fh
                ' 5 gives IR8 = (5 / 29.8)^2 = 0.028.
                mIR7 = numer / demoner
                mIR8 = (mfh / (mPhi_h * mFhe)) ^ 2
                ' The utilization shown is fx / (phi_h Fhe), compared with 0.5.
                AddCalcDetails("(D.3.4-1)  fx = " & Format(fx * mcvF, "0.00") & "   fb = " & Format(fbz * mcvF, "0.00") & "  Hydro axial UF = " & Format((fx / (mPhi_h * mFhe)), "0.00") & " > 0.5")
                AddCalcDetails(Format(mIR7, "0.00") & " + " & Format(mIR8, "0.00") & " = " & Format(mIR7 + mIR8, "0.00") & vbCrLf)
            Else
                AddCalcDetails("(D.3.4-1) not used. Axial utilization = " & Format(fx / (mPhi_h * mFhe), "0.00") & " <= 0.5")
                AddCalcDetails("fx = " & Format(fx * mcvF, "0.00") & "       0.5" & Chr(248) & "Fhe = " & Format(0.5 * (mPhi_h * mFhe) * mcvF, "0.00"))
            End If
        End If
        '
        If mIR1 > 99 Then mIR1 = 99
        ' This path caps at 99, not 99.99; when (D.3.4-1) is skipped, IR7 and IR8 still hold their
        ' earlier values.
        If mIR2 > 99 Then mIR2 = 99
        If mIR3 > 99 Then mIR3 = 99
        If mIR4 > 99 Then mIR4 = 99
        If mIR5 > 99 Then mIR5 = 99
        If mIR6 > 99 Then mIR6 = 99
        If mIR7 > 99 Then mIR7 = 99
        If mIR8 > 99 Then mIR8 = 99
    End Sub
#End Region

    ''' <summary>
    ''' Wraps the text in a cMessage and adds it to the warnings list.
    ''' </summary>
    Private Sub AddWarning(ByRef wng As String)
        Dim c As New cMessage
        c.Message = wng
        mcWarnings.Add(c)
    End Sub
    ''' <summary>
    ''' Same as AddWarning, but for the errors list.
    ''' </summary>
    Private Sub AddError(ByRef e As String)
        Dim c As New cMessage
        c.Message = e
        mcErrors.Add(c)
    End Sub

End Class
