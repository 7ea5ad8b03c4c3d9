Option Strict Off
Option Explicit On

Namespace AISC_360_22
	''' <summary>
	''' Holds one angle section: leg lengths and thickness as set, plus every property SectionL
	''' derives from them. All values share the unit of the three dimensions; ConvertUnits rescales
	''' each by its power of length.
	''' </summary>
	Friend Class cSectionAngle
		Private m_ID As String 'Section ID
		Private m_Depth As Double 'section depth for angles d, angle legth in 'y' direction
		Private m_BF1 As Double 'section width for angles. Also called b, angle length in 'x' direction
		Private m_tw As Double 'section web thickness for angles also called 't'
		Private m_Area As Double 'Cross-sectional area of the member
		Private m_AreaEff As Double
		Private m_cx As Double 'Distance from the origin to the neutra x-axis, the centroidal axis
		Private m_cy As Double 'Distance from the origin to the neutra y-axis, the centroidal axis, only for angles
		Private m_Ixx As Double 'Moment of inertia referred to the centroidal principal x axis, In or mm^4
		Private m_Iyy As Double 'Moment of inertia referred to the centroidal principal y axis, In or mm^4
		Private m_Ixy As Double 'Product of inertia referred to centroidal x and y-axes
		Private m_Iuu As Double 'Moment of inertia referred to the centroidal principal u axis, In or mm^4
		Private m_Ivv As Double 'Moment of inertia referred to the centroidal principal v axis, In or mm^4
		Private m_Theta As Double 'Angle between centroidal x axis and centroidid u (major) axis
		Private m_rxx As Double 'Radius of gyration referred to centroidal principal x axis, In or mm
		Private m_ryy As Double 'Radius of gyration referred to centroidal principal y axis, In or mm
		Private m_ruu As Double 'Radius of gyration referred to centroidal principal u axis, In or mm
		Private m_rvv As Double 'Radius of gyration referred to centroidal principal v axis, In or mm
		Private m_c_uu1 As Double 'Disatnce from the centroidal u-axis to reference point 1 (in or mm
		Private m_c_uu2 As Double 'Disatnce from the centroidal u-axis to reference point 2 (in or mm
		Private m_c_uu3 As Double 'Disatnce from the centroidal u-axis to reference point 3, end of web (in or mm
		Private m_c_vv1 As Double 'Disatnce from the centroidal u-axis to reference point 1 (in or mm
		Private m_c_vv2 As Double 'Disatnce from the centroidal u-axis to reference point 2 (in or mm
		Private m_c_vv3 As Double 'Disatnce from the centroidal v-axis to reference point 3, end of web (in or mm
		Private m_Zxx1 As Double 'Section modulus with respect to x1)-axis (in^3 or mm^3)
		Private m_Zxx2 As Double 'Section modulus with respect to x2)-axis (in^3 or mm^3)
		Private m_Zyy1 As Double 'Section modulus with respect to y1)-axis (in^3 or mm^3)
		Private m_Zyy2 As Double 'Section modulus with respect to y2)-axis (in^3 or mm^3)
		Private m_Zuu1 As Double 'Minimum elastic section modulus Zmin for a section that bends about the u-axis for a Refernce Point 1
		Private m_Zuu2 As Double 'Minimum elastic section modulus Zmin for a section that bends about the u-axis for a Reference Point 2
		Private m_Zuu3 As Double 'Minimum elastic section modulus Zmin for a section that bends about the u-axis for a Refernce Point 3, end of web (0 for symmetry)
		Private m_Zvv1 As Double 'Minimum elastic section modulus Zmin for a section that bends about the v-axis for a Refernce Point 1
		Private m_Zvv2 As Double 'Minimum elastic section modulus Zmin for a section that bends about the v-axis for a Reference Point 2
		Private m_Zvv3 As Double 'Minimum elastic section modulus Zmin for a section that bends about the v-axis for a Reference Point 3, end of web
		Private m_Sxx As Double 'Elastic section modulus with respect to the x-axis (in^3 or mm^3)
		Private m_Syy As Double 'Elastic section modulus with respect to the y-axis (in^3 or mm^3
        Private m_Jtorsion As Double 'Torsional constant for shear, also called the St. Venant Torsional Constant
		Private m_Iwarping As Double 'Warping constant, in^6 or mm^6
		Private m_Bw As Double 'Section property for torsional analysis: one of the sectorial properites of the section, i.e. the sectorial product of inertia with respect to the origin
		Private m_r0 As Double 'Section property for torsional analysis: polar radius of gyration about the tenter of the shear
		Private m_w0 As Double 'Section property for torsional analysis: one of the sectoral coordinates measured from the shear center, intersection of the tw- and the w-axis (elliptical coordinate)
		Private m_Z0 As Double 'Section property for torsional analysis: one of the sectoral coordinates measured from the shear center, intersection of the tw- and the z-axis in the third orthogonal axis (elliptical coordinate)
        Private mUnits As String


		''' <summary>
		''' Five-digit value, so the equal-leg theta is slightly below Math.PI/4.
		''' </summary>
		Private Const mPi As Double = 3.14159 'constant Pi Number

        Public Property Units() As String
            Get
                Units = mUnits
            End Get
            Set(ByVal Value As String)
                mUnits = Value
            End Set
        End Property
        Public Property ID() As String
            Get
                ID = m_ID
            End Get
            Set(ByVal Value As String)
                m_ID = Value
            End Set
        End Property
        ''' <summary>
        ''' The value passes through Single, so only about 7 significant digits survive, although
        ''' the field is Double.
        ''' </summary>
        Public Property Depth() As Single
            Get
                Depth = m_Depth
            End Get
            Set(ByVal Value As Single)
                m_Depth = Value
            End Set
        End Property
        Public Property Breadth() As Single
            Get
                Breadth = m_BF1
            End Get
            Set(ByVal Value As Single)
                m_BF1 = Value
            End Set
        End Property
        Public Property thickness() As Single
            Get
                thickness = m_tw
            End Get
            Set(ByVal Value As Single)
                m_tw = Value
            End Set
        End Property

        Public Property Area() As Double
            Get
                Area = m_Area
            End Get
            Set(ByVal Value As Double)
                m_Area = Value
            End Set
        End Property
        Public Property AreaEff() As Double
            Get
                AreaEff = m_AreaEff
            End Get
            Set(ByVal Value As Double)
                m_AreaEff = Value
            End Set
        End Property

        Public Property cx() As Double
            Get
                cx = m_cx
            End Get
            Set(ByVal Value As Double)
                m_cx = Value
            End Set
        End Property
        Public Property cy() As Double
            Get
                cy = m_cy
            End Get
            Set(ByVal Value As Double)
                m_cy = Value
            End Set
        End Property
        Public Property c_uu1() As Double
            Get
                c_uu1 = m_c_uu1
            End Get
            Set(ByVal Value As Double)
                m_c_uu1 = Value
            End Set
        End Property
        Public Property c_uu2() As Double
            Get
                c_uu2 = m_c_uu2
            End Get
            Set(ByVal Value As Double)
                m_c_uu2 = Value
            End Set
        End Property
        Public Property c_uu3() As Double
            Get
                c_uu3 = m_c_uu3
            End Get
            Set(ByVal Value As Double)
                m_c_uu3 = Value
            End Set
        End Property
        Public Property c_vv1() As Double
            Get
                c_vv1 = m_c_vv1
            End Get
            Set(ByVal Value As Double)
                m_c_vv1 = Value
            End Set
        End Property
        Public Property c_vv2() As Double
            Get
                c_vv2 = m_c_vv2
            End Get
            Set(ByVal Value As Double)
                m_c_vv2 = Value
            End Set
        End Property
        Public Property c_vv3() As Double
            Get
                c_vv3 = m_c_vv3
            End Get
            Set(ByVal Value As Double)
                m_c_vv3 = Value
            End Set
        End Property

        Public Property Ixx() As Double
            Get
                Ixx = m_Ixx
            End Get
            Set(ByVal Value As Double)
                m_Ixx = Value
            End Set
        End Property
        Public Property Iyy() As Double
            Get
                Iyy = m_Iyy
            End Get
            Set(ByVal Value As Double)
                m_Iyy = Value
            End Set
        End Property
        Public Property Ixy() As Double
            Get
                Ixy = m_Ixy
            End Get
            Set(ByVal Value As Double)
                m_Ixy = Value
            End Set
        End Property
        Public Property Iuu() As Double
            Get
                Iuu = m_Iuu
            End Get
            Set(ByVal Value As Double)
                m_Iuu = Value
            End Set
        End Property
        Public Property Ivv() As Double
            Get
                Ivv = m_Ivv
            End Get
            Set(ByVal Value As Double)
                m_Ivv = Value
            End Set
        End Property

        Public Property theta() As Double
            Get
                theta = m_Theta
            End Get
            Set(ByVal Value As Double)
                m_Theta = Value
            End Set
        End Property

        Public Property rxx() As Double
            Get
                rxx = m_rxx
            End Get
            Set(ByVal Value As Double)
                m_rxx = Value
            End Set
        End Property
        Public Property ryy() As Double
            Get
                ryy = m_ryy
            End Get
            Set(ByVal Value As Double)
                m_ryy = Value
            End Set
        End Property
        Public Property ruu() As Double
            Get
                ruu = m_ruu
            End Get
            Set(ByVal Value As Double)
                m_ruu = Value
            End Set
        End Property
        Public Property rvv() As Double
            Get
                rvv = m_rvv
            End Get
            Set(ByVal Value As Double)
                m_rvv = Value
            End Set
        End Property
        ''' <summary>
        ''' rww and rzz read and write the same fields as ruu and rvv, so setting one also changes
        ''' the other.
        ''' </summary>
        Public Property rww() As Double
            Get
                rww = m_ruu
            End Get
            Set(ByVal Value As Double)
                m_ruu = Value
            End Set
        End Property
        Public Property rzz() As Double
            Get
                rzz = m_rvv
            End Get
            Set(ByVal Value As Double)
                m_rvv = Value
            End Set
        End Property


        Public Property Zxx1() As Double
            Get
                Zxx1 = m_Zxx1
            End Get
            Set(ByVal Value As Double)
                m_Zxx1 = Value
            End Set
        End Property
        Public Property Zyy1() As Double
            Get
                Zyy1 = m_Zyy1
            End Get
            Set(ByVal Value As Double)
                m_Zyy1 = Value
            End Set
        End Property
        Public Property Zxx2() As Double
            Get
                Zxx2 = m_Zxx2
            End Get
            Set(ByVal Value As Double)
                m_Zxx2 = Value
            End Set
        End Property
        Public Property Zyy2() As Double
            Get
                Zyy2 = m_Zyy2
            End Get
            Set(ByVal Value As Double)
                m_Zyy2 = Value
            End Set
        End Property
        Public Property Zuu1() As Double
            Get
                Zuu1 = m_Zuu1
            End Get
            Set(ByVal Value As Double)
                m_Zuu1 = Value
            End Set
        End Property
        Public Property Zvv1() As Double
            Get
                Zvv1 = m_Zvv1
            End Get
            Set(ByVal Value As Double)
                m_Zvv1 = Value
            End Set
        End Property
        Public Property Zuu2() As Double
            Get
                Zuu2 = m_Zuu2
            End Get
            Set(ByVal Value As Double)
                m_Zuu2 = Value
            End Set
        End Property
        Public Property Zvv2() As Double
            Get
                Zvv2 = m_Zvv2
            End Get
            Set(ByVal Value As Double)
                m_Zvv2 = Value
            End Set
        End Property
        Public Property Zuu3() As Double
            Get
                Zuu3 = m_Zuu3
            End Get
            Set(ByVal Value As Double)
                m_Zuu3 = Value
            End Set
        End Property
        Public Property Zvv3() As Double
            Get
                Zvv3 = m_Zvv3
            End Get
            Set(ByVal Value As Double)
                m_Zvv3 = Value
            End Set
        End Property

        ''' <summary>
        ''' Set only by SectionL and ConvertUnits.
        ''' </summary>
        Public ReadOnly Property Jtorsion() As Double
            Get
                Jtorsion = m_Jtorsion
            End Get

        End Property

        Public Property Bw() As Double
            Get
                Bw = m_Bw
            End Get
            Set(ByVal Value As Double)
                m_Bw = Value
            End Set
        End Property

        Public ReadOnly Property Z0() As Double
            Get
                Z0 = m_Z0
            End Get

        End Property

        Public ReadOnly Property r0() As Double
            Get
                r0 = m_r0
            End Get

        End Property

        Public ReadOnly Property w0() As Double
            Get
                w0 = m_w0
            End Get

        End Property

        ''' <summary>
        ''' Depth, Breadth and thickness must be set first. This overwrites every derived value,
        ''' including any set earlier through the property setters.
        ''' </summary>
        Public Sub SetProperties()
            SectionL()
        End Sub

        Public ReadOnly Property IsEqualAngle() As Boolean
            Get
                ' Exact comparison of the legs after their rounding through Single.
                If m_Depth = m_BF1 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property

        ''' <summary>
        ''' Models the angle as two rectangles with the origin at the outer heel corner: the
        ''' vertical leg at full depth by t (A(1)) and the rest of the horizontal leg, (b - t) by t
        ''' (A(2)). For d=100, b=75, t=10: y=65, A(1)=1000, A(2)=650, Area=1650, J=t^2*A/3=55000.
        ''' </summary>
        Private Sub SectionL()
            Dim i As Short
            Dim x, c, Ierelx, Ierely, FTcg, cg As Double
            Dim y, w As Double
            Dim bf, tff, Phi As Double
            Dim hw As Double
            Dim Bw1, Bw2 As Double
            Dim Ixx1, Ixx2, Iyy1, Iyy2 As Double
            Dim Tmp1, Tmp2 As Double
            Dim Cm, Ct As Double
            Dim Cz As Double
            Dim A(2) As Double
            Dim Temp(6, 6) As Double
            Dim TempRotate(6, 6) As Double
            Dim Beta As Double
            Dim AA As Double

            bf = 0

            y = m_BF1 - m_tw
            hw = m_Depth - m_tw
            A(1) = m_Depth * m_tw
            A(2) = y * m_tw
            m_Area = (m_Depth + (m_BF1 - m_tw)) * m_tw
            m_Jtorsion = m_tw ^ 2 * m_Area / 3
            x = y * m_tw ^ 2 / 2 'first moment of area of the web about the left outer edge
            c = m_tw * m_Depth ^ 2 / 2 'first moment of area of the flange about the left outer edge
            ' FTcg is the centroid height above the bottom outer edge. In the 100x75x10 example it
            ' is (3250+50000)/1650 = 32.27, stored in m_cx.
            FTcg = (x + c) / m_Area ' centroid of the section in the y-direction, FTcg=cy
            m_cx = FTcg
            Ierely = hw * m_tw ^ 2 / 2 'first moment of area of the web about the outer bottom edge
            cg = m_tw * m_BF1 ^ 2 / 2 'first moment of area of the flange about the bottom outer edge
            ' Ierelx is the centroid distance from the outer face of the vertical leg. In the
            ' example it is (4500+28125)/1650 = 19.77, stored in m_cy.
            Ierelx = (Ierely + cg) / m_Area 'centroid of the section in x-direction, Ierelx=cy
            m_cy = Ierelx


            '
            ' compute the moment of inertia of the section about both principal axes
            '
            Temp(1, 1) = -Ierelx + m_tw / 2
            ' Rows 1 and 2 hold the centres of the two rectangles relative to the section
            ' centroid. Each rectangle's own product of inertia is zero, so Ixy is only the sum of
            ' A*dx*dy.
            Temp(1, 2) = -FTcg + m_Depth / 2
            Temp(2, 1) = -Ierelx + m_tw + y / 2
            Temp(2, 2) = -FTcg + m_tw / 2
            'Ixx1=I1xx
            Ixx1 = y * m_tw ^ 3 / 12 + y * m_tw * (FTcg - m_tw / 2) ^ 2
            'Ixx2=I2xx this is for the leg
            Ixx2 = m_Depth ^ 3 * m_tw / 12 + m_Depth * m_tw * (m_Depth / 2 - FTcg) ^ 2
            m_Ixx = Ixx1 + Ixx2
            'Iyy1=I1yy
            Iyy1 = hw * m_tw ^ 3 / 12 + hw * m_tw * (Ierelx - m_tw / 2) ^ 2
            'Iyy2=I2yy this is for the leg
            Iyy2 = m_BF1 ^ 3 * m_tw / 12 + m_BF1 * m_tw * (m_BF1 / 2 - Ierelx) ^ 2
            m_Iyy = Iyy1 + Iyy2
            m_Ixy = 0
            For i = 1 To 2
                ' In the example Ixy comes to about -0.66e6, with Ixx about 1.64e6 and Iyy about
                ' 0.79e6.
                m_Ixy = m_Ixy + A(i) * Temp(i, 1) * Temp(i, 2)
            Next
            'since Ixx and Iyy are not symmetrical products of inertia are non-zero
            'Iu and Iv are computed below
            Tmp1 = (m_Ixx + m_Iyy) / 2
            ' Mohr's circle: Iuu and Ivv are the mean plus and minus the radius, so Iuu + Ivv
            ' always equals Ixx + Iyy. In the example Iuu is about 2.00e6 and Ivv about 0.43e6.
            Tmp2 = System.Math.Sqrt(((m_Ixx - m_Iyy) ^ 2) / 4 + m_Ixy ^ 2)
            m_Iuu = Tmp1 + Tmp2
            m_Ivv = Tmp1 - Tmp2
            ' For equal legs the Ixx and Iyy expressions mirror each other term by term and come
            ' out bit-identical. That case takes the 45 degree angle and avoids dividing by zero.
            If m_Iyy - m_Ixx = 0 Then
                m_Theta = mPi / 4
            Else
                ' Atan2 picks the major axis, so theta lies between -pi/2 and pi/2. In the example
                ' 0.5*Atan2(1.32e6, 0.85e6) gives about 28.8 degrees.
                m_Theta = 0.5 * System.Math.Atan2(-2 * m_Ixy, m_Ixx - m_Iyy) 'see AISC manual, Table 1-15
            End If
            '       
            'get the coordinates relative to u-v system
            '
            Temp(3, 1) = -Ierelx
            ' Rows 3 to 5 are the tip of the vertical leg, the tip of the horizontal leg and the
            ' outer heel corner. Row 6 is the point where the leg mid-lines meet, used here as the
            ' shear centre.
            Temp(3, 2) = -FTcg + m_Depth
            Temp(4, 1) = -Ierelx + m_BF1
            Temp(4, 2) = -FTcg
            Temp(5, 1) = -Ierelx
            Temp(5, 2) = -FTcg
            Temp(6, 1) = -Ierelx + m_tw / 2 ' coordinates of the shear center
            Temp(6, 2) = -FTcg + m_tw / 2
            For i = 1 To 6
                ' Rotates by -theta into the principal system. Column 1 becomes the c_vv
                ' coordinate and column 2 the c_uu coordinate.
                TempRotate(i, 1) = Temp(i, 1) * System.Math.Cos(-m_Theta) - Temp(i, 2) * System.Math.Sin(-m_Theta)
                TempRotate(i, 2) = Temp(i, 2) * System.Math.Cos(-m_Theta) + Temp(i, 1) * System.Math.Sin(-m_Theta)
            Next
            m_c_uu1 = TempRotate(3, 2) 'coordinate on the u axis for the reference point 1
            m_c_uu2 = TempRotate(4, 2) 'coordinate on u axis for reference point 2
            'Zuu3 is always zero because the pt. 3 position is not an extreme position for the web
            'and assuming a symmetrical web
            m_c_uu3 = TempRotate(5, 2) ' coordinate on the v axis
            m_c_vv1 = TempRotate(3, 1) 'coordinate on the u axis for the reference point 1
            m_c_vv2 = TempRotate(4, 1) 'coordinate on u axis for reference point 2
            m_c_vv3 = TempRotate(5, 1) ' coordinate on the v axis
            '
            '
            ' get the radius of gyration
            '
            m_rxx = System.Math.Sqrt(m_Ixx / m_Area)
            m_ryy = System.Math.Sqrt(m_Iyy / m_Area)
            m_ruu = System.Math.Sqrt(m_Iuu / m_Area)
            m_rvv = System.Math.Sqrt(m_Ivv / m_Area)
            'get the variable moment of inertia module about the principal axes (also called elastic section modulus)
            m_Zxx1 = m_Ixx / (m_Depth - FTcg)
            m_Zxx2 = m_Ixx / FTcg
            m_Zyy1 = m_Iyy / Ierelx
            m_Zyy2 = m_Iyy / (m_BF1 - Ierelx)
            ' The divisors are signed coordinates, so these moduli carry the sign of the side the
            ' reference point lies on.
            m_Zuu1 = m_Iuu / TempRotate(3, 2)
            m_Zuu2 = m_Iuu / TempRotate(4, 2)
            If m_BF1 = m_Depth OrElse TempRotate(5, 2) = 0 Then
                m_Zuu3 = 0
            Else
                m_Zuu3 = m_Iuu / TempRotate(5, 2)
            End If
            m_Zvv1 = m_Ivv / TempRotate(3, 1)
            m_Zvv2 = m_Ivv / TempRotate(4, 1)
            m_Zvv3 = m_Ivv / TempRotate(5, 1)
            m_w0 = TempRotate(6, 1)
            m_Z0 = TempRotate(6, 2)

            ' Polar radius of gyration about the shear centre: r0^2 = w0^2 + Z0^2 + (Iuu + Ivv)/A.
            m_r0 = System.Math.Sqrt(m_Z0 ^ 2 + m_w0 ^ 2 + (m_Iuu + m_Ivv) / m_Area)
ExitRoutine:
            Dim ecx(10, 2) As Double
            Dim ecv(10, 2) As Double
            Dim ecx_mm(10, 3) As Double
            Dim ecv_mm(10, 3) As Double

            ecx(1, 1) = -Ierelx + m_tw / 2
            ' Each leg is cut into 10 equal strips. The first strip centre sits at 1/20 of the
            ' leg, and each later centre is a further 1/10 along.
            ecx(1, 2) = -FTcg + m_Depth / 20
            ecv(1, 1) = -Ierelx + m_tw + y / 20
            ecv(1, 2) = -FTcg + m_tw / 2
            For i = 2 To 10
                ecx(i, 1) = ecx(1, 1)
                ecx(i, 2) = ecx(i - 1, 2) + m_Depth / 10
                ecv(i, 1) = ecv(i - 1, 1) + y / 10
                ecv(i, 2) = ecv(1, 2)
            Next i

            Beta = -m_Theta
            For i = 1 To 10
                ecx_mm(i, 1) = ecx(i, 1) * System.Math.Cos(Beta) - ecx(i, 2) * System.Math.Sin(Beta)
                ecx_mm(i, 2) = ecx(i, 1) * System.Math.Sin(Beta) + ecx(i, 2) * System.Math.Cos(Beta)
                ecv_mm(i, 1) = ecv(i, 1) * System.Math.Cos(Beta) - ecv(i, 2) * System.Math.Sin(Beta)
                ecv_mm(i, 2) = ecv(i, 1) * System.Math.Sin(Beta) + ecv(i, 2) * System.Math.Cos(Beta)
                ' Column 3 holds the strip area, one tenth of that leg's rectangle.
                ecx_mm(i, 3) = A(1) / 10
                ecv_mm(i, 3) = A(2) / 10
            Next ' i

            Cm = 0
            Ct = 0
            For i = 1 To 10
                ' Sums a*v*(u^2 + v^2) over the strips of each leg in principal coordinates. The
                ' sum is in length^5, so dividing by Iuu leaves Bw as a length.
                Cm = Cm + ecx_mm(i, 3) * ecx_mm(i, 2) * (ecx_mm(i, 1) ^ 2 + ecx_mm(i, 2) ^ 2)
                Ct = Ct + ecv_mm(i, 3) * ecv_mm(i, 2) * (ecv_mm(i, 1) ^ 2 + ecv_mm(i, 2) ^ 2)
            Next
            ' Equal legs are symmetric about a principal axis. Bw is then set to exactly 0 rather
            ' than left to the rounding of the strip sums.
            If m_BF1 = m_Depth Then
                m_Bw = 0
            Else
                m_Bw = 1 / m_Iuu * (Cm + Ct) - 2 * m_Z0
            End If
        End Sub
        Public Sub ConvertUnits(ByRef mm_in_OR_in_mm As String)
            Dim fFactor As Double
            ' Any other string leaves fFactor at 0 and zeroes every value below. Units is not
            ' changed here, and a second call in the same direction scales again.
            Select Case mm_in_OR_in_mm

                Case "mm_in"
                    fFactor = 0.03937007874015748
                Case "in_mm"
                    fFactor = 25.4
            End Select

            m_Depth = m_Depth * fFactor
            m_BF1 = m_BF1 * fFactor
            m_tw = m_tw * fFactor
            m_Area = m_Area * fFactor ^ 2
            m_AreaEff = m_AreaEff * fFactor ^ 2
            m_cx = m_cx * fFactor
            m_cy = m_cy * fFactor
            ' Inertias scale by the fourth power: 1 in^4 times 25.4^4 gives 416231 mm^4. theta is
            ' an angle and is left as is.
            m_Ixx = m_Ixx * fFactor ^ 4
            m_Iyy = m_Iyy * fFactor ^ 4
            m_Ixy = m_Ixy * fFactor ^ 4
            m_Iuu = m_Iuu * fFactor ^ 4
            m_Ivv = m_Ivv * fFactor ^ 4
            m_rxx = m_rxx * fFactor
            m_ryy = m_ryy * fFactor
            m_ruu = m_ruu * fFactor
            m_rvv = m_rvv * fFactor
            m_c_uu1 = m_c_uu1 * fFactor
            m_c_uu2 = m_c_uu2 * fFactor
            m_c_uu3 = m_c_uu3 * fFactor
            m_c_vv1 = m_c_vv1 * fFactor
            m_c_vv2 = m_c_vv2 * fFactor
            m_c_vv3 = m_c_vv3 * fFactor
            m_Zxx1 = m_Zxx1 * fFactor ^ 3
            m_Zxx2 = m_Zxx2 * fFactor ^ 3
            m_Zyy1 = m_Zyy1 * fFactor ^ 3
            m_Zyy2 = m_Zyy2 * fFactor ^ 3
            m_Zuu1 = m_Zuu1 * fFactor ^ 3
            m_Zuu2 = m_Zuu2 * fFactor ^ 3
            m_Zuu3 = m_Zuu3 * fFactor ^ 3
            m_Zvv1 = m_Zvv1 * fFactor ^ 3
            m_Zvv2 = m_Zvv2 * fFactor ^ 3
            m_Zvv3 = m_Zvv3 * fFactor ^ 3
            m_Sxx = m_Sxx * fFactor ^ 3
            m_Syy = m_Syy * fFactor ^ 3
            m_Jtorsion = m_Jtorsion * fFactor ^ 4
            m_Iwarping = m_Iwarping * fFactor ^ 6
            ' Bw, w0, r0 and Z0 are lengths, so they scale by the factor once.
            m_Bw = m_Bw * fFactor
            m_w0 = m_w0 * fFactor
            m_r0 = m_r0 * fFactor
            m_Z0 = m_Z0 * fFactor

        End Sub

    End Class


End Namespace
