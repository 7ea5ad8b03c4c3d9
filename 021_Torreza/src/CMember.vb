Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' Holds one member's node geometry, section data, buckling lengths, code-check factors and wave
''' coefficients. Most properties store values as given, without checks.
''' </summary>
Friend Class CMember
	
	Private m_Number As Short 'Member number
	Private m_startN As Short 'Start node number
	Private m_startNi As Short 'Start node index number 1..n
	Private m_startNX As Double 'Start node X
	Private m_startNY As Double 'Start node Y
	
	Private m_endN As Short 'End node number
	Private m_endNi As Short 'End node index number 1..n
	Private m_endNX As Double 'End node X
	Private m_endNY As Double 'End node Y
	
	Private m_startRelease As Short 'Release code pin first node
	Private m_endRelease As Short 'Release code pin second node
	Private m_ID As String 'Section material
	''' <summary>
	''' Stored as Single, so the Double angles computed below are rounded when assigned.
	''' </summary>
	Private m_theta As Single 'Element angle in radians looking from start node to end node
	Private mSect As cSectionProperties
	Private m_Area As Double 'Member area
	Private m_Ibend As Double
	Private m_Ix As Double 'Moment of inertia along x - x' axis (Iyy in Spacegass)
	Private m_Iy As Double 'Moment of inertia along y - y' axis (Ixx in Spacegass)
	Private m_Zx As Double 'Plastic section modulus about x - x' axis
	Private m_Zy As Double 'Plastic section modulus about y - y' axis
	Private m_Sx As Double 'Elastic section modulus about the x - x' axis
	Private m_Sy As Double 'Elastic section modulus about the y - y' axis
	Private M_rx As Double 'Radius of gyration about x - x' axis
	Private M_ry As Double 'Radius of gyration about y - y' axis
	Private m_rt As Double 'Effective radius of gyration
	Private m_J_tor As Double 'Torsional stiffness
	Private m_Iw As Double 'Warping constant
	Private m_Length As Double 'Member length m
	Private m_Shape As Short 'Section material type
	'1 = Round Pipe
	'2 = Round Pipe with mesh
	'3 = Square Pipe
	'4 = Rectangular Pipe
	'5 = Universal Beam
	'6 = Universal Column
	'7 = Equal Angle
	'8 = Unequal Angle
	'9 = Channel
	'10 = Tee
	'11 = Flat Bar
	'12 = Round Bar constant depreciated (include as a pipe)
	'16 = Arbitary hot rolled section
	'17 = Arbitary welded section
	'18 = Arbitary cold formed section
	'20 = Rod
	'21 = Tube
	'22 = Box
	'23 = Concrete i.e. hard-coded S.G. B56 C32 concrete beam
	Private m_Axis As String 'Section member axis direction
	'=="y_y"
	'The local y-axis 'Section member axis direction
	'=="z_z"
	'The local z-axis
	Private m_D As Double
	Private m_BF As Double
	Private m_TF As Double
	Private m_tw As Double
	Private m_FY As Double 'Section material grade tensile strength
	Private m_Lb As Double 'Section lateral buckling length
	Private m_Lx As Double 'Section compression flange buckling length
	Private m_Ly As Double 'Section compression flange buckling length
	Private m_Cb As Double 'Section moment gradient coefficient
	Private m_Cmx As Double 'Section code check interaction factor xx
	Private m_Cmy As Double
	Private m_Cmz As Double 'Section code check interaction factor yy
	
	Public mLT5950 As Double 'BS5950 Lateral torsional buckling
	Public mx5950 As Double 'BS5950 Compression buckling parameter
	Public my5950 As Double 'BS5950 Compression buckling parameter
	Public myx5950 As Double 'BS5950 combined parameter
	
	Public EC3_C1 As Double
	Public EC3_kLTB As Double
	
	Private m_Cd As Double 'Member wave drag coefficient
	Private m_Cm As Double 'Member wave Inertia coefficient
	Private mbool_IsFlooded As Boolean 'Member internal status flooded
	Private mstr_IsFloodedYN As String 'Member internal status flooded string
	Public Lb_units As Double 'Member effective length in lateral torsional buckling
	
	Public Lx_units As Double 'Member effective length in compression buckling
	Public Ly_units As Double 'Member effective length in compression buckling
	Public AllowableStressFactor As Double 'Member lateral torsional buckling ratio
	
	Private mNoCodeCheck As Boolean 'The member is an arbitary section, don't code check
	Public LengthUnits As String
	Private m_OutPlaneAxial As Object 'Out-of-plane axial force
	
	Private m_OutPlaneMoment As Object 'Out-of-plane bending moment
	
	'Local variable(s) to hold property value(s)
	'Angle of member to the x axis, positive anticlockwise
	Private mThetaZ As Double 'Theta in degrees
	Private mThetaZrad As Double 'Theta in radians
	
	Public Theta As Double
	''' <summary>
	''' mPi holds Math.PI at full Double precision.
	''' </summary>
	Private Const mPi As Double = System.Math.PI
	
	''' <summary>Class construction and destruction</summary>
	''' <remarks></remarks>
	Private Sub Class_Initialize_Renamed()
		'Create the member section class
		mSect = New cSectionProperties
	End Sub
	Public Sub New()
		MyBase.New()
		' Because the section is created here, Section is never Nothing unless a caller assigns
		' Nothing.
		Class_Initialize_Renamed()
	End Sub
	
	''' <summary>Return the member section object.</summary>
	''' <remarks></remarks>
	Public Property Section() As cSectionProperties
		Get
			Section = mSect
		End Get
		
		Set(ByVal vNewValue As cSectionProperties)
			' This replaces the reference, so the section created in New is no longer held here.
			mSect = vNewValue
		End Set
	End Property
	
	Public Property Number() As Short
		Get
			Number = m_Number
		End Get
		Set(ByVal Value As Short)
			m_Number = Value
		End Set
	End Property
	Public Property startN() As Short
		Get
			startN = m_startN
		End Get
		Set(ByVal Value As Short)
			m_startN = Value
		End Set
	End Property
	Public Property startNi() As Short
		Get
			startNi = m_startNi
		End Get
		Set(ByVal Value As Short)
			m_startNi = Value
		End Set
	End Property
	Public Property startNX() As Double
		Get
			startNX = m_startNX
		End Get
		Set(ByVal Value As Double)
			m_startNX = Value
		End Set
	End Property
	Public Property startNY() As Double
		Get
			startNY = m_startNY
		End Get
		Set(ByVal Value As Double)
			m_startNY = Value
		End Set
	End Property
	Public Property endN() As Short
		Get
			endN = m_endN
		End Get
		Set(ByVal Value As Short)
			m_endN = Value
		End Set
	End Property
	Public Property endNi() As Short
		Get
			endNi = m_endNi
		End Get
		Set(ByVal Value As Short)
			m_endNi = Value
		End Set
	End Property
	Public Property endNX() As Double
		Get
			endNX = m_endNX
		End Get
		Set(ByVal Value As Double)
			m_endNX = Value
		End Set
	End Property
	Public Property endNY() As Double
		Get
			endNY = m_endNY
		End Get
		Set(ByVal Value As Double)
			m_endNY = Value
		End Set
	End Property
	Public Property startRelease() As Short
		Get
			startRelease = m_startRelease
		End Get
		Set(ByVal Value As Short)
			m_startRelease = Value
		End Set
	End Property
	Public Property endRelease() As Short
		Get
			endRelease = m_endRelease
		End Get
		Set(ByVal Value As Short)
			m_endRelease = Value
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
	
	Public Property Area() As Double
		Get
			Area = m_Area
		End Get
		Set(ByVal Value As Double)
			m_Area = Value
		End Set
	End Property
	Public Property Ibend() As Double
		Get
			Ibend = m_Ibend
		End Get
		Set(ByVal Value As Double)
			m_Ibend = Value
		End Set
	End Property
	Public Property Ix() As Double
		Get
			Ix = m_Ix
		End Get
		Set(ByVal Value As Double)
			m_Ix = Value
		End Set
	End Property
	Public Property Iy() As Double
		Get
			Iy = m_Iy
		End Get
		Set(ByVal Value As Double)
			m_Iy = Value
		End Set
	End Property
	Public Property Zx() As Double
		Get
			Zx = m_Zx
		End Get
		Set(ByVal Value As Double)
			m_Zx = Value
		End Set
	End Property
	Public Property Zy() As Double
		Get
			Zy = m_Zy
		End Get
		Set(ByVal Value As Double)
			m_Zy = Value
		End Set
	End Property
	Public Property Sx() As Double
		Get
			Sx = m_Sx
		End Get
		Set(ByVal Value As Double)
			m_Sx = Value
		End Set
	End Property
	Public Property sy() As Double
		Get
			sy = m_Sy
		End Get
		Set(ByVal Value As Double)
			m_Sy = Value
		End Set
	End Property
	Public Property rx() As Double
		Get
			rx = M_rx
		End Get
		Set(ByVal Value As Double)
			M_rx = Value
		End Set
	End Property
	Public Property ry() As Double
		Get
			ry = M_ry
		End Get
		Set(ByVal Value As Double)
			M_ry = Value
		End Set
	End Property
	Public Property rt() As Double
		Get
			rt = m_rt
		End Get
		Set(ByVal Value As Double)
			m_rt = Value
		End Set
	End Property
	Public Property J_Tor() As Double
		Get
			J_Tor = m_J_tor
		End Get
		Set(ByVal Value As Double)
			m_J_tor = Value
		End Set
	End Property
	Public Property Iw() As Double
		Get
			Iw = m_Iw
		End Get
		Set(ByVal Value As Double)
			m_Iw = Value
		End Set
	End Property
	
	Public Property Shape() As Short
		Get
			Shape = m_Shape
		End Get
		Set(ByVal Value As Short)
			m_Shape = Value
		End Set
	End Property
	Public Property axis() As String
		Get
			axis = m_Axis
		End Get
		Set(ByVal Value As String)
			m_Axis = Value
		End Set
	End Property
	Public Property D() As Double
		Get
			D = m_D
		End Get
		Set(ByVal Value As Double)
			m_D = Value
		End Set
	End Property
	Public Property Bf() As Double
		Get
			Bf = m_BF
		End Get
		Set(ByVal Value As Double)
			m_BF = Value
		End Set
	End Property
	Public Property Tf() As Double
		Get
			Tf = m_TF
		End Get
		Set(ByVal Value As Double)
			m_TF = Value
		End Set
	End Property
	Public Property tw() As Double
		Get
			tw = m_tw
		End Get
		Set(ByVal Value As Double)
			m_tw = Value
		End Set
	End Property
	Public Property Lb() As Double
		Get
			Lb = m_Lb
		End Get
		Set(ByVal Value As Double)
			m_Lb = Value
		End Set
	End Property
	Public Property Ly() As Double
		Get
			Ly = m_Ly
		End Get
		Set(ByVal Value As Double)
			m_Ly = Value
		End Set
	End Property
	Public Property Lx() As Double
		Get
			Lx = m_Lx
		End Get
		Set(ByVal Value As Double)
			m_Lx = Value
		End Set
	End Property
	Public Property Cb() As Double
		Get
			Cb = m_Cb
		End Get
		Set(ByVal Value As Double)
			m_Cb = Value
		End Set
	End Property
	Public Property Cmx() As Double
		Get
			Cmx = m_Cmx
		End Get
		Set(ByVal Value As Double)
			m_Cmx = Value
		End Set
	End Property
	Public Property Cmy() As Double
		Get
			Cmy = m_Cmy
		End Get
		Set(ByVal Value As Double)
			m_Cmy = Value
		End Set
	End Property
	Public Property cMz() As Double
		Get
			cMz = m_Cmz
		End Get
		Set(ByVal Value As Double)
			m_Cmz = Value
		End Set
	End Property
	Public Property Fy() As Double
		Get
			Fy = m_FY
		End Get
		Set(ByVal Value As Double)
			m_FY = Value
		End Set
	End Property
	
	''' <summary>
	''' Length is computed from the node coordinates rather than m_Length, and is narrowed to
	''' Single. For example, nodes (0,0) and (3,4) give 5.
	''' </summary>
	Public ReadOnly Property Length() As Single
		Get
			Length = CSng(System.Math.Sqrt((m_startNX - m_endNX) ^ 2 + (m_startNY - m_endNY) ^ 2))
		End Get
	End Property
	
	Public Property Cd() As Double
		Get
			Cd = m_Cd
		End Get
		Set(ByVal Value As Double)
			m_Cd = Value
		End Set
	End Property
	
	Public Property Cm() As Double
		Get
			Cm = m_Cm
		End Get
		Set(ByVal Value As Double)
			m_Cm = Value
		End Set
	End Property
	
	Public Property IsFlooded() As Boolean
		Get
			IsFlooded = mbool_IsFlooded
		End Get
		Set(ByVal Value As Boolean)
			mbool_IsFlooded = Value
		End Set
	End Property
	
	Public Property IsFloodedYN() As String
		Get
			IsFloodedYN = mstr_IsFloodedYN
		End Get
		Set(ByVal Value As String)
			mstr_IsFloodedYN = Value
		End Set
	End Property
	
	''' <summary>
	''' The backing field is an Object, so before any set the getter returns 0.
	''' </summary>
	Public Property OutPlaneAxial() As Double
		Get
			OutPlaneAxial = m_OutPlaneAxial
		End Get
		Set(ByVal Value As Double)
			m_OutPlaneAxial = Value
		End Set
	End Property
	Public Property OutPlaneMoment() As Double
		Get
			OutPlaneMoment = m_OutPlaneMoment
		End Get
		Set(ByVal Value As Double)
			m_OutPlaneMoment = Value
		End Set
	End Property
	
	Public Property NoCodeCheck() As Boolean
		Get
			NoCodeCheck = mNoCodeCheck
		End Get
		Set(ByVal Value As Boolean)
			mNoCodeCheck = Value
		End Set
	End Property
	
	''' <summary>
	''' dx and dy are start minus end. Atan only spans -pi/2 to pi/2, so a member and its reverse
	''' give the same angle. For example, start (0,0) to end (1,1) and start (1,1) to end (0,0) both
	''' give pi/4.
	''' </summary>
	Public Function ThetaZrad() As Double
		'
		'Calculates the angle created between the local x axis and the global x axis
		'
		'Z = theta rotation about the Z axis
		'Details
		'	- values in radians
		'   - angle is positive moving in an anticlockwise direction
		
		Dim dx As Double
		Dim dy As Double
		
		dx = m_startNX - m_endNX
		dy = m_startNY - m_endNY
		
		' A vertical member returns 0 here, not a right angle: Frame2D's self-weight loading
		' divides the load by Cos of this angle.
		If (dx = 0) Then
			ThetaZrad = 0
		Else
			ThetaZrad = System.Math.Atan(dy / dx)
		End If
		
	End Function
	
	''' <summary>
	''' Sets m_theta to the direction from the start node to the end node, measured anticlockwise
	''' from global +X, in the range 0 to 2pi. dx and dy are start minus end, so dx &lt; 0 means the
	''' member runs towards +X.
	''' </summary>
	Private Sub GetMemberTheta_0to360()
		
		Dim dx As Object
		Dim dy As Object
		Dim clause As Boolean
		
		dx = startNX - endNX
		dy = startNY - endNY
		clause = (dx = 0)
		
		If clause Then
			clause = (dy < 0)
			If clause Then
				m_theta = mPi * 1 / 2 'Member moving up in global X, DOWN in Global Y
			Else
				' Zero-length members, where dx = dy = 0, also land here and get 3pi/2.
				m_theta = mPi * 3 / 2 'Member moving down in global X, UP in Global Y
			End If
		Else
			clause = (dy = 0)
			If clause Then
				clause = (dx < 0)
				If clause Then
					m_theta = 0 'Member moving in global +ve X, ZERO in Global Y
				Else
					m_theta = mPi 'Member moving in global -ve X, ZERO in Global Y
				End If
			Else
				clause = (dx < 0 And dy < 0)
				If clause Then
					' Example: start (0,0) and end (1,1) give dx = -1, dy = -1, so theta = atan(1)
					' = pi/4.
					m_theta = System.Math.Atan(dy / dx) 'Member moving in global -ve X, UP in Global Y
				Else
					clause = (dx > 0 And dy < 0)
					If clause Then
						' Example: end (-1,1) from the origin gives pi + atan(-1) = 3pi/4.
						m_theta = mPi + System.Math.Atan(dy / dx) 'Member moving in global +ve X, UP in Global Y
					Else
						clause = (dx > 0 And dy > 0)
						If clause Then
							' Example: end (-1,-1) from the origin gives pi + pi/4 = 5pi/4.
							m_theta = mPi + System.Math.Atan(dy / dx) 'Member moving in global +ve X, DOWN in Global Y
						Else
							' Example: end (1,-1) from the origin gives 2pi + atan(-1) = 7pi/4.
							' The full turn is built from mPi.
							m_theta = (mPi * 2) + System.Math.Atan(dy / dx) 'Member moving in global -ve X, DOWN in Global Y
						End If
					End If
				End If
			End If
		End If
	End Sub
	
	''' <summary>
	''' Gives the same direction as GetMemberTheta_0to360, but folded into the range above -pi up to
	''' pi. Members whose end lies below the start in global Y get negative angles.
	''' </summary>
	Private Sub GetMemberTheta_0to180()
		
		Dim dx As Object
		Dim dy As Object
		Dim clause As Boolean
		
		dx = startNX - endNX
		dy = startNY - endNY
		clause = (dx = 0)
		
		If clause Then
			clause = (dy < 0)
			If clause Then
				m_theta = mPi * 1 / 2 'Member moving up in global X, DOWN in Global Y
			Else
				' Downward vertical members and zero-length members get -pi/2.
				m_theta = mPi * -1 / 2 'Member moving down in global X, UP in Global Y
			End If
		Else
			clause = (dy = 0)
			If clause Then
				clause = (dx < 0)
				If clause Then
					m_theta = 0 'Member moving in global +ve X, ZERO in Global Y
				Else
					m_theta = mPi 'Member moving in global -ve X, ZERO in Global Y
				End If
			Else
				clause = (dx < 0 And dy < 0)
				If clause Then
					m_theta = System.Math.Atan(dy / dx) 'Member moving in global -ve X, UP in Global Y
				Else
					clause = (dx > 0 And dy < 0)
					If clause Then
						m_theta = mPi + System.Math.Atan(dy / dx) 'Member moving in global +ve X, UP in Global Y
					Else
						clause = (dx > 0 And dy > 0)
						If clause Then
							' Example: end (-1,-1) from the origin gives -pi + pi/4 = -3pi/4.
							m_theta = -mPi + System.Math.Atan(dy / dx) 'Member moving in global +ve X, DOWN in Global Y
						Else
							clause = (dx < 0 And dy > 0)
							If clause Then
								' Example: end (1,-1) from the origin gives atan(-1) = -pi/4.
								m_theta = System.Math.Atan(dy / dx) 'Member moving in global -ve X, DOWN in Global Y
							Else
							End If
						End If
					End If
				End If
			End If
		End If
		
	End Sub
End Class
