' Computes the geometric properties of an L-shaped angle from its two leg lengths and one
' thickness, and holds every result in a field that is read back through properties. A caller sets
' Depth, Breadth and thickness, then calls SetProperties, which runs SectionL to overwrite the
' derived fields. Several results are also exposed under EC_ names or alias names that return the
' same fields. ConvertUnits later rescales the stored dimensions and results between millimetres
' and inches, and each SectionL run appends the input dimensions to a text log.
Option Explicit On

Imports System.Math

''' <summary>
''' Nothing is computed lazily, so reading a numeric property before SetProperties returns 0 and the
''' string properties return Nothing.
''' </summary>
Friend Class cSectionAngle

    Dim m_ID As String
    Dim m_ID_User As String
    ''' <summary>
    ''' Inputs: m_Depth and m_BF1 are the full leg lengths to the outer faces, and m_tw is the
    ''' thickness shared by both legs.
    ''' </summary>
    Dim m_Depth As Double
    Dim m_BF1 As Double
    Dim m_tw As Double
    Dim m_Area As Double
    Dim m_AreaEff As Double
    ''' <summary>
    ''' Centroid offsets from the heel: m_cx is measured along the Depth leg from the outer face of
    ''' the Breadth leg, and m_cy along the Breadth leg from the outer face of the Depth leg.
    ''' </summary>
    Dim m_cx As Double
    Dim m_cy As Double

    Private m_Ixx As Double
    Private m_Iyy As Double
    Private m_Ixy As Double
    Private m_Iuu As Double
    Private m_Ivv As Double
    ''' <summary>
    ''' Radians from the x-y axes to the principal u-v axes; halving Atan2 keeps it between -pi/2
    ''' and pi/2.
    ''' </summary>
    Private m_Theta As Double

    Private m_rxx As Double
    Private m_ryy As Double
    Private m_ruu As Double
    Private m_rvv As Double

    ''' <summary>
    ''' Signed principal-axis coordinates of the Depth-leg tip (1), the Breadth-leg tip (2) and the
    ''' heel corner (3); uu fields hold the u coordinate and vv fields the v coordinate.
    ''' </summary>
    Private m_c_uu1 As Double
    Private m_c_uu2 As Double
    Private m_c_uu3 As Double

    Private m_c_vv1 As Double
    Private m_c_vv2 As Double
    Private m_c_vv3 As Double

    Private m_Zxx1 As Double
    Private m_Zxx2 As Double
    Private m_Zyy1 As Double
    Private m_Zyy2 As Double

    ''' <summary>
    ''' Each modulus is a principal second moment divided by a signed coordinate of one of the three
    ''' points, so it carries that coordinate's sign.
    ''' </summary>
    Private m_Zuu1 As Double
    Private m_Zuu2 As Double
    Private m_Zuu3 As Double
    Private m_Zvv1 As Double
    Private m_Zvv2 As Double
    Private m_Zvv3 As Double
    Private m_Sxx As Double
    Private m_Syy As Double
    Private m_Jtorsion As Double
    Private m_Iwarping As Double

    Private m_Bw As Double
    Private m_r0 As Double
    Private m_w0 As Double
    Private m_Z0 As Double
    Private m_EC_TorsionalConstant As Double

    Dim mUnits As String
    Private Const mPi As Double = 3.14159

    Private mCalcDetails As String
    ''' <summary>
    ''' Appends one line ending in CR LF; the log keeps growing across SectionL runs until
    ''' CalulationDetails is assigned.
    ''' </summary>
    Private Sub AddCalcDetails(ByRef s As String)
        mCalcDetails = mCalcDetails & s & vbCrLf
    End Sub

    ''' <summary>
    ''' The setter replaces or clears the log that SectionL appends to; Property_Details returns the
    ''' same text.
    ''' </summary>
    Property CalulationDetails() As String
        Get
            Return mCalcDetails
        End Get
        Set(ByVal Value As String)
            mCalcDetails = Value
        End Set
    End Property

    Public Sub New()

    End Sub

    Property Units() As String
        Get
            Return mUnits
        End Get
        Set(ByVal Value As String)
            mUnits = Value
        End Set
    End Property
    Public Property ID() As String
        Get
            Return m_ID
        End Get
        Set(ByVal Value As String)
            m_ID = Value
        End Set
    End Property
    Public Property UserID() As String
        Get
            Return m_ID_User
        End Get
        Set(ByVal Value As String)
            m_ID_User = Value
        End Set
    End Property
    ''' <summary>
    ''' Depth, Breadth and thickness are stored as Double but pass through Single here, so a value
    ''' written and read back is rounded to Single precision.
    ''' </summary>
    Public Property Depth() As Single
        Get
            Return m_Depth
        End Get
        Set(ByVal Value As Single)
            m_Depth = Value
        End Set
    End Property
    Public Property Breadth() As Single
        Get
            Return m_BF1
        End Get
        Set(ByVal Value As Single)
            m_BF1 = Value
        End Set
    End Property
    Public Property thickness() As Single
        Get
            Return m_tw
        End Get
        Set(ByVal Value As Single)
            m_tw = Value
        End Set
    End Property
    ''' <summary>
    ''' This and the other settable results are overwritten by SectionL, so a value set here lasts
    ''' only until the next SetProperties.
    ''' </summary>
    Public Property Area() As Double
        Get
            Return m_Area
        End Get
        Set(ByVal value As Double)
            m_Area = value
        End Set
    End Property

    Public Property AreaEff() As Double
        Get
            Return m_AreaEff
        End Get
        Set(ByVal value As Double)
            m_AreaEff = value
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
    ''' Reads and writes m_ruu, the same field as ruu; rzz below likewise shares m_rvv with rvv.
    ''' </summary>
    Public Property rww() As Double
        Get
            Return m_ruu
        End Get
        Set(ByVal value As Double)
            m_ruu = value
        End Set
    End Property

    Public Property rzz() As Double
        Get
            Return m_rvv
        End Get
        Set(ByVal value As Double)
            m_rvv = value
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
    ''' EC_Iyy and EC_Izz return the x-x and y-y second moments under y-y and z-z names, and EC_ryy
    ''' and EC_rzz do the same for the radii; the u-v EC_ properties return their fields unchanged.
    ''' </summary>
    Public ReadOnly Property EC_Iyy() As Double
        Get
            Return m_Ixx
        End Get
    End Property
    Public ReadOnly Property EC_Izz() As Double
        Get
            Return m_Iyy
        End Get
    End Property
    Public ReadOnly Property EC_Iuu() As Double
        Get
            Return m_Iuu
        End Get
    End Property
    Public ReadOnly Property EC_Ivv() As Double
        Get
            Return m_Ivv
        End Get
    End Property
    Public ReadOnly Property EC_ryy() As Double
        Get
            Return m_rxx
        End Get
    End Property
    Public ReadOnly Property EC_rzz() As Double
        Get
            Return m_ryy
        End Get
    End Property
    Public ReadOnly Property EC_rvv() As Double
        Get
            Return m_rvv
        End Get
    End Property
    Public ReadOnly Property EC_Wel_uu1() As Double
        Get
            Return m_Zuu1
        End Get
    End Property
    Public ReadOnly Property EC_Wel_uu2() As Double
        Get
            Return m_Zuu2
        End Get
    End Property
    Public ReadOnly Property EC_Wel_uu3() As Double
        Get
            Return m_Zuu3
        End Get
    End Property
    Public ReadOnly Property EC_Wel_vv1() As Double
        Get
            Return m_Zvv1
        End Get
    End Property
    Public ReadOnly Property EC_Wel_vv2() As Double
        Get
            Return m_Zvv2
        End Get
    End Property
    Public ReadOnly Property EC_Wel_vv3() As Double
        Get
            Return m_Zvv3
        End Get
    End Property
    Public ReadOnly Property EC_TorsionalConstant() As Double
        Get
            Return m_EC_TorsionalConstant
        End Get
    End Property
    ''' <summary>
    ''' Returns m_Bw, the same value as Bw.
    ''' </summary>
    Public ReadOnly Property EC_MonosymmetryIndex() As Double
        Get
            Return m_Bw
        End Get
    End Property

    Public ReadOnly Property Property_Details() As String
        Get
            Return mCalcDetails
        End Get
    End Property
    ''' <summary>
    ''' Sole public entry to the calculation; Depth, Breadth and thickness must be set first in one
    ''' unit system, and it may be rerun after they change.
    ''' </summary>
    Public Sub SetProperties()
        SectionL()
    End Sub
    ''' <summary>
    ''' Exact Double comparison, so legs that differ only by rounding count as unequal; SectionL
    ''' uses the same test for Zuu3 and Bw.
    ''' </summary>
    Public ReadOnly Property IsEqualAngle() As Boolean
        Get
            If m_Depth = m_BF1 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Treats the angle as two rectangles: the Depth leg at full length (A(1)) and the Breadth leg
    ''' less the thickness (A(2)), so the corner square is counted once. In x and c, column 1 runs
    ''' along the Breadth leg and column 2 along the Depth leg, both measured from the centroid.
    ''' </summary>
    Private Sub SectionL()
        Dim b2 As Double
        Dim b1 As Double
        Dim BLx As Double
        Dim n2 As Short
        Dim R2 As Double
        Dim R3 As Double
        Dim R4 As Double
        Dim ip0 As Double
        Dim m_c As Double
        Dim A(2) As Double
        Dim pi1 As Double
        Dim x(6, 6) As Double
        Dim c(6, 6) As Double
        Dim pi2 As Double
        Dim D(10, 3) As Double
        Dim E(10, 3) As Double
        Dim f(10, 2) As Double
        Dim G(10, 2) As Double
        Dim FF As Double
        Dim GG As Double
        Dim tant As Double
        Dim HH As Double
        Dim vart3 As Double
        pi2 = 0

        'Calculate Dimensions
        b2 = m_BF1 - m_tw
        b1 = m_Depth - m_tw

        A(1) = m_Depth * m_tw
        A(2) = b2 * m_tw

        ' Example used below, D = 100, B = 100, t = 10: (100 + 90) × 10 = 1900.
        m_Area = (m_Depth + (m_BF1 - m_tw)) * m_tw

        'Torsional constant
        m_Jtorsion = (m_tw ^ 2) * m_Area / 3

        ' R2 is set to the thickness, so m_c is always 0.0768 + 0.0479 = 0.1247 and R3 is a fixed
        ' multiple of t.
        R2 = m_tw

        ' With R2 = t this reduces to 2t(5 − 3√2) ≈ 1.515t, so the m_c·R3^4 term below is about
        ' 0.656 t^4.
        R3 = 2 * (3 * R2 + 2 * m_tw - Sqrt(2 * (2 * R2 + m_tw) ^ 2))

        m_c = 0.0768 + 0.0479 * R2 / m_tw

        R4 = m_BF1
        ip0 = m_tw
        BLx = m_Depth

        ' Sum of B·t³/3 and (D − t)·t³/3 for the legs, plus the corner term, minus 0.21t⁴; for
        ' 100×100×10 it is 33333 + 30000 + 6564 − 2100 ≈ 67797, against Jtorsion = 100 × 1900 / 3
        ' ≈ 63333.
        m_EC_TorsionalConstant = (1 / 3 * R4 * ip0 ^ 3) + (1 / 3 * (BLx - ip0) * ip0 ^ 3) + (m_c * R3 ^ 4) - 0.21 * ip0 ^ 4

        'centroid assuming inverted angle
        Dim Dx As Double 'horizontal from the toe
        Dim Dy As Double 'vertical from the toe


        Dim ANy As Double
        Dim ANx As Double

        ' First moment about the outer face of the Breadth leg: the b2 part has its centroid t/2
        ' from it and the full Depth leg D/2; for 100×100×10 that is 4500 + 50000 = 54500, so Dx ≈
        ' 28.68.
        ANy = b2 * m_tw ^ 2 / 2 + m_tw * m_Depth ^ 2 / 2
        Dx = ANy / m_Area
        m_cx = Dx

        ' Same about the outer face of the Depth leg, but with the corner counted in the Breadth
        ' leg; the total area is unchanged, and equal legs give Dy = Dx.
        ANx = b1 * m_tw ^ 2 / 2 + m_tw * m_BF1 ^ 2 / 2
        Dy = ANx / m_Area
        m_cy = Dy

        'centroid of each leg relative to the section centroid
        x(1, 1) = -Dy + m_tw / 2
        ' These leg centroids must use the same split as A(1) and A(2), since the
        ' product-of-inertia loop pairs them index by index.
        x(1, 2) = -Dx + m_Depth / 2

        x(2, 1) = -Dy + m_tw + b2 / 2
        x(2, 2) = -Dx + m_tw / 2

        'Moment of Inertia
        Dim Ix1 As Double
        Dim Ix2 As Double
        Dim Iy1 As Double
        Dim Iy2 As Double

        ' Parallel-axis sums about the centroidal axis parallel to the Breadth leg, with the
        ' corner in the Depth leg; Iyy below puts the corner in the Breadth leg instead, and both
        ' splits cover the same area.
        Ix1 = b2 * m_tw ^ 3 / 12 + b2 * m_tw * (Dx - m_tw / 2) ^ 2
        Ix2 = m_Depth ^ 3 * m_tw / 12 + m_Depth * m_tw * (m_Depth / 2 - Dx) ^ 2
        m_Ixx = Ix1 + Ix2

        Iy1 = b1 * m_tw ^ 3 / 12 + b1 * m_tw * (Dy - m_tw / 2) ^ 2
        Iy2 = m_BF1 ^ 3 * m_tw / 12 + m_BF1 * m_tw * (m_BF1 / 2 - Dy) ^ 2
        m_Iyy = Iy1 + Iy2

        'Product of Inertia
        m_Ixy = 0

        n2 = 1

        Do While n2 <= 2
            ' A rectangle's own product of inertia about its side-parallel axes is zero, so only
            ' area × offset × offset is summed; for 100×100×10 this gives 1000(−23.68)(21.32) +
            ' 900(26.32)(−23.68) ≈ −1.07×10⁶.
            m_Ixy = m_Ixy + A(n2) * x(n2, 1) * x(n2, 2)
            n2 = n2 + 1
        Loop
        'Principal Second Moment Of Area
        HH = (m_Ixx + m_Iyy) / 2
        vart3 = Sqrt((m_Ixx - m_Iyy) ^ 2 / 4 + m_Ixy ^ 2)
        m_Iuu = HH + vart3
        m_Ivv = HH - vart3

        'Orientation Principal Axes

        If (m_Iyy - m_Ixx) = 0 Then
            ' When Ixx equals Iyy, Atan2 would give ±pi/4 depending on the sign of Ixy, or 0 if
            ' Ixy is also 0; this branch always takes pi/4 from the five-figure mPi.
            m_Theta = mPi / 4
        Else
            m_Theta = (1 / 2) * Atan2(-2 * m_Ixy, m_Ixx - m_Iyy)

        End If

        ' Points 3 and 4 are the back-face tips of the Depth and Breadth legs, 5 the heel corner,
        ' and 6 the crossing of the two leg mid-lines.
        x(3, 1) = -Dy
        x(3, 2) = -Dx + m_Depth


        x(4, 1) = -Dy + m_BF1
        x(4, 2) = -Dx

        x(5, 1) = -Dy
        x(5, 2) = -Dx

        x(6, 1) = -Dy + m_tw / 2
        x(6, 2) = -Dx + m_tw / 2

        pi1 = m_Theta

        n2 = 1

        'Rotate Principle Axes to Find Angle Yi
        Do While n2 <= 6
            ' Rotation by theta: column 1 becomes the u coordinate and column 2 the v coordinate.
            c(n2, 1) = x(n2, 1) * Cos(pi1) + x(n2, 2) * Sin(pi1)
            c(n2, 2) = -x(n2, 1) * Sin(pi1) + x(n2, 2) * Cos(pi1)
            n2 = n2 + 1
        Loop
        m_c_uu1 = c(3, 1)
        m_c_vv1 = c(3, 2)

        m_c_uu2 = c(4, 1)
        m_c_vv2 = c(4, 2)

        m_c_uu3 = c(5, 1)
        m_c_vv3 = c(5, 2)

        'Radius Of Gyration
        m_rxx = Sqrt(m_Ixx / m_Area)
        ' A zero Area, as from zero thickness, makes these and the centroid divisions NaN or
        ' infinite rather than raising, because Double division does not throw.
        m_ryy = Sqrt(m_Iyy / m_Area)
        m_ruu = Sqrt(m_Iuu / m_Area)
        m_rvv = Sqrt(m_Ivv / m_Area)

        ' Zxx1 divides by the distance to the Depth-leg tip and Zxx2 by the distance to the heel
        ' face, while Zyy1 uses the heel face and Zyy2 the Breadth-leg tip.
        m_Zxx1 = m_Ixx / (m_Depth - Dx)
        m_Zxx2 = m_Ixx / Dx
        m_Zyy1 = m_Iyy / Dy
        m_Zyy2 = m_Iyy / (m_BF1 - Dy)

        'Temporary Fix To Account For The Case When Web May Be Vertical
        m_Zuu1 = m_Iuu / c(3, 2)
        ' Zuu moduli divide by a point's v coordinate and Zvv moduli by its u coordinate, so a
        ' point on an axis gives an infinite Double result, except Zuu3, which is set to 0.
        m_Zuu2 = m_Iuu / c(4, 2)
        ' The heel lies on the u axis of an equal-leg angle (the truncated pi leaves c(5,2) tiny
        ' but not 0). A zero distance then gives a modulus of 0 instead of infinity.
        If m_BF1 = m_Depth OrElse c(5, 2) = 0 Then
            m_Zuu3 = 0
        Else
            m_Zuu3 = m_Iuu / c(5, 2)
        End If

        m_Zvv1 = m_Ivv / c(3, 1)
        m_Zvv2 = m_Ivv / c(4, 1)
        m_Zvv3 = m_Ivv / c(5, 1)

        ' Point 6 on the principal axes: w0 is its u and Z0 its v coordinate; with equal legs
        ' x(6,1) = x(6,2), so with theta near pi/4 Z0 comes out near 0.
        m_w0 = c(6, 1)
        m_Z0 = c(6, 2)
        'polar radius of gyration about shear center

        m_r0 = Sqrt(m_Z0 ^ 2 + m_w0 ^ 2 + (m_Iuu + m_Ivv) / m_Area)
        'monosymmetry index
        'find segment coordinates

        '10 equal segments along a side
        G(1, 1) = -Dy + m_tw / 2
        ' Ten segments per leg at mid-thickness: Depth-leg centres sit at D/20, 3D/20 … 19D/20
        ' from the heel face, and b2 centres at t + b2/20 onward in steps of b2/10.
        G(1, 2) = -Dx + m_Depth / 20

        f(1, 1) = -Dy + m_tw + b2 / 20
        f(1, 2) = -Dx + m_tw / 2

        n2 = 2
        Do While n2 <= 10
            G(n2, 1) = G(1, 1)
            G(n2, 2) = G(n2 - 1, 2) + m_Depth / 10

            f(n2, 1) = f(n2 - 1, 1) + b2 / 10
            f(n2, 2) = f(1, 2)
            n2 = n2 + 1
        Loop

        'segment centroid coordinates, with reference to the principle axes
        tant = -m_Theta
        ' tant is −theta, so these formulas expand to the same rotation used for c: column 1 is u
        ' and column 2 is v.
        n2 = 1
        Do While n2 <= 10
            E(n2, 1) = (G(n2, 1) * Cos(tant)) - ((G(n2, 2) * Sin(tant)))
            E(n2, 2) = G(n2, 1) * Sin(tant) + (G(n2, 2) * Cos(tant))
            D(n2, 1) = (f(n2, 1) * Cos(tant)) - ((f(n2, 2) * Sin(tant)))
            D(n2, 2) = f(n2, 1) * Sin(tant) + (f(n2, 2) * Cos(tant))

            'segment area
            E(n2, 3) = A(1) / 10
            ' Each segment takes a tenth of its leg's area, so the twenty segments add back up to
            ' m_Area.
            D(n2, 3) = A(2) / 10
            n2 = n2 + 1
        Loop
        'parameters for calculating monosymmetry index
        GG = 0
        FF = 0
        n2 = 1

        Do While n2 <= 10
            ' Each term is segment area × v × (u² + v²); GG covers the Depth leg and FF the
            ' Breadth leg.
            GG = GG + E(n2, 3) * E(n2, 2) * (E(n2, 1) ^ 2 + E(n2, 2) ^ 2)
            FF = FF + D(n2, 3) * D(n2, 2) * (D(n2, 1) ^ 2 + D(n2, 2) ^ 2)
            n2 = n2 + 1
        Loop

        'monosymmetry index
        If m_BF1 = m_Depth Then
            ' Equal legs take exactly 0 instead of evaluating the segment sums.
            m_Bw = 0
        Else
            ' Divides the sums by Iuu and subtracts twice the v offset Z0, giving a length, which
            ' is why ConvertUnits scales m_Bw by f.
            m_Bw = 1 / m_Iuu * (GG + FF) - 2 * m_Z0
        End If

        ' Only the three inputs are logged, after the results are computed, and each run appends
        ' another copy.
        AddCalcDetails(" D = " & m_Depth)
        AddCalcDetails(" B = " & m_BF1)
        AddCalcDetails(" t = " & m_tw)
    End Sub

    ''' <summary>
    ''' Multiplies each stored value by f raised to its length dimension: lengths f, area f², moduli
    ''' f³, second moments and torsion constants f⁴, m_Iwarping f⁶. Example "mm_in": a 100 mm leg
    ''' becomes 3.937 in and 1900 mm² becomes 2.945 in². Units is left unchanged.
    ''' </summary>
    Public Sub ConvertUnits(ByRef mm_in_OR_in_mm As String)
        Dim f As Double
        Select Case mm_in_OR_in_mm
            Case "mm_in"
                f = 1 / 25.4
            Case "in_mm"
                f = 25.4
        End Select

        ' Any argument other than the two cases leaves f at its default 0, so every scaled field
        ' becomes 0.
        m_Depth *= f
        m_BF1 *= f
        m_tw *= f
        m_Area *= f ^ 2
        m_cx *= f
        m_cy *= f
        m_Ixx *= f ^ 4
        m_Iyy *= f ^ 4
        m_Ixy *= f ^ 4
        m_Iuu *= f ^ 4
        m_Ivv *= f ^ 4
        m_rxx *= f
        m_ryy *= f
        m_ruu *= f
        m_rvv *= f
        m_c_uu1 *= f
        m_c_uu2 *= f
        m_c_uu3 *= f
        m_c_vv1 *= f
        m_c_vv2 *= f
        m_c_vv3 *= f
        m_Zxx1 *= f ^ 3
        m_Zxx2 *= f ^ 3
        m_Zyy1 *= f ^ 3
        m_Zyy2 *= f ^ 3
        m_Zuu1 *= f ^ 3
        m_Zuu2 *= f ^ 3
        m_Zuu3 *= f ^ 3
        m_Zvv1 *= f ^ 3
        m_Zvv2 *= f ^ 3
        m_Zvv3 *= f ^ 3
        m_Sxx *= f ^ 3
        m_Syy *= f ^ 3
        m_Jtorsion *= f ^ 4
        m_EC_TorsionalConstant *= f ^ 4
        m_Iwarping *= f ^ 6
        m_Bw *= f
        m_w0 *= f
        m_r0 *= f
        m_Z0 *= f
    End Sub

End Class
