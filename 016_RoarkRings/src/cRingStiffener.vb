Option Explicit On

''' <summary>
''' Ring stiffener of one cross-section shape. Set the shape code and dimensions, then call
''' CalculateRingProperties. Every read-only result holds its value from the latest call, and keeps
''' its previous value when that call stops early.
''' </summary>
Public Class cRingStiffener
    Public Title As String
    'Stiffener cross section dimensions (outer radius)
    Private mW_out As Double      'width (breadth)
    Private mT_out As Double      'thickness
    Private mH_web As Double      'height (distance perpendicular to axis of curvature)
    Private mT_web As Double      'thickness
    Private mW_in As Double       'width (breadth)
    Private mT_in As Double       'thickness
    Private mRing_OR As Double    'overall outer radius of stiffener
    Private mShape As String

    'Section properties
    Private mDepth As Double
    Private mRadiusR As Double
    Private mAreaXSA As Double    'area of cross section
    Private mAreaAxial As Double    'area over which axial loads are distributed
    Private mAreaShear As Double  'area of web. used to calculate shear stress.
    Private mCin As Double        'distance from inner surface to centoid (neutral axis)
    Private mCout As Double       'distance from outer surface to centoid (neutral axis)
    Private mIcent As Double      'moment of inertia about centroid
    Private mHshift As Double     'distance between centroid and neutral axis (curved beam)
    Private mZin As Double        'Modulus of section about centroid(line ZZ) at inner surface
    Private mZout As Double       'Modulus of section about centroid(line ZZ) at outer surface
    Private mCurveKi As Double
    Private mCurveKo As Double

    'stress factors
    Private mAlphaThin As Double
    Private mAlphaThick As Double
    Private mBetaThin As Double
    Private mBetaThick As Double
    Private mK1thin As Double
    Private mK1thick As Double
    Private mK2thin As Double
    Private mK2thick As Double
    Private mFactorK1 As Double
    Private mFactorK2 As Double
    'stress factors calculated at certain points
    Private mStressFactorsWeb(,) As Double
    Private mStressFactorsInnerFlange(,) As Double
    Private mStressFactorsOuterFlange(,) As Double
    Private mStressFactorsAll(,) As Double

    Private mRingIsThick As Boolean    'initializes FALSE by default as a Boolean
    Private mSectionID As String       'maybe useful to have a code identifying the section
    Private mCalcDetails As String
    Private mCisGreaterThanR As Boolean

    Private Sub Class_Initialize_Renamed()
        mAreaAxial = 0
    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_Renamed()
    End Sub

    Public Property StiffenerShape() As String
        Get
            Return mShape
        End Get
        Set(ByVal value As String)
            mShape = value
        End Set
    End Property

    Public Property OuterRadius() As Double
        Get
            Return mRing_OR
        End Get
        Set(ByVal value As Double)
            mRing_OR = value
        End Set
    End Property

    Public Property OuterFlangeWidth() As Double
        Get
            Return mW_out
        End Get
        Set(ByVal value As Double)
            mW_out = value
        End Set
    End Property

    Public Property OuterFlangeThickness() As Double
        Get
            Return mT_out
        End Get
        Set(ByVal value As Double)
            mT_out = value
        End Set
    End Property

    Public Property WebHeight() As Double
        Get
            Return mH_web
        End Get
        Set(ByVal value As Double)
            mH_web = value
        End Set
    End Property

    Public Property WebThickness() As Double
        Get
            Return mT_web
        End Get
        Set(ByVal value As Double)
            mT_web = value
        End Set
    End Property

    Public Property InnerFlangeWidth() As Double
        Get
            Return mW_in
        End Get
        Set(ByVal value As Double)
            mW_in = value
        End Set
    End Property

    Public Property InnerFlangeThickness() As Double
        Get
            Return mT_in
        End Get
        Set(ByVal value As Double)
            mT_in = value
        End Set
    End Property

    Public Property AreaForAxialLoad() As Double
        Get
            ' Zero or below means not set, and the full cross-section area is used. The
            ' constructor starts it at zero.
            If mAreaAxial > 0 Then
                Return mAreaAxial
            Else
                Return mAreaXSA
            End If
        End Get
        Set(ByVal value As Double)
            mAreaAxial = value
        End Set
    End Property

    Public ReadOnly Property Depth() As Double
        Get
            Return mDepth
        End Get
    End Property

    Public ReadOnly Property RadiusToCentroid() As Double
        Get
            Return mRadiusR
        End Get
    End Property

    Public ReadOnly Property AreaXSA() As Double
        Get
            Return mAreaXSA
        End Get
    End Property

    Public ReadOnly Property AreaShear() As Double
        Get
            Return mAreaShear
        End Get
    End Property

    Public ReadOnly Property Cinner() As Double
        Get
            Return mCin
        End Get
    End Property

    Public ReadOnly Property Couter() As Double
        Get
            Return mCout
        End Get
    End Property

    Public ReadOnly Property Icentroidal() As Double
        Get
            Return mIcent
        End Get
    End Property

    Public ReadOnly Property AxisShiftH() As Double
        Get
            Return mHshift
        End Get
    End Property

    Public ReadOnly Property ElasticModZInner() As Double
        Get
            Return mZin
        End Get
    End Property

    Public ReadOnly Property ElasticModZOuter() As Double
        Get
            Return mZout
        End Get
    End Property

    Public ReadOnly Property CurvedBeamKinner() As Double
        Get
            Return mCurveKi
        End Get
    End Property

    Public ReadOnly Property CurvedBeamKouter() As Double
        Get
            Return mCurveKo
        End Get
    End Property

    Public ReadOnly Property CisGreaterThanR() As Boolean
        Get
            Return mCisGreaterThanR
        End Get
    End Property

    Public ReadOnly Property FactorK1() As Double
        Get
            Return mFactorK1
        End Get
    End Property

    Public ReadOnly Property FactorK2() As Double
        Get
            Return mFactorK2
        End Get
    End Property

    Public ReadOnly Property RingIsThick() As Boolean
        Get
            Return mRingIsThick
        End Get
    End Property

    Public ReadOnly Property SectionID() As String
        Get
            Return mSectionID
        End Get
    End Property

    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    Public ReadOnly Property StressFactorsWeb() As Array
        Get
            Return mStressFactorsWeb
        End Get
    End Property

    Public ReadOnly Property StressFactorsInnerFlange() As Array
        Get
            Return mStressFactorsInnerFlange
        End Get
    End Property

    Public ReadOnly Property StressFactorsOuterFlange() As Array
        Get
            Return mStressFactorsOuterFlange
        End Get
    End Property

    Public ReadOnly Property StressFactorsAll() As Array
        Get
            Return mStressFactorsAll
        End Get
    End Property


    'set of published functions
    Public Sub CalculateRingProperties()
        AddCalcDetails("Calculating ring properties" + vbCrLf)
        ' Shape codes are matched as exact strings.
        Select Case mShape
            Case "1"
                Shape_1()
            Case "13a"
                Shape_13a()
            Case "13b"
                Shape_13b()
            Case "15"
                Shape_15()
            Case Else
                MsgBox("No section shape selected for cRingStiffener")
                Exit Sub
        End Select

        If mRadiusR / mCin <= 1 Then
            mCisGreaterThanR = True
            AddCalcDetails(" R/c <= 1. Calculation stopped")
            Exit Sub
        Else
            mCisGreaterThanR = False
        End If


        'calculate stress factors
        mAlphaThin = fncAlphaThin()
        mAlphaThick = fncAlphaThick()
        mBetaThin = fncBetaThin()
        mBetaThick = fncBetaThick()
        ' Both the thin and thick sets are worked out; the R/D test below picks which k2 is used.
        mK1thin = 1.0 - mAlphaThin + mBetaThin
        mK1thick = 1.0 - mAlphaThick + mBetaThick
        mK2thin = 1.0 - mAlphaThin
        mK2thick = 1.0 - mAlphaThick

        'R/Depth > 8. Thin ring.   R/Depth <= 8 thick ring
        If mRadiusR / mDepth <= 8 Then
            ' k1 is fixed at 1 in both branches; the calculated k1 values only go into the log.
            mFactorK1 = 1.0
            mFactorK2 = mK2thick
            mRingIsThick = True
            AddCalcDetails("R/D = " + Format(mRadiusR / mDepth, "0.000") + " <= 8. Therefore ring is 'Thick' ")
            AddCalcDetails("Alpha = " + Format(mAlphaThick, "0.00000"))
            AddCalcDetails("Beta (v = 0.3) = " + Format(mBetaThick, "0.00000"))
            AddCalcDetails("k1 (calculated) = 1 - alpha + beta = " + Format(mK1thick, "0.00000"))
        Else
            mFactorK1 = 1.0
            mFactorK2 = mK2thin
            mRingIsThick = False
            AddCalcDetails("R/D = " + Format(mRadiusR / mDepth, "0.000") + " > 8. Therefore ring is 'Thin' ")
            AddCalcDetails("Alpha = " + Format(mAlphaThin, "0.00000"))
            AddCalcDetails("Beta (v = 0.3) = " + Format(mBetaThin, "0.00000"))
            AddCalcDetails("k1 (calculated) = 1 - alpha + beta = " + Format(mK1thin, "0.00000"))
        End If
        AddCalcDetails("Due to complexity & uncertainty of calculating F, k1 is")
        AddCalcDetails("set as default value of 1.")

        AddCalcDetails("k2 = 1 - alpha = " + Format(mFactorK2, "0.00000") + vbCrLf)

        'get stress factors and approriate shear and bending terms
        If mHshift > 0 Then
            GetStressFactorsCurved()
        Else
            GetStressFactorsStraight()
        End If

        'get the section ID
        mSectionID = mShape + CStr(mW_out) + CStr(mT_out) + CStr(mH_web) + CStr(mT_web) + CStr(mW_in) + CStr(mT_in)

    End Sub


    'sub 1, rectangle
    Private Sub Shape_1()
        Dim Areabending As Double
        Dim D As Double     'depth, also used for width
        Dim t As Double
        Dim c0r As Double        'distance from inner surface to neutral axis (centoid)
        Dim R As Double
        Dim A As Double     'area
        Dim H As Double

        'stiffener depth
        mDepth = mH_web

        mAreaXSA = mH_web * mT_web
        mAreaShear = mH_web * mT_web
        mCin = mH_web / 2.0
        mCout = mCin
        ' R is the radius to the centroid, found from the outer radius. Example: outer radius 100
        ' and web height 20 give c = 10, R = 90, R/c = 9.
        mRadiusR = mRing_OR - mCout

        If mRadiusR <= 0 Or mRadiusR / mCin <= 1 Then
            Exit Sub
        Else
        End If

        D = mDepth
        c0r = mCin
        t = mT_web
        R = mRadiusR
        A = mAreaXSA

        ' h/c = R/c - 2/ln(ro/ri), which is (R - neutral-axis radius)/c for a rectangle of depth
        ' 2c. It needs R/c > 1 for a finite log. Example: R/c = 4 gives ln(5/3) = 0.5108 and h/c =
        ' 4 - 3.9152 = 0.0848.
        H = R / c0r - 2.0 / Math.Log((R / c0r + 1) / (R / c0r - 1))
        mHshift = H * c0r
        ' With R/c = 4 and h/c = 0.0848: ki = 3.932 × 0.9152 / 3 = 1.20 and ko = 3.932 × 1.0848 /
        ' 5 = 0.853, so the inner surface stress is raised and the outer lowered.
        mCurveKi = 1.0 / (3.0 * H) * (1.0 - H) / (R / c0r - 1)
        mCurveKo = 1.0 / (3.0 * H) * (1.0 + H) / (R / c0r + 1)

        mIcent = t * D ^ 3 / 12
        mZin = t * D ^ 2 / 6
        mZout = mZin

        AddCalcDetails("Shape 1, rectangle. Outer radius = " + Format(mRing_OR, "0.00"))
        AddCalcDetails("D = " + CStr(D) + "  B = " + CStr(t))
        AddCalcDetails("Area (XSA) = " + Format(mAreaXSA, "0.000"))
        AddCalcDetails("R = " + Format(R, "0.00") + "   c = " + CStr(c0r) + "  R/c = " + Format(R / c0r, "0.000"))
        AddCalcDetails("h = " + Format(mHshift, "0.000") + "   h/c = " + Format(H, "0.000"))
        AddCalcDetails("ki = " + Format(mCurveKi, "0.000") + "   ko = " + Format(mCurveKo, "0.000"))
        AddCalcDetails("I centroid = " + Format(mIcent, "0.000"))
        AddCalcDetails("Elastic modulii about I centroid")
        AddCalcDetails("Zi = " + Format(mZin, "0.000") + "   Zo = " + Format(mZout, "0.000") + vbCrLf)
    End Sub

    'sub 2, inverted tee
    Private Sub Shape_13a()
        Dim Areabending As Double     'area of cross section to be used for bending, that will not be used
        Dim D As Double
        Dim bi As Double
        Dim ti As Double
        Dim MomentInertiaCent As Double
        Dim A As Double         'area
        Dim H As Double         'total depth
        Dim t As Double         'web thickness
        Dim b As Double         'flange breadth
        Dim ts As Double        'flange thickness
        Dim c0r As Double        'distance from inner surface to neutral axis (centoid)
        Dim co As Double        'distance from outer surface to neutral axis
        Dim R As Double
        Dim Kh As Double
        Dim Kfl As Double
        Dim LogKh As Double
        Dim LogFl As Double
        Dim r0 As Double
        Dim ri As Double
        Dim s As Double
        Dim hc As Double        'ratio h/c
        Dim MomentInertiaFl As Double
        Dim MomentInertiaW As Double
        Dim KoTerm1 As Double
        Dim KoTerm2 As Double
        Dim KoTerm3 As Double
        Dim Qbar As Double

        'total area of inverted tee section
        mAreaXSA = mH_web * mT_web + mW_in * mT_in
        mAreaShear = mT_web * mH_web

        'stiffener depth
        mDepth = mH_web + mT_in

        'calculate centroid of cross section, first moments of area about the inner surface
        Dim Qbarfl As Double = mW_in * (mT_in ^ 2) / 2.0
        Dim Qbarw As Double = mT_web * mH_web * (mT_in + mH_web / 2)
        Qbar = Qbarfl + Qbarw
        ' Example: flange 10 × 2 and web 18 × 1 give Q = 20 + 198 = 218 and A = 38, so c = 5.737
        ' from the inner surface and c1 = 20 - 5.737 = 14.263.
        mCin = Qbar / mAreaXSA
        mCout = mDepth - mCin

        'radius of outer surface
        mRadiusR = mRing_OR - mCout

        'check values and exit before all null values assigned
        If mRadiusR <= 0 Or mRadiusR / mCin <= 1 Then
            Exit Sub
        End If

        'get values of terms to calculate shiftH
        A = mAreaXSA
        H = mDepth
        t = mT_web
        b = mW_in
        ts = mT_in
        c0r = mCin
        co = mCout
        R = mRadiusR
        ' Ratios of radii in units of c, measured from the ring center. R/c - 1 is the inner
        ' surface, ts/c + R/c - 1 the flange-web junction, and H/c + R/c - 1 the outer surface. Kh
        ' covers the web and Kfl the flange.
        Kh = (H / c0r + R / c0r - 1) / (ts / c0r + R / c0r - 1)
        LogKh = Math.Log(Kh)
        Kfl = (ts / c0r + R / c0r - 1) / (R / c0r - 1)
        LogFl = Math.Log(Kfl)
        r0 = R / c0r
        ' Expands to A/(b·c).
        ri = (H / c0r) * (t / b + (1 - t / b) * (ts / H))
        ' s = (1/b)·∫dA/r over the section, taken as one log term per rectangle.
        s = (t / b) * LogKh + LogFl

        'calculate shiftH
        hc = r0 - ri / s
        ' h/c = R/c - A/(b·c·s), so h = R - A/∫(dA/r), the distance from the centroid to the
        ' neutral axis. It is positive for a curved section.
        mHshift = hc * c0r

        'moments of inertia
        MomentInertiaFl = mW_in * (mT_in ^ 3) / 12 + mW_in * mT_in * (c0r - mT_in / 2) ^ 2
        ' Parallel-axis terms. The flange centroid sits c - ts/2 inside the section centroid, and
        ' the web centroid is at ts + H_web/2 from the inner surface.
        MomentInertiaW = mT_web * (mH_web ^ 3) / 12 + mT_web * mH_web * (mT_in + mH_web / 2 - c0r) ^ 2
        mIcent = MomentInertiaFl + MomentInertiaW

        'calculate curved beam factors ki and ko
        mCurveKi = mIcent * (1 - hc) / (A * (c0r ^ 2) * (R / c0r - 1) * hc)
        KoTerm1 = mIcent / (A * (c0r ^ 2) * hc)
        KoTerm2 = (H / c0r + hc - 1) / (R / c0r + H / c0r - 1)
        KoTerm3 = H / c0r - 1
        mCurveKo = KoTerm1 * KoTerm2 / KoTerm3

        mZin = mIcent / c0r
        mZout = mIcent / co

        AddCalcDetails("Shape 13, Inverted Tee. Outer radius = " + Format(mRing_OR, "0.00"))
        AddCalcDetails("Total depth = " + CStr(H))
        AddCalcDetails("Flange (inner) breadth = " + CStr(b) + "  thickness = " + CStr(ts))
        AddCalcDetails("Web depth = " + CStr(mH_web) + "  thickness = " + CStr(t))
        AddCalcDetails("Area (XSA) = " + Format(mAreaXSA, "0.000"))
        AddCalcDetails("R = " + Format(R, "0.00") + "   c = " + Format(c0r, "0.000") + "  R/c = " + Format(R / c0r, "0.000"))
        AddCalcDetails("h = " + Format(mHshift, "0.000") + "   h/c = " + Format(hc, "0.000") + "   c1 = " + Format(co, "0.000"))
        AddCalcDetails("ki = " + Format(mCurveKi, "0.000") + "   ko = " + Format(mCurveKo, "0.000"))
        AddCalcDetails("I centroid = " + Format(mIcent, "0.000"))
        AddCalcDetails("Elastic modulii about I centroid")
        AddCalcDetails("Zi = " + Format(mZin, "0.000") + "   Zo = " + Format(mZout, "0.000") + vbCrLf)
    End Sub

    ''' <summary>
    ''' 13b runs the I-section routine; Shape_15 checks the shape code to treat it as a tee.
    ''' </summary>
    Private Sub Shape_13b()
        Shape_15()
    End Sub

    'sub 3, flanged beam, tee section
    Private Sub Shape_15()
        Dim Bo As Double   'breadth outer flange
        Dim [to] As Double
        Dim D As Double    'depth of section
        Dim tw As Double   'web thickness
        Dim bi As Double   'breadth of inner flange or web (if tee)
        Dim ti As Double
        Dim c0r As Double          'center of gravity from inner surface
        Dim co As Double
        Dim R As Double       'radius to centroid
        Dim A As Double
        Dim r0 As Double
        Dim Kh As Double
        Dim Kh1 As Double
        Dim Kh2 As Double
        Dim Kh3 As Double
        Dim Kh4 As Double
        Dim Kh5 As Double
        Dim ri As Double
        Dim rInner As Double
        Dim rWeb As Double
        Dim rco As Double
        Dim LogInner As Double
        Dim LogWeb As Double
        Dim LogOuter As Double
        Dim s As Double
        Dim hc As Double        'ratio h/c
        Dim MomentInertiaFli As Double
        Dim MomentInertiaW As Double
        Dim MomentInertiaFlo As Double
        Dim MomentInertiaCent As Double
        Dim KoTerm1 As Double
        Dim KoTerm2 As Double
        Dim KoTerm3 As Double
        Dim Qbar As Double

        'stiffener depth
        mDepth = mH_web + mT_out + mT_in

        'total area of inverted tee section
        mAreaXSA = mW_out * mT_out + mH_web * mT_web + mW_in * mT_in
        mAreaShear = mT_web * mH_web

        'calculate centroid of cross section, first moments of area about the inner surface
        Dim Qbarfli As Double = mW_in * (mT_in ^ 2) / 2
        Dim Qbarw As Double = mT_web * mH_web * (mT_in + mH_web / 2)
        Dim Qbarflo As Double = mW_out * mT_out * (mT_in + mH_web + mT_out / 2)
        Qbar = Qbarfli + Qbarw + Qbarflo
        mCin = Qbar / mAreaXSA
        mCout = mDepth - mCin

        'radius of outer surface
        mRadiusR = mRing_OR - mCout

        'check values and exit before all null values assigned
        If mRadiusR <= 0 Or mRadiusR / mCin <= 1 Then
            Exit Sub
        Else
            ' o.k.
        End If

        Bo = mW_out
        [to] = mT_out
        D = mDepth
        tw = mT_web
        If mShape = "13b" Then
            bi = tw
        Else
            bi = mW_in
        End If
        ti = mT_in
        A = mAreaXSA
        c0r = mCin
        co = mCout
        R = mRadiusR

        Kh1 = 1 / 3 * (D / c0r) ^ 2
        Kh2 = Bo / bi + (1 - tw / bi) * (ti / D) ^ 3
        Kh3 = (Bo / bi - tw / bi) * (1 - ti / D) ^ 3
        Kh4 = Bo / bi + (1 - tw / bi) * (ti / D)
        Kh5 = (Bo / bi - tw / bi) * (1 - ti / D)
        Kh = Kh1 * (Kh2 - Kh3) / (Kh4 - Kh5) - 1

        ' Each ratio is the outer radius over the inner radius of one part: inner flange, web,
        ' outer flange. R/c + co/c is the outer surface and R/c - 1 the inner surface, both over
        ' c.
        rInner = (R / c0r + ti / c0r - 1) / (R / c0r - 1)
        LogInner = Math.Log(rInner) / Math.Log(2.7183)
        rWeb = (R / c0r + co / c0r - [to] / c0r) / (R / c0r + ti / c0r - 1)
        LogWeb = Math.Log(rWeb) / Math.Log(2.7183)
        rco = (R / c0r + co / c0r) / (R / c0r + co / c0r - [to] / c0r)
        LogOuter = Math.Log(rco) / Math.Log(2.7183)

        r0 = R / c0r
        ri = A / (bi * c0r)
        ' s = (1/bi)·∫dA/r, with each part's log weighted by its breadth over bi. With ri =
        ' A/(bi·c), h/c = R/c - ri/s gives h = R minus the neutral-axis radius.
        s = LogInner + tw / bi * LogWeb + Bo / bi * LogOuter
        hc = r0 - ri / s
        mHshift = hc * c0r

        'moments of inertia
        MomentInertiaFli = mW_in * (mT_in ^ 3) / 12 + mW_in * mT_in * (c0r - mT_in / 2) ^ 2
        MomentInertiaW = mT_web * (mH_web ^ 3) / 12 + mT_web * mH_web * (mT_in + mH_web / 2 - c0r) ^ 2
        ' The outer flange centroid lies c1 - to/2 outside the section centroid.
        MomentInertiaFlo = mW_out * (mT_out ^ 3) / 12 + mW_out * mT_out * (co - mT_out / 2) ^ 2
        mIcent = MomentInertiaFli + MomentInertiaW + MomentInertiaFlo

        'calculate curved beam factors ki and ko
        mCurveKi = mIcent * (1 - hc) / (A * c0r ^ 2 * (R / c0r - 1) * hc)
        KoTerm1 = mIcent / (A * c0r ^ 2 * hc)
        KoTerm2 = (D / c0r + hc - 1) / (R / c0r + D / c0r - 1)
        KoTerm3 = D / c0r - 1
        mCurveKo = KoTerm1 * KoTerm2 / KoTerm3

        mZin = mIcent / c0r
        mZout = mIcent / co

        If mShape = "13b" Then
            AddCalcDetails("Shape 15, Tee. Outer radius = " + Format(mRing_OR, "0.00"))
        Else
            AddCalcDetails("Shape 15, I. Outer radius = " + Format(mRing_OR, "0.00"))
        End If
        AddCalcDetails("Total depth = " + CStr(D) + "    Web thickness = " + CStr(tw))
        AddCalcDetails("Outer flange breadth = " + CStr(Bo) + "  thickness = " + CStr([to]))
        AddCalcDetails("Inner flange breadth = " + CStr(bi) + "  thickness = " + CStr(ti))
        AddCalcDetails("Area (XSA) = " + Format(mAreaXSA, "0.000"))
        AddCalcDetails("R = " + Format(R, "0.00") + "   c = " + Format(c0r, "0.000") + "  R/c = " + Format(R / c0r, "0.000"))
        AddCalcDetails("h/c = " + Format(hc, "0.000") + "   h = " + Format(mHshift, "0.000"))
        AddCalcDetails("c1 = " + Format(co, "0.000"))
        AddCalcDetails("ki = " + Format(mCurveKi, "0.000") + "   ko = " + Format(mCurveKo, "0.000"))
        AddCalcDetails("I cent = " + Format(mIcent, "0.000"))
        AddCalcDetails("Elastic modulii about I cent")
        AddCalcDetails("Zi = " + Format(mZin, "0.000") + "   Zo = " + Format(mZout, "0.000") + vbCrLf)

    End Sub

    Private Sub GetStressFactorsCurved()
        Dim ar() As Double       'area from inner surface to the current point
        Dim Aw As Double        'Areaw = mT_web*mH_web
        Dim Afl_in As Double    'areafl_in = mW_in*mT_in
        Dim Afl_out As Double
        Dim Afl_area As Double         'first moment of inner flange about axis of rotation
        Dim ri As Double        'radius, axis of rotation to inner surface
        Dim Qw As Double        'first moment of web about axis of rotation
        Dim Qr() As Double

        'area factors for flanges and plate = ar
        Aw = mH_web * mT_web
        Afl_in = mW_in * mT_in
        Afl_out = mW_out * mT_out

        ' Radius from the ring center to the inner surface; R is the radius to the centroid.
        ri = mRadiusR - mCin
        'if flanges used, adjust ar...
        Afl_area = Afl_in * (ri + mT_in / 2)
        Qw = Aw * (ri + mT_in + mH_web / 2)

        Dim r1 As Double        'center of area (centroid) from rotation axis
        Dim nElements As Integer
        Dim ts As Double        'standoff between points of the web
        Dim StandOff As Double  'standoff between points of a flange

        AddCalcDetails("Getting the stress factors, shear and bending ")
        AddCalcDetails("(fv(i) = Radial shear force * factor(i))")
        AddCalcDetails("(fb(i) = bending moment * factor(i))")
        AddCalcDetails("The first point is at the inner surface,")
        AddCalcDetails("the last is at the outer surface.")

        'for point getting stress factors for these points. The array is 0 based.
        'also get the shear and bending factors
        'web
        nElements = 11      'i=1, inner surface, 11, outer surface.
        AddCalcDetails("WEB, number of points = " + CStr(nElements))
        ReDim ar(nElements)      'starts 0
        ReDim Qr(nElements)

        ' Redimensioning discards the previous call's values.
        ReDim Me.mStressFactorsWeb(nElements, 3)      '0 to nElements, 0 to 3
        Dim CurrentArea As Double

        Dim ri1 As Double       'radius from rotation axis to the current point
        Dim ri2 As Double       'breadth of the current element
        Dim RemoveM As Double      'term to remove section
        Dim term As Double      'term in denominator to be included
        Dim F1 As Double

        ' Eleven points give ten equal steps over the web height; a web height of 18 gives a step
        ' of 1.8. Point 1 is at distance T_in from the inner surface and point 11 at T_in plus the
        ' web height.
        ts = mH_web / (nElements - 1)
        ri2 = mT_web
        Dim i As Int16
        'get the stress factor (automatically created for each value of 'i')
        For i = 1 To nElements
            CurrentArea = ri2 * (i - 1) * ts          'this is for ONE layer
            ' Ar is all the area between the inner surface and point i, so the whole inner flange
            ' is included from point 1 on.
            ar(i) = Afl_in + CurrentArea
            ri1 = ri + mT_in + (i - 1) * ts                               'radius from axis of rotation to centroid of Arc (not flange)
            r1 = ri + mT_in + (i - 1) * ts / 2.0                  'radius from axis of rotation to centroid of area
            ' Qr is the first moment of that area about the ring center. The web strip's centroid
            ' is halfway from the web base to point i.
            Qr(i) = Afl_area + CurrentArea * r1
            'next, find pressure factors
            RemoveM = (mRadiusR - mHshift) * (mRadiusR * ar(i) - Qr(i))
            term = ri2 * mAreaXSA * mHshift * (ri1) ^ 2
            mStressFactorsWeb(i, 1) = mT_in + (i - 1) * ts           'radial distance from stiffener inner surface
            mStressFactorsWeb(i, 2) = RemoveM / term                'factor for shear calculation

            'define other stress factors (for bending moments)
            F1 = mRadiusR - mHshift - ri1
            mStressFactorsWeb(i, 3) = F1 / (mAreaXSA * mHshift * ri1)      'stress factor for bending moment

            AddCalcDetails("i = " + CStr(i) + "  r = " + Format(ri1, "0.000") + "  r1 = " + Format(r1, "0.000"))
            AddCalcDetails("Ar = " + Format(ar(i), "0.00") + "  R*Ar = " + Format(mRadiusR * ar(i), "0.00") + "  Qr = " + Format(Qr(i), "0.00"))
            AddCalcDetails("Factors(" + CStr(i) + ") = " + Format(mStressFactorsWeb(i, 2), "0.00000E+00") + "   " + Format(mStressFactorsWeb(i, 3), "0.00000E+00"))

        Next

        'generate flanges, shift r1 by end distance
        If mT_in > 0 Then       'if inner flange
            ' Flange blocks run whenever the thickness is above zero, whatever the shape code, so
            ' shapes without this flange need its thickness set to zero.
            nElements = 3       'points 1-3, inner surface to web
            AddCalcDetails("INNER FLANGE, number of points = " + CStr(nElements))
            ReDim ar(nElements)     'starts 0
            ReDim Qr(nElements)

            ReDim Me.mStressFactorsInnerFlange(nElements, 3)          '0 to 3, 0 to 3

            ' Points at the inner surface, mid-flange and the flange-web junction.
            StandOff = mT_in / (nElements - 1)
            ri2 = mW_in

            'get the stress factor (automatically created for each value of 'i')
            For i = 1 To nElements
                CurrentArea = ri2 * (i - 1) * StandOff          'this is for ONE layer
                ' At point 1 the area is zero, so the shear factor at the inner surface is zero.
                ' Point 3 has the same Ar and Qr as web point 1; the two differ only in breadth,
                ' W_in here against T_web there.
                ar(i) = CurrentArea
                ri1 = ri + (i - 1) * StandOff                               'radius from axis of rotation to centroid of Arc (not flange)
                r1 = ri + (i - 1) * StandOff / 2.0                    'radius from axis of rotation to centroid of area
                Qr(i) = ar(i) * r1
                'next, find pressure factors
                RemoveM = (mRadiusR - mHshift) * (mRadiusR * ar(i) - Qr(i))
                term = ri2 * mAreaXSA * mHshift * (ri1) ^ 2

                mStressFactorsInnerFlange(i, 1) = (i - 1) * StandOff           'radial distance from stiffener inner surface
                mStressFactorsInnerFlange(i, 2) = RemoveM / term                'factor for shear calculation

                'define other stress factors (for bending moments)
                F1 = mRadiusR - mHshift - ri1
                mStressFactorsInnerFlange(i, 3) = F1 / (mAreaXSA * mHshift * ri1)      'stress factor for bending moment

                AddCalcDetails("i = " + CStr(i) + "  r = " + Format(ri1, "0.000") + "  r1 = " + Format(r1, "0.000"))
                AddCalcDetails("Ar = " + Format(ar(i), "0.00") + "  R*Ar = " + Format(mRadiusR * ar(i), "0.00") + "  Qr = " + Format(Qr(i), "0.00"))
                AddCalcDetails("Factors(" + CStr(i) + ") = " + Format(mStressFactorsInnerFlange(i, 2), "0.00000E+00") + "   " + Format(mStressFactorsInnerFlange(i, 3), "0.00000E+00"))

            Next
        Else
            ' With no flange the array is one row of zeros, so the property is never Nothing; the
            ' merge below skips it.
            ReDim mStressFactorsInnerFlange(1, 3)
            mStressFactorsInnerFlange(1, 1) = 0
            mStressFactorsInnerFlange(1, 2) = 0
            mStressFactorsInnerFlange(1, 3) = 0

        End If

        'add in outer flange
        If mT_out > 0 Then      'if outer flange
            nElements = 3         'points 1-3, web to outer surface
            AddCalcDetails("OUTER FLANGE, number of points = " + CStr(nElements))
            ReDim ar(nElements)     'starts 0
            ReDim Qr(nElements)

            ReDim Me.mStressFactorsOuterFlange(nElements, 3)          '0 to 3, 0 to 3

            StandOff = mT_out / (nElements - 1)
            ri2 = mW_out

            'get the stress factor (automatically created for each value of 'i')
            For i = 1 To nElements
                CurrentArea = ri2 * (i - 1) * StandOff          'this is for ONE layer
                ' Outer flange points add the full inner flange and web to Ar, and their full
                ' first moments to Qr.
                ar(i) = Afl_in + Aw + CurrentArea         'includes WEB
                ri1 = ri + mT_in + mH_web + (i - 1) * StandOff                               'radius from axis of rotation to centroid of Arc (not flange)
                r1 = ri + mT_in + mH_web + (i - 1) * StandOff / 2.0                    'radius from axis of rotation to centroid of area

                Qr(i) = Afl_area + Qw + CurrentArea * r1     'new, modified 7/13/2009, must get Qr the full length, except for outer flange

                'next, find pressure factors
                RemoveM = (mRadiusR - mHshift) * (mRadiusR * ar(i) - Qr(i))
                term = ri2 * mAreaXSA * mHshift * (ri1) ^ 2

                mStressFactorsOuterFlange(i, 1) = mT_in + mH_web + (i - 1) * StandOff           'radial distance from stiffener inner surface
                mStressFactorsOuterFlange(i, 2) = RemoveM / term                'factor for shear calculation

                'define other stress factors (for bending moments)
                F1 = mRadiusR - mHshift - ri1
                mStressFactorsOuterFlange(i, 3) = F1 / (mAreaXSA * mHshift * ri1)      'stress factor for bending moment

                AddCalcDetails("i = " + CStr(i) + "  r = " + Format(ri1, "0.000") + "  r1 = " + Format(r1, "0.000"))
                AddCalcDetails("Ar = " + Format(ar(i), "0.00") + "  R*Ar = " + Format(mRadiusR * ar(i), "0.00") + "  Qr = " + Format(Qr(i), "0.00"))
                AddCalcDetails("Factors(" + CStr(i) + ") = " + Format(mStressFactorsOuterFlange(i, 2), "0.00000E+00") + "   " + Format(mStressFactorsOuterFlange(i, 3), "0.00000E+00"))

            Next
        Else
            ReDim mStressFactorsOuterFlange(1, 3)
            mStressFactorsOuterFlange(1, 1) = 0
            mStressFactorsOuterFlange(1, 2) = 0
            mStressFactorsOuterFlange(1, 3) = 0
        End If

        'add these in
        Dim i1 As Int16
        Dim j As Int16

        '4/26/09 bug fix
        i1 = 0
        j = 1

        If mT_in > 0 Then
            ' The row count leaves out the zero placeholder when a flange is absent. Example: 3 +
            ' 11 + 3 = 17 rows with both flanges, 11 with neither.
            i1 = UBound(mStressFactorsInnerFlange)
        End If

        i1 = i1 + UBound(mStressFactorsWeb)

        If mT_out > 0 Then
            i1 = i1 + UBound(mStressFactorsOuterFlange)
        End If
        ReDim mStressFactorsAll(i1, 3)            '0 based

        If mT_in > 0 Then
            For i = 1 To UBound(mStressFactorsInnerFlange)
                mStressFactorsAll(i, 1) = mStressFactorsInnerFlange(i, 1)
                mStressFactorsAll(i, 2) = mStressFactorsInnerFlange(i, 2)
                mStressFactorsAll(i, 3) = mStressFactorsInnerFlange(i, 3)
            Next i
            ' After the loop i is one past the last row. So with an inner flange j = 4, web rows
            ' are 4 to 14 and outer flange rows 15 to 17. Junction points appear twice, once for
            ' each breadth.
            j = i
        End If

        For i = j To j + UBound(mStressFactorsWeb) - 1
            mStressFactorsAll(i, 1) = mStressFactorsWeb(i - j + 1, 1)
            mStressFactorsAll(i, 2) = mStressFactorsWeb(i - j + 1, 2)
            mStressFactorsAll(i, 3) = mStressFactorsWeb(i - j + 1, 3)
        Next i
        j = i

        If mT_out > 0 Then
            For i = j To j + UBound(mStressFactorsOuterFlange) - 1
                mStressFactorsAll(i, 1) = mStressFactorsOuterFlange(i - j + 1, 1)
                mStressFactorsAll(i, 2) = mStressFactorsOuterFlange(i - j + 1, 2)
                mStressFactorsAll(i, 3) = mStressFactorsOuterFlange(i - j + 1, 3)
            Next i
        End If
    End Sub


    Private Sub GetStressFactorsStraight()
        Dim ar() As Double
        Dim Aw As Double        'Areaw = mT_web*mH_web
        Dim Afl_in As Double    'areafl_in = mW_in*mT_in
        Dim Afl_out As Double
        Dim Afl_area As Double         'first moment of inner flange about centroid
        Dim Qw As Double        'first moment of web about centroid
        Dim Qr() As Double

        'area factors for flanges and plate = ar
        Aw = mH_web * mT_web
        Afl_in = mW_in * mT_in
        Afl_out = mW_out * mT_out

        'if flanges used, adjust ar...
        Afl_area = Afl_in * (mCin - mT_in / 2)
        ' Distances here are from the section centroid, positive toward the inner surface. rwi
        ' locates the web's mid-height.
        Dim rwi As Double = mCin - mT_in - mH_web / 2  'distance from centroid to center of web
        Qw = Aw * rwi

        Dim r As Double
        Dim r1 As Double
        Dim nElements As Integer
        Dim ts As Double        'thickness of the current element

        AddCalcDetails("Getting the stress factors, shear and bending (straight)")
        AddCalcDetails("(fv(i) = Radial shear force * factor(i))")
        AddCalcDetails("(fb(i) = bending moment * factor(i))")
        AddCalcDetails("The first point is at the inner surface,")
        AddCalcDetails("the last is at the outer surface.")

        'for point getting stress factors for these points. The array is 0 based.
        'also get the shear and bending factors
        'web
        nElements = 11      'i=1, inner surface, 11, outer surface.
        AddCalcDetails("WEB, number of points = " + CStr(nElements))
        Dim Qi As Double        'area of the element up to the current point
        Dim yqi As Double        'distance from centroid of that area to the centroid of the section

        ReDim ar(nElements)
        ReDim Qr(nElements)
        ReDim mStressFactorsWeb(nElements, 3)      '0 to nElements, 0 to 3

        Dim StandOff As Double
        Dim facBendStandoff As Double

        Dim StressFactor1 As Double         'factor for shear stress
        Dim Shearstress As Double
        Dim StressFactor2 As Double

        StandOff = mH_web / (nElements - 1)
        ts = mT_web        'used as thickness

        'get the stress factor (automatically created for each value of 'i')
        Dim i As Short
        For i = 1 To nElements
            Qi = ts * (i - 1) * StandOff
            ' Centroid of the web strip from the web base to point i, measured from the section
            ' centroid.
            yqi = rwi + (mH_web / 2 - ((i - 1) * StandOff / 2))

            'shear stress term
            StressFactor1 = Afl_area + Qi * yqi
            Shearstress = mIcent * ts

            mStressFactorsWeb(i, 1) = mT_in + (i - 1) * StandOff           'radial distance from stiffener inner surface
            mStressFactorsWeb(i, 2) = StressFactor1 / Shearstress           'factor for shear calculation

            'define other stress factors (for bending moments)
            StressFactor2 = rwi + (mH_web / 2 - (i - 1) * StandOff)
            mStressFactorsWeb(i, 3) = StressFactor2 / mIcent                     'bending moment factor

            AddCalcDetails("i = " + CStr(i) + "  d = " + Format(mStressFactorsWeb(i, 1), "0.0") + "  Aw = " + Format(Afl_in + Qi, "0.000") _
                + "  ybarw = " + Format(yqi, "0.000"))
            AddCalcDetails("Factors(" + CStr(i) + ") = " + Format(mStressFactorsWeb(i, 2), "0.00000E+00") + "   " + Format(mStressFactorsWeb(i, 3), "0.00000E+00"))
        Next

        'generate flanges, shift r1 by end distance
        If mT_in > 0 Then       'if inner flange
            nElements = 3       'points 1-3, inner surface to web
            AddCalcDetails("INNER FLANGE, number of points = " + CStr(nElements))
            ReDim mStressFactorsInnerFlange(nElements, 3)          '0 to 3, 0 to 3

            facBendStandoff = mT_in / (nElements - 1)
            ts = mW_in

            'get the stress factor (automatically created for each value of 'i)
            For i = 1 To nElements
                Qi = ts * (i - 1) * facBendStandoff
                yqi = mCin - ((i - 1) * facBendStandoff / 2)

                'shear stress term
                StressFactor1 = Qi * yqi
                Shearstress = mIcent * ts

                mStressFactorsInnerFlange(i, 1) = (i - 1) * facBendStandoff           'radial distance from stiffener inner surface
                mStressFactorsInnerFlange(i, 2) = StressFactor1 / Shearstress           'factor for shear calculation

                'define other stress factors (for bending moments)
                StressFactor2 = mCin - ((i - 1) * facBendStandoff)
                mStressFactorsInnerFlange(i, 3) = StressFactor2 / mIcent                     'bending moment factor

                AddCalcDetails("Factors(" + CStr(i) + ")  d= " + Format(mStressFactorsInnerFlange(i, 1), "0.0") + "   " + Format(mStressFactorsInnerFlange(i, 2), "0.00000E+00") + "   " + Format(mStressFactorsInnerFlange(i, 3), "0.00000E+00"))
            Next
        Else
            ReDim mStressFactorsInnerFlange(1, 3)
            mStressFactorsInnerFlange(1, 1) = 0
            mStressFactorsInnerFlange(1, 2) = 0
            mStressFactorsInnerFlange(1, 3) = 0

        End If

        'add in outer flange
        If mT_out > 0 Then      'if outer flange
            nElements = 3         'points 1-3, web to outer surface
            AddCalcDetails("OUTER FLANGE, number of points = " + CStr(nElements))
            ReDim mStressFactorsOuterFlange(nElements, 3)          '0 to 3, 0 to 3

            'the order of the calculations is backwards from inner flange
            facBendStandoff = mT_out / (nElements - 1)
            ts = mW_out

            'get the stress factor (automatically created for each value of 'i)
            For i = nElements To 1 Step -1
                Qi = ts * (nElements - i) * facBendStandoff          'this is for ONE layer
                yqi = mCout - ((nElements - i) * facBendStandoff / 2)

                'shear stress term
                StressFactor1 = Qi * yqi
                Shearstress = mIcent * ts

                mStressFactorsOuterFlange(i, 1) = mDepth - mT_out + (i - 1) * facBendStandoff           'radial distance from stiffener inner surface
                mStressFactorsOuterFlange(i, 2) = StressFactor1 / Shearstress           'factor for shear calculation

                'define other stress factors (for bending moments)
                StressFactor2 = -mCout + mT_out - ((i - 1) * facBendStandoff)
                mStressFactorsOuterFlange(i, 3) = StressFactor2 / mIcent                     'bending moment factor

                AddCalcDetails("Factors(" + CStr(i) + ")  d= " + Format(mStressFactorsOuterFlange(i, 1), "0.0") + "   " + Format(mStressFactorsOuterFlange(i, 2), "0.00000E+00") + "   " + Format(mStressFactorsOuterFlange(i, 3), "0.00000E+00"))
            Next
        Else
            ReDim mStressFactorsOuterFlange(1, 3)
            mStressFactorsOuterFlange(1, 1) = 0
            mStressFactorsOuterFlange(1, 2) = 0
            mStressFactorsOuterFlange(1, 3) = 0
        End If

        'add these in
        Dim i1 As Int16
        Dim j As Int16

        '4/26/09 bug fix
        i1 = 0
        j = 1

        If mT_in > 0 Then
            i1 = UBound(mStressFactorsInnerFlange)
        End If

        i1 = i1 + UBound(mStressFactorsWeb)

        If mT_out > 0 Then
            i1 = i1 + UBound(mStressFactorsOuterFlange)
        End If

        ReDim mStressFactorsAll(i1, 3)            '0 based

        If mT_in > 0 Then
            For i = 1 To UBound(mStressFactorsInnerFlange)
                mStressFactorsAll(i, 1) = mStressFactorsInnerFlange(i, 1)
                mStressFactorsAll(i, 2) = mStressFactorsInnerFlange(i, 2)
                mStressFactorsAll(i, 3) = mStressFactorsInnerFlange(i, 3)
            Next i
            j = i
        End If

        For i = j To j + UBound(mStressFactorsWeb) - 1
            mStressFactorsAll(i, 1) = mStressFactorsWeb(i - j + 1, 1)
            mStressFactorsAll(i, 2) = mStressFactorsWeb(i - j + 1, 2)
            mStressFactorsAll(i, 3) = mStressFactorsWeb(i - j + 1, 3)
        Next i
        j = i

        If mT_out > 0 Then
            For i = j To j + UBound(mStressFactorsOuterFlange) - 1
                mStressFactorsAll(i, 1) = mStressFactorsOuterFlange(i - j + 1, 1)
                mStressFactorsAll(i, 2) = mStressFactorsOuterFlange(i - j + 1, 2)
                mStressFactorsAll(i, 3) = mStressFactorsOuterFlange(i - j + 1, 3)
            Next i
        End If

    End Sub

    Private Function fncAlphaThin() As Double
        ' I/(A·R²) is (radius of gyration / R)².
        fncAlphaThin = mIcent / (mAreaXSA * mRadiusR ^ 2)
    End Function

    Private Function fncAlphaThick() As Double
        fncAlphaThick = mHshift / mRadiusR
    End Function

    Private Function fncBetaThin() As Double
        fncBetaThin = 2.0 * fncShapeFactorF() * 1.3 * mIcent / (mAreaXSA * mRadiusR ^ 2)
    End Function

    Private Function fncBetaThick() As Double
        ' 2 × 1.3 equals 2(1 + ν) with ν = 0.3, the Poisson's ratio named in the log.
        fncBetaThick = 2.0 * fncShapeFactorF() * 1.3 * mHshift / mRadiusR
    End Function

    Private Function fncShapeFactorF() As Double
        Dim c0 As Double
        Dim R As Double
        Dim t As Double
        Dim B As Double
        Dim gyradius As Double
        Dim F0 As Double
        Dim F1 As Double
        Dim F2 As Double

        ' c0 stays 0 for any other shape code, which makes F0 zero.
        Select Case mShape
            Case "1"
                c0 = mDepth / 2
            Case "13a"
                c0 = mCin - mT_in
            Case "13b"
                c0 = mCout - mT_out
            Case "15"
                If mCin - mT_in < mCout - mT_out Then
                    c0 = mCin - mT_in
                Else
                    c0 = mCout - mT_out
                End If
        End Select

        ' R in this function is the larger centroid-to-surface distance, not the ring radius.
        If mCin > mCout Then
            R = mCin
        Else
            R = mCout
        End If

        t = mT_web

        If mW_in > mW_out Then
            B = mW_in    'bi
        Else
            B = mW_out    'bo
        End If

        gyradius = Math.Sqrt(mIcent / mAreaXSA)
        F0 = 3 * (R ^ 2 - c0 ^ 2) * c0 / (2 * R ^ 3)
        F1 = B / t - 1
        F2 = (4 * R ^ 2) / (10 * gyradius ^ 2)

        ' For a rectangle c0 = R = D/2, so F0 = 0 and F = 4(D/2)²/(10·D²/12) = 1.2 whatever the
        ' size.
        fncShapeFactorF = ((1 + F0 * F1) * F2)

    End Function

    Private Sub AddCalcDetails(ByRef s As String)
        ' The log is appended to on every call and never cleared in this class, so repeated
        ' calculations on one instance add to it.
        mCalcDetails = mCalcDetails + s + vbCrLf
    End Sub

End Class
