''' <summary>
''' Models an angle stiffener made of a web and a flange that share one thickness, and works out its
''' section properties in two independent passes. SetProperties runs SectionL, which fills the
''' bare-section fields: area, centroid, axis and principal inertias with their angle, radii of
''' gyration, section moduli, shear-centre offsets, r0 and Bw. CalculateAll attaches a plate through
''' IxxWithPlate, keeps the composite inertias, the neutral-axis height and the elastic moduli, and
''' writes a text report. Depth, FlangeWidth, thickness and PlateThickness must be set before either
''' pass, and ConvertUnits rescales the bare-section fields afterwards.
''' </summary>
Public Class cAngleStiffener

    Private m_ID As String
    ''' <summary>
    ''' Raw dimensions. Depth is the whole web leg including the flange thickness, BF1 is the whole
    ''' flange leg including the web thickness, and tw is used as the thickness of both legs.
    ''' </summary>
    Private m_Depth, m_BF1, m_tw As Single
    ''' <summary>
    ''' Bare-section results written by SectionL. cx is measured along the depth from the flange's
    ''' outer face, and cy is measured along the flange width from the web's outer face.
    ''' </summary>
    Private m_Area, m_cx, m_cy, m_Ixx, m_Iyy, m_Ixy As Double
    Private m_Iuu, m_Ivv, m_Theta, m_rxx, m_ryy, m_ruu, m_rvv As Double
    ''' <summary>
    ''' Signed distances of the web tip, the flange tip and the heel from the principal axes, copied
    ''' from the rotated point table in SectionL.
    ''' </summary>
    Private m_c_uu1, m_c_uu2, m_c_uu3, m_c_vv1, m_c_vv2, m_c_vv3 As Double
    ''' <summary>
    ''' Each section modulus is an inertia divided by the distance to one extreme fibre, and the
    ''' 1/2/3 suffix picks which fibre.
    ''' </summary>
    Private m_Zxx1, m_Zxx2, m_Zyy1, m_Zyy2, m_Zuu1, m_Zuu2, m_Zuu3, m_Zvv1, m_Zvv2, m_Zvv3, m_Sxx, m_Syy As Double
    Private m_Jtorsion, m_Iwarping, m_Bw, m_r0, m_w0, m_Z0 As Double

    Private mUnits As String

    Private mBFcentres, mPlateThickness, mPlateEffectiveWidth As Double
    Private mPlate_Fy, mBF_Fy As Double
    Private mBF_cc As Double
    ''' <summary>
    ''' mArea holds the composite area from the most recent IxxWithPlate call, so CalculateAll
    ''' copies it straight after each call, before the next call overwrites it.
    ''' </summary>
    Private mArea, mIxx As Double
    Private mAreatotal, mIxxtotal As Double
    Private mAreaEff, mIxxEff, mIyyEff As Double
    ''' <summary>
    ''' Composite elastic moduli, plus the neutral-axis height above the flange's outer face, which
    ''' IxxWithPlate treats as the base.
    ''' </summary>
    Private mElasticModX_plate, mElasticModX_Bulb, mElasticModX_flat, mNAoffset_base As Double
    Private mIpo, mIt As Double
    ''' <summary>
    ''' Report text that CalculateAll clears and rebuilds on every run.
    ''' </summary>
    Private mCalcDetails As String = ""

    ''' <summary>
    ''' MemberwiseClone copies every field. All fields are numbers or immutable strings, so changing
    ''' the copy's properties leaves this instance unchanged.
    ''' </summary>
    Public Function CopySection() As cAngleStiffener
        Return DirectCast(Me.MemberwiseClone, cAngleStiffener)
    End Function
    ''' <summary>
    ''' Appends one report line and ends it with a newline, so successive calls build a multi-line
    ''' block.
    ''' </summary>
    Private Sub AddCalcDetails(ByVal txt As String)
        mCalcDetails = mCalcDetails & txt & vbNewLine
    End Sub

    ''' <summary>
    ''' Runs IxxWithPlate twice: first with the full stiffener spacing as plate width, then with the
    ''' effective width. Only the plate thickness and the raw dimensions are read, so SetProperties
    ''' is not needed first, but PlateThickness is.
    ''' </summary>
    Public Sub CalculateAll(ByVal PlateEffectivewidth As Double, ByVal BulbFlat_cc As Double)
        mPlateEffectiveWidth = PlateEffectivewidth
        mCalcDetails = ""
        ' The full-spacing pass gives the gross values reported as "Is". Its area is taken at
        ' once, because the next call overwrites mArea.
        mIxxtotal = IxxWithPlate(BulbFlat_cc)
        mAreatotal = mArea
        ' This call must come second: the elastic moduli below rely on the mArea and
        ' mNAoffset_base it leaves behind, which belong to the effective section.
        mIxxEff = IxxWithPlate(mPlateEffectiveWidth)
        mAreaEff = mArea


        'Determine elastic moduli
        mElasticModX_plate = -mIxxEff / ((Depth + mPlateThickness) - mNAoffset_base)
        ' Divides by signed distances from the neutral axis. Example with Depth 100, tw 10, plate
        ' 500 x 10: NA = 90.16, so the plate-top distance is 110 - 90.16 = 19.84 and its modulus
        ' is negated (negative), the junction divisor is 90.16 - 100 = -9.84, and the bulb divisor
        ' is 90.16.
        mElasticModX_flat = mIxxEff / (mNAoffset_base - Me.Depth)
        mElasticModX_Bulb = mIxxEff / mNAoffset_base


        'Add Calc details
        AddCalcDetails("Ae effective area = " & mAreaEff.ToString("0.0"))
        ' "Is" is the inertia at full spacing and "Ie" the inertia at effective width. The
        ' junction modulus is computed but not reported.
        AddCalcDetails("Is bending axis y-y = " & mIxxtotal.ToString("0"))
        AddCalcDetails("Ie bending axis y-y = " & mIxxEff.ToString("0"))
        AddCalcDetails("Elastic moduli, effective section - bending axis y-y")
        AddCalcDetails("Wel.y top, (Wep) = " & mElasticModX_plate.ToString("0.0"))
        AddCalcDetails("Wel.y bulb (Wes) = " & mElasticModX_Bulb.ToString("0.0"))
        AddCalcDetails(" ")

        ' Both values come from the bare stiffener dimensions alone, with tw passed as both web
        ' and flange thickness, so they do not depend on the plate.
        mIpo = Me.Get_Ipo(Me.m_Depth, Me.m_tw, Me.m_BF1, Me.m_tw)
        mIt = Me.Get_It(Me.m_Depth, Me.m_tw, Me.m_BF1, Me.m_tw)

    End Sub

    Public Sub New()

    End Sub

    Public ReadOnly Property CalculationDetails() As String
        Get
            Return mCalcDetails
        End Get
    End Property

    Public ReadOnly Property UserSectionID() As String
        Get
            ' The plate width in this label is only set by CalculateAll, so before that call it
            ' reads 0.
            Return m_ID & " plus effective plate: " & mPlateEffectiveWidth.ToString("0") _
                      & " x " & CStr(mPlateThickness)
        End Get
    End Property
    ''' <summary>
    ''' The bare-section m_Ixx from SectionL, about the centroidal axis parallel to the flange.
    ''' </summary>
    Public ReadOnly Property IbendingAxisStiffener() As Double
        Get
            Return m_Ixx
        End Get
    End Property
    ''' <summary>
    ''' Returns the bare-section m_Iyy, the axis parallel to the web.
    ''' </summary>
    Public ReadOnly Property Iz() As Double
        Get
            Return m_Iyy
        End Get
    End Property

    'offset of the neutral axis from the base of the bulb
    'needed for calcs of second moment of area for buckling
    Public ReadOnly Property NAoffsetBase() As Double
        Get
            Return mNAoffset_base
        End Get
    End Property
    ''' <summary>
    ''' Negative whenever the neutral axis lies below the plate's top face, because of the minus
    ''' sign applied in CalculateAll.
    ''' </summary>
    Public ReadOnly Property ElasticModulus_Top() As Double
        Get
            Return mElasticModX_plate
        End Get
    End Property
    ''' <summary>
    ''' Its sign follows whether the neutral axis sits above or below the web-plate junction.
    ''' </summary>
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
    Public ReadOnly Property AreaStiffener() As Double
        Get
            Return m_Area
        End Get
    End Property
    ''' <summary>
    ''' A value set here lasts only until the next CalculateAll, which overwrites it with the
    ''' effective composite area.
    ''' </summary>
    Public Property AreaEffective() As Double
        Get
            Return mAreaEff
        End Get
        Set(ByVal value As Double)
            mAreaEff = value
        End Set
    End Property
    Public ReadOnly Property IbendingAxisEff() As Double
        Get
            Return mIxxEff
        End Get
    End Property

    Public ReadOnly Property IxxTotal() As Double
        Get
            Return mIxxtotal
        End Get
    End Property

    Public ReadOnly Property FlangeT() As Double
        Get
            Return m_tw
        End Get
    End Property

    ''' <summary>
    ''' Counts the flange at full width, while WebArea leaves out the corner, so the two add up to
    ''' m_Area. Example 10 x 50 = 500 plus 90 x 10 = 900 gives 1400.
    ''' </summary>
    Public ReadOnly Property FlangeArea() As Double
        Get
            Return Me.m_tw * Me.m_BF1
        End Get
    End Property
    Public ReadOnly Property WebArea() As Double
        Get
            Return (Me.m_Depth - Me.m_tw) * Me.m_tw
        End Get
    End Property

    Public ReadOnly Property Web_hw() As Double
        Get
            ' Clear web height above the flange, Depth minus tw.
            Return Me.m_Depth - Me.m_tw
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

    Public Property Units() As String
        Get
            Return mUnits
        End Get
        Set(ByVal value As String)
            mUnits = value
        End Set
    End Property

    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal value As String)
            m_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Setting a dimension recomputes nothing; SetProperties and CalculateAll must be rerun.
    ''' </summary>
    Public Property Depth() As Single
        Get
            Return m_Depth
        End Get
        Set(ByVal value As Single)
            m_Depth = value
        End Set
    End Property

    Public Property FlangeWidth() As Single
        Get
            Return m_BF1
        End Get
        Set(ByVal value As Single)
            m_BF1 = value
        End Set
    End Property

    Public Property thickness() As Single
        Get
            Return m_tw
        End Get
        Set(ByVal value As Single)
            m_tw = value
        End Set
    End Property

    ''' <summary>
    ''' Settable by callers, but SectionL overwrites this and the other computed fields below.
    ''' </summary>
    Public Property Area() As Double
        Get
            Return m_Area
        End Get
        Set(ByVal value As Double)
            m_Area = value
        End Set
    End Property

    Public Property cx() As Double
        Get
            Return m_cx
        End Get
        Set(ByVal value As Double)
            m_cx = value
        End Set
    End Property

    Public Property cy() As Double
        Get
            Return m_cy
        End Get
        Set(ByVal value As Double)
            m_cy = value
        End Set
    End Property

    Public Property c_uu1() As Double
        Get
            Return m_c_uu1
        End Get
        Set(ByVal value As Double)
            m_c_uu1 = value
        End Set
    End Property

    Public Property c_uu2() As Double
        Get
            Return m_c_uu2
        End Get
        Set(ByVal value As Double)
            m_c_uu2 = value
        End Set
    End Property

    Public Property c_uu3() As Double
        Get
            Return m_c_uu3
        End Get
        Set(ByVal value As Double)
            m_c_uu3 = value
        End Set
    End Property

    Public Property c_vv1() As Double
        Get
            Return m_c_vv1
        End Get
        Set(ByVal value As Double)
            m_c_vv1 = value
        End Set
    End Property

    Public Property c_vv2() As Double
        Get
            Return m_c_vv2
        End Get
        Set(ByVal value As Double)
            m_c_vv2 = value
        End Set
    End Property

    Public Property c_vv3() As Double
        Get
            Return m_c_vv3
        End Get
        Set(ByVal value As Double)
            m_c_vv3 = value
        End Set
    End Property

    Public Property Ixx() As Double
        Get
            Return m_Ixx
        End Get
        Set(ByVal value As Double)
            m_Ixx = value
        End Set
    End Property

    Public Property Iyy() As Double
        Get
            Return m_Iyy
        End Get
        Set(ByVal value As Double)
            m_Iyy = value
        End Set
    End Property

    Public Property Ixy() As Double
        Get
            Return m_Ixy
        End Get
        Set(ByVal value As Double)
            m_Ixy = value
        End Set
    End Property

    Public Property Iuu() As Double
        Get
            Return m_Iuu
        End Get
        Set(ByVal value As Double)
            m_Iuu = value
        End Set
    End Property
    Public Property Ivv() As Double
        Get
            Return m_Ivv
        End Get
        Set(ByVal value As Double)
            m_Ivv = value
        End Set
    End Property

    Public Property theta() As Double
        Get
            Return m_Theta
        End Get
        Set(ByVal value As Double)
            m_Theta = value
        End Set
    End Property

    Public Property rxx() As Double
        Get
            Return m_rxx
        End Get
        Set(ByVal value As Double)
            m_rxx = value
        End Set
    End Property

    Public Property ryy() As Double
        Get
            Return m_ryy
        End Get
        Set(ByVal value As Double)
            m_ryy = value
        End Set
    End Property
    Public Property ruu() As Double
        Get
            Return m_ruu
        End Get
        Set(ByVal value As Double)
            m_ruu = value
        End Set
    End Property

    Public Property rvv() As Double
        Get
            Return m_rvv
        End Get
        Set(ByVal value As Double)
            m_rvv = value
        End Set
    End Property

    ''' <summary>
    ''' Alias of ruu: it reads and writes the same field.
    ''' </summary>
    Public Property rww() As Double
        Get
            Return Me.m_ruu
        End Get
        Set(ByVal value As Double)
            Me.m_ruu = value
        End Set
    End Property

    ''' <summary>
    ''' Alias of rvv: it reads and writes the same field.
    ''' </summary>
    Public Property rzz() As Double
        Get
            Return Me.m_rvv
        End Get
        Set(ByVal value As Double)
            Me.m_rvv = value
        End Set
    End Property

    Public Property Zxx1() As Double
        Get
            Return m_Zxx1
        End Get
        Set(ByVal value As Double)
            m_Zxx1 = value
        End Set
    End Property

    Public Property Zyy1() As Double
        Get
            Return m_Zyy1
        End Get
        Set(ByVal value As Double)
            m_Zyy1 = value
        End Set
    End Property

    Public Property Zxx2() As Double
        Get
            Return m_Zxx2
        End Get
        Set(ByVal value As Double)
            m_Zxx2 = value
        End Set
    End Property

    Public Property Zyy2() As Double
        Get
            Return m_Zyy2
        End Get
        Set(ByVal value As Double)
            m_Zyy2 = value
        End Set
    End Property

    Public Property Zuu1() As Double
        Get
            Return m_Zuu1
        End Get
        Set(ByVal value As Double)
            m_Zuu1 = value
        End Set
    End Property

    Public Property Zvv1() As Double
        Get
            Return m_Zvv1
        End Get
        Set(ByVal value As Double)
            m_Zvv1 = value
        End Set
    End Property

    Public Property Zuu2() As Double
        Get
            Return m_Zuu2
        End Get
        Set(ByVal value As Double)
            m_Zuu2 = value
        End Set
    End Property

    Public Property Zvv2() As Double
        Get
            Return m_Zvv2
        End Get
        Set(ByVal value As Double)
            m_Zvv2 = value
        End Set
    End Property

    Public Property Zuu3() As Double
        Get
            Return m_Zuu3
        End Get
        Set(ByVal value As Double)
            m_Zuu3 = value
        End Set
    End Property

    Public Property Zvv3() As Double
        Get
            Return m_Zvv3
        End Get
        Set(ByVal value As Double)
            m_Zvv3 = value
        End Set
    End Property

    ''' <summary>
    ''' Read-only; it is written only by SectionL and scaled by ConvertUnits.
    ''' </summary>
    Public ReadOnly Property Jtorsion() As Double
        Get
            Return m_Jtorsion
        End Get
    End Property

    Public Property Bw() As Double
        Get
            Return m_Bw
        End Get
        Set(ByVal value As Double)
            m_Bw = value
        End Set
    End Property

    Public ReadOnly Property Z0() As Double
        Get
            Return m_Z0
        End Get
    End Property
    Public ReadOnly Property r0() As Double
        Get
            Return m_r0
        End Get
    End Property
    Public ReadOnly Property w0() As Double
        Get
            Return m_w0
        End Get
    End Property

    ''' <summary>
    ''' Public entry point that recomputes every bare-section field from Depth, FlangeWidth and
    ''' thickness.
    ''' </summary>
    Public Sub SetProperties()
        Me.SectionL()
    End Sub

    ''' <summary>
    ''' Treats the angle as two rectangles: a full-depth web and a flange strip b1 long, so the
    ''' corner square is counted once, in the web. It then finds the centroid, the axis inertias and
    ''' the principal axes, rotates key points onto those axes, and derives moduli, shear-centre
    ''' offsets, r0 and Bw from them.
    ''' </summary>
    Private Sub SectionL()

        Dim m_A(2) As Double
        Dim y(6, 6), w(6, 6) As Double
        Dim b1, h1 As Double
        Dim a As Short

        ' b1 and h1 are the leg lengths beyond the shared corner square.
        b1 = Me.m_BF1 - Me.m_tw
        h1 = Depth - m_tw
        m_A(1) = Depth * Me.m_tw
        m_A(2) = b1 * Me.m_tw
        ' Example with Depth 100, BF1 50, tw 10: the area is (100 + 40) x 10 = 1400, and J = 100 x
        ' 1400 / 3 = 46667.
        m_Area = (Depth + (m_BF1 - Me.m_tw)) * Me.m_tw
        'Torsional inertia
        m_Jtorsion = m_tw ^ 2 * m_Area / 3

        ' coordinates x and y of the centroid from Web and Flange edges
        Dim num1, num2, xBar, yBar As Double
        ' First moments about the flange's outer face. Example: (2000 + 50000) / 1400 gives xBar =
        ' 37.14.
        num1 = b1 * Me.m_tw ^ 2 / 2
        num2 = Me.m_tw * m_Depth ^ 2 / 2
        xBar = (num1 + num2) / m_Area
        m_cx = xBar

        Dim num3, num4 As Double
        ' First moments about the web's outer face. Example: (4500 + 12500) / 1400 gives yBar =
        ' 12.14.
        num3 = h1 * Me.m_tw ^ 2 / 2
        num4 = Me.m_tw * m_BF1 ^ 2 / 2
        yBar = (num3 + num4) / m_Area
        m_cy = yBar

        'y: values of the centroid distances for each plate from
        'the weak and strong axis
        'h1/2:  distance from weak axis of web centre from Web-flang edge
        y(1, 1) = -yBar + m_tw / 2
        y(1, 2) = -xBar + Depth / 2

        'b1/2 + tw : ditance from the strong axis centre Web-flang edge
        y(2, 1) = -yBar + m_tw + b1 / 2
        y(2, 2) = -xBar + m_tw / 2

        Dim AHweb, AHFlan, BHWeb, BHFlan, X1, X2 As Double
        ' Flange strip plus full-depth web, each taken about the axis through xBar by the
        ' parallel-axis rule. Example: 416,598 + 998,639 = 1,415,238.
        AHweb = b1 * Me.m_tw ^ 3 / 12 + b1 * Me.m_tw * (xBar - m_tw / 2) ^ 2
        BHWeb = m_Depth ^ 3 * Me.m_tw / 12 + m_Depth * Me.m_tw * (m_Depth / 2 - xBar) ^ 2
        X1 = AHweb + BHWeb
        m_Ixx = X1

        ' The same for the other axis, with the web strip h1 long and the flange at full width.
        ' Example: 53,418 + 186,820 = 240,238.
        AHFlan = h1 * Me.m_tw ^ 3 / 12 + h1 * Me.m_tw * (yBar - m_tw / 2) ^ 2
        BHFlan = m_BF1 ^ 3 * Me.m_tw / 12 + m_BF1 * Me.m_tw * (m_BF1 / 2 - yBar) ^ 2
        X2 = AHFlan + BHFlan
        m_Iyy = X2

        'Product of inertia
        m_Ixy = 0
        ' A rectangle has zero product of inertia about its own centroidal axes, so only area
        ' times offset times offset is summed for each leg. Example: -91,837 - 229,592 = -321,429.
        For a = 1 To 2
            m_Ixy = m_Ixy + m_A(a) * y(a, 1) * y(a, 2)
        Next a
        Dim part1, part2 As Double
        ' Mohr's circle. Example: part1 = 827,738 and part2 = 669,680, giving Iuu ≈ 1,497,418, Ivv
        ' ≈ 158,058 and Theta ≈ 0.25 rad.
        part1 = (m_Ixx + m_Iyy) / 2
        part2 = Math.Sqrt((m_Ixx - m_Iyy) ^ 2 / 4 + m_Ixy ^ 2)
        m_Iuu = part1 + part2 ' Iuu Imax
        m_Ivv = part1 - part2 'Ivv Imin

        ' Equal Ixx and Iyy would divide by zero inside Atan, so 45 degrees is used instead.
        ' Otherwise Atan2 picks the major axis, so Theta is in radians within (-pi/2, pi/2).
        If m_Iyy - m_Ixx = 0 Then
            m_Theta = Math.PI / 4
        Else
            m_Theta = 1 / 2 * Math.Atan2(-2 * m_Ixy, m_Ixx - m_Iyy) 'Inclination angle of principal axes

        End If

        'y: values of the centroid distances for the edges of plates from
        'the weak and strong axis
        y(3, 1) = -yBar
        ' Point 3 is the web tip on its outer face, point 4 the flange tip, point 5 the heel
        ' corner and point 6 the crossing of the two mid-thickness lines.
        y(3, 2) = -xBar + Me.m_Depth

        y(4, 1) = -yBar + Me.m_BF1
        y(4, 2) = -xBar

        y(5, 1) = -yBar
        y(5, 2) = -xBar

        y(6, 1) = -yBar + m_tw / 2
        y(6, 2) = -xBar + m_tw / 2

        For a = 1 To 6
            ' Rotates each offset by Theta, so column 1 lies along one principal direction and
            ' column 2 along the other.
            w(a, 1) = y(a, 1) * Math.Cos(m_Theta) + y(a, 2) * Math.Sin(m_Theta)
            w(a, 2) = -y(a, 1) * Math.Sin(m_Theta) + y(a, 2) * Math.Cos(m_Theta)
        Next a


        'Centroids for bending principal axes
        'Flange-web edge and tips (Section Point points 3 and 5)
        m_c_uu1 = w(3, 2)
        'Flange-web edge and tips (Section Point points 4 )
        m_c_uu2 = w(4, 2)
        'web edge and tips (Section Point points 6 )
        m_c_uu3 = w(5, 2)
        'Flange-web edge and tips (Section Point points 3 and 5)
        m_c_vv1 = w(3, 1)
        'Flange-web edge and tips (Section Point points 4 )
        m_c_vv2 = w(4, 1)
        'web edge and tips (Section Point points 6)
        m_c_vv3 = w(5, 1)

        'Radius or gyration
        m_rxx = Math.Sqrt(m_Ixx / m_Area)
        ' Example: rxx = sqrt(1,415,238 / 1400) ≈ 31.8.
        m_ryy = Math.Sqrt(m_Iyy / m_Area)
        m_ruu = Math.Sqrt(m_Iuu / m_Area)
        m_rvv = Math.Sqrt(m_Ivv / m_Area)

        'Section Modulus
        m_Zxx1 = m_Ixx / (Depth - xBar)
        ' Divides by the distances to the web tip and to the flange face. Example: 1,415,238 /
        ' 62.86 = 22,515 and 1,415,238 / 37.14 = 38,103.
        m_Zxx2 = (m_Ixx / xBar)
        m_Zyy1 = (m_Iyy / yBar)
        m_Zyy2 = (m_Iyy / (m_BF1 - yBar))

        m_Zuu1 = m_Iuu / w(3, 2)
        m_Zuu2 = m_Iuu / w(4, 2)
        ' When the heel falls on this principal axis the modulus is reported as 0 instead of
        ' dividing by zero.
        If w(5, 2) = 0 Then
            m_Zuu3 = 0
        Else
            m_Zuu3 = m_Iuu / w(5, 2)
        End If

        m_Zvv1 = m_Ivv / w(3, 1)
        m_Zvv2 = m_Ivv / w(4, 1)
        m_Zvv3 = m_Ivv / w(5, 1)

        'Shear Center coordinates
        'w0 is the distance from the shear center when referred to the centroid
        'along the w principal axis. The value is negative if the shear center
        'falls into the sector of the section and viceversa.
        'Z0 distance from the shear center when referred to the centroid along
        'the z principal axis
        m_w0 = w(6, 1)
        ' For an angle the shear centre is at the crossing of the leg mid-lines, which is why
        ' point 6 is used.
        m_Z0 = w(6, 2)

        'Polar radius of gyration (r0)
        m_r0 = Math.Sqrt(m_Z0 ^ 2 + m_w0 ^ 2 + (m_Iuu + m_Ivv) / m_Area)

        'Warping constant
        Dim The_Curve(10, 2), y_Curve(10, 2), The_y_Curve(10, 3), w_Curve(10, 3) As Double

        'Cartesian coordinates of the section line
        The_Curve(1, 1) = -yBar + m_tw / 2
        ' Each leg is cut into ten equal pieces and sampled at their midpoints: the web starts at
        ' Depth/20 and steps by Depth/10, and the flange starts at tw + b1/20 and steps by b1/10.
        The_Curve(1, 2) = -xBar + Me.m_Depth / 20
        y_Curve(1, 1) = -yBar + m_tw + b1 / 20
        y_Curve(1, 2) = -xBar + m_tw / 2
        For a = 2 To 10
            The_Curve(a, 1) = The_Curve(1, 1)
            The_Curve(a, 2) = The_Curve(a - 1, 2) + Me.m_Depth / 10

            y_Curve(a, 1) = y_Curve(a - 1, 1) + b1 / 10
            y_Curve(a, 2) = y_Curve(1, 2)
        Next a


        'Coordinates with respect to the principal central axes of the section line
        For a = 1 To 10
            The_y_Curve(a, 1) = The_Curve(a, 1) * Math.Cos(m_Theta) + The_Curve(a, 2) * Math.Sin(m_Theta)
            The_y_Curve(a, 2) = -The_Curve(a, 1) * Math.Sin(m_Theta) + The_Curve(a, 2) * Math.Cos(m_Theta)

            w_Curve(a, 1) = y_Curve(a, 1) * Math.Cos(m_Theta) + y_Curve(a, 2) * Math.Sin(m_Theta)
            w_Curve(a, 2) = -y_Curve(a, 1) * Math.Sin(m_Theta) + y_Curve(a, 2) * Math.Cos(m_Theta)

            ' Each sample carries a tenth of its leg's area, so the sums below are midpoint-rule
            ' integrals over the section.
            The_y_Curve(a, 3) = m_A(1) / 10
            w_Curve(a, 3) = m_A(2) / 10
        Next a

        Dim Part1Web, Part1Flange As Double
        'sum terms
        For a = 1 To 10
            ' Builds the sum of area x z x (w² + z²) over both legs in principal coordinates;
            ' Part1Web and Part1Flange start at zero as locals.
            Part1Web = Part1Web + The_y_Curve(a, 3) * The_y_Curve(a, 2) * (The_y_Curve(a, 1) ^ 2 + The_y_Curve(a, 2) ^ 2)
            Part1Flange = Part1Flange + w_Curve(a, 3) * w_Curve(a, 2) * (w_Curve(a, 1) ^ 2 + w_Curve(a, 2) ^ 2)
        Next a

        ' Divides that sum by Iuu and subtracts twice the shear-centre offset Z0.
        m_Bw = (1 / m_Iuu) * (Part1Web + Part1Flange) - 2 * m_Z0

    End Sub

    ''' <summary>
    ''' Builds the stiffener plus a plate of the given width resting on the web tip, with heights
    ''' measured from the flange's outer face. It returns the inertia about the composite neutral
    ''' axis and leaves mArea and mNAoffset_base set as side effects.
    ''' </summary>
    Private Function IxxWithPlate(ByVal EffWidth As Double) As Double
        Dim AreaWeb As Double = Depth * m_tw
        Dim AreaFlange As Double = (Me.m_BF1 - Me.m_tw) * Me.m_tw
        Dim AreaPlate As Double = EffWidth * mPlateThickness
        Dim yRelWeb As Double = Me.m_Depth / 2
        Dim yRelFlange As Double = Me.m_tw / 2
        ' The plate centroid sits half its thickness beyond the web tip.
        Dim yrelPlate As Double = m_Depth + mPlateThickness / 2

        Dim dw, dF, dp As Double
        Dim Ixx_Web, Ixx_Flange, Ixx_Plate As Double

        Ixx_Web = m_tw * Depth ^ 3 / 12
        Ixx_Flange = (m_BF1 - Me.m_tw) * m_tw ^ 3 / 12
        Ixx_Plate = EffWidth * mPlateThickness ^ 3 / 12
        ' Example: 1000 + 400 + 5000 = 6400 for Depth 100, BF1 50, tw 10 and a 500 x 10 plate.
        mArea = AreaWeb + AreaFlange + AreaPlate

        Dim yA_totalCetroid As Double
        yA_totalCetroid = AreaWeb * yRelWeb + AreaFlange * yRelFlange + AreaPlate * yrelPlate
        ' Example: (50,000 + 2,000 + 525,000) / 6400 = 90.16.
        mNAoffset_base = yA_totalCetroid / mArea

        'Distance of steel centroid from N.A.
        dp = yrelPlate - mNAoffset_base

        dw = yRelWeb - mNAoffset_base
        dF = yRelFlange - mNAoffset_base
        Dim IxxTotal As Double
        ' Each part adds its own inertia plus its area times its squared distance from the neutral
        ' axis.
        IxxTotal = Ixx_Web + AreaWeb * dw ^ 2
        IxxTotal = IxxTotal + Ixx_Flange + AreaFlange * dF ^ 2
        IxxTotal = IxxTotal + Ixx_Plate + AreaPlate * dp ^ 2

        Return IxxTotal
    End Function


    ''' <summary>
    ''' The web is cut into 20 strips whose areas are summed times the squared distance of each
    ''' strip's middle from the web end opposite the flange. The flange remainder is then added at
    ''' Hw - Tf/2. Example with Hw 100, Tw 10, Bf 50: 3,331,250 + 3,610,000 = 6,941,250.
    ''' </summary>
    Private Function Get_Ipo(ByVal Hw As Double, ByVal Tw As Double, _
    ByVal Bf As Double, ByVal Tf As Double) As Double


        'NAME :          Get_IPole XX
        '
        'DESCRIPTION :
        ' This procedure is used to calculate the Polar Second Moment of
        ' Inertia about the point of intersection of the axis of the web and
        ' the body of the stiffener (2 decimal places)
        '
        'INPUT :         hw - Height of stiffener web
        '                tw - Thickness of stiffener web
        '                bf - Width of stiffener flange
        '                tf - Thickness of stiffener

        Dim dAtHalfThickness As Double
        Dim Hy, ai, d_i As Double
        Dim ny As Integer
        ny = 20

        Hy = Hw / ny
        ai = Hy * Tw
        For I As Integer = 1 To ny
            d_i = (I - 0.5) * Hy
            dAtHalfThickness = dAtHalfThickness + ai * d_i ^ 2
        Next I

        ' Only the flange beyond the web, Bf - Tw, is added, because the web strips already cover
        ' the corner.
        dAtHalfThickness = dAtHalfThickness + (Bf - Tw) * Tf * (Hw - Tf / 2) ^ 2

        Return dAtHalfThickness

    End Function

    ''' <summary>
    ''' Sums bt³/3 over the two legs. With equal thicknesses, as CalculateAll passes them, the
    ''' result equals m_Jtorsion. Example: 30,000 + 16,667 = 46,667.
    ''' </summary>
    Private Function Get_It(ByVal Hw As Double, ByVal Tw As Double, _
        ByVal Bf As Double, ByVal Tf As Double) As Double

        Dim T1, T2 As Double

        'NAME :          Get_It
        '
        'DESCRIPTION :
        ' This fuction is used to calculate the Saint-Venant's torsion
        ' constant.
        '
        'INPUT :         Hw - Height of stiffener web
        '                Tw - Thickness of stiffener web
        '                Bf - Width of stiffener flange
        '                Tf - Thickness of stiffener
        '

        T1 = (Hw - Tf) * Tw ^ 3 / 3    'Torsion constant for web
        T2 = Bf * Tf ^ 3 / 3    'Torsion constant for flange

        Return (T1 + T2)

    End Function

    ''' <summary>
    ''' Scales the stored bare-section fields in place. Composite results, mIpo, mIt, Theta and
    ''' Units are left as they are, so CalculateAll is needed to refresh the plate values.
    ''' </summary>
    Public Sub ConvertUnits(ByRef mm_in_OR_in_mm As String)
        Dim conversion As Double
        ' Any string other than the two cases leaves conversion at 0, which sets every scaled
        ' field to zero.
        Select Case mm_in_OR_in_mm
            Case "mm_in"
                conversion = 1 / 25.4
            Case "in_mm"
                conversion = 25.4
        End Select


        m_Depth *= conversion ' In
        m_BF1 *= conversion
        m_tw *= conversion
        ' Each field is scaled by the conversion raised to its length power: 1 for lengths, 2 for
        ' area, 3 for moduli, 4 for inertias and 6 for warping.
        m_Area *= conversion ^ 2 'In2

        'center of gravities (X, Y)
        m_cx = m_cx * conversion
        m_cy = m_cy * conversion

        'In4 Member Moment of Inertia
        m_Ixx *= conversion ^ 4
        m_Iyy *= conversion ^ 4
        m_Ixy *= conversion ^ 4

        m_Iuu *= conversion ^ 4
        m_Ivv *= conversion ^ 4

        m_rxx *= conversion
        m_ryy *= conversion
        m_ruu *= conversion
        m_rvv *= conversion

        m_c_uu1 = m_c_uu1 * conversion
        m_c_uu2 = m_c_uu2 * conversion
        m_c_uu3 = m_c_uu3 * conversion
        m_c_vv1 = m_c_vv1 * conversion
        m_c_vv2 = m_c_vv2 * conversion
        m_c_vv3 = m_c_vv3 * conversion

        'In3 Section Modulus
        m_Zxx1 *= conversion ^ 3
        m_Zxx2 *= conversion ^ 3
        m_Zyy1 *= conversion ^ 3
        m_Zyy2 *= conversion ^ 3

        'Zw
        m_Zuu1 *= conversion ^ 3
        m_Zuu2 *= conversion ^ 3
        m_Zuu3 *= conversion ^ 3

        'Zz
        m_Zvv1 *= conversion ^ 3
        m_Zvv2 *= conversion ^ 3
        m_Zvv3 *= conversion ^ 3

        m_Sxx *= conversion ^ 3
        m_Syy *= conversion ^ 3

        m_Jtorsion *= conversion ^ 4
        m_Iwarping *= conversion ^ 6

        ' Bw comes from a sum of length⁵ terms divided by an inertia, so it scales as a length.
        m_Bw *= conversion
        m_w0 *= conversion
        m_r0 *= conversion
        m_Z0 *= conversion

    End Sub

End Class
