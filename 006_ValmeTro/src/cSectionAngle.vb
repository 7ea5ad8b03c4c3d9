' Computes the geometric section properties of an L-shaped angle from two leg lengths and one
' common thickness. It produces area, centroid, second moments about leg-parallel and principal
' axes, the principal rotation angle, radii of gyration, elastic section moduli, a torsion
' constant, the offsets of the point where the leg midlines meet, a polar radius and a
' monosymmetry constant. Callers set Depth, Breadth and thickness, then call SetProperties, which
' runs SectionL to fill every derived field that the properties read back. ConvertUnits rescales
' the inputs and results together, each by the power of length it carries. Setters on derived
' values are overwritten by the next SetProperties call.
Option Strict On
''' <summary>
''' Base Class for Angle Sections
''' </summary>
''' <remarks></remarks>
Friend Class cSectionAngle

    Private m_ID As String
    ''' <summary>
    ''' These are the only inputs to SectionL. m_Depth is the leg measured along the local x
    ''' direction, m_BF1 is the leg along local y, and m_tw is the thickness of both legs.
    ''' </summary>
    Private m_Depth, m_BF1, m_tw As Double
    Private m_Area, m_AreaEff As Double
    ''' <summary>
    ''' The centroid distances are measured from the outer heel corner: m_cx along the Depth leg and
    ''' m_cy along the BF1 leg.
    ''' </summary>
    Private m_cx, m_cy As Double
    ''' <summary>
    ''' Ixx, Iyy and Ixy are taken about centroidal axes parallel to the legs. Iuu and Ivv are the
    ''' principal values, and Iuu is never less than Ivv.
    ''' </summary>
    Private m_Ixx, m_Iyy, m_Ixy, m_Iuu, m_Ivv As Double
    ''' <summary>
    ''' m_Theta is the rotation in radians from the leg-parallel axes to the principal axes.
    ''' </summary>
    Private m_Theta As Double
    Private m_rxx, m_ryy, m_ruu, m_rvv As Double
    ''' <summary>
    ''' These hold the signed principal-frame coordinates of three points: index 1 is the outer toe
    ''' of the Depth leg, index 2 the outer toe of the BF1 leg, and index 3 the heel corner.
    ''' </summary>
    Private m_c_uu1, m_c_uu2, m_c_uu3 As Double
    Private m_c_vv1, m_c_vv2, m_c_vv3 As Double
    Private m_Zxx1, m_Zxx2, m_Zyy1, m_Zyy2 As Double
    Private m_Zuu1, m_Zuu2, m_Zuu3 As Double
    Private m_Zvv1, m_Zvv2, m_Zvv3 As Double
    Private m_Sxx, m_Syy As Double
    Private m_Jtorsion As Double
    Private m_Iwarping As Double
    Private m_Bw As Double
    ''' <summary>
    ''' m_w0 and m_Z0 are the principal-frame coordinates of the point where the two leg midlines
    ''' meet, measured from the centroid.
    ''' </summary>
    Private m_r0, m_w0, m_Z0 As Double


    Private mUnits As String
    ''' <summary>
    ''' This constant is used only for Theta when Ixx equals Iyy.
    ''' </summary>
    Private Const mPi As Double = 3.14159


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
    ''' The value is stored as a Double but exposed as a Single, so reading it back narrows it to
    ''' Single precision.
    ''' </summary>
    Public Property Depth() As Single
        Get
            Return CSng(m_Depth)
        End Get
        Set(ByVal value As Single)
            m_Depth = value
        End Set
    End Property

    Public Property Breadth() As Single
        Get
            Return CSng(m_BF1)
        End Get
        Set(ByVal value As Single)
            m_BF1 = value
        End Set
    End Property

    Public Property thickness() As Single
        Get
            Return CSng(m_tw)
        End Get
        Set(ByVal value As Single)
            m_tw = value
        End Set
    End Property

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


    ''To allow the code to be called from other objects, ruu and rvv are mapped to rww and rzz
    ''see below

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


    ''' <summary>
    ''' This is read-only and is written only by SectionL and ConvertUnits.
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
    ''' Depth, Breadth and thickness must be set first. Every derived value is recomputed, which
    ''' replaces anything assigned through the setters. With a zero thickness the Area is 0, and the
    ''' later Double divisions give NaN or infinity rather than an exception.
    ''' </summary>
    Public Sub SetProperties()
        SectionL()


    End Sub

    Public ReadOnly Property IsEqualAngle() As Boolean
        Get
            ' This is an exact Double comparison, so legs of 100 and 100.0001 count as unequal.
            ' SectionL applies the same test to zero Zuu3 and Bw.
            If m_Depth = m_BF1 Then Return True Else Return False
        End Get
    End Property


    ''' <summary>
    ''' Angle Properties and Dimensions
    ''' From SSRC Guide to Plate Buckling
    ''' Principal Axes Determined as per Chapter 3, Ziemian Stability of Metal Structures
    ''' Adapted from VBA Module in Prefabricated_Concrete_Items.xlsm
    ''' Multimedia File containing SSRC Benchmark Solutions
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SectionL()
        '''''''''''''''''''''''''''''''''''''''''''
        ''''Calculations come from the SSRC Guide to Plate Buckling
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ''''Angle Properties and Dimensions
        '''Principal Axes Determined as per Chapter 3, Ziemian Stability of Metal Structures


        Dim sign As Double
        ' Only rows 1–6 and columns 1–2 are used. Column 1 holds an offset in the BF1 direction
        ' and column 2 an offset in the Depth direction, both from the centroid. Row 1 is the
        ' Depth-leg centroid, row 2 the centroid of the rest of the BF1 leg, row 3 the Depth toe,
        ' row 4 the BF1 toe, row 5 the heel and row 6 the midline intersection. Array c holds the
        ' same points rotated.
        Dim a(6, 6) As Double
        Dim c(6, 6) As Double

        Dim Ay As Double
        Dim Ax As Double

        ' Jtemp(1) is the area of the full Depth leg and Jtemp(2) is the BF1 leg without the
        ' overlap square, so the two add up to Area. They serve as weights for Ixy and the Bw
        ' strips.
        Dim Jtemp(2) As Double
        Dim bf As Double
        Dim WFA As Double

        '***************************************************************************
        'Start calculations:
        WFA = 0

        '***************************************************************************

        Ax = m_BF1 - m_tw
        ' Ax and Ay are the lengths of each leg beyond the square shared with the other leg.
        Ay = m_Depth - m_tw


        Jtemp(1) = m_Depth * m_tw
        Jtemp(2) = Ax * m_tw


        ' The overlap square is counted only once. For example, Depth 100, Breadth 100 and
        ' thickness 10 give (100 + 90) × 10 = 1900.
        Me.m_Area = (m_Depth + (m_BF1 - m_tw)) * m_tw

        ' In the 100×100×10 example this gives 10² × 1900 / 3 ≈ 63,333.
        m_Jtorsion = m_tw ^ 2 * m_Area / 3  ''same formula as nx tool J = Ai*ti^2/3

        Dim bfsegment, aweb As Double

        ' These are first moments about the heel along the Depth direction: the BF1 remainder has
        ' its centroid at tw/2 and the Depth leg at Depth/2.
        bfsegment = (Ax * m_tw ^ 2) / 2
        aweb = (m_tw * m_Depth ^ 2) / 2

        'centroids

        Dim Local_cgx, Local_cgy As Double
        ' Example: (90×100/2 + 10×100²/2) / 1900 = 54,500 / 1900 ≈ 28.68.
        Local_cgx = (bfsegment + aweb) / Me.m_Area
        Me.m_cx = Local_cgx

        bf = (Ay * m_tw ^ 2) / 2
        ' aweb is reused here for the first moment of the full BF1 leg along y, because the x
        ' value is already stored in Local_cgx.
        aweb = (m_tw * m_BF1 ^ 2) / 2

        Local_cgy = (bf + aweb) / Me.m_Area

        Me.m_cy = Local_cgy


        'Move centroid to origin
        a(1, 1) = -Local_cgy + (m_tw / 2)
        ' These are the centroid offsets of the full Depth leg: tw/2 across its thickness and
        ' Depth/2 along its length.
        a(1, 2) = -Local_cgx + (m_Depth / 2)

        'Move centroid to origin
        a(2, 1) = -Local_cgy + m_tw + Ax / 2
        ' These are the centroid offsets of the BF1 leg beyond the overlap, whose centre sits tw +
        ' Ax/2 out from the heel.
        a(2, 2) = -Local_cgx + m_tw / 2

        '///temp substitutions
        'm_BF1 -> a2
        'm_tw->m_t
        'm_Depth -> a1

        'Iyy, Ixx

        'Ixx for both segments
        Dim Iayax, Ia1ax As Double
        ' The parallel-axis theorem is applied with the Depth leg at full length and the BF1 leg
        ' cut to Ax, so the overlap is counted once. Example: about 512,300 + 1,287,700 ≈ 1.80e6.
        Iayax = ((Ax * m_tw ^ 3) / 12) + (Ax * m_tw * (Local_cgx - m_tw / 2) ^ 2)
        Ia1ax = ((m_Depth ^ 3) * m_tw / 12) + (m_Depth * m_tw * (m_Depth / 2 - Local_cgx) ^ 2)
        m_Ixx = Iayax + Ia1ax

        'Iyy for both segments

        Dim Ibf, Ia2bf, Ia2 As Double
        ' This mirrors Ixx with the split reversed: the BF1 leg is at full length and the Depth
        ' leg is cut to Ay.
        Ibf = (Ay * m_tw ^ 3) / 12 + (Ay * m_tw * (Local_cgy - (m_tw / 2)) ^ 2)
        Ia2 = (m_BF1 ^ 3) * m_tw / 12

        Ia2bf = Ia2 + (m_BF1 * m_tw) * (m_BF1 / 2 - Local_cgy) ^ 2


        'sum
        m_Iyy = Ibf + Ia2bf

        'all of the following need to be calculated with sign conventions


        'Ixy
        m_Ixy = 0

        Dim index As Int16
        index = 1

        Do Until index > 2
            ' A rectangle's product of inertia about its own axes is zero, so only the
            ' parallel-axis terms add up. Example: 1000 × (−23.68) × 21.32 + 900 × 26.32 ×
            ' (−23.68) ≈ −1.066e6.
            m_Ixy += Jtemp(index) * a(index, 1) * a(index, 2)
            index += 1S
        Loop

        '------------
        'Iuu, Ivv
        Dim temp1, temp2 As Double
        temp1 = (m_Ixx + m_Iyy) / 2
        ' This is the Mohr's circle radius, which is never negative. Example: Iuu ≈ 1.80e6 +
        ' 1.066e6 ≈ 2.87e6 and Ivv ≈ 0.73e6.
        temp2 = Math.Sqrt(((m_Ixx - m_Iyy) ^ 2) / 4 + m_Ixy ^ 2)

        m_Iuu = temp1 + temp2
        m_Ivv = temp1 - temp2


        '///////////////////////
        'Theta
        If m_Iyy - m_Ixx = 0 Then
            ' With Ixx equal to Iyy this always gives +45°, whatever the sign of Ixy.
            m_Theta = mPi / 4
        Else
            ' Atan2 picks the major axis, so Theta lies within ±pi/2. It must be set before the
            ' points are rotated below.
            m_Theta = 1 / 2 * Math.Atan2(-2 * m_Ixy, m_Ixx - m_Iyy)
        End If

        'move centroid to origin
        a(3, 1) = -Local_cgy
        ' Row 3 is the outer toe of the Depth leg, row 4 the outer toe of the BF1 leg, and row 5
        ' the outer heel corner.
        a(3, 2) = -Local_cgx + m_Depth

        'move centroid to origin
        a(4, 1) = -Local_cgy + m_BF1
        a(4, 2) = -Local_cgx

        'move centroid to origin
        a(5, 1) = -Local_cgy
        a(5, 2) = -Local_cgx

        ' This is where the mid-thickness lines of the two legs cross.
        a(6, 1) = -Local_cgy + m_tw / 2
        a(6, 2) = -Local_cgx + m_tw / 2


        'rotate to uv SSRC 6.30
        index = 1
        Do Until index > 6
            ' Each point is rotated by −Theta. Column 2 gives the c_uu values and column 1 the
            ' c_vv values. Example: with the heel at (−28.68, −28.68) and Theta of 45°, column 1
            ' becomes ≈ −40.56 and column 2 becomes ≈ 0.
            c(index, 1) = a(index, 1) * Math.Cos(-m_Theta) - a(index, 2) * Math.Sin(-m_Theta)
            c(index, 2) = a(index, 2) * Math.Cos(-m_Theta) + a(index, 1) * Math.Sin(-m_Theta)
            index += 1S
        Loop
        '******** These distances are from each respective principal centroid 
        '******** to the furthest shear center.

        m_c_uu1 = c(3, 2)
        m_c_uu2 = c(4, 2)
        m_c_uu3 = c(5, 2)
        m_c_vv1 = c(3, 1)
        m_c_vv2 = c(4, 1)
        m_c_vv3 = c(5, 1)

        'notes: a1 always reported as the "x" leg of the angle & a2 always reported as the "y" 

        '//// we decided not to return a1 and a2, but m_breadth (this is a1) and m_depth (this is a2)
        'Radii of Gyration
        m_rxx = Math.Sqrt(m_Ixx / m_Area)
        m_ryy = Math.Sqrt(m_Iyy / m_Area)
        m_ruu = Math.Sqrt(m_Iuu / m_Area)
        m_rvv = Math.Sqrt(m_Ivv / m_Area)

        'Section Moduli
        'Non-principal SMs
        m_Zxx1 = m_Ixx / (m_Depth - Local_cgx)
        m_Zxx2 = m_Ixx / Local_cgx
        m_Zyy1 = m_Iyy / Local_cgy
        m_Zyy2 = m_Iyy / (m_BF1 - Local_cgy)
        'Principal SMs
        'Values listed in SSRC for these values Table 6.10
        '******* Section modulus is given as the polar moment divided 
        '******* by the distance to the shear center in the uu or
        '******* vv direction.

        m_Zuu1 = m_Iuu / c(3, 2)
        m_Zuu2 = m_Iuu / c(4, 2)

        ' The heel lies on the v axis of an equal-leg angle (the truncated pi leaves c(5,2) tiny
        ' but not 0), or c(5,2) = 0. Zuu3 is then reported as 0 rather than divided by zero.
        If m_BF1 = m_Depth OrElse c(5, 2) = 0 Then
            m_Zuu3 = 0
        Else
            m_Zuu3 = m_Iuu / c(5, 2)
        End If

        ' Example: the heel has c(5,1) ≈ −40.56, so Zvv3 ≈ 0.73e6 / −40.56 ≈ −18,000.
        m_Zvv1 = m_Ivv / c(3, 1)
        m_Zvv2 = m_Ivv / c(4, 1)
        m_Zvv3 = m_Ivv / c(5, 1)

        'Monosymetry Stuff in Ziemian Resume Equations on Pg 465

        m_w0 = c(6, 1)
        m_Z0 = c(6, 2)
        ' This is the polar radius of gyration about the midline intersection, computed as
        ' sqrt(Z0² + w0² + (Iuu + Ivv) / A).
        m_r0 = Math.Sqrt(m_Z0 ^ 2 + m_w0 ^ 2 + (m_Iuu + m_Ivv) / m_Area)


        '********* New Bw calc from ANE4 *************
        'Monosymetry Constant


        Dim ti(10, 2) As Double
        Dim mm_wi(10, 2) As Double
        Dim tisection(10, 3) As Double
        Dim mm_wisection(10, 3) As Double

        ti(1, 1) = -Local_cgy + m_tw / 2
        ' Dividing by 20 places the first point at the middle of the first tenth. With Depth 100
        ' the later points fall at 15, 25 and so on up to 95, each minus cgx.
        ti(1, 2) = -Local_cgx + m_Depth / 20
        mm_wi(1, 1) = -Local_cgy + m_tw + Ax / 20
        mm_wi(1, 2) = -Local_cgx + m_tw / 2

        'increment the elements for ti and mm_wi
        index = 2
        Do Until index > 10
            ti(index, 1) = ti(1, 1)
            ti(index, 2) = ti(index - 1, 2) + (m_Depth / 10)
            mm_wi(index, 1) = mm_wi(index - 1, 1) + Ax / 10
            mm_wi(index, 2) = mm_wi(1, 2)
            index += 1S
        Loop

        ' The strips are rotated by −Theta using the same formula as array c, so their coordinates
        ' match c_uu, c_vv, w0 and Z0.
        sign = -m_Theta

        index = 1
        Do Until index > 10
            tisection(index, 1) = ti(index, 1) * Math.Cos(sign) - ti(index, 2) * Math.Sin(sign)
            tisection(index, 2) = ti(index, 1) * Math.Sin(sign) + ti(index, 2) * Math.Cos(sign)
            mm_wisection(index, 1) = mm_wi(index, 1) * Math.Cos(sign) - mm_wi(index, 2) * Math.Sin(sign)
            mm_wisection(index, 2) = mm_wi(index, 1) * Math.Sin(sign) + mm_wi(index, 2) * Math.Cos(sign)

            ' Each strip carries a tenth of its leg area, so all 20 strips add up to Area.
            tisection(index, 3) = Jtemp(1) / 10
            mm_wisection(index, 3) = Jtemp(2) / 10

            index += 1S
        Loop


        Dim S11S1Top, S22S2Top As Double
        S11S1Top = 0
        S22S2Top = 0

        index = 1
        Do Until index > 10
            ' This is a midpoint-rule sum of area × column-2 coordinate × squared distance from
            ' the centroid over both legs.
            S11S1Top += tisection(index, 3) * tisection(index, 2) * ((tisection(index, 1) ^ 2) + (tisection(index, 2)) ^ 2)
            S22S2Top += mm_wisection(index, 3) * mm_wisection(index, 2) * ((mm_wisection(index, 1) ^ 2) + (mm_wisection(index, 2) ^ 2))
            index += 1S
        Loop

        '////End Code for web and flange

        If m_BF1 = m_Depth Then
            ' For equal legs Bw is set to 0 directly and not computed from the sums.
            m_Bw = 0
        Else
            ' The strip sum is divided by Iuu, and then twice the Z0 offset is taken away.
            m_Bw = (1 / m_Iuu) * (S11S1Top + S22S2Top) - (2 * m_Z0)
        End If

    End Sub


    Public Sub ConvertUnits(ByRef mm_in_OR_in_mm As String)

        Dim lConversion As Double

        'set conversion factor
        Select Case mm_in_OR_in_mm
            ' This factor is 1 / 25.4.
            Case "mm_in" : lConversion = 0.03937007874015748
            Case "in_mm" : lConversion = 25.4
        End Select

        m_Depth *= lConversion 'Total Depth
        m_BF1 *= lConversion 'Total Breadth
        m_tw *= lConversion 'web thickness
        ' The area scales by the square of the factor: converting 1900 mm² to square inches gives
        ' about 2.945.
        m_Area *= (lConversion ^ 2)
        m_cx *= lConversion
        m_cy *= lConversion
        m_Ixx *= (lConversion ^ 4)
        m_Iyy *= (lConversion ^ 4)
        m_Ixy *= (lConversion ^ 4)
        m_Iuu *= (lConversion ^ 4)
        m_Ivv *= (lConversion ^ 4)
        m_rxx *= lConversion
        m_ryy *= lConversion
        m_ruu *= lConversion
        m_rvv *= lConversion
        m_c_uu1 *= lConversion
        m_c_uu2 *= lConversion
        m_c_uu3 *= lConversion
        m_c_vv1 *= lConversion
        m_c_vv2 *= lConversion
        m_c_vv3 *= lConversion
        m_Zxx1 *= lConversion ^ 3
        m_Zxx2 *= lConversion ^ 3
        m_Zyy1 *= lConversion ^ 3
        m_Zyy2 *= lConversion ^ 3
        m_Zuu1 *= lConversion ^ 3
        m_Zuu2 *= lConversion ^ 3
        m_Zuu3 *= lConversion ^ 3
        m_Zvv1 *= lConversion ^ 3
        m_Zvv2 *= lConversion ^ 3
        m_Zvv3 *= lConversion ^ 3
        m_Sxx *= (lConversion ^ 3)
        m_Syy *= (lConversion ^ 3)
        m_Jtorsion *= (lConversion ^ 4)
        m_Iwarping *= (lConversion ^ 6)
        ' Bw, w0, r0 and Z0 are lengths and scale by the factor to the first power.
        m_Bw *= lConversion
        m_w0 *= lConversion
        m_r0 *= lConversion
        m_Z0 *= lConversion

    End Sub


End Class
