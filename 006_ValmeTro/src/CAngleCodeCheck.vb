' Checks a single steel angle member against AISC rules for combined axial load, biaxial bending
' and shear, using either allowable stress (WSD) or load and resistance factor (LRFD) design. A
' caller sets the section, yield stress, unbraced lengths, moment factors and loads through
' write-only properties, then calls one of the two CodeCheck routines. Each routine first runs
' GetSectionStresses to resolve geometric-axis moments onto the principal axes and get stresses at
' three section points. It then works out allowables or nominal strengths and fills a 51-entry
' interaction ratio array owned by the caller. Internal arithmetic stays in the section's input
' units (kips, inches, ksi); the Units setting only sets multipliers that the read-only properties
' and report lines apply, and every step appends text to a shared report string.
Option Strict On
Option Explicit On

Friend Class CAngleCodeCheck
    Const mVersion As String = "1.3.1"
    Const mVersionDate As String = "16 June 2010"

    ''' <summary>
    ''' Source of all geometry: depth, breadth, thickness, radii of gyration, moduli at three
    ''' points, theta and torsion data are read from it, so it must be set before either code check
    ''' runs.
    ''' </summary>
    Dim mS As cSectionAngle
    ''' <summary>
    ''' Moment factors for the two principal axes, yield stress and the lateral-torsional buckling
    ''' factor; held as Single because the property setters narrow the Double they receive.
    ''' </summary>
    Dim mCmu As Single, mFy As Single, mCb As Single, mCmv As Single
    '160407
    Dim mLu As Single 'unbraced length for in-plane flexural buckling
    Dim mLb As Single 'unbraced length for lateral-torsional buckling
    Dim mLv As Single 'unbraced length for out-of-plane flexural buckling
    ''' <summary>
    ''' Allowable stress factor; every WSD allowable is multiplied by it, so 1.0 leaves the code
    ''' values unchanged and 1.33 raises each by a third.
    ''' </summary>
    Dim mASF As Single
    ''' <summary>
    ''' Loads in geometric axes (mMx, mMy), axial force and the principal-axis moments mMuu and
    ''' mMvv, which GetSectionStresses overwrites from mMx and mMy.
    ''' </summary>
    Dim mMy As Double, mMvv As Double, mPax As Double, mMuu As Double, mMx As Double
    Dim mFv As Double
    ''' <summary>
    ''' Stresses at section points 1, 2 and 3: axial, u-axis and v-axis bending, their bending sums
    ''' and totals with axial; both checks read a negative stress as tension.
    ''' </summary>
    Dim mfax As Double, mfbuu2 As Double, mfbuu1 As Double, mfbuu3 As Double
    Dim mfbvv2 As Double, mfbvv1 As Double, mfbvv3 As Double
    Dim mfb2 As Double, mfb1 As Double, mfb3 As Double
    Dim mf2 As Double, mf1 As Double, mf3 As Double
    Dim mfvShear As Double
    ''' <summary>
    ''' WSD allowables for axial compression, axial tension, shear and bending tension, held in ksi
    ''' before the mcvF multiplier.
    ''' </summary>
    Dim mFacAllow As Double, mFatAllow As Double, mFvShearAllow As Double, mFbtAllow As Double
    'for special checks
    Dim mFbc1LBK As Double, mFbc2LBK As Double
    Dim mFbc1LTB As Double, mFbc2LTB As Double
    ''' <summary>
    ''' Allowable bending compression per point and axis: the u-axis values at points 1 and 2 are
    ''' the lower of local and lateral-torsional buckling, while point 3 and the v axis use simpler
    ''' limits set in CodeCheckAISC_WSD_L.
    ''' </summary>
    Dim mFbcuu1Allow As Double, mFbcuu2Allow As Double
    Dim mFbcuu3Allow As Double, mFbcvv1Allow As Double, mFbcvv2Allow As Double
    Dim mFbcvv3Allow As Double
    Dim mFbc1Allow As Double, mFbc2Allow As Double, mFb1Allow As Double, mFb2Allow As Double
    ''' <summary>
    ''' Elastic lateral-torsional buckling stresses for points 1 and 2 from GetFob_ASD, before
    ''' WSD_Sect513 turns them into allowables.
    ''' </summary>
    Dim mFob1 As Double, mFob2 As Double
    Dim mFbc1vvAllow As Double, mFbc2vvAllow As Double
    ''' <summary>
    ''' Resistance factors for the LRFD check, all four 0.9 and also exposed read-only.
    ''' </summary>
    Const mPhi_t As Double = 0.9 'for tension
    Const mPhi_v As Double = 0.9 'for shear
    Const mPhi_c As Double = 0.9 'for compression
    Const mPhi_b As Double = 0.9 'for flexure

    'LRFD
    Dim mPnt As Double 'tension failure
    Dim mPnc As Double 'compression failure
    Dim mMyvv1 As Double 'minor axis yield
    ''' <summary>
    ''' Major-axis yield moments at points 1 and 2 act as the limit My in LRFD_Sect513.
    ''' </summary>
    Dim mMyuu1 As Double 'major axis yield slng geom axis at pt 1
    Dim mMyuu2 As Double ''major axis yield slng geom axis at pt 2
    Dim mMyvv2 As Double 'minor axis yield
    Dim mMnuu1LBK As Double ''major axis LBK slng geom axis at pt 1
    Dim mMnvv1LBK As Double 'minor axis  LBK
    Dim mMnuu2LBK As Double ''major axis LBK slng geom axis at pt 2
    Dim mMnvv2LBK As Double 'minor axis  LBK
    Dim mMnuu1LTB As Double ''major axis LTB slng geom axis at pt 1
    Dim mMnuu2LTB As Double ''major axis LTB slng geom axis at pt 2
    ''' <summary>
    ''' Governing compression-side bending strengths: the lower of local buckling and LTB on the u
    ''' axis, local buckling alone on the v axis.
    ''' </summary>
    Dim mMncuu1 As Double ''major axis strength slng geom axis at pt 1
    Dim mMncuu2 As Double ''major axis strength slng geom axis at pt 2
    Dim mMncvv1 As Double ''minor axis strength slng geom axis at pt 1
    Dim mMncvv2 As Double ''minor axis strength slng geom axis at pt 2
    ''' <summary>
    ''' Tension-side bending strengths, 1.5 Fy times the modulus at each point.
    ''' </summary>
    Dim mMntuu1 As Double ''major-axis strength  tension
    Dim mMntuu2 As Double ''major-axis strength  tension
    Dim mMntvv1 As Double 'minor-axis strength  tension
    Dim mMntvv2 As Double 'minor-axis strength  tension

    ''' <summary>
    ''' Any string other than US or UK leaves the conversion factors as they were.
    ''' </summary>
    Dim mUnits As String 'US or UK
    ''' <summary>
    ''' Output multipliers for length, area, force, stress and moment; starting at 1.0 means results
    ''' come out in input units until Units is set.
    ''' </summary>
    Dim mcvL As Single = 1.0, mcvA As Single = 1.0, mcvP As Single = 1.0, mcvF As Single = 1.0, mcvM As Single = 1.0
    Dim mPrincipalAxesUsed As Boolean

    Dim mIR() As Single
    Dim m_DebugData As String
    ''' <summary>
    ''' Report text; AddCalcDetails only appends and nothing here clears it, so a second check on
    ''' the same instance adds to the earlier text.
    ''' </summary>
    Dim mCalcDetails As String 'holds full details for the report.

    ''' <summary>
    ''' Five-decimal value of pi used in every buckling expression here.
    ''' </summary>
    Const mPi As Double = 3.14159
    ''' <summary>
    ''' Elastic modulus in ksi, matching the kip-inch units in which the section and loads are held.
    ''' </summary>
    Const mEyoung As Short = 29000

    'set accept units: US or UK
    WriteOnly Property Units() As String
        Set(ByVal value As String)
            ' The formulas below use constants in ksi, so only the output factors change: 'US'
            ' resets all to 1.0 and 'UK' takes inch, square-inch, kip, ksi and kip-inch
            ' conversions from cCodeUnitConvert.
            mUnits = value
            Dim c As New cCodeUnitConvert
            Select Case mUnits
                Case "US"
                    'section units are kept as input
                    'force units are as in section library, will choose kip for US or kN for UK
                    mcvL = 1.0
                    mcvA = 1.0
                    mcvP = 1.0
                    mcvF = 1.0
                    mcvM = 1.0
                Case "UK"
                    'convert US to metric
                    mcvL = c.inch_mm
                    mcvA = c.inch2_mm2
                    mcvP = c.kip_kN
                    mcvF = c.ksi_MPa
                    mcvM = c.kipin_kNm
            End Select
        End Set
    End Property
    Public ReadOnly Property Version() As String
        Get
            Version = mVersion
        End Get
    End Property
    Public ReadOnly Property VersionDate() As String
        Get
            VersionDate = mVersionDate
        End Get
    End Property


    WriteOnly Property AngleSection() As cSectionAngle
        Set(ByVal value As cSectionAngle)
            mS = value
        End Set
    End Property
    WriteOnly Property Fy() As Double

        Set(ByVal Value As Double)
            ' Narrowed to Single; the same applies to Cb, Cmu, Cmv, the three lengths and ASF.
            mFy = CSng(Value)
        End Set
    End Property
    WriteOnly Property Cb() As Double
        Set(ByVal Value As Double)
            mCb = CSng(Value)
        End Set
    End Property
    WriteOnly Property Cmu() As Double
        Set(ByVal Value As Double)
            mCmu = CSng(Value)
        End Set
    End Property
    WriteOnly Property Cmv() As Double
        Set(ByVal Value As Double)
            mCmv = CSng(Value)
        End Set
    End Property

    '  unbraced length for in-plane bending about principal u-axis (Lu)
    '  unbraced length for out-of-plane bending about principal v-axis (Lv)
    '  lateral-torsional buckling (Lb)
    WriteOnly Property Lb() As Double
        Set(ByVal Value As Double)
            ' Read only by the lateral-torsional buckling formulas (GetFob_ASD and the LRFD Mob)
            ' and by the report.
            mLb = CSng(Value)
        End Set
    End Property

    WriteOnly Property Lu() As Double
        Set(ByVal Value As Double)
            ' Divided by ruu to give the in-plane slenderness for column buckling and for the
            ' Euler amplification term.
            mLu = CSng(Value)
        End Set
    End Property


    WriteOnly Property Lv() As Double
        Set(ByVal Value As Double)
            ' Divided by rvv for the out-of-plane slenderness; the larger of Lu/ruu and Lv/rvv
            ' governs compression.
            mLv = CSng(Value)
        End Set
    End Property
    WriteOnly Property ASF() As Double
        Set(ByVal Value As Double)
            mASF = CSng(Value)
        End Set
    End Property
    WriteOnly Property Pax() As Double
        Set(ByVal Value As Double)
            ' Positive is compression and negative tension throughout both checks.
            mPax = Value
        End Set
    End Property
    ''' <summary>
    ''' Geometric-axis moments; GetSectionStresses rotates them by theta into mMuu and mMvv.
    ''' </summary>
    WriteOnly Property Mxx() As Double
        Set(ByVal Value As Double)
            mMx = Value
        End Set
    End Property
    WriteOnly Property Myy() As Double
        Set(ByVal Value As Double)
            mMy = Value
        End Set
    End Property
    Property Muu() As Double
        Get
            ' Returns the principal-axis moment in output units; a value set here is replaced when
            ' a code check calls GetSectionStresses.
            Muu = mMuu * mcvM
        End Get
        Set(ByVal Value As Double)
            mMuu = Value
        End Set
    End Property
    Property Mvv() As Double
        Get
            Mvv = mMvv * mcvM
        End Get
        Set(ByVal Value As Double)
            mMvv = Value
        End Set
    End Property
    ''' <summary>
    ''' Shear force; divided by depth times thickness to get the shear stress.
    ''' </summary>
    WriteOnly Property Fvv() As Double
        Set(ByVal Value As Double)
            mFv = Value
        End Set
    End Property
    WriteOnly Property PrincipalAxesUsed() As Boolean
        Set(ByVal Value As Boolean)
            mPrincipalAxesUsed = Value
        End Set
    End Property

    ''' <summary>
    ''' Each read-only result is converted from ksi by mcvF at read time, so it follows the Units
    ''' setting current when it is read.
    ''' </summary>
    ReadOnly Property FacAllow() As Double
        Get
            FacAllow = mFacAllow * mcvF
        End Get
    End Property

    ReadOnly Property FatAllow() As Double
        Get
            FatAllow = mFatAllow * mcvF
        End Get
    End Property

    ReadOnly Property FbtAllow() As Double
        Get
            FbtAllow = mFbtAllow * mcvF
        End Get
    End Property

    ReadOnly Property Fbc1LTB() As Double
        Get
            Fbc1LTB = mFbc1LTB * mcvF
        End Get
    End Property

    ReadOnly Property Fbc2LTB() As Double
        Get
            Fbc2LTB = mFbc2LTB * mcvF
        End Get
    End Property

    ReadOnly Property Fbcuu1Allow() As Double
        Get
            Fbcuu1Allow = mFbcuu1Allow * mcvF
        End Get
    End Property

    ReadOnly Property Fbcuu2Allow() As Double
        Get
            Fbcuu2Allow = mFbcuu2Allow * mcvF
        End Get
    End Property

    ReadOnly Property Fbcuu3Allow() As Double
        Get
            Fbcuu3Allow = mFbcuu3Allow * mcvF
        End Get
    End Property

    ReadOnly Property Fbcvv1Allow() As Double
        Get
            Fbcvv1Allow = mFbcvv1Allow * mcvF
        End Get
    End Property

    ReadOnly Property Fbcvv2Allow() As Double
        Get
            Fbcvv2Allow = mFbcvv2Allow * mcvF
        End Get
    End Property

    ReadOnly Property Fbcvv3Allow() As Double
        Get
            Fbcvv3Allow = mFbcvv3Allow * mcvF
        End Get
    End Property

    ReadOnly Property Fax() As Double
        Get
            Fax = mfax * mcvF
        End Get
    End Property

    ReadOnly Property Fbuu1() As Double
        Get
            Fbuu1 = mfbuu1 * mcvF
        End Get
    End Property

    ReadOnly Property Fbuu2() As Double
        Get
            Fbuu2 = mfbuu2 * mcvF
        End Get
    End Property

    ReadOnly Property Fbuu3() As Double
        Get
            Fbuu3 = mfbuu3 * mcvF
        End Get
    End Property

    ReadOnly Property Fbvv1() As Double
        Get
            Fbvv1 = mfbvv1 * mcvF
        End Get
    End Property

    ReadOnly Property Fbvv2() As Double
        Get
            Fbvv2 = mfbvv2 * mcvF
        End Get
    End Property

    ReadOnly Property Fbvv3() As Double
        Get
            Fbvv3 = mfbvv3 * mcvF
        End Get
    End Property
    ReadOnly Property FvShear() As Double
        Get
            FvShear = mfvShear * mcvF
        End Get
    End Property
    ReadOnly Property FvShearAllow() As Double
        Get
            FvShearAllow = mFvShearAllow * mcvF
        End Get
    End Property
    'LRFD
    ReadOnly Property Pnt() As Double
        Get
            ' LRFD strengths use the force or moment multiplier rather than the stress one.
            Pnt = mPnt * mcvP
        End Get
    End Property

    ReadOnly Property Pnc() As Double
        Get
            Pnc = mPnc * mcvP
        End Get
    End Property

    ReadOnly Property Mncuu1() As Double
        Get
            Mncuu1 = mMncuu1 * mcvM
        End Get
    End Property

    ReadOnly Property Mncuu2() As Double
        Get
            Mncuu2 = mMncuu2 * mcvM
        End Get
    End Property

    ReadOnly Property Mncvv1() As Double
        Get
            Mncvv1 = mMncvv1 * mcvM
        End Get
    End Property

    ReadOnly Property Mncvv2() As Double
        Get
            Mncvv2 = mMncvv2 * mcvM
        End Get
    End Property

    ReadOnly Property Mntuu1() As Double
        Get
            Mntuu1 = mMntuu1 * mcvM
        End Get
    End Property

    ReadOnly Property Mntuu2() As Double
        Get
            Mntuu2 = mMntuu2 * mcvM
        End Get
    End Property

    ReadOnly Property Mntvv1() As Double
        Get
            Mntvv1 = mMntvv1 * mcvM
        End Get
    End Property

    ReadOnly Property Mntvv2() As Double
        Get
            Mntvv2 = mMntvv2 * mcvM
        End Get
    End Property

    ReadOnly Property Phi_t() As Double
        Get
            Phi_t = mPhi_t
        End Get
    End Property

    ReadOnly Property Phi_c() As Double
        Get
            Phi_c = mPhi_c
        End Get
    End Property

    ReadOnly Property Phi_b() As Double
        Get
            Phi_b = mPhi_b
        End Get
    End Property

    ReadOnly Property Phi_v() As Double
        Get
            Phi_v = mPhi_v
        End Get
    End Property

    ReadOnly Property CalculationDetails() As String
        Get
            CalculationDetails = mCalcDetails
        End Get
    End Property

    ''' <summary>
    ''' Allowable stress check: resolves stresses, works out allowables for tension, shear,
    ''' compression and bending at three points, then fills mIR via GetBendingIRs_ASD and
    ''' GetIRs_ASD. Fields set by one step are read by later ones, so the order of the calls inside
    ''' must be kept.
    ''' </summary>
    Public Sub CodeCheckAISC_WSD_L(ByRef mIR() As Single)

        ' Replaces the caller's array with a fresh one indexed 0 to 50, all zero, so any entry not
        ' written below reads as zero.
        ReDim mIR(50)

        AddCalcDetails("Output, Code check  AISC - WSD 9th edition")
        AddCalcDetails("Allowable stress factor " & mASF)
        AddCalcDetails("Fy = " & Format(mFy * mcvF, "0.00") & vbCrLf)

        ' Must come before everything below, since mfax, the bending stresses and mMuu/mMvv are
        ' read by GetIRs_ASD and the report.
        GetSectionStresses()

        AddCalcDetails("Cb = " & mCb)
        AddCalcDetails("Cmw = " & mCmu)
        AddCalcDetails("Cmz = " & mCmv)
        AddCalcDetails("Unbraced length = " & mLb * mcvL & vbCrLf)

        'compression code check
        Dim Fe As Double
        Dim R As Double, Cc As Double
        Dim Q As Double, kl_rEquiv As Double

        ' Same value that GetIRs_ASD recomputes as 0.6*Fy*ASF for entries 11, 21 and 31 under
        ' compression.
        mFatAllow = 0.6 * mFy * mASF 'AISC 1.4.4 Design strength
        AddCalcDetails("2. Tension")
        AddCalcDetails("Fat = " & Format(mFatAllow * mcvF, "0.00") & vbCrLf)

        'should check ratios CV <= 0.66
        'assume full section is "flange" 
        'closest case covered in AISC spec is a flange
        'arguably other components prosvide web-like support
        mFvShearAllow = 0.4 * mFy * mASF
        ' The 1.5 factor replaces the stress GetSectionStresses stored; e.g. Fv = 10 on a 6 by 0.5
        ' leg gives 5, and against 0.4*36 = 14.4 with ASF 1 the ratio in mIR(50) is 0.35.
        mfvShear = 1.5 * mFv / (mS.Depth * mS.thickness)
        'use this for Aisc rating mIR(50) = stress/allowable
        mIR(50) = CSng(mfvShear / mFvShearAllow)
        AddCalcDetails("3. Shear")
        AddCalcDetails("Fv  = " & Format(mFvShearAllow * mcvF, "0.00") & vbCrLf)

        AddCalcDetails("4. Compression")
        ' Q depends only on depth over thickness and Fy; it scales both Cc and the local buckling
        ' allowable.
        Q = GetQ_ASD()
        ' Slenderness separating the two column formulas; with Q = 1 and Fy = 36 it is about
        ' 126.1.
        Cc = Math.Sqrt(2.0 * mPi ^ 2 * mEyoung / (Q * mFy))
        AddCalcDetails("Q   = " & Format(Q, "0.00"))
        AddCalcDetails("Cc  = " & Format(Cc, "0.00"))

        'used to set low limit for weak axis flb
        Dim Kl_r As Double
        ' Larger of the two flexural slenderness ratios.
        If (mLv / mS.rvv > mLu / mS.ruu) Then
            Kl_r = mLv / mS.rvv
        Else
            Kl_r = mLu / mS.ruu
        End If

        ' Only equal-leg angles can skip the flexural-torsional search; e.g. B/t = 8 with Q = 1
        ' gives a limit of 43.2, so Kl/r = 60 skips it and leaves the equivalent slenderness at 0.
        If mS.Depth = mS.Breadth And Kl_r > 5.4 * (mS.Breadth / mS.thickness) / Q Then
            AddCalcDetails("Equal L, kL > 5.4(B/t)/Q, FTB will not govern. (C4-3)")
            kl_rEquiv = 0.0
        Else
            ' Fe comes back too, but only kl_rEquiv is read afterwards.
            GetFe_ASD(Fe, kl_rEquiv)
        End If

        AddCalcDetails("Lb = " & Format(mLb * mcvL, "0.00"))
        AddCalcDetails("Lw = " & Format(mLu * mcvL, "0.00"))
        AddCalcDetails("Lz = " & Format(mLv * mcvL, "0.00"))
        AddCalcDetails("Lw/rw = " & Format(mLu / mS.ruu, "0.00"))
        AddCalcDetails("Lz/rz = " & Format(mLv / mS.rvv, "0.00"))
        AddCalcDetails("Kl/r(eq)  = " & Format(kl_rEquiv, "0.00"))

        ' Governing slenderness is the largest of the two flexural ratios and the
        ' flexural-torsional equivalent.
        If kl_rEquiv > Kl_r Then Kl_r = kl_rEquiv
        AddCalcDetails("Kl/r max of Lw/rw, Lz/rz, (Kl/r)equiv  = " & Format(Kl_r, "0.00") & vbCrLf)

        ' The two branches meet at Kl/r = Cc: with Q = 1, Fy = 36 and ASF = 1, R = 1 gives
        ' 18/1.9167 = 9.39, and the second formula gives 12π²·29000/(23·126.1²) = 9.39 as well.
        If Kl_r < Cc Then
            'long b-1
            R = Kl_r / Cc
            mFacAllow = (mASF * Q * (1 - (1 / 2) * (R ^ 2)) * mFy) / ((5 / 3) + ((3 / 8) * R) - ((1 / 8) * (R ^ 3)))
        Else
            'short b-1b
            'factor of 23 for slenderness
            mFacAllow = mASF * 12 * mPi ^ 2 * 29000 / (23 * Kl_r ^ 2)
        End If

        AddCalcDetails("Fac allowable = " & Format(mFacAllow * mcvF, "0.00") & vbCrLf)

        AddCalcDetails("5. Flexure")
        AddCalcDetails("5.1.1 Local buckling")

        ' Point 1 buckling uses the depth leg and point 2 the breadth leg, both with the same
        ' thickness.
        mFbc1LBK = WSD_Sect511(mS.Depth, mS.thickness, Q)
        mFbc2LBK = WSD_Sect511(mS.Breadth, mS.thickness, Q)

        AddCalcDetails("Fbc1 local buckling   = " & Format(mFbc1LBK * mcvF, "0.00"))
        AddCalcDetails("Fbc2 local buckling   = " & Format(mFbc2LBK * mcvF, "0.00"))
        AddCalcDetails("Fbc3 local buckling is not applicable")

        ' Bending tension allowable, used by GetBendingIRs_ASD for every negative bending stress
        ' on either axis.
        mFbtAllow = 0.66 * mFy * mASF
        AddCalcDetails("5.1.2. Bending tension")
        AddCalcDetails("Fbt  = " & Format(mFbtAllow * mcvF, "0.00"))

        AddCalcDetails("5.1.3. Lateral torsional buckling")
        AddCalcDetails("get Fob from 5.3.")

        ' Sets mFob1 and mFob2, which the next two lines need.
        GetFob_ASD()

        AddCalcDetails("Fob1 (ww) = " & Format(mFob1 * mcvF, "0.00"))
        AddCalcDetails("Fob2 (ww) = " & Format(mFob2 * mcvF, "0.00"))

        'if Fob fall above Fby, modify Fob to Fbc (AISC F8-1 or F8-2)
        mFbc1LTB = WSD_Sect513(mFob1)
        mFbc2LTB = WSD_Sect513(mFob2)

        'find the minima of local buckling and LTB (major axis only)
        'also check no bending moment reversals about major axis

        mFbcuu1Allow = Math.Min(mFbc1LBK, mFbc1LTB)
        mFbcuu2Allow = Math.Min(mFbc2LBK, mFbc2LTB)
        mFbcuu3Allow = 0.66 * mFy * mASF

        AddCalcDetails("Fbc1LTB   = " & Format(mFbc1LTB * mcvF, "0.00"))
        AddCalcDetails("Fbc2LTB   = " & Format(mFbc2LTB * mcvF, "0.00") & vbCrLf)
        AddCalcDetails("Minima of Local buck. and LBT (major axis only)")
        AddCalcDetails("Fbcww1 = " & Format(mFbcuu1Allow * mcvF, "0.00"))
        AddCalcDetails("Fbcww2 = " & Format(mFbcuu2Allow * mcvF, "0.00"))
        AddCalcDetails("Fbcww3 = " & Format(mFbcuu3Allow * mcvF, "0.00") & vbCrLf)

        'minor axis allowable Fbc.
        'ignore compression
        'no bending moment reversals on minor axis
        mFbcvv1Allow = mFbc1LBK
        mFbcvv2Allow = mFbc2LBK
        mFbcvv3Allow = 0.66 * mFy * mASF

        AddCalcDetails(" minor axis allowable Fbc")
        AddCalcDetails("Fbczz1  = " & Format(mFbcvv1Allow * mcvF, "0.00"))
        AddCalcDetails("Fbczz2  = " & Format(mFbcvv2Allow * mcvF, "0.00"))
        AddCalcDetails("Fbczz3  = " & Format(mFbcvv3Allow * mcvF, "0.00"))
        AddCalcDetails(vbCrLf)

        Dim irBu1 As Double, irBv1 As Double, irBu2 As Double, irBv2 As Double, irBu3 As Double, irBv3 As Double
        '  both axes compression, wlocation1
        '  both axes compression, wlocation2
        '  both axes compression, wlocation3
        GetBendingIRs_ASD(irBu1, irBv1, irBu2, irBv2, irBu3, irBv3)
        AddCalcDetails("")
        GetIRs_ASD(mIR, irBu1, irBv1, irBu2, irBv2, irBu3, irBv3)
        AddCalcDetails("")

    End Sub 'CodeCheckAISC_WSD_L

    ''' <summary>
    ''' For each point and axis, a negative stress is tension and is divided by Fbt after a sign
    ''' change; zero or positive is compression and is divided by that point's compression
    ''' allowable. Each ratio is therefore non-negative; e.g. fbww1 = -12 with Fbt = 23.76 gives
    ''' 0.51.
    ''' </summary>
    Private Sub GetBendingIRs_ASD(ByRef irBu1 As Double, ByRef irBv1 As Double, ByRef irBu2 As Double, ByRef irBv2 As Double, ByRef irBu3 As Double, ByRef irBv3 As Double)

        'with different types of stress in a flange
        'a bending stress ratio must be computed for each
        'bend u is always the compression flange
        'then z is based on checking both tension and compression flanges for each part of the cross section


        AddCalcDetails("Member stresses")

        'Plate or root?
        Dim s As String

        s = "fbww1 = " & Format(mfbuu1 * mcvF, "0.00") & "   "
        If mfbuu1 < 0 Then
            s = s & "tension."
            AddCalcDetails(s)
            irBu1 = -mfbuu1 / mFbtAllow
            AddCalcDetails("Fbww1 = " & Format(mFbtAllow * mcvF, "0.00") & "  bending IR  = " & Format(irBu1, "0.00"))
        Else
            s = s & "comp."
            AddCalcDetails(s)
            irBu1 = mfbuu1 / mFbcuu1Allow
            AddCalcDetails("Fbww1 = " & Format(mFbcuu1Allow * mcvF, "0.00") & "  bending IR  = " & Format(irBu1, "0.00"))
        End If

        s = "fbzz1 = " & Format(mfbvv1 * mcvF, "0.00") & "   "
        If mfbvv1 < 0 Then
            s = s & "tension."
            AddCalcDetails(s)
            irBv1 = -mfbvv1 / mFbtAllow
            AddCalcDetails("Fbzz1 = " & Format(mFbtAllow * mcvF, "0.00") & "  bending IR  = " & Format(irBv1, "0.00"))
        Else
            s = s & "comp."
            AddCalcDetails(s)
            irBv1 = mfbvv1 / mFbcvv1Allow
            AddCalcDetails("Fbzz1 = " & Format(mFbcvv1Allow * mcvF, "0.00") & "  bending IR = " & Format(irBv1, "0.00"))
        End If

        s = "fbww2 = " & Format(mfbuu2 * mcvF, "0.00") & "    "
        If mfbuu2 < 0 Then
            s = s & "tension."
            AddCalcDetails(s)
            irBu2 = -mfbuu2 / mFbtAllow
            AddCalcDetails("Fbww2 = " & Format(mFbtAllow * mcvF, "0.00") & "   bending IR  = " & Format(irBu2, "0.00"))
        Else
            s = s & "comp."
            AddCalcDetails(s)
            irBu2 = mfbuu2 / mFbcuu2Allow
            AddCalcDetails("Fbww2 = " & Format(mFbcuu2Allow * mcvF, "0.00") & "    bending IR  = " & Format(irBu2, "0.00"))
        End If

        s = "fbvv2 = " & Format(mfbvv2 * mcvF, "0.00") & "   "
        If mfbvv2 < 0 Then
            s = s & "tension."
            AddCalcDetails(s)
            irBv2 = -mfbvv2 / mFbtAllow
            AddCalcDetails("Fbzz2 = " & Format(mFbtAllow * mcvF, "0.00") & "  bending IR  = " & Format(irBv2, "0.00"))
        Else
            s = s & "comp."
            AddCalcDetails(s)
            irBv2 = mfbvv2 / mFbcvv2Allow
            AddCalcDetails("Fbzz2 = " & Format(mFbcvv2Allow * mcvF, "0.00") & "  bending IR = " & Format(irBv2, "0.00"))
        End If

        ' Point 3's compression allowable is the fixed 0.66 Fy ASF, since neither buckling mode is
        ' applied there.
        s = "fbww3 = " & Format(mfbuu3 * mcvF, "0.00") & "    "
        If mfbuu3 < 0 Then
            s = s & "tension."
            AddCalcDetails(s)
            irBu3 = -mfbuu3 / mFbtAllow
            AddCalcDetails("Fbww3 = " & Format(mFbtAllow * mcvF, "0.00") & "   bending IR  = " & Format(irBu3, "0.00"))
        Else
            s = s & "comp."
            AddCalcDetails(s)
            irBu3 = mfbuu3 / mFbcuu3Allow
            AddCalcDetails("Fbww3 = " & Format(mFbcuu3Allow * mcvF, "0.00") & "    bending IR  = " & Format(irBu3, "0.00"))
        End If

        s = "fbzz3 = " & Format(mfbvv3 * mcvF, "0.00") & "   "
        If mfbvv3 < 0 Then
            s = s & "tension."
            AddCalcDetails(s)
            irBv3 = -mfbvv3 / mFbtAllow
            AddCalcDetails("Fbzz3 = " & Format(mFbtAllow * mcvF, "0.00") & "  bending IR  = " & Format(irBv3, "0.00"))
        Else
            s = s & "comp."
            AddCalcDetails(s)
            irBv3 = mfbvv3 / mFbcvv3Allow
            AddCalcDetails("Fbzz3 = " & Format(mFbcvv3Allow * mcvF, "0.00") & "  bending IR = " & Format(irBv3, "0.00"))
        End If

    End Sub 'GetBendingIRs_ASD

    ''' <summary>
    ''' Writes interaction terms by point p (1 to 3): entries 10p+1 to 10p+3 hold the axial ratio
    ''' and the two bending ratios, and under compression 10p+4 to 10p+6 hold the axial ratio
    ''' against Fac and the amplified bending ratios. Sums are only written to the report, not
    ''' stored.
    ''' </summary>
    Private Sub GetIRs_ASD(ByRef mIR() As Single, ByRef irBu1 As Double, ByRef irBv1 As Double, ByRef irBu2 As Double, ByRef irBv2 As Double, ByRef irBu3 As Double, ByRef irBv3 As Double)
        'section 5.2 of p19-96 ASD 
        'irBu1, irBv1, irBu2, irBv2, irBu3, irBv3 are IRs for both axes at three locations
        Dim fe1 As Double, fe2 As Double
        Dim CmwStar As Double, CmzStar As Double, ir_tensiony As Single
        ' Axial tension: the axial ratio is -fa/Fat, bending ratios go in unamplified, and entries
        ' 14-16, 24-26 and 34-36 stay zero.
        If (mfax < 0) Then
            'tension is reversed
            mIR(11) = CSng(-mfax / mFatAllow)
            mIR(12) = CSng(irBu1)
            mIR(13) = CSng(irBv1)

            mIR(21) = CSng(-mfax / mFatAllow)
            mIR(22) = CSng(irBu2)
            mIR(23) = CSng(irBv2)

            mIR(31) = CSng(-mfax / mFatAllow)
            mIR(32) = CSng(irBu3)
            mIR(33) = CSng(irBv3)

            AddCalcDetails("At point 1")
            AddCalcDetails("(H2-1) Axial term  = " & Format(mIR(11), "0.00"))
            AddCalcDetails("(H2-1) Bending w1  = " & Format(mIR(12), "0.00"))
            AddCalcDetails("(H2-1) Bending z1  = " & Format(mIR(13), "0.00"))

            AddCalcDetails("At point 2")
            AddCalcDetails("(H2-1) Axial term  = " & Format(mIR(21), "0.00"))
            AddCalcDetails("(H2-1) Bending w1  = " & Format(mIR(22), "0.00"))
            AddCalcDetails("(H2-1) Bending z1  = " & Format(mIR(23), "0.00"))

            AddCalcDetails("At point 3")
            AddCalcDetails("(H2-1) Axial term  = " & Format(mIR(31), "0.00"))
            AddCalcDetails("(H2-1) Bending w1  = " & Format(mIR(32), "0.00"))
            AddCalcDetails("(H2-1) Bending z1  = " & Format(mIR(33), "0.00"))

        Else
            ' Compression: the first term at each point is fa against 0.6 Fy ASF, the form
            ' reported as H1-2.
            mIR(11) = CSng(mfax / (0.6 * mFy * mASF))
            mIR(12) = CSng(irBu1)
            mIR(13) = CSng(irBv1)

            mIR(21) = CSng(mfax / (0.6 * mFy * mASF))
            mIR(22) = CSng(irBu2)
            mIR(23) = CSng(irBv2)

            mIR(31) = CSng(mfax / (0.6 * mFy * mASF))
            mIR(32) = CSng(irBu3)
            mIR(33) = CSng(irBv3)

            ' Amplification applies only when fa/Fac exceeds 0.15; otherwise both factors are 1
            ' and fe1, fe2 print as 0. E.g. Cmu = 0.85, fa = 10 and F'ew = 40 give 0.85/0.75 =
            ' 1.13.
            If (mfax / mFacAllow > 0.15) Then
                ' Euler stress with the same 12/23 factor as the elastic column formula, times
                ' ASF, using each axis's own slenderness.
                fe1 = ((12 * mPi ^ 2 * 29000) /
                    (23 * (mLu / mS.ruu) ^ 2)) * mASF
                fe2 = ((12 * mPi ^ 2 * 29000) /
                    (23 * (mLv / mS.rvv) ^ 2)) * mASF
                CmwStar = mCmu / (1 - (mfax / fe1))
                CmzStar = mCmv / (1 - (mfax / fe2))
            Else
                CmwStar = 1
                CmzStar = 1
            End If

            AddCalcDetails("F'ew = " & Format(fe1 * mcvF, "0.00") & _
                   "       F'ez = " & Format(fe2 * mcvF, "0.00"))
            AddCalcDetails("Cmw/(1-fa/F'ew) = " & Format(CmwStar, "0.00"))
            AddCalcDetails("Cmz/(1-fa/F'ez) = " & Format(CmzStar, "0.00") & vbCrLf)

            ' Second set for point 1: axial ratio against the buckling allowable Fac and bending
            ' ratios times the amplification factors.
            mIR(14) = CSng((mfax / mFacAllow))
            mIR(15) = CSng((CmwStar * irBu1))
            mIR(16) = CSng((CmzStar * irBv1))

            mIR(24) = CSng((mfax / mFacAllow))
            mIR(25) = CSng((CmwStar * irBu2))
            mIR(26) = CSng((CmzStar * irBv2))

            mIR(34) = CSng((mfax / mFacAllow))
            mIR(35) = CSng((CmwStar * irBu3))
            mIR(36) = CSng((CmzStar * irBv3))

            AddCalcDetails("At point 1")

            ' ir_tensiony is reused for each sum and only reported.
            ir_tensiony = mIR(14) + mIR(15) + mIR(16)
            If (mfax / mFacAllow > 0.15) Then
                AddCalcDetails("fa/Fac > 0.15, use (H1-1)")
                AddCalcDetails("(H1-1) Axial term  = " & Format(mIR(14), "0.00"))
                AddCalcDetails("(H1-1) Bending w1  = " & Format(mIR(15), "0.00"))
                AddCalcDetails("(H1-1) Bending z1  = " & Format(mIR(16), "0.00") & _
                  "  Sum = " & Format(ir_tensiony, "0.00"))
            Else
                AddCalcDetails("fa/Fac <= 0.15, use (H1-3)")
                AddCalcDetails("(H1-3) Axial term  = " & Format(mIR(14), "0.00"))
                AddCalcDetails("(H1-3) Bending w1  = " & Format(mIR(15), "0.00"))
                AddCalcDetails("(H1-3) Bending z1  = " & Format(mIR(16), "0.00") & _
                   "  Sum = " & Format(ir_tensiony, "0.00"))
            End If

            ir_tensiony = mIR(11) + mIR(12) + mIR(13)
            AddCalcDetails("(H1-2) Axial term   = " & Format(mIR(11), "0.00"))
            AddCalcDetails("(H1-2) Bending w1   = " & Format(mIR(12), "0.00"))
            AddCalcDetails("(H1-2) Bending z1   = " & Format(mIR(13), "0.00") & _
                "  Sum = " & Format(ir_tensiony, "0.00"))

            AddCalcDetails("At point 2")

            ir_tensiony = mIR(24) + mIR(25) + mIR(26)

            If (mfax / mFacAllow > 0.15) Then
                AddCalcDetails("fa/Fac > 0.15, use (H1-1)")
                AddCalcDetails("(H1-1) Axial term   = " & Format(mIR(24), "0.00"))
                AddCalcDetails("(H1-1) Bending w2   = " & Format(mIR(25), "0.00"))
                AddCalcDetails("(H1-1) Bending z2   = " & Format(mIR(26), "0.00") & _
                    "  Sum = " & Format(ir_tensiony, "0.00"))
            Else
                AddCalcDetails("fa/Fac <= 0.15, use (H1-3)")
                AddCalcDetails("(H1-3) Axial term   = " & Format(mIR(24), "0.00"))
                AddCalcDetails("(H1-3) Bending w2   = " & Format(mIR(25), "0.00"))
                AddCalcDetails("(H1-3) Bending z2   = " & Format(mIR(26), "0.00") & _
                     "  Sum = " & Format(ir_tensiony, "0.00"))
            End If

            ir_tensiony = mIR(21) + mIR(22) + mIR(23)
            AddCalcDetails("(H1-2) Axial term   = " & Format(mIR(21), "0.00"))
            AddCalcDetails("(H1-2) Bending w2   = " & Format(mIR(22), "0.00"))
            AddCalcDetails("(H1-2) Bending z2   = " & Format(mIR(23), "0.00") & _
                    "  Sum = " & Format(ir_tensiony, "0.00"))

            AddCalcDetails("At point 3")

            ir_tensiony = mIR(34) + mIR(35) + mIR(36)
            If (mfax / mFacAllow > 0.15) Then
                AddCalcDetails("fa/Fac > 0.15, use (H1-1)")
                AddCalcDetails("(H1-1) Axial term   = " & Format(mIR(34), "0.00"))
                AddCalcDetails("(H1-1) Bending w3   = " & Format(mIR(35), "0.00"))
                AddCalcDetails("(H1-1) Bending z3   = " & Format(mIR(36), "0.00") & _
                     "  Sum = " & Format(ir_tensiony, "0.00"))
            Else
                AddCalcDetails("fa/Fac <= 0.15, use (H1-3)")
                AddCalcDetails("(H1-3) Axial term   = " & Format(mIR(34), "0.00"))
                AddCalcDetails("(H1-3) Bending w3   = " & Format(mIR(35), "0.00"))
                AddCalcDetails("(H1-3) Bending z3   = " & Format(mIR(36), "0.00") & _
                    "  Sum = " & Format(ir_tensiony, "0.00"))
            End If

            ir_tensiony = mIR(31) + mIR(32) + mIR(33)
            AddCalcDetails("(H1-2) Axial term   = " & Format(mIR(31), "0.00"))
            AddCalcDetails("(H1-2) Bending w3   = " & Format(mIR(32), "0.00"))
            AddCalcDetails("(H1-2) Bending z3   = " & Format(mIR(33), "0.00") & _
               "  Sum = " & Format(ir_tensiony, "0.00"))
        End If

    End Sub 'GetIRs_ASD

    Private Sub GetSectionStresses()
        'get all stresses and resolve moments
        'put this code in a sub so it's easy to change

        mfax = mPax / mS.Area

        'AISC 9th. C1
        mMuu = mMx * Math.Cos(mS.theta) + mMy * Math.Sin(mS.theta)
        ' Rotation by theta in radians, as Math.Cos and Math.Sin expect; theta = 0 gives Muu = Mx
        ' and Mvv = My. The axial stress above is axial force over area, positive for compression.
        mMvv = -mMx * Math.Sin(mS.theta) + mMy * Math.Cos(mS.theta)

        ' u-axis stresses carry a minus sign and v-axis stresses none, so a positive Muu gives
        ' tension where Zuu is positive and a positive Mvv gives compression where Zvv is
        ' positive.
        mfbuu1 = -mMuu / mS.Zuu1
        mfbuu2 = -mMuu / mS.Zuu2
        'avoid div by zero
        If mS.Zuu3 = 0.0# Then
            mfbuu3 = 0.0#
        Else
            mfbuu3 = -mMuu / mS.Zuu3
        End If

        mfbvv1 = mMvv / mS.Zvv1
        mfbvv2 = mMvv / mS.Zvv2
        mfbvv3 = mMvv / mS.Zvv3

        ' These sums are written to the report; the checks work from the separate axial and
        ' bending stresses.
        mfb1 = mfbuu1 + mfbvv1
        mfb2 = mfbuu2 + mfbvv2
        mfb3 = mfbuu3 + mfbvv3

        mf1 = mfb1 + mfax
        mf2 = mfb2 + mfax
        mf3 = mfb3 + mfax

        ' Plain average shear on depth times thickness; both checks replace it with 1.5 times this
        ' value before use.
        mfvShear = mFv / (mS.Depth * mS.thickness)

        'display stresses
        AddCalcDetails("Resolved moments & Section stresses")
        AddCalcDetails("Geometric axes")
        AddCalcDetails("Design Member loads (Geometric axes)")
        AddCalcDetails("Pax = " & Format(mPax * mcvP, "0.00"))
        AddCalcDetails("Mx = " & Format(mMx * mcvM, "0.00"))
        AddCalcDetails("My = " & Format(mMy * mcvM, "0.00"))
        AddCalcDetails("Fv = " & Format(mFv * mcvP, "0.00"))

        AddCalcDetails("Principal axes ")
        AddCalcDetails("Mww  = " & Format(mMuu * mcvM, "0.000"))
        AddCalcDetails("Mzz  = " & Format(mMvv * mcvM, "0.000"))
        AddCalcDetails("fax    = " & Format(mfax * mcvF, "0.00"))
        AddCalcDetails("fbww 1 = " & Format(mfbuu1 * mcvF, "0.00"))
        AddCalcDetails("fbww 2 = " & Format(mfbuu2 * mcvF, "0.00"))
        AddCalcDetails("fbww 3 = " & Format(mfbuu3 * mcvF, "0.00"))
        AddCalcDetails("fbzz 1 = " & Format(mfbvv1 * mcvF, "0.00"))
        AddCalcDetails("fbzz 2 = " & Format(mfbvv2 * mcvF, "0.00"))
        AddCalcDetails("fbzz 3 = " & Format(mfbvv3 * mcvF, "0.00"))
        AddCalcDetails("fb1 = " & Format(mfb1 * mcvF, "0.00") & "    f1=fb1+fax = " & Format(mf1 * mcvF, "0.00"))
        AddCalcDetails("fb2 = " & Format(mfb2 * mcvF, "0.00") & "    f2=fb2+fax = " & Format(mf2 * mcvF, "0.00"))
        AddCalcDetails("fb3 = " & Format(mfb3 * mcvF, "0.00") & "    f3=fb3+fax = " & Format(mf3 * mcvF, "0.00"))
        AddCalcDetails("")

    End Sub 'GetSectionStresses


    ''' <summary>
    ''' LRFD check: nominal tension, compression and bending strengths, then bending ratios at
    ''' points 1 and 2 for each axis, combined with the axial ratio by equation 6-1a or 6-1b. Only
    ''' points 1 and 2 are filled, so entries 31 to 36 stay zero after the ReDim.
    ''' </summary>
    Sub CodeCheckAISC_LRFD_L(ByRef mIR() As Single)
        'notes:pg 16.1-189
        ReDim mIR(50)

        Dim Q As Double
        Dim E_ As Double
        Dim irBu1 As Double, irBu2 As Double
        Dim irBv1 As Double, irBv2 As Double
        Dim ir_Fa As Double
        Dim mMob1 As Double, mMob2 As Double

        AddCalcDetails("Output, Code check (LRFD)")
        GetSectionStresses()

        'tension
        mPnt = mS.Area * mFy ' F2 1
        AddCalcDetails("2.Tension")
        AddCalcDetails("Pn(t) = " & Format(mPnt * mcvP, "0.000") & vbCrLf)

        'should check ratios CV <= 0.66
        'assume full section is "flange" 
        'closest case covered in AISC spec is a flange
        'arguably other components prosvide web-like support
        mFvShearAllow = 0.54 * mFy
        mfvShear = 1.5 * mFv / (mS.Depth * mS.thickness)
        'use this for Aisc rating mIR(50) = stress/allowable
        mIR(50) = CSng(mfvShear / mFvShearAllow)
        AddCalcDetails("3.Shear (based on long leg)")
        AddCalcDetails(Chr(216) & "*0.6*Fy = " & Format(mFvShearAllow * mcvF, "0.00"))
        AddCalcDetails("fuv/" & Chr(216) & "*0.6*Fy = " & Format(mIR(50), "0.00") & vbCrLf)

        'compression
        AddCalcDetails("4. Compression")
        ' b_t is reassigned for the flexure step, so the value set next serves Q only.
        Dim b_t As Double, rt As Double, Lc2 As Double
        '4.1 Equal leg single angles
        b_t = mS.Depth / mS.thickness
        rt = Math.Sqrt(mEyoung / mFy)
        Lc2 = Math.Sqrt(mFy / mEyoung)
        '4-10 p16.1-203
        If b_t <= 0.446 * rt Then
            Q = 1.0
        ElseIf 0.446 * rt < b_t And b_t < 0.91 * rt Then
            Q = 1.34 - 0.761 * b_t * Lc2 '4-11
        ElseIf b_t >= 0.91 * Lc2 Then
            Q = 15486 / (mFy * b_t ^ 2) '4-12s
        Else
            ' If none of the tests holds, a message box shows and Q keeps its default of 0.
            MsgBox("CodeCheck_L LRFD, fall through in Q")
        End If

        AddCalcDetails("Q   = " & Format(Q, "0.000"))
        'p16.1-203
        'LBR1 is major axis rotation
        Dim LBR1 As Double, LBR2 As Double
        Dim upsilon As Double

        ' lambda_c = (L/(r π))·sqrt(Fy/E) for each principal axis; the larger governs.
        LBR1 = mLu / (mS.ruu * mPi) * Lc2
        LBR2 = mLv / (mS.rvv * mPi) * Lc2

        upsilon = Math.Max(LBR1, LBR2)
        ' Inelastic formula below 1.5 after scaling by sqrt(Q), elastic above; e.g. Q = 1 and Fy =
        ' 36: lambda 1 gives 0.658*36 = 23.69 and lambda 2 gives 0.877/4*36 = 7.89.
        If (upsilon * Math.Sqrt(Q)) < 1.5 Then
            E_ = Q * (0.658 ^ (Q * upsilon ^ 2)) * mFy
        Else
            E_ = Q * (0.877 / (upsilon ^ 2)) * mFy
        End If

        ' Nominal compression strength, critical stress E_ times area.
        mPnc = E_ * mS.Area '4-9
        ' Lengths here print as stored, without the mcvL factor the WSD report applies.
        AddCalcDetails("Lb = " & Format(mLb, "0.00"))
        AddCalcDetails("Lw = " & Format(mLu, "0.00"))
        AddCalcDetails("Lz = " & Format(mLv, "0.00"))
        AddCalcDetails("Lambda_c (w) = " & Format(LBR1, "0.000"))
        AddCalcDetails("Lambda_c (z) = " & Format(LBR2, "0.000"))
        AddCalcDetails("Fcr = " & Format(E_ * mcvF, "0.000"))
        AddCalcDetails("Pn(c) = " & Format(mPnc * mcvP, "0.000") & vbCrLf)

        'flexure
        '3.4.b critical strength =Mp 
        '3.4.c Mp
        mMyuu1 = Math.Abs(mS.Zuu1 * mFy)
        mMyuu2 = Math.Abs(mS.Zuu2 * mFy)
        mMyvv1 = Math.Abs(mS.Zvv1 * mFy)
        mMyvv2 = Math.Abs(mS.Zvv2 * mFy)
        ' Depth over thickness for point 1, then breadth over thickness for point 2.
        b_t = mS.Depth / mS.thickness


        ' Point 2 moduli are passed as absolute values.
        mMnuu1LBK = LRFD_Sect511(b_t, mS.Zuu1, Q)
        mMnvv1LBK = LRFD_Sect511(b_t, mS.Zvv1, Q)

        b_t = mS.Breadth / mS.thickness
        mMnuu2LBK = LRFD_Sect511(b_t, Math.Abs(mS.Zuu2), Q)
        mMnvv2LBK = LRFD_Sect511(b_t, Math.Abs(mS.Zvv2), Q)

        AddCalcDetails("5. Flexure")
        AddCalcDetails("5.1.1 Local buckling")

        AddCalcDetails("mMnww1LBK   = " & Format(mMnuu1LBK * mcvM, "0.00"))
        AddCalcDetails("mMnww2LBK   = " & Format(mMnuu2LBK * mcvM, "0.00"))
        AddCalcDetails("mMnzz1LBK   = " & Format(mMnvv1LBK * mcvM, "0.00"))
        AddCalcDetails("mMnzz2LBK   = " & Format(mMnvv2LBK * mcvM, "0.00"))

        mMntuu1 = (3 / 2) * mFy * mS.Zuu1 'tension, if section is not bolted, can take (3/2)*mS.fy*Zt
        mMntuu2 = (3 / 2) * mFy * Math.Abs(mS.Zuu2)
        mMntvv1 = (3 / 2) * mFy * mS.Zvv1 'tension, if section is not bolted, can take (3/2)*mS.fy*Zt
        mMntvv2 = (3 / 2) * mFy * Math.Abs(mS.Zvv2)

        AddCalcDetails("5.1.2 Tension")

        AddCalcDetails("mMntww1  = " & Format(mMntuu1 * mcvM, "0.00"))
        AddCalcDetails("mMntww2  = " & Format(mMntuu2 * mcvM, "0.00"))
        AddCalcDetails("mMntzz1  = " & Format(mMntvv1 * mcvM, "0.00"))
        AddCalcDetails("mMntzz2  = " & Format(mMntvv2 * mcvM, "0.00"))

        Dim s As Double
        Dim sx As Double
        'figure ends differently depending whether equal angle
        If mS.Depth = mS.Breadth Then
            mMob1 = mCb * 0.46 * 29000 * (mS.Depth ^ 2) * mS.thickness ^ 2 / mLb
            mMob2 = mMob1
        Else
            '5.3.1 (event LTB, at top of page 16.1-196)
            s = 142100 * mS.Ivv / (mLb ^ 2) * mCb
            sx = Math.Sqrt(mS.Bw ^ 2 + 0.052 * (mLb * mS.thickness / mS.rvv) ^ 2) - mS.Bw 'eqn f
            mMob1 = s * sx
            s = 142100 * mS.Ivv / (mLb ^ 2) * mCb
            sx = Math.Sqrt(mS.Bw ^ 2 + 0.052 * (mLb * mS.thickness / mS.rvv) ^ 2) + mS.Bw 'eqn f
            mMob2 = s * sx
        End If

        AddCalcDetails("5.1.3 Lateral torsional buckling")
        AddCalcDetails("Calculate Mob from 5.3")

        AddCalcDetails("Mob1 (ww) (-ve Bw) = " & Format(mMob1 * mcvM, "0.00"))
        AddCalcDetails("Mob2 (ww) (+ve Bw) = " & Format(mMob2 * mcvM, "0.00"))

        'if Mob fall above My (set in 3.) - modify Mob per F8-1 or F8-2
        mMnuu1LTB = LRFD_Sect513(mMob1, mMyuu1)
        mMnuu2LTB = LRFD_Sect513(mMob2, mMyuu2)

        ' Major-axis compression strength is the lower of local buckling and LTB; the minor axis
        ' uses local buckling only.
        mMncuu1 = Math.Min(mMnuu1LBK, mMnuu1LTB)
        mMncuu2 = Math.Min(mMnuu2LBK, mMnuu2LTB)

        mMncvv1 = mMnvv1LBK
        mMncvv2 = mMnvv2LBK

        AddCalcDetails("mMnww1LTB   = " & Format(mMnuu1LTB * mcvM, "0.00"))
        AddCalcDetails("mMnww2LTB   = " & Format(mMnuu2LTB * mcvM, "0.00"))
        AddCalcDetails("minima of local buckling and LTB")

        AddCalcDetails("mMncww1 = " & Format(mMncuu1 * mcvM, "0.00"))
        AddCalcDetails("mMncww2 = " & Format(mMncuu2 * mcvM, "0.00"))

        AddCalcDetails("minor axis compression")
        AddCalcDetails("mMnczz1 = " & Format(mMncvv1 * mcvM, "0.00"))
        AddCalcDetails("mMnczz2 = " & Format(mMncvv2 * mcvM, "0.00"))

        AddCalcDetails("Member loads")
        AddCalcDetails("Pu  = " & Format(mPax * mcvP, "0.00"))
        AddCalcDetails("Mww = " & Format(mMuu * mcvM, "0.00"))
        AddCalcDetails("Mzz = " & Format(mMvv * mcvM, "0.00"))
        AddCalcDetails("")
        'LRFD is done a little differently with an interactive code check
        'biaxial code check - compare
        'column 3.4 with 5.1
        AddCalcDetails("Axial load is ")

        ' Reported ratio only; the stored axial term is worked out again below with phi_t or
        ' phi_c.
        If mPax < 0 Then
            AddCalcDetails("tension.")
            AddCalcDetails(" Pu/phi.Pnt  = " & Format(mPax / (0.9 * mPnt), "0.00"))
        Else
            AddCalcDetails("compression.")
            AddCalcDetails(" Pu/phi.Pnc  = " & Format(mPax / (0.9 * mPnc), "0.00"))
        End If

        ' Positive Muu puts point 1 in tension and negative Muu puts point 2 in tension; negative
        ' Mvv puts both points in tension. Each ratio is made non-negative, and a zero moment
        ' takes the compression branch and gives 0.
        AddCalcDetails("Muu (ww) puts point 1 in    ")
        If mMuu > 0 Then 'tension
            AddCalcDetails("tension." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMntuu1 * mcvM, "0.00"))
            irBu1 = mMuu / (mPhi_b * mMntuu1)
            AddCalcDetails("  bending IR  = " & Format(irBu1, "0.00"))
        Else
            AddCalcDetails("comp." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMncuu1 * mcvM, "0.00"))
            irBu1 = -mMuu / (mPhi_b * mMncuu1)
            AddCalcDetails("  bending IR  = " & Format(irBu1, "0.00"))
        End If

        AddCalcDetails("Mvv (zz) puts point 1 in    ")
        If mMvv < 0 Then 'tension
            AddCalcDetails("tension." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMntvv1 * mcvM, "0.00"))
            irBv1 = -mMvv / (mPhi_b * mMntvv1)
            AddCalcDetails("  bending IR  = " & Format(irBv1, "0.00"))
        Else
            AddCalcDetails("comp." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMncvv1 * mcvM, "0.00"))
            irBv1 = mMvv / (mPhi_b * mMncvv1)
            AddCalcDetails("  bending IR = " & Format(irBv1, "0.00"))
        End If

        AddCalcDetails("Muu (ww) puts point 2 in    ")
        If mMuu < 0 Then 'tension
            AddCalcDetails("tension." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMntuu2 * mcvM, "0.00"))
            irBu2 = -mMuu / (mPhi_b * mMntuu2)
            AddCalcDetails("  bending IR  = " & Format(irBu2, "0.00"))
        Else
            AddCalcDetails("comp." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMncuu2 * mcvM, "0.00"))
            irBu2 = mMuu / (mPhi_b * mMncuu2)
            AddCalcDetails("  bending IR  = " & Format(irBu2, "0.00"))
        End If

        AddCalcDetails("Mzz puts point 2 in    ")
        If mMvv < 0 Then 'tension
            AddCalcDetails("tension." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMntvv2 * mcvM, "0.00"))
            irBv2 = -mMvv / (mPhi_b * mMntvv2)
            AddCalcDetails("  bending IR  = " & Format(irBv2, "0.00"))
        Else
            AddCalcDetails("comp." & vbCrLf)
            AddCalcDetails("Mn =" & Format(mMncvv2 * mcvM, "0.00"))
            irBv2 = mMvv / (mPhi_b * mMncvv2)
            AddCalcDetails("  bending IR = " & Format(irBv2, "0.00"))
        End If

        AddCalcDetails("")

        'compare axial with combined bend
        If mPax < 0 Then
            ' Tension is negated, so the axial ratio is non-negative either way.
            ir_Fa = -mPax / (mPhi_t * mPnt)
            AddCalcDetails("Code check - Tension")
        Else
            ir_Fa = mPax / (mPhi_c * mPnc)
            AddCalcDetails("Code check - Compression")
        End If

        ' At or above 0.2 the axial ratio is kept and the bending ratios scaled by 8/9 (6-1a);
        ' below it the axial ratio is halved and bending taken whole (6-1b). E.g. axial 0.3 with
        ' bending 0.5 and 0.1 gives 0.3 + 0.444 + 0.089 = 0.83.
        If ir_Fa >= 0.2 Then
            AddCalcDetails("equation (6-1a)")

            mIR(11) = CSng(ir_Fa)
            mIR(12) = CSng((8 / 9 * irBu1))
            mIR(13) = CSng((8 / 9) * irBv1)
            ' Point 2 shares point 1's axial term.
            mIR(21) = mIR(11)
            mIR(22) = CSng((8 / 9 * irBu2))
            mIR(23) = CSng((8 / 9) * irBv2)
        Else
            AddCalcDetails("equation (6-1b)")
            If mPax < 0 Then
                mIR(11) = CSng(-mPax / (2 * mPhi_t * mPnt))
            Else
                mIR(11) = CSng(mPax / (2 * mPhi_c * mPnc))
            End If

            mIR(12) = CSng(irBu1)
            mIR(13) = CSng(irBv1)
            mIR(21) = mIR(11)
            mIR(22) = CSng(irBu2)
            mIR(23) = CSng(irBv2)
        End If

        ' Shear ratio recomputed with phi_v, overwriting the earlier value.
        mIR(50) = CSng(mfvShear / (mPhi_v * 0.6 * mFy))
        AddCalcDetails("At point 1")
        AddCalcDetails("Axial term   = " & Format(mIR(11), "0.00"))
        AddCalcDetails("Bending w1   = " & Format(mIR(12), "0.00"))
        AddCalcDetails("Bending z1   = " & Format(mIR(13), "0.00"))

        AddCalcDetails("At point 2")
        AddCalcDetails("Axial term   = " & Format(mIR(21), "0.00"))
        AddCalcDetails("Bending w1   = " & Format(mIR(22), "0.00"))
        AddCalcDetails("Bending z1   = " & Format(mIR(23), "0.00"))
        AddCalcDetails("")

    End Sub 'CodeCheckAISC_LRFD_L
    ''' <summary>
    ''' Nominal local buckling moment from leg slenderness, with limits 0.54 and 0.91 times
    ''' sqrt(E/Fy); for Fy = 36 these are 15.33 and 25.83, and b/t = 20 gives (1.5 - 0.93*0.305) =
    ''' 1.22 Fy Zc. The middle formula meets 1.5 Fy Zc at the lower limit.
    ''' </summary>
    Private Function LRFD_Sect511(ByRef B_T As Double, ByRef Zc As Double, ByRef Q As Double) As Double
        '5.1.1 Local buckling
        'b_T = flb slenderness (b/t or d/t)
        ' Zc = elastic section modulus governing buckling (Zj,Ztop,Zbot)
        ' q = flange local bucklig constant
        Dim Lc2 As Double
        Lc2 = Math.Sqrt(mEyoung / mFy)

        If B_T <= 0.54 * Lc2 Then
            LRFD_Sect511 = 1.5 * mFy * Zc '5-1
        ElseIf 0.54 * Lc2 < B_T And B_T < 0.91 * Lc2 Then
            LRFD_Sect511 = mFy * Zc * (1.5 - 0.93 * ((B_T / (0.54 * Lc2)) - 1)) '5-2 in
        ElseIf B_T >= 0.91 * Lc2 Then
            LRFD_Sect511 = 1.34 * Q * mFy * Zc '5-3
        Else
            ' On fall-through the function returns its default of 0.
            MsgBox("CodeCheck_L, fall through in LRFD_Sect511")
        End If

    End Function 'LRFD_Sect511 3.4.c.1.(a)

    ''' <summary>
    ''' Below My the elastic moment is reduced by (0.92 - 0.17 Mob/My); above it the yield-based
    ''' formula applies, capped at 1.5 My. E.g. Mob = My gives 0.75 My, Mob = 4 My gives (1.92 -
    ''' 1.17*0.5) My = 1.335 My, and the cap takes over only past about 7.8 My.
    ''' </summary>
    Private Function LRFD_Sect513(ByRef Mob As Double, ByRef My_ As Double) As Double
        'This subroutine calculates Mnb (5-4) and (5-5) s16.1-200, My_ yield moment
        'Mnb is not allowed to be less than Mp. so if mMob > my_ compute Mnb and if mMob < My_ use My.
        Dim Mnb As Double
        If Mob <= My_ Then
            LRFD_Sect513 = (0.92 - 0.17 * Mob / My_) * Mob '5-4
        Else
            Mnb = (1.92 - 1.17 * Math.Sqrt(My_ / Mob)) * My_ '5-5
            If Mnb > 1.5 * My_ Then
                LRFD_Sect513 = 1.5 * My_
            Else
                LRFD_Sect513 = Mnb
            End If
        End If

    End Function 'LRFD_Sect513
    ''' <summary>
    ''' Allowable bending compression from leg width over thickness: 0.66 Fy up to 65/sqrt(Fy), 0.6
    ''' Fy up to 76/sqrt(Fy), then 0.6 Q Fy, all times ASF; for Fy = 36 the limits are 10.83 and
    ''' 12.67.
    ''' </summary>
    Private Function WSD_Sect511(ByVal B As Double, ByVal t As Double, ByRef Q As Double) As Double
        'AISC WSD L 1989
        'flange design allowable stress in bending
        'b_t = local buckling slenderness   (really H_T for angles)
        'Q From section F4
        Dim b_t As Double
        '**********compression flange b/t slenderness*********************
        b_t = B / t  ' steel local buckling slenderness (really H_T for angles)

        If b_t <= (65 / Math.Sqrt(mFy)) Then
            WSD_Sect511 = 0.66 * mFy
        ElseIf ((65 / Math.Sqrt(mFy)) < b_t And b_t < (76 / Math.Sqrt(mFy))) Then
            WSD_Sect511 = 0.6 * mFy
        ElseIf b_t >= (76 / Math.Sqrt(mFy)) Then 'b/t
            WSD_Sect511 = 0.6 * Q * mFy
        Else
            ' Fall-through leaves the result at 0, which stays 0 after the ASF scaling.
            MsgBox("CodeCheck_L, fall through in WSD_Sect511")
        End If
        WSD_Sect511 *= mASF
    End Function 'WSD_Sect511

    ''' <summary>
    ''' Elastic LTB stress to allowable: below Fy, (0.55 - 0.10 Fob/Fy) Fob; above, (0.95 - 0.5
    ''' sqrt(Fy/Fob)) Fy capped at 0.66 Fy; then times ASF. For Fy = 36, Fob = 20 gives 9.89 and Fob
    ''' = 100 gives 23.4, just under the 23.76 cap.
    ''' </summary>
    Private Function WSD_Sect513(ByRef Fob As Double) As Double
        'This subroutine calculates Fbc using AISC sect 5-13 & 5-14(p16.1-77), or Fbc=Fy (if fob fall above fy)
        If Fob <= mFy Then
            WSD_Sect513 = (0.55 - ((0.10) * Fob / mFy)) * Fob '---Eq 5-13 Css
        Else
            WSD_Sect513 = (0.95 - (0.5 * Math.Sqrt(mFy / Fob))) * mFy '---Eq 5-14
            If WSD_Sect513 > 0.66 * mFy Then WSD_Sect513 = 0.66 * mFy
        End If
        WSD_Sect513 *= mASF
    End Function

    ''' <summary>
    ''' Every report line goes through here; each call adds the text and a line break.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

    ''' <summary>
    ''' Flexural-torsional buckling: elastic stresses for each principal axis and for torsion are
    ''' combined with the factor H into Fe, then turned into an equivalent slenderness pi·sqrt(E/Fe)
    ''' that CodeCheckAISC_WSD_L compares with the flexural ratios.
    ''' </summary>
    Private Sub GetFe_ASD(ByRef Fe As Double, ByRef kl_rEquiv As Double)
        'returns equivalent slenderness (c4-4) and equivelent buckling stress (c4-1 or c4-2)

        Dim fStart As Double, temp As Double, fInc As Double, H_ As Double
        Dim Few As Double, Fez As Double, Fej As Double
        ' H comes from the shear-centre offsets Z0 and w0 and the polar radius r0.
        H_ = 1 - (mS.Z0 ^ 2 + mS.w0 ^ 2) / mS.r0 ^ 2

        'AISC 9th C4
        Few = 286218.0441149 / (mLu / mS.ruu) ^ 2
        Fez = 286218.0441149 / (mLv / mS.rvv) ^ 2
        Fej = (11200 * mS.Jtorsion) / (mS.Area * mS.r0 ^ 2)
        AddCalcDetails("C4. Compression, flexural torsional buckling, (FTB)")
        AddCalcDetails("H   = " & Format(H_, "0.00e+00"))
        AddCalcDetails("Few  = " & Format(Few * mcvF, "0.00e+00"))
        AddCalcDetails("Fez  = " & Format(Fez * mcvF, "0.00e+00"))
        AddCalcDetails("Fej  = " & Format(Fej * mcvF, "0.00e+00"))

        ' Equal legs use the closed form, the smaller root of the quadratic in Fe.
        If mS.Depth = mS.Breadth Then 'equal leg angles uses c4-1
            Fe = (((Few + Fej) / (2 * H_)) * (1 - System.Math.Sqrt(1 - (4 * Few * Fej * H_) / (Few + Fej) ^ 2)))
            AddCalcDetails("equal L, (C4-1) Fe  = " & Format(Fe * mcvF, "0.00"))
        Else 'unequal leg angles uses c4-2
            'quick fix to prevent large lengths
            temp = mFy / 1000 'step value for fe as we scan up Fe from fy /1000
            Dim num_steps As Double = 100 'plenty
            Dim tempfe_thatPAsses As Double = 0

            Dim f As Double, f_ As Double
            Fe = 0
            Do While True
                f_ = (Fe - Fez) * (Fe - Few) * (Fe - Fej)

                fInc = Fe ^ 2 * (Fe - Few) * (mS.Z0 / mS.r0) ^ 2
                fStart = Fe ^ 2 * (Fe - Fez) * (mS.w0 / mS.r0) ^ 2

                f = f_ - fInc - fStart
                ' Each negative value moves Fe one step up; the first non-negative value ends the
                ' scan with Fe at that step.
                If f < 0 Then
                    Fe = Fe + temp
                    tempfe_thatPAsses = Fe
                Else
                    Exit Do
                End If
            Loop
            AddCalcDetails("unequal L, Fe (C4-2) = " & Format(Fe * mcvF, "0.00"))
        End If

        ' E.g. Fe = 36 gives 3.14159*sqrt(29000/36) = 89.2.
        kl_rEquiv = mPi * Math.Sqrt(mEyoung / Fe)
    End Sub 'GetFe_ASD

    ''' <summary>
    ''' Q from depth over thickness: 1 up to 76/sqrt(Fy), linear up to 155/sqrt(Fy), then
    ''' 15500/(Fy·(b/t)²). For Fy = 36 the limits are 12.67 and 25.83, and b/t = 16 gives 1.34 -
    ''' 0.00447*16*6 = 0.911.
    ''' </summary>
    Private Function GetQ_ASD() As Double
        Dim b_t As Double
        Dim Q As Double 'temp for q

        b_t = mS.Depth / mS.thickness

        'AISC 9th table B5.1
        If b_t <= 76 / Math.Sqrt(mFy) Then
            Q = 1
        ElseIf (76 / Math.Sqrt(mFy) < b_t And b_t < 155 / Math.Sqrt(mFy)) Then
            Q = 1.34 - 0.00447 * b_t * (Math.Sqrt(mFy)) 'wsd
        ElseIf b_t >= (155 / Math.Sqrt(mFy)) Then
            Q = 15500 / (mFy * b_t ^ 2)
        Else
            ' On fall-through a message box shows and Q comes back as 0.
            MsgBox("CodeCheck_L, fall through in Q")
            Q = 0
        End If

        Return Q
    End Function

    ''' <summary>
    ''' Elastic LTB stress for points 1 and 2. Equal legs use Cb·28250/(Lb/t), e.g. Cb = 1, Lb = 120
    ''' and t = 0.5 give 117.7 for both points; unequal legs use a moment-type expression divided by
    ''' the u-axis modulus at each point.
    ''' </summary>
    Private Sub GetFob_ASD()
        ' Fob depends on sign of bending moment 
        If mS.Depth = mS.Breadth Then
            mFob1 = mCb * 28250 / (mLb / mS.thickness)
            mFob2 = mFob1
        Else
            '5.3.1 (event LTB, at top of page 16.1-196)
            Dim s As Double
            Dim se As Double
            ' Point 1 divides by Zuu1 as given and subtracts Bw; point 2 below uses |Zuu2| and
            ' adds Bw.
            s = 143100 * mS.Ivv / (mS.Zuu1 * mLb ^ 2) * mCb
            se = Math.Sqrt(mS.Bw ^ 2 + 0.052 * (mLb * mS.thickness / mS.rvv) ^ 2) - mS.Bw

            'calculate with -ve Bw (axes as section??)
            mFob1 = s * se

            s = 143100 * mS.Ivv / (Math.Abs(mS.Zuu2) * mLb ^ 2) * mCb
            se = Math.Sqrt(mS.Bw ^ 2 + 0.052 * (mLb * mS.thickness / mS.rvv) ^ 2) + mS.Bw

            'calculate with +ve Bw (axes as in figure??)
            mFob2 = s * se
        End If

    End Sub 'GetFob_ASD

End Class 'CAngleCodeCheck
