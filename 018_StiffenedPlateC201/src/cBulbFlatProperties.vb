''' <summary>
''' class for cross section properties of bulb flat stiffener section(with or without attached plate
''' ea part is calculated towards the neutral axis
''' </summary>
''' <remarks></remarks>
Public Class cBulbFlatProperties
    Private m_ID As String
    Private m_IDfull As String

    Private mDepth As Double
    Private mThickness As Double

    Private mBulbHeight As Double
    Private mBulbWidth As Double
    Private mBulbRadius As Double

    Private mAreaBF As Double
    Private mOffset_x As Double
    Private mOffset_y As Double

    Private mIxxBF As Double
    Private mIyyBF As Double
    Private mWelxxBF As Double
    Private mWelyyBF As Double
    Private mRxx As Double
    Private mRyy As Double
    Private mIpo As Double
    Private mIt As Double
    Private mBFcentres As Double

    Private mPlateThickness As Double
    Private mPlateEffectiveWidth As Double

    Private mPlate_Fy As Double
    Private mBF_Fy As Double
    Private mBF_cc As Double
    Private mE_Young As Double = 2.1 * 10 ^ 5


    Private mUnits As String = "mm"

    Private mSpan As Double

    'gross cross section values
    Private mArea As Double
    Private mIxx As Double

    'total cross section values
    Private mAreatotal As Double
    Private mIxxtotal As Double

    'reduced ultimate cross section values
    Private mAreaEff As Double
    Private mIbendingAxisEff As Double
    Private mIyyEff As Double
    Private mWplxxEff As Double
    Private mPlasticMomentX As Double

    'elastic modulus about x-axis (tension, compression and elastic)
    Private mElasticModX_plate As Double
    Private mElasticModX_Bulb As Double
    Private mElasticModX_flat As Double

    'plastic and elastic neutral axis offset
    Private mNAoffset_base As Double 'elastic
    Private mPNAOffsetBase As Double 'plastic

    Private mDNV_tf, mDNV_Af, mDNV_ef, mDNV_b, mDNV_Aw, mDNV_hw As Double

    Private mCalcDetails As String = ""
    '--------------------------------------------------------------------------
    Public Function CopySection() As cBulbFlatProperties
        ' MemberwiseClone makes a shallow copy. Every field here is either a Double or an
        ' immutable String, so the copy's values can be changed without touching the source
        ' section.
        Return Me.MemberwiseClone
    End Function

    '---------------------------------------------------------------------------------------------
    Public Sub CalculateAll(ByVal PlateEffectivewidth As Double, ByVal BulbFlat_cc As Double)
        ' Before calling this, set Depth, Thickness, BulbHeight, BulbWidth, BulbRadius,
        ' PlateThickness, AreaStiffener, Fy_Plate and Fy_Stiffener. PlasticModulus_X divides by
        ' Fy_Stiffener, and DNV_SetbulbData divides by BulbHeight − 0.4·BulbRadius.
        mPlateEffectiveWidth = PlateEffectivewidth

        ' Each run clears the report text first, so CalculationDetails only holds the lines
        ' written by this call.
        mCalcDetails = ""

        'elastic
        mIxxtotal = ElasticIxx(BulbFlat_cc)
        mAreatotal = mArea

        'effective
        mIbendingAxisEff = ElasticIxx(mPlateEffectiveWidth)
        mAreaEff = mArea

        ' With y measured up from the bulb edge and the plate on top, fibres above the neutral
        ' axis get a negative modulus here. For example, if the neutral axis sits at 120 in a
        ' 170-deep section, the plate-top modulus is −I/50. The bulb-edge modulus stays positive.
        mElasticModX_plate = -mIbendingAxisEff / (mDepth + mPlateThickness - mNAoffset_base)
        mElasticModX_flat = mIbendingAxisEff / (mNAoffset_base - mDepth)
        mElasticModX_Bulb = mIbendingAxisEff / mNAoffset_base

        AddCalcDetails("Ae effective area = " & mAreaEff.ToString("0.0"))
        AddCalcDetails("Is bending axis y-y = " & mIxxtotal.ToString("0"))
        AddCalcDetails("Ie bending axis y-y = " & mIbendingAxisEff.ToString("0"))


        AddCalcDetails("Elastic moduli, effective section - bending axis y-y")
        AddCalcDetails("Wep (Wel.y top) = " & mElasticModX_plate.ToString("0.0"))
        AddCalcDetails("Wes (Wel.y stiff.) = " & mElasticModX_Bulb.ToString("0.0"))
        AddCalcDetails(" ")
        '-----------------------------

        DNV_SetbulbData()
        PlasticModulus_X()
        ' The flange width passed in is the bulb width plus the web thickness, not mDNV_b.
        mIpo = Get_Ipo(mDepth, mThickness, mBulbWidth + mThickness, mDNV_tf)
        mIt = Get_It(mDepth, mThickness, mBulbWidth + mThickness, mDNV_tf)

    End Sub

    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal value As String)
            m_ID = value
        End Set
    End Property
    Public Property IDfull() As String
        Get
            Return m_IDfull
        End Get
        Set(ByVal value As String)
            m_IDfull = value
        End Set
    End Property

    ''' <summary>
    ''' This is the stiffener depth plus the attached plate thickness, which is the distance from
    ''' the bulb edge to the plate top.
    ''' </summary>
    Public ReadOnly Property TotalDepth() As Double
        Get
            Return mDepth + mPlateThickness

        End Get
    End Property
    Public Property Depth() As Double
        Get
            Return mDepth
        End Get
        Set(ByVal value As Double)
            mDepth = value
        End Set
    End Property
    Public Property Thickness() As Double
        Get
            Return mThickness
        End Get
        Set(ByVal value As Double)
            mThickness = value
        End Set
    End Property
    Public Property BulbHeight() As Double
        Get
            Return mBulbHeight
        End Get
        Set(ByVal value As Double)
            mBulbHeight = value
        End Set
    End Property
    Public Property BulbWidth() As Double
        Get
            Return mBulbWidth
        End Get
        Set(ByVal value As Double)
            mBulbWidth = value
        End Set
    End Property
    Public Property BulbRadius() As Double
        Get
            Return mBulbRadius
        End Get
        Set(ByVal value As Double)
            mBulbRadius = value
        End Set
    End Property
    Public Property AreaStiffener() As Double
        Get
            Return mAreaBF
        End Get
        Set(ByVal value As Double)
            mAreaBF = value
        End Set
    End Property
    Public Property OffsetX() As Double
        Get
            Return mOffset_x
        End Get
        Set(ByVal value As Double)
            mOffset_x = value
        End Set
    End Property
    Public Property OffsetY() As Double
        Get
            Return mOffset_y
        End Get
        Set(ByVal value As Double)
            mOffset_y = value
        End Set
    End Property
    ''' <summary>
    ''' This only returns what was written through IxxBF. No calculation in this class sets mIxxBF.
    ''' </summary>
    Public ReadOnly Property IbendingAxisStiffener() As Double
        Get
            Return mIxxBF
        End Get
    End Property
    Public WriteOnly Property IxxBF() As Double
        Set(ByVal Value As Double)
            mIxxBF = Value
        End Set
    End Property
    Public WriteOnly Property IyyBF() As Double
        Set(ByVal Value As Double)
            mIyyBF = Value
        End Set
    End Property
    ''' <summary>
    ''' This returns the value written through IyyBF. No calculation in this class sets it.
    ''' </summary>
    Public ReadOnly Property Iz() As Double
        Get
            Return mIyyBF
        End Get
    End Property
    Public ReadOnly Property Ipo_polar() As Double
        Get
            Return mIpo
        End Get
    End Property
    Public ReadOnly Property It_torsion() As Double
        Get
            Return mIt
        End Get
    End Property

    Public Property WelxxBF() As Double
        Get
            Return mWelxxBF
        End Get
        Set(ByVal value As Double)
            mWelxxBF = value
        End Set
    End Property
    Public Property WelyyBF() As Double
        Get
            Return mWelyyBF
        End Get
        Set(ByVal value As Double)
            mWelyyBF = value
        End Set
    End Property
    Public Property RadiusGyration_xx() As Double
        Get
            Return mRxx
        End Get
        Set(ByVal value As Double)
            mRxx = value
        End Set
    End Property
    Public Property RadiusGyration_yy() As Double
        Get
            Return mRyy
        End Get
        Set(ByVal value As Double)
            mRyy = value
        End Set
    End Property
    ''' <summary>
    ''' This is the elastic neutral axis measured from the bulb edge, as left by the most recent
    ''' ElasticIxx call, which uses the effective width.
    ''' </summary>
    Public ReadOnly Property NAoffsetBase() As Double
        Get
            Return mNAoffset_base
        End Get
    End Property
    ''' <summary>
    ''' This is the plastic neutral axis measured from the bulb edge. It is only valid after
    ''' PlasticModulus_X has run inside CalculateAll.
    ''' </summary>
    Public ReadOnly Property PNAoffsetBase() As Double
        Get
            Return mPNAOffsetBase
        End Get
    End Property
    Public Property PlateThickness() As Double
        Get
            Return mPlateThickness
        End Get
        Set(ByVal value As Double)
            mPlateThickness = value
        End Set
    End Property
    Public ReadOnly Property PlateEffectiveWidth() As Double
        Get
            Return mPlateEffectiveWidth
        End Get
    End Property

    Public Property Fy_Plate() As Double
        Get
            Return mPlate_Fy
        End Get
        Set(ByVal value As Double)
            mPlate_Fy = value
        End Set
    End Property
    Public Property Fy_Stiffener() As Double
        Get
            Return mBF_Fy
        End Get
        Set(ByVal value As Double)
            mBF_Fy = value
        End Set
    End Property
    Public ReadOnly Property UserSectionID() As String
        Get
            ' The plate width is rounded to a whole number. The thickness uses the default Double
            ' formatting.
            Return m_ID & " plus effective plate: " & mPlateEffectiveWidth.ToString("0") & " x " & mPlateThickness
        End Get
    End Property
    Public ReadOnly Property Units() As String
        Get
            Return mUnits
        End Get
    End Property


    Public Property AreaEffective() As Double
        Get
            Return mAreaEff
        End Get
        Set(ByVal value As Double)
            mAreaEff = value
        End Set
    End Property
    ''' <summary>
    ''' This is the area from the first ElasticIxx call in CalculateAll, so it includes a plate as
    ''' wide as the stiffener spacing.
    ''' </summary>
    Public ReadOnly Property Areatotal() As Double
        Get
            Return mAreatotal
        End Get


    End Property
    Public ReadOnly Property IbendingAxisEff() As Double
        Get
            Return mIbendingAxisEff
        End Get
    End Property
    Public ReadOnly Property IxxTotal() As Double
        Get
            Return mIxxtotal
        End Get
    End Property

    Public ReadOnly Property PlasticModulusX() As Double
        Get
            Return mWplxxEff
        End Get
    End Property
    Public ReadOnly Property PlasticMomentX() As Double
        Get
            Return mPlasticMomentX
        End Get
    End Property

    Public ReadOnly Property ElasticModulus_Top() As Double
        Get
            Return mElasticModX_plate
        End Get
    End Property
    Public ReadOnly Property ElasticModulus_usPlate() As Double
        Get
            Return mElasticModX_flat
        End Get
    End Property
    Public ReadOnly Property ElasticModulus_Bottom() As Double
        Get
            Return mElasticModX_Bulb
        End Get
    End Property
    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    Public ReadOnly Property FlangeT() As Double
        Get
            Return mDNV_tf
        End Get
    End Property

    Public ReadOnly Property FlangeArea() As Double
        Get
            Return mDNV_Af
        End Get
    End Property

    Public ReadOnly Property DNV_ef() As Double
        Get
            Return mDNV_ef
        End Get
    End Property
    Public ReadOnly Property FlangeWidth() As Double
        Get
            Return mDNV_b
        End Get
    End Property

    Public ReadOnly Property WebArea() As Double
        Get
            Return mDNV_Aw
        End Get
    End Property

    Public ReadOnly Property Web_hw() As Double
        Get
            Return mDNV_hw
        End Get
    End Property
    '-----------------------------------------------------------------------------------------
    Private Sub PlasticModulus_X()
        ' The section is split into its parts, and the plastic neutral axis is placed where half
        ' of the yield-weighted area lies on each side. The plastic modulus is then the sum of
        ' each part's area times its distance to that axis.
        Dim AreaTF, AreaTW, ABulb, ACirk, AreaPlaat, Atot As Double
        Dim dia_WaarH, BeffPlaat As Double
        Dim HoogteStrip As Double = mBulbHeight
        Dim BreedteStrip As Double = mBulbWidth
        Dim OffsetY_TF, OffsetY_TW, OffsetY_Bulb, OffsetY_Cirk As Double
        Dim NAplaat As Double
        Dim hoMt As Double = mBulbRadius
        Const alfa As Double = 12 * Math.PI / 180

        'gedraaide berekening
        dia_WaarH = HoogteStrip - hoMt + hoMt * Math.Tan(alfa)
        'effectieve plaatbreedte omgerekend naar de vloeigrens van de stijver
        BeffPlaat = mPlateEffectiveWidth * mPlate_Fy / mBF_Fy

        'zwaartepunten van de delen
        OffsetY_TF = mDepth / 2.0#
        ' This is the centroid of the triangular bulb part: 2r for the rounded base plus a third
        ' of the remaining width.
        OffsetY_TW = 2.0# * hoMt + 1.0# / 3.0# * (BreedteStrip - 2.0# * hoMt)
        OffsetY_Bulb = hoMt
        OffsetY_Cirk = hoMt

        'profiel: tf, tw, bulb (tan-tip)
        AreaTF = mDepth * mThickness
        AreaTW = (0.5 * dia_WaarH) * (BreedteStrip - 2.0# * hoMt)
        ABulb = (HoogteStrip - hoMt) * 2 * hoMt
        ACirk = Math.PI / 2 * hoMt ^ 2
        AreaPlaat = BeffPlaat * mPlateThickness

        ' Atot is the yield-weighted total area. The plastic neutral axis splits it into two
        ' halves of 0.5·Atot.
        Atot = AreaTF + AreaTW + ABulb + ACirk + AreaPlaat

        Dim DyNa_tf, DyNa_tw, DyNa_buig, DyNa_cirk, Dwl_tra_plaat As Double
        Dim DWplaat, DyNa As Double
        'eerst plaattrekkracht
        If AreaPlaat >= 0.5 * Atot Then
            ' DWplaat is the depth measured down from the plate top that holds half the area. With
            ' 1500 needed and Beff 400 it is 3.75.
            DWplaat = 0.5 * Atot / BeffPlaat
            NAplaat = BeffPlaat * DWplaat * DWplaat / 2
            ' This converts the depth measured from the top into an offset measured from the bulb
            ' edge, so the stiffener parts below can use their base-measured centroids.
            DyNa = mDepth + mPlateThickness - DWplaat
            DyNa_tf = AreaTF * (DyNa - OffsetY_TF)
            DyNa_tw = AreaTW * (DyNa - OffsetY_TW)
            DyNa_buig = ABulb * (DyNa - OffsetY_Bulb)
            DyNa_cirk = ACirk * (DyNa - OffsetY_Cirk)
            'krachtenverevening.... van plaat naar onderflens
            Dwl_tra_plaat = BeffPlaat * (mPlateThickness - DWplaat) * (mPlateThickness - DWplaat) / 2
        Else
            'enkel (deel) van de plaat getrokken
            DWplaat = (0.5 * Atot - AreaPlaat) / mThickness
            ' This is the plate's first moment about the axis, using its centroid at DWplaat +
            ' tp/2, plus the first moment of the web strip DWplaat long above the axis.
            NAplaat = AreaPlaat * (DWplaat + mPlateThickness / 2) + mThickness * DWplaat * DWplaat / 2
            DyNa = mDepth - DWplaat
            ' This is the web below the axis: thickness times DyNa squared over 2, which is the
            ' first moment of a strip running from the base to the axis.
            DyNa_tf = mThickness * DyNa ^ 2 / 2
            DyNa_tw = AreaTW * (DyNa - OffsetY_TW)
            DyNa_buig = ABulb * (DyNa - OffsetY_Bulb)
            DyNa_cirk = ACirk * (DyNa - OffsetY_Cirk)
            'geen krachtenverevening
            Dwl_tra_plaat = 0
        End If
        '----------------------------------------------------
        mPNAOffsetBase = DyNa
        ' All the terms are first moments about the plastic neutral axis. Their sum gives the
        ' plastic section modulus.
        mWplxxEff = NAplaat + DyNa_tf + DyNa_tw + DyNa_buig + DyNa_cirk + Dwl_tra_plaat
        ' The whole section is valued at the stiffener's yield stress, because the plate area was
        ' already scaled to it.
        mPlasticMomentX = mBF_Fy * mWplxxEff 'plastic moment

    End Sub


    ''' <summary>
    ''' calculates the elastic moduli for top of the plate and
    ''' top/bottom of the stiffener (symmetrical about y-y)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ElasticIxxComb_also_NU()
        ' This is a simpler bulb model than ElasticIxx. It uses a rectangle 2r wide, a triangle,
        ' and a semicircle of area π/2·r² whose own term is taken as 0.3927·r⁴. The centroid and
        ' parallel-axis steps are otherwise the same.
        Dim AStrga, AStrgb, AStrgc, ACirk As Double
        Dim AplaatEff As Double
        Dim OffsetY_TF, OffsetY_TW, OffsetY_Bulb, OffsetY_ACIRK, OffsetY_VE As Double
        Dim Rxx_TF, Rxx_TW, Rxx_Bulb, RxxCirk, Rxx_ve As Double

        Dim hoMt As Double = mBulbRadius
        Const alfa As Double = 12 * Math.PI / 180

        'gedraaide berekening
        Dim dia_WaarH As Double = mBulbHeight - hoMt + hoMt * Math.Tan(alfa)

        AStrga = mDepth * mThickness
        AStrgb = (0.5 * dia_WaarH) * (mBulbWidth - 2.0# * hoMt)
        AStrgc = (mBulbHeight - hoMt) * 2 * hoMt
        ACirk = Math.PI / 2 * hoMt ^ 2

        ' Any width of zero or less leaves out both the plate area and the plate's own inertia.
        If mPlateEffectiveWidth > 0 Then
            AplaatEff = mPlateEffectiveWidth * mPlateThickness
        Else
            AplaatEff = 0
        End If

        'y-coordinaten
        OffsetY_TF = mDepth / 2.0#
        OffsetY_TW = 2.0# * hoMt + 1.0# / 3.0# * (mBulbWidth - 2.0# * hoMt)
        OffsetY_Bulb = hoMt
        OffsetY_ACIRK = hoMt
        OffsetY_VE = mDepth + mPlateThickness / 2.0#

        'eigen traagheidsmomenten
        Rxx_TF = mThickness * mDepth ^ 3 / 12.0#
        Rxx_TW = dia_WaarH * (mBulbWidth - 2.0# * hoMt) ^ 3 / 36.0#
        Rxx_Bulb = (mBulbHeight - hoMt) * (2.0# * hoMt) ^ 3 / 12.0#
        RxxCirk = 0.3927 * hoMt ^ 4

        'effectief deel - plaat
        If mPlateEffectiveWidth > 0 Then
            Rxx_ve = mPlateEffectiveWidth * mPlateThickness ^ 3 / 12.0#
        Else
            Rxx_ve = 0
        End If

        '====================================================
        mArea = AStrga + AStrgb + AStrgc + ACirk + AplaatEff
        Dim ASmat As Double = AStrga * OffsetY_TF + AStrgb * OffsetY_TW + AStrgc * OffsetY_Bulb + ACirk * OffsetY_ACIRK + AplaatEff * OffsetY_VE
        ' If every part has zero area, this is 0/0. Double division then yields NaN rather than
        ' throwing.
        mNAoffset_base = ASmat / mArea
        Dim NaTF As Double = OffsetY_TF - mNAoffset_base
        Dim NATW As Double = OffsetY_TW - mNAoffset_base
        Dim NABulb As Double = OffsetY_Bulb - mNAoffset_base
        Dim NACirk As Double = OffsetY_ACIRK - mNAoffset_base
        Dim NAVE As Double = OffsetY_VE - mNAoffset_base

        mIxx = Rxx_TF + AStrga * NaTF ^ 2
        mIxx += Rxx_TW + AStrgb * NATW ^ 2
        mIxx += Rxx_Bulb + AStrgc * NABulb ^ 2
        mIxx += RxxCirk + ACirk * NACirk ^ 2
        mIxx += Rxx_ve + AplaatEff * NAVE ^ 2

        ' These moduli keep positive signs at all three fibres, unlike the ones written by
        ' CalculateAll.
        mElasticModX_plate = mIxx / (mDepth + mPlateThickness - mNAoffset_base)
        mElasticModX_flat = mIxx / (mDepth - mNAoffset_base)
        mElasticModX_Bulb = mIxx / mNAoffset_base

        ' The bulb parts' area is spread over the bulb height to give an equivalent flange
        ' thickness. Because these assignments write to the same fields, this routine replaces the
        ' values from DNV_SetbulbData.
        mDNV_tf = (AStrgb + AStrgc + ACirk) / mBulbHeight
        mDNV_b = mBulbHeight + mThickness
        mDNV_Af = AStrgb + AStrgc + ACirk + mThickness * mDNV_tf

        mDNV_ef = mDNV_b / 2 - mThickness / 2
        mDNV_Aw = mThickness * (mDepth - mDNV_tf)
        mDNV_hw = mDepth - mDNV_tf


        AddCalcDetails("I bending axis y-y = " & mIxx.ToString("0"))

        AddCalcDetails("Elastic moduli - bending axis y-y")
        AddCalcDetails("Wel.y top = " & mElasticModX_plate.ToString("0.0"))
        AddCalcDetails("Wel.y bulb = " & mElasticModX_Bulb.ToString("0.0"))
        AddCalcDetails(" ")

    End Sub

    ''' <summary>
    ''' Calculates the gross elastic section properties, returns only the Ixx.
    ''' ea part is calculated towards the neutral axis
    ''' </summary>
    ''' <remarks>modifies mArea and mNAoffset_Base</remarks>
    Private Function ElasticIxx(ByVal EffWidth As Double) As Double
        ' This models the bulb as six parts: the web rectangle, a large triangle, a small
        ' triangle, a 150° circular piece, a rectangle 1.866r wide, and the plate. Each part
        ' contributes its own second moment plus its area times the square of its distance to the
        ' common centroid.
        Dim AStrga, AStrgb, AStrgc As Double
        Dim AgeheelA, AgeheelA_uitw As Double
        Dim AplaatEff As Double
        Dim OffsetY_TF, OffsetY_TW, OffsetY_C, OffsetY_ACIRK, OffsetY_Raw, OffsetY_VE As Double
        Dim Rxx_TF, Rxx_TW, Rxx_C, RxxCirk, Rxx_Raw, Rxx_ve As Double
        Dim Ixx As Double
        Const thetaCirk As Double = Math.PI / 180 * 150

        AStrga = mDepth * mThickness
        ' This triangle's base is reduced by 1.866r and its height by 0.5r. It shares the same
        ' dimensions as its own term Rxx_TW, which uses bh³/36.
        AStrgb = 0.5 * (mBulbHeight - 0.5 * mBulbRadius) * (mBulbWidth - 1.866 * mBulbRadius)
        AStrgc = 0.2165 * mBulbRadius ^ 2
        ' This is the sector area r²·θ/2 with θ = 150°. For r = 4 it gives about 1.309·16 ≈ 20.94.
        AgeheelA_uitw = Math.PI / 180 * 75 * mBulbRadius ^ 2
        AgeheelA = 1.866 * mBulbRadius * (mBulbHeight - mBulbRadius)

        If EffWidth > 0 Then
            AplaatEff = EffWidth * mPlateThickness
        Else
            AplaatEff = 0
        End If

        'y-coordinaten
        OffsetY_TF = mDepth / 2.0#
        OffsetY_TW = 1.866 * mBulbRadius + (mBulbWidth - 1.866 * mBulbRadius) / 3.0#
        OffsetY_C = 1.5773 * mBulbRadius
        ' This centroid is shifted below r by a term that divides by the 150° area. A zero radius
        ' therefore makes the division 0/0.
        OffsetY_ACIRK = mBulbRadius - 0.0447 * mBulbRadius ^ 3 / AgeheelA_uitw
        OffsetY_Raw = 0.933 * mBulbRadius
        OffsetY_VE = mDepth + mPlateThickness / 2.0#

        'eigen traagheidsmomenten
        Rxx_TF = mThickness * mDepth ^ 3 / 12.0#
        Rxx_TW = (mBulbHeight - 0.5 * mBulbRadius) * (mBulbWidth - 1.866 * mBulbRadius) ^ 3 / 36.0#
        Rxx_C = 0.5 * mBulbRadius * (0.866 * mBulbRadius) ^ 3 / 36.0#
        ' This is the circular piece's own second moment, r⁴/8·(θ − sin θ) with θ in radians.
        RxxCirk = mBulbRadius ^ 4 / 8.0# * (thetaCirk - Math.Sin(thetaCirk))
        Rxx_Raw = (mBulbHeight - mBulbRadius) * (1.866 * mBulbRadius) ^ 3 / 12.0#

        'effectief deel - plaat
        If EffWidth > 0 Then
            Rxx_ve = EffWidth * mPlateThickness ^ 3 / 12.0#
        Else
            Rxx_ve = 0
        End If

        '====================================================
        mArea = AStrga + AStrgb + AStrgc + AgeheelA_uitw + AgeheelA + AplaatEff
        Dim ASmat As Double = AStrga * OffsetY_TF + AStrgb * OffsetY_TW + AStrgc * OffsetY_C + AgeheelA_uitw * OffsetY_ACIRK + AgeheelA * OffsetY_Raw + AplaatEff * OffsetY_VE
        'buigas...
        mNAoffset_base = ASmat / mArea
        Dim NaTF As Double = OffsetY_TF - mNAoffset_base
        Dim NATW As Double = OffsetY_TW - mNAoffset_base
        Dim NAC As Double = OffsetY_C - mNAoffset_base
        Dim NACirk As Double = OffsetY_ACIRK - mNAoffset_base
        Dim NARAW As Double = OffsetY_Raw - mNAoffset_base
        Dim NAVE As Double = OffsetY_VE - mNAoffset_base

        'buiging over y: afstandswet
        Ixx = Rxx_TF + AStrga * NaTF ^ 2
        Ixx += Rxx_TW + AStrgb * NATW ^ 2
        Ixx += Rxx_C + AStrgc * NAC ^ 2
        Ixx += RxxCirk + AgeheelA_uitw * NACirk ^ 2
        Ixx += Rxx_Raw + AgeheelA * NARAW ^ 2
        Ixx += Rxx_ve + AplaatEff * NAVE ^ 2

        Return Ixx
    End Function

    ''' <summary>
    ''' The bulb is reduced to an equivalent flange and web, starting from the stiffener area given
    ''' through AreaStiffener. For example, area 1500, depth 160, thickness 8, height 30 and r 5
    ''' give a bulb area of 220 and tf = 220/28 ≈ 7.86, with b = 36, ef = 14 and Af ≈ 282.9.
    ''' </summary>
    Private Sub DNV_SetbulbData()
        Dim A1Bulb As Double
        Dim Tf As Double

        A1Bulb = mAreaBF - mThickness * mDepth

        ' The bulb area is spread over an effective width of h − 0.4r. That width must be nonzero.
        Tf = A1Bulb / (mBulbHeight - 0.4 * mBulbRadius)

        mDNV_tf = Tf
        mDNV_b = (mBulbHeight - 0.4 * mBulbRadius) + mThickness
        mDNV_ef = mDNV_b / 2 - mThickness / 2
        mDNV_Af = mDNV_tf * mDNV_b

        ' Whatever is not counted as flange is counted as web. With the numbers above, 1500 −
        ' 282.9 ≈ 1217.1.
        mDNV_Aw = mAreaBF - mDNV_Af
        mDNV_hw = mDepth - mDNV_tf

    End Sub

    ''' <summary>
    ''' Here the bulb area is rebuilt from the same four shapes that ElasticIxx uses, instead of
    ''' from AreaStiffener. That area is then spread over the full bulb height.
    ''' </summary>
    Private Sub DNV_SetbulbData_nu()
        Dim a1g, a2g, a3g, AMg As Double

        Dim DagZB As Double
        Dim Dw As Double

        DagZB = mBulbHeight
        Dw = mBulbWidth
        Dim ZBw As Double = mBulbRadius

        'a1 = 0.5 * (h - 0.5 * r) * (w - 1.866 * r)
        a1g = 0.5 * (DagZB - 0.5 * ZBw) * (Dw - 1.866 * ZBw)
        'a2 = 0.2165 * r ^ 2
        a2g = 0.2165 * ZBw ^ 2
        a3g = Math.PI / 180 * 75 * ZBw ^ 2
        AMg = 1.866 * ZBw * (DagZB - ZBw)
        ' tf is the summed bulb area divided by the bulb height, so the height must be nonzero.
        mDNV_tf = (a1g + a2g + a3g + AMg) / DagZB
        mDNV_b = DagZB + mThickness
        mDNV_Af = mDNV_tf * mDNV_b

        mDNV_Aw = mAreaBF - mDNV_Af
        mDNV_hw = mDepth - mDNV_tf

    End Sub

    ''' <summary>
    ''' This performs the same part-by-part summation as ElasticIxx, but stores the result in mIxx.
    ''' It also sets the elastic moduli and the equivalent flange and web values.
    ''' </summary>
    Private Sub ElasticIxxComb_nu(ByVal EffWidth As Double)
        Dim AStrga, AStrgb, AStrgc As Double
        Dim AgeheelA, AgeheelA_uitw As Double
        Dim AplaatEff As Double
        Dim OffsetY_TF, OffsetY_TW, OffsetY_C, OffsetY_ACIRK, OffsetY_Raw, OffsetY_VE As Double
        Dim Rxx_TF, Rxx_TW, Rxx_C, RxxCirk, Rxx_Raw, Rxx_ve As Double
        Const thetaCirk As Double = Math.PI / 180 * 150

        AStrga = mDepth * mThickness
        AStrgb = 0.5 * (mBulbHeight - 0.5 * mBulbRadius) * (mBulbWidth - 1.866 * mBulbRadius)
        AStrgc = 0.2165 * mBulbRadius ^ 2
        AgeheelA_uitw = Math.PI / 180 * 75 * mBulbRadius ^ 2
        AgeheelA = 1.866 * mBulbRadius * (mBulbHeight - mBulbRadius)
        If EffWidth > 0 Then
            AplaatEff = EffWidth * mPlateThickness
        Else
            AplaatEff = 0
        End If

        'y-coordinaten
        OffsetY_TF = mDepth / 2.0#
        OffsetY_TW = 1.866 * mBulbRadius + (mBulbWidth - 1.866 * mBulbRadius) / 3.0#
        OffsetY_C = 1.5773 * mBulbRadius
        OffsetY_ACIRK = mBulbRadius - 0.0447 * mBulbRadius ^ 3 / AgeheelA_uitw
        OffsetY_Raw = 0.933 * mBulbRadius
        OffsetY_VE = mDepth + mPlateThickness / 2.0#

        'eigen traagheidsmomenten
        Rxx_TF = mThickness * mDepth ^ 3 / 12.0#
        Rxx_TW = (mBulbHeight - 0.5 * mBulbRadius) * (mBulbWidth - 1.866 * mBulbRadius) ^ 3 / 36.0#
        Rxx_C = 0.5 * mBulbRadius * (0.866 * mBulbRadius) ^ 3 / 36.0#
        RxxCirk = mBulbRadius ^ 4 / 8.0# * (thetaCirk - Math.Sin(thetaCirk))
        Rxx_Raw = (mBulbHeight - mBulbRadius) * (1.866 * mBulbRadius) ^ 3 / 12.0#

        'effectief deel - plaat
        If EffWidth > 0 Then
            Rxx_ve = EffWidth * mPlateThickness ^ 3 / 12.0#
        Else
            Rxx_ve = 0
        End If

        '====================================================
        mArea = AStrga + AStrgb + AStrgc + AgeheelA_uitw + AgeheelA + AplaatEff
        Dim ASmat As Double = AStrga * OffsetY_TF + AStrgb * OffsetY_TW + AStrgc * OffsetY_C + AgeheelA_uitw * OffsetY_ACIRK + AgeheelA * OffsetY_Raw + AplaatEff * OffsetY_VE
        mNAoffset_base = ASmat / mArea
        Dim NaTF As Double = OffsetY_TF - mNAoffset_base
        Dim NATW As Double = OffsetY_TW - mNAoffset_base
        Dim NAC As Double = OffsetY_C - mNAoffset_base
        Dim NACirk As Double = OffsetY_ACIRK - mNAoffset_base
        Dim NARAW As Double = OffsetY_Raw - mNAoffset_base
        Dim NAVE As Double = OffsetY_VE - mNAoffset_base

        'eigen traagheidsmoment van de doorsnede: afstandswet van Steiner
        mIxx = Rxx_TF + AStrga * NaTF ^ 2
        mIxx += Rxx_TW + AStrgb * NATW ^ 2
        mIxx += Rxx_C + AStrgc * NAC ^ 2
        mIxx += RxxCirk + AgeheelA_uitw * NACirk ^ 2
        mIxx += Rxx_Raw + AgeheelA * NARAW ^ 2
        mIxx += Rxx_ve + AplaatEff * NAVE ^ 2

        ' The denominators are neutral-axis height minus fibre height. Fibres above the axis
        ' therefore get negative moduli, which matches the sign convention in CalculateAll.
        mElasticModX_plate = mIxx / (mNAoffset_base - (mDepth + mPlateThickness))
        mElasticModX_flat = mIxx / (mNAoffset_base - mDepth)
        mElasticModX_Bulb = mIxx / mNAoffset_base

        mDNV_tf = (AStrgb + AStrgc + AgeheelA_uitw + AgeheelA) / mBulbHeight
        mDNV_b = mBulbHeight + mThickness
        mDNV_Af = AStrgb + AStrgc + AgeheelA_uitw + AgeheelA + mThickness * mDNV_tf

        mDNV_ef = mDNV_b / 2 - mThickness / 2
        mDNV_Aw = mThickness * (mDepth - mDNV_tf)
        mDNV_hw = mDepth - mDNV_tf

        AddCalcDetails("I bending axis y-y = " & mIxx.ToString("0"))

        AddCalcDetails("Elastic moduli - bending axis y-y")
        AddCalcDetails("Wel.y top = " & mElasticModX_plate.ToString("0.0"))
        AddCalcDetails("Wel.y bulb = " & mElasticModX_Bulb.ToString("0.0"))
        AddCalcDetails(" ")

    End Sub

    ''' <summary>
    ''' Each line is appended with CRLF, building the text returned by CalculationDetails.
    ''' </summary>
    Private Sub AddCalcDetails(ByVal txt As String)
        mCalcDetails = mCalcDetails & txt & vbCrLf
    End Sub

    ''' <summary>
    ''' The polar moment is approximated about the base. The web is cut into 20 strips, and each
    ''' strip's area times the square of its mid-height distance is summed.
    ''' </summary>
    Private Function Get_Ipo(ByVal Hw As Double, ByVal Tw As Double, ByVal Bf As Double, ByVal Tf As Double) As Double

        Dim BerStrip As Integer = 20
        Dim D3 As Double = Hw / BerStrip
        Dim ADeelRuit As Double = D3 * Tw

        Dim D3traLU As Double
        Dim hoPoStrip As Double = 0
        Dim iStrip As Integer
        For iStrip = 1 To BerStrip
            ' Each strip is taken at its centre. For example, with Hw 200 the strips are 10 tall,
            ' the first sits at 5 and the last at 195.
            D3traLU = (iStrip - 0.5) * D3
            hoPoStrip += ADeelRuit * D3traLU ^ 2
        Next

        'traagheidsmoment bovenflens
        hoPoStrip += (Bf - Tw) * Tf * (Hw - Tf / 2) ^ 2
        Return hoPoStrip
    End Function
    Private Function Get_It(ByVal Hw As Double, ByVal Tw As Double, ByVal Bf As Double, ByVal Tf As Double) As Double
        ' This is the open thin-walled torsion constant: the sum of length·thickness³/3 for the
        ' web (shortened by the flange thickness) and for the flange.
        Return (Hw - Tf) * Tw ^ 3 / 3 + Bf * Tf ^ 3 / 3
    End Function


End Class
