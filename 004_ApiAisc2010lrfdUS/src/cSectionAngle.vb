''' <summary>
''' Computes geometric section properties of a single angle from two leg lengths and one shared
''' thickness, and exposes them as properties. Callers set Depth, Breadth and thickness, then call
''' SetProperties, which runs SectionL to fill the derived fields from those three inputs: area,
''' centroid, axis and principal inertias, principal angle, extreme-point coordinates, radii of
''' gyration, section moduli, torsion constant, the leg mid-line intersection offsets and Bw.
''' ConvertUnits then scales the stored values between millimetres and inches in place, so it must
''' follow SetProperties. Most derived values also have public setters, so callers can overwrite
''' them after either call.
''' </summary>
Friend Class cSectionAngle

    Private m_ID As String
    ''' <summary>
    ''' Depth is the leg laid along column 2 of SectionL's coordinate arrays, BF1 the leg along
    ''' column 1, and tw the thickness of both legs.
    ''' </summary>
    Private m_Depth As Single
    Private m_BF1 As Single
    Private m_tw As Single

    'Calculated before function
    Private m_Area, m_AreaEff As Double
    ''' <summary>
    ''' As SectionL computes them, m_cx is the centroid's distance from the outer face along the
    ''' Depth leg and m_cy along the Breadth leg.
    ''' </summary>
    Private m_cx, m_cy As Double
    ''' <summary>
    ''' Ixx, Iyy and Ixy are about centroidal axes parallel to the legs, Iuu and Ivv about the
    ''' principal axes, and m_Theta is in radians.
    ''' </summary>
    Private m_Ixx, m_Iyy, m_Ixy, m_Iuu, m_Ivv, m_Theta As Double
    Private m_rxx, m_ryy, m_ruu, m_rvv As Double
    ''' <summary>
    ''' Signed rotated coordinates of the Depth-leg tip (1), Breadth-leg tip (2) and heel (3) on the
    ''' outer faces.
    ''' </summary>
    Private m_c_uu1, m_c_uu2, m_c_uu3, m_c_vv1, m_c_vv2, m_c_vv3 As Double
    ''' <summary>
    ''' Each modulus divides an inertia by a distance or a signed coordinate, so the u and v ones
    ''' take the sign of that coordinate.
    ''' </summary>
    Private m_Zxx1, m_Zxx2, m_Zyy1, m_Zyy2, _
            m_Zuu1, m_Zuu2, m_Zuu3, m_Zvv1, _
            m_Zvv2, m_Zvv3 As Double
    Private m_Sxx, m_Syy As Double
    Private m_Jtorsion, m_Iwarping As Double
    ''' <summary>
    ''' m_r0 is a polar radius of gyration about the leg mid-line intersection, and m_w0 and m_Z0
    ''' are that point's rotated coordinates.
    ''' </summary>
    Private m_Bw, m_r0, m_w0, m_Z0 As Double

    Private mUnits As String

    Private Const mPi As Double = 3.14159


    Public Property Units() As String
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

    Public Property Area() As Double
        Get
            Return m_Area
        End Get
        Set(ByVal Value As Double)
            m_Area = Value
        End Set
    End Property
    Public Property AreaEff() As Double
        Get
            Return m_AreaEff
        End Get
        Set(ByVal Value As Double)
            m_AreaEff = Value
        End Set
    End Property
    Public Property cx() As Double
        Get
            Return m_cx
        End Get
        Set(ByVal Value As Double)
            m_cx = Value
        End Set
    End Property

    Public Property cy() As Double
        Get
            Return m_cy
        End Get
        Set(ByVal Value As Double)
            m_cy = Value
        End Set
    End Property

    Public Property c_uu1() As Double
        Get
            Return m_c_uu1
        End Get
        Set(ByVal Value As Double)
            m_c_uu1 = Value
        End Set
    End Property

    Public Property c_uu2() As Double
        Get
            Return m_c_uu2
        End Get
        Set(ByVal Value As Double)
            m_c_uu2 = Value
        End Set
    End Property

    Public Property c_uu3() As Double
        Get
            Return m_c_uu3
        End Get
        Set(ByVal Value As Double)
            m_c_uu3 = Value
        End Set
    End Property

    Public Property c_vv1() As Double
        Get
            Return m_c_vv1
        End Get
        Set(ByVal Value As Double)
            m_c_vv1 = Value
        End Set
    End Property

    Public Property c_vv2() As Double
        Get
            Return m_c_vv2
        End Get
        Set(ByVal Value As Double)
            m_c_vv2 = Value
        End Set
    End Property

    Public Property c_vv3() As Double
        Get
            Return m_c_vv3
        End Get
        Set(ByVal Value As Double)
            m_c_vv3 = Value
        End Set
    End Property
    Public Property Ixx() As Double
        Get
            Return m_Ixx
        End Get
        Set(ByVal Value As Double)
            m_Ixx = Value
        End Set
    End Property
    Public Property Iyy() As Double
        Get
            Return m_Iyy
        End Get
        Set(ByVal Value As Double)
            m_Iyy = Value
        End Set
    End Property
    Public Property Ixy() As Double
        Get
            Return m_Ixy
        End Get
        Set(ByVal Value As Double)
            m_Ixy = Value
        End Set
    End Property
    Public Property Iuu() As Double
        Get
            Return m_Iuu
        End Get
        Set(ByVal Value As Double)
            m_Iuu = Value
        End Set
    End Property
    Public Property Ivv() As Double
        Get
            Return m_Ivv
        End Get
        Set(ByVal Value As Double)
            m_Ivv = Value
        End Set
    End Property
    Public Property theta() As Double
        Get
            Return m_Theta
        End Get
        Set(ByVal Value As Double)
            m_Theta = Value
        End Set
    End Property

    Public Property rxx() As Double
        Get
            Return m_rxx
        End Get
        Set(ByVal Value As Double)
            m_rxx = Value
        End Set
    End Property
    Public Property ryy() As Double
        Get
            Return m_ryy
        End Get
        Set(ByVal Value As Double)
            m_ryy = Value
        End Set
    End Property
    Public Property ruu() As Double
        Get
            Return m_ruu
        End Get
        Set(ByVal Value As Double)
            m_ruu = Value
        End Set
    End Property
    Public Property rvv() As Double
        Get
            Return m_rvv
        End Get
        Set(ByVal Value As Double)
            m_rvv = Value
        End Set
    End Property
    ''' <summary>
    ''' rww and rzz read and write the same fields as ruu and rvv, so setting either alias also
    ''' changes the other.
    ''' </summary>
    Public Property rww() As Double
        Get
            Return m_ruu
        End Get
        Set(ByVal Value As Double)
            m_ruu = Value
        End Set
    End Property
    Public Property rzz() As Double
        Get
            Return m_rvv
        End Get
        Set(ByVal Value As Double)
            m_rvv = Value
        End Set
    End Property
    Public Property Zxx1() As Double
        Get
            Return m_Zxx1
        End Get
        Set(ByVal Value As Double)
            m_Zxx1 = Value
        End Set
    End Property
    Public Property Zyy1() As Double
        Get
            Return m_Zyy1
        End Get
        Set(ByVal Value As Double)
            m_Zyy1 = Value
        End Set
    End Property
    Public Property Zxx2() As Double
        Get
            Return m_Zxx2
        End Get
        Set(ByVal Value As Double)
            m_Zxx2 = Value
        End Set
    End Property
    Public Property Zyy2() As Double
        Get
            Return m_Zyy2
        End Get
        Set(ByVal Value As Double)
            m_Zyy2 = Value
        End Set
    End Property
    Public Property Zuu1() As Double
        Get
            Return m_Zuu1
        End Get
        Set(ByVal Value As Double)
            m_Zuu1 = Value
        End Set
    End Property
    Public Property Zvv1() As Double
        Get
            Return m_Zvv1
        End Get
        Set(ByVal Value As Double)
            m_Zvv1 = Value
        End Set
    End Property
    Public Property Zuu2() As Double
        Get
            Return m_Zuu2
        End Get
        Set(ByVal Value As Double)
            m_Zuu2 = Value
        End Set
    End Property
    Public Property Zvv2() As Double
        Get
            Return m_Zvv2
        End Get
        Set(ByVal Value As Double)
            m_Zvv2 = Value
        End Set
    End Property
    Public Property Zuu3() As Double
        Get
            Return m_Zuu3
        End Get
        Set(ByVal Value As Double)
            m_Zuu3 = Value
        End Set
    End Property
    Public Property Zvv3() As Double
        Get
            Return m_Zvv3
        End Get
        Set(ByVal Value As Double)
            m_Zvv3 = Value
        End Set
    End Property
    'calculated by the program
    Public ReadOnly Property Jtorsion() As Double
        Get
            Return m_Jtorsion
        End Get
    End Property
    Public Property Bw() As Double
        Get
            Return m_Bw
        End Get
        Set(ByVal Value As Double)
            m_Bw = Value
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

    'this private sub calculates all the sectional properties
    'based on equations programm in the calculator in project
    Public Sub SetProperties()

        SectionL()

    End Sub
    'for single angle section
    Private Sub SectionL()
        'Input
        Dim k As Double
        Dim t As Double
        Dim ANG(2) As Double
        Dim cy, cx As Double
        Dim Ix, Iy As Double 'x-axes area and y-axes area inertia
        Dim Iy1, Iy2, I1, I2 As Double
        Dim I As Short
        'array of coordinates for components
        Dim Coor(6, 6), Coor2(6, 6) As Double
        Dim Coor4(10, 2), Coor5(10, 2) As Double
        Dim Coor6(10, 3), Coor7(10, 3) As Double

        Dim Comp1, Comp2 As Double

        ' k is the Breadth leg without the corner and t is the Depth leg without the corner.
        k = m_BF1 - m_tw
        t = m_Depth - m_tw
        ' Index 0 is unused. The web keeps the full depth and the flange drops the corner, so the
        ' two areas sum to m_Area.
        ANG(1) = m_Depth * m_tw 'web-area
        ANG(2) = k * m_tw 'flange-area
        ' Example: Depth 100, BF1 75, tw 10 gives k = 65, t = 90, ANG = 1000 and 650, and Area =
        ' 165 * 10 = 1650.
        m_Area = (m_Depth + (m_BF1 - m_tw)) * m_tw
        ' Thin-walled open-section form, the sum of leg length times tw cubed over 3; the example
        ' gives 100 * 1650 / 3 = 55000.
        m_Jtorsion = m_tw ^ 2 * m_Area / 3

        'X-center & Y-center will be calculated here
        Dim CompX1, CompX2, CompY1, CompY2 As Double
        ' First moments along the Depth direction: flange centre at tw/2, full web centre at
        ' Depth/2. Example: (3250 + 50000) / 1650 ≈ 32.27.
        CompX1 = k * (m_tw ^ 2) / 2
        CompX2 = m_tw * (m_Depth ^ 2) / 2
        cx = (CompX1 + CompX2) / m_Area
        m_cx = cx

        ' The split is swapped here, with the full Breadth leg and the shortened web t. Example:
        ' (4500 + 28125) / 1650 ≈ 19.77.
        CompY1 = t * (m_tw ^ 2) / 2
        CompY2 = m_tw * (m_BF1 ^ 2) / 2
        cy = (CompY1 + CompY2) / m_Area
        m_cy = cy

        'Real Coordinats (Point based on geometry details in calculator)
        Coor(1, 1) = -cy + m_tw / 2
        Coor(1, 2) = -cx + m_Depth / 2
        Coor(2, 1) = -cy + m_tw + k / 2
        Coor(2, 2) = -cx + m_tw / 2

        ' Parallel-axis theorem, each rectangle's own inertia plus its area times the squared
        ' offset of its centre.
        Ix = k * (m_tw ^ 3) / 12 + k * m_tw * (cx - m_tw / 2) ^ 2
        Iy = (m_Depth ^ 3) * m_tw / 12 + m_Depth * m_tw * (m_Depth / 2 - cx) ^ 2
        m_Ixx = Ix + Iy

        Iy1 = t * (m_tw ^ 3) / 12 + t * m_tw * (cy - (m_tw / 2)) ^ 2
        Iy2 = (m_BF1 ^ 3) * m_tw / 12 + m_BF1 * m_tw * (m_BF1 / 2 - cy) ^ 2
        m_Iyy = Iy1 + Iy2

        ' An axis-aligned rectangle has no product of inertia about its own centre, so only the
        ' transfer terms A·x·y are summed.
        m_Ixy = 0
        For I = 1 To 2
            m_Ixy = m_Ixy + ANG(I) * Coor(I, 1) * Coor(I, 2)
        Next I

        'IUU and IVV will be calculated here
        I1 = (m_Ixx + m_Iyy) / 2
        I2 = Math.Sqrt(((m_Ixx - m_Iyy) ^ 2) / 4 + (m_Ixy ^ 2))
        m_Iuu = I1 + I2 'Major Axes
        m_Ivv = I1 - I2 'Minor Axes

        ' Theta will be calculated here
        If m_Iyy - m_Ixx = 0 Then
            m_Theta = 45 * mPi / 180
        Else
            ' Atan2 picks the major axis, so theta lies within ±90 degrees.
            m_Theta = 0.5 * Math.Atan2(-2 * m_Ixy, m_Ixx - m_Iyy)
        End If

        ' Rows 3 to 5 are outer-face corners (Depth-leg tip, Breadth-leg tip, heel) and row 6 is
        ' where the two leg mid-lines cross.
        Coor(3, 1) = -cy
        Coor(3, 2) = -cx + m_Depth
        Coor(4, 1) = -cy + m_BF1
        Coor(4, 2) = -cx
        Coor(5, 1) = -cy
        Coor(5, 2) = -cx
        Coor(6, 1) = -cy + m_tw / 2
        Coor(6, 2) = -cx + m_tw / 2

        ' Rotates every point by theta; c_uu and Zuu later take column 2 and c_vv and Zvv take
        ' column 1.
        For I = 1 To 6
            Coor2(I, 1) = Coor(I, 1) * Math.Cos(m_Theta) + Coor(I, 2) * Math.Sin(m_Theta)
            Coor2(I, 2) = -Coor(I, 1) * Math.Sin(m_Theta) + Coor(I, 2) * Math.Cos(m_Theta)
        Next I
        'uu1-uu2-uu3-vv1-vv2-vv3
        m_c_uu1 = Coor2(3, 2)
        m_c_uu2 = Coor2(4, 2)
        m_c_uu3 = Coor2(5, 2)
        m_c_vv1 = Coor2(3, 1)
        m_c_vv2 = Coor2(4, 1)
        m_c_vv3 = Coor2(5, 1)


        'RXX-RYY-RUU-RVV will be calculated
        m_rxx = Math.Sqrt(m_Ixx / m_Area)
        m_ryy = Math.Sqrt(m_Iyy / m_Area)
        m_ruu = Math.Sqrt(m_Iuu / m_Area)
        m_rvv = Math.Sqrt(m_Ivv / m_Area)


        'x-axes section modulus
        m_Zxx1 = m_Ixx / (m_Depth - cx)
        m_Zxx2 = m_Ixx / cx
        'y-axes section modulus 
        m_Zyy1 = m_Iyy / cy
        m_Zyy2 = m_Iyy / (m_BF1 - cy)

        'set rotational axes section modulus 
        m_Zuu1 = m_Iuu / Coor2(3, 2)
        m_Zuu2 = m_Iuu / Coor2(4, 2)
        ' The heel falls on the u axis of an equal-leg angle (the truncated pi leaves Coor2(5,2)
        ' tiny but not 0). Zero is then stored instead of dividing by zero.
        If m_BF1 = m_Depth OrElse Coor2(5, 2) = 0 Then
            m_Zuu3 = 0
        Else
            m_Zuu3 = m_Iuu / Coor2(5, 2)
        End If
        m_Zvv1 = m_Ivv / Coor2(3, 1)
        m_Zvv2 = m_Ivv / Coor2(4, 1)
        m_Zvv3 = m_Ivv / Coor2(5, 1)

        'W0 & Z0 will be calculated here
        m_w0 = Coor2(6, 1)
        m_Z0 = Coor2(6, 2)

        'RO will be calculated here
        m_r0 = Math.Sqrt(m_Z0 ^ 2 + m_w0 ^ 2 + (m_Iuu + m_Ivv) / m_Area)

        'torsional warping and Boverline
        'dividing element to smaller parts for integration
        'coor4 for web  coor5 for flange

        Coor4(1, 1) = -cy + m_tw / 2
        Coor4(1, 2) = -cx + m_Depth / 20
        Coor5(1, 1) = -cy + m_tw + k / 20
        Coor5(1, 2) = -cx + m_tw / 2

        ' Each step moves one strip length, so the last centre lies half a strip short of the leg
        ' tip.
        For I = 2 To 10
            Coor4(I, 1) = Coor4(1, 1)
            Coor4(I, 2) = Coor4(I - 1, 2) + m_Depth / 10
            Coor5(I, 1) = Coor5(I - 1, 1) + k / 10
            Coor5(I, 2) = Coor5(1, 2)
        Next I


        'this forloop will rotate coordinates by the angle theta
        For I = 1 To 10
            Coor6(I, 1) = Coor4(I, 1) * Math.Cos(m_Theta) + Coor4(I, 2) * Math.Sin(m_Theta)
            Coor6(I, 2) = -Coor4(I, 1) * Math.Sin(m_Theta) + Coor4(I, 2) * Math.Cos(m_Theta)
            Coor7(I, 1) = Coor5(I, 1) * Math.Cos(m_Theta) + Coor5(I, 2) * Math.Sin(m_Theta)
            Coor7(I, 2) = -Coor5(I, 1) * Math.Sin(m_Theta) + Coor5(I, 2) * Math.Cos(m_Theta)
            Coor6(I, 3) = ANG(1) / 10
            Coor7(I, 3) = ANG(2) / 10
        Next I

        'this forloop integrates different areas to find final omeg and then bowerlain
        For I = 1 To 10
            Comp1 = Comp1 + Coor6(I, 3) * Coor6(I, 2) * (Coor6(I, 1) ^ 2 + Coor6(I, 2) ^ 2)
            Comp2 = Comp2 + Coor7(I, 3) * Coor7(I, 2) * (Coor7(I, 1) ^ 2 + Coor7(I, 2) ^ 2)
        Next I
        'Final calculations for BoverBar
        m_Bw = (1 / m_Iuu) * (Comp1 + Comp2) - 2 * m_Z0

        '=============================
        ' End of  calculating the properties for angle section based on excel tool
        '=============================
    End Sub

    ''' <summary>
    ''' The argument is only read. Any string other than the two cases leaves Coeff at 0, and every
    ''' scaled field becomes 0.
    ''' </summary>
    Public Sub ConvertUnits(ByRef mm_in_OR_in_mm As String)

        'If the unit is in mm and we need to change it to inch, it will be multipled by 1 / 25.4
        'If the unit is in inch and we need to change it to mm, it will multipled by 25.4
        Dim Coeff As Double
        Select Case mm_in_OR_in_mm
            Case "mm_in"
                Coeff = 1 / 25.4
            Case "in_mm"
                Coeff = 25.4
        End Select

        'length
        m_Depth *= Coeff
        m_BF1 *= Coeff
        m_tw *= Coeff

        'Area
        m_Area *= (Coeff) ^ 2
        m_cx *= (Coeff)
        m_cy *= (Coeff)

        'Inertia
        m_Ixx *= (Coeff) ^ 4
        m_Iyy *= (Coeff) ^ 4
        m_Ixy *= (Coeff) ^ 4
        m_Iuu *= (Coeff) ^ 4
        m_Ivv *= (Coeff) ^ 4

        'radius of gyration
        m_rxx *= (Coeff)
        m_ryy *= (Coeff)
        m_ruu *= (Coeff)
        m_rvv *= (Coeff)

        '(u,v axis coordinates for c.s.points)
        m_c_uu1 *= (Coeff)
        m_c_uu2 *= (Coeff)
        m_c_uu3 *= (Coeff)
        m_c_vv1 *= (Coeff)
        m_c_vv2 *= (Coeff)
        m_c_vv3 *= (Coeff)

        'section modulus 
        m_Zxx1 *= (Coeff) ^ 3
        m_Zxx2 *= (Coeff) ^ 3
        m_Zyy1 *= (Coeff) ^ 3
        m_Zyy2 *= (Coeff) ^ 3

        'set rotational axes section modulus 
        m_Zuu1 *= (Coeff) ^ 3
        m_Zuu2 *= (Coeff) ^ 3
        m_Zuu3 *= (Coeff) ^ 3
        m_Zvv1 *= (Coeff) ^ 3
        m_Zvv2 *= (Coeff) ^ 3
        m_Zvv3 *= (Coeff) ^ 3

        m_Sxx *= (Coeff) ^ 3
        m_Syy *= (Coeff) ^ 3

        'calculated by the program
        'J-Torsion Constant & Warping Constant
        m_Jtorsion *= (Coeff) ^ 4
        m_Iwarping *= (Coeff) ^ 6

        ' Bw, w0, r0 and Z0 are lengths and scale linearly.
        m_Bw *= (Coeff)
        m_w0 *= (Coeff)
        m_r0 *= (Coeff)
        m_Z0 *= (Coeff)

    End Sub

End Class
