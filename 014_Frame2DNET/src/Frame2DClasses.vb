Option Strict Off
Option Explicit On

''' <summary>
''' A plate element of a section. It holds the element's dimensions, its two edge stresses and the
''' classes found for it.
''' </summary>
Friend Class cElement
    Private mLength As Object           'the length of the element
    Private mBreadth As Object          'the breadth of the element
    Private mThickness As Object        'the thickness of the element
    Private mInternal As Boolean        'set true if the element is an internal element
    Private mOutstand As Boolean        'set true if the element is an outstand
    Private mf1 As Object               'the mf1 stress value
    Private mf2 As Object               'the mf2 stress value
    Private mfmin As Object             'the minimum of mf1 and mf2
    Private mfmax As Object             'the maximum of mf1 and mf2
    Private mTension As Boolean         'true if the section is in tension. false if in mCompression
    Private mCompression As Boolean
    Private mClassMajor As Object       'the class for axial mCompression
    Private mClassMinor As Object ' the class for bending


    Public Property Length() As Object
        Get
            Length = mLength
        End Get
        Set(ByVal Value As Object)
            mLength = Value
        End Set
    End Property


    Public Property Breadth() As Object
        Get
            Breadth = mBreadth
        End Get
        Set(ByVal Value As Object)
            mBreadth = Value
        End Set
    End Property


    Public Property thickness() As Object
        Get
            thickness = mThickness
        End Get
        Set(ByVal Value As Object)
            mThickness = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting either stress recomputes StressMax, StressMin and the tension and compression flags.
    ''' </summary>
    Public Property Stress1() As Object
        Get
            Stress1 = mf1
        End Get
        Set(ByVal Value As Object)
            mf1 = Value
            Call SetStresses()
        End Set
    End Property


    Public Property Stress2() As Object
        Get
            Stress2 = mf2
        End Get
        Set(ByVal Value As Object)
            mf2 = Value
            Call SetStresses()
        End Set
    End Property

    Public ReadOnly Property StressMax() As Object
        Get
            StressMax = mfmax
        End Get

    End Property


    Public ReadOnly Property StressMin() As Object
        Get
            StressMin = mfmin
        End Get
    End Property


    Public ReadOnly Property IsInTension() As Boolean
        Get
            IsInTension = mTension
        End Get
    End Property

    Public ReadOnly Property IsInCompression() As Boolean
        Get
            IsInCompression = mCompression
        End Get
    End Property

    ''' <summary>
    ''' Internal and Outstand are kept opposite: setting either one sets the other to its negation.
    ''' </summary>
    Public Property Internal() As Boolean
        Get
            Internal = mInternal
        End Get
        Set(ByVal Value As Boolean)
            mInternal = Value
            mOutstand = Not mInternal
        End Set
    End Property


    Public Property Outstand() As Boolean
        Get
            Outstand = mOutstand
        End Get
        Set(ByVal Value As Boolean)
            mOutstand = Value
            mInternal = Not mOutstand
        End Set
    End Property

    Public Property ClassMajor() As Short
        Get
            'UPGRADE_WARNING: Couldn't resolve default property of object mClassMajor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            ClassMajor = mClassMajor
        End Get
        Set(ByVal Value As Short)
            'UPGRADE_WARNING: Couldn't resolve default property of object mClassMajor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            mClassMajor = Value
        End Set
    End Property
    Public Property ClassMinor() As Short
        Get
            'UPGRADE_WARNING: Couldn't resolve default property of object mClassMinor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            ClassMinor = mClassMinor
        End Get
        Set(ByVal Value As Short)
            'UPGRADE_WARNING: Couldn't resolve default property of object mClassMinor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            mClassMinor = Value
        End Set
    End Property


    ''' <summary>
    ''' Called whenever either stress is set, this recomputes the ordered pair and the tension flag.
    ''' An element counts as in tension only when both stresses are zero or negative. Two zero
    ''' stresses therefore count as tension, and any positive stress makes the element compression.
    ''' </summary>
    Private Sub SetStresses()
        'UPGRADE_WARNING: Couldn't resolve default property of object mf1 and mf2. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If mf1 < mf2 Then
            mfmin = mf1
        Else
            mfmin = mf2
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object mf1 and mf2. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If mf1 > mf2 Then
            mfmax = mf1
        Else
            mfmax = mf2
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object mfmin and mfmax. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If mfmin <= 0 And mfmax <= 0 Then
            mTension = True
        Else
            mTension = False
        End If
        ' mCompression is always the negation of mTension, so the two flags never agree.
        mCompression = Not mTension

    End Sub

End Class

''' <summary>
''' A frame member. It holds the end node numbers, indexes and coordinates, the end releases, the
''' section properties, the buckling lengths and the moment factors used by the code checks.
''' </summary>
Friend Class CMember
    Private m_Number As Short 'the member number for this member
    Private m_startN As Short ' the start node
    Private m_startNi As Short ' the start node index reference number
    Private m_startNX As Double
    Private m_startNY As Double
    Private m_endN As Short ' the End node
    Private m_endNi As Short ' the end node index reference number
    Private m_endNX As Double
    Private m_endNY As Double
    Private m_startRelease As Short 'the releases at the start of the member
    Private m_endRelease As Short 'the releases at the end of the member
    Private m_ID As String 'the Database ID for the Member property values
    Private mSect As New cSectionProperties 'the section properties
    Private m_Area As Double 'the crosssectional area
    Private m_Ibend As Double 'the moment of inertia for bending
    Private m_Ix As Double 'the x axis moment of inertia
    Private m_Iy As Double 'the y axis moment of inertia
    Private m_Zx As Double 'the x axis modulus
    Private m_Zy As Double 'the y axis modulus
    Private m_Sx As Double
    Private m_Sy As Double
    Private M_rx As Double ' the radius of gyration about the x axis
    Private M_ry As Double ' the radius of gyration about the y axis
    Private m_rt As Double 'the effective rt
    Private m_J_tor As Double   'the torsional constant
    Private m_Iw As Double 'the warping constant
    Private m_Length As Double 'the length of the member in m
    Private m_Shape As Short 'the key to the shape number in the STEEL
    Private m_Axis As String 'the axis of failure
    Private m_D As Double
    Private m_BF As Double
    Private m_TF As Double
    Private m_tw As Double
    Private m_FY As Double
    Private m_Lb As Double
    Private m_Lx As Double
    Private m_Ly As Double
    Private m_Cb As Double
    Private m_Cmx As Double 'the moment factor about the x axis
    Private m_Cmy As Double 'the moment factor about the y axis
    Private m_Cmz As Object       'the moment factor about the z axis
    Public mLT5950 As Object             'the mLT parameter
    Public mx5950 As Object
    Public my5950 As Object
    Public myx5950 As Object
    Public EC3_C1 As Object
    Public EC3_kLTB As Object
    Public Lb_units As Object
    Public Lx_units As Object
    Public Ly_units As Object
    Public AllowableStressFactor As Double
    Private mNoCodeCheck As Boolean 'true if no code check is to be carried out
    Public LengthUnits As String
    Private m_OutPlaneAxial As Object
    Private m_OutPlaneMoment As Object
    Private mThetaZ As Double
    Private mThetaZrad As Double

    ''' <summary>
    ''' Section replaces the whole cSectionProperties reference. The New on the field only supplies
    ''' the starting instance.
    ''' </summary>
    Public Property Section() As cSectionProperties
        Get
            Section = mSect
        End Get
        Set(ByVal Value As cSectionProperties)
            mSect = Value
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
    Public Property Shape() As Short 'the key to the shape number in the STEEL
        Get
            Shape = m_Shape 'the key to the shape number in the STEEL
        End Get
        Set(ByVal Value As Short) 'the key to the shape number in the STEEL
            m_Shape = Value
        End Set
    End Property

    Public Property axis() As String 'the axis of failure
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
    Public Property Lb() As Double ' Lb is the lateral torsional buckling length
        Get
            Lb = m_Lb
        End Get
        Set(ByVal Value As Double)
            m_Lb = Value
        End Set
    End Property

    Public Property Ly() As Double '  Ly is the compression buckling length around the y axis
        Get
            Ly = m_Ly
        End Get
        Set(ByVal Value As Double)
            m_Ly = Value
        End Set
    End Property

    Public Property Lx() As Double '  Lx is the buckling length around the x axis
        Get
            Lx = m_Lx
        End Get
        Set(ByVal Value As Double)
            m_Lx = Value
        End Set
    End Property
    Public Property Cb() As Double '  the moment amplification factor
        Get
            Cb = m_Cb
        End Get
        Set(ByVal Value As Double)
            m_Cb = Value
        End Set
    End Property

    Public Property Cmx() As Double '  the moment amplification factor
        Get
            Cmx = m_Cmx
        End Get
        Set(ByVal Value As Double)
            m_Cmx = Value
        End Set
    End Property

    Public Property Cmy() As Double '  the moment amplification factor
        Get
            Cmy = m_Cmy
        End Get
        Set(ByVal Value As Double)
            m_Cmy = Value
        End Set
    End Property
    Public Property cMz() As Double '  the moment amplification factor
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
    ''' The length is worked out from the end coordinates on each read, not stored, and is narrowed
    ''' to Single. Ends at (0, 0) and (3, 4) give 5.
    ''' </summary>
    Public ReadOnly Property Length() As Single
        Get
            Length = Math.Sqrt((m_startNX - m_endNX) ^ 2 + (m_startNY - m_endNY) ^ 2)
        End Get
    End Property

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
    ''' Angle of the member to global X, in radians. Math.Atan returns a value between -pi/2 and
    ''' pi/2, so a member and its reverse give the same angle. The dx = 0 test keeps the division dy
    ''' / dx from being reached when both ends share an X coordinate.
    ''' </summary>
    Public Function ThetaZrad()
        Dim dx As Object = m_startNX - m_endNX
        Dim dy As Object = m_startNY - m_endNY
        If dx = 0 Then
            ThetaZrad = 0
        Else
            ThetaZrad = Math.Atan(dy / dx)
        End If
    End Function
End Class

''' <summary>
''' A load on one member. m_type decides how val1 and val2 are read, and Ls and l give where the
''' load starts and ends, measured from the member start.
''' </summary>
Friend Class CMemberLoad
    Private m_Member As Short 'the member number for this member
    Private m_Memberi As Short ' the member index number
    Private m_startN As Short 'the number of the Start node of the member in which the mLD occurs
    Private m_endN As Short 'the number of the End node of the member in which the mLD occurs
    Private m_startNi As Short ' the start node index reference number
    Private m_endNi As Short ' the End node index reference number
    Private m_description As String 'the description of the mLD
    Private m_G_L As String 'whether mLD acts over the mGross or the mLoaded length . This affects projected mLoads
    Private m_X_Y As String 'whether mLD acts on the projected or the true length
    Private m_Ns As Short 'the mLoad application point n, for maniplulation between start and End
    Private m_Ne As Short 'the mLoad application point start for maniplulation between start and End
    Private m_type As Short '(1) = an axial mLD (2)= a Point mLD (3) = UDlou, (4)= HYDROSTATIC (5 = EQUIVALENT MOMENT)
    Private m_direction As Short '(1) = Global X (2)= Global Y
    Private m_val1 As Double '(val1 is either the point mLD magnitude or w1, or, in the case of equivalent mLD start mEq
    Private m_val2 As Double 'val2 is the mLD smeq or w2 or the endeq depending on mLD type
    Private m_Ls As Double ' the distance from the start to the start of the load
    Private m_L As Double ' the distance from the start to the End of the load

    Public Property Member() As Short
        Get
            Member = m_Member
        End Get
        Set(ByVal Value As Short)
            m_Member = Value
        End Set
    End Property

    Public Property Memberi() As Short
        Get
            Memberi = m_Memberi
        End Get
        Set(ByVal Value As Short)
            m_Memberi = Value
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

    Public Property endN() As Short
        Get
            endN = m_endN
        End Get
        Set(ByVal Value As Short)
            m_endN = Value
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

    Public Property endNi() As Short
        Get
            endNi = m_endNi
        End Get
        Set(ByVal Value As Short)
            m_endNi = Value
        End Set
    End Property
    Public Property Description() As String
        Get
            Description = m_description
        End Get
        Set(ByVal Value As String)
            m_description = Value
        End Set
    End Property

    Public Property G_L() As String
        Get
            G_L = m_G_L
        End Get
        Set(ByVal Value As String)
            m_G_L = Value
        End Set
    End Property
    Public Property X_Y() As String
        Get
            X_Y = m_X_Y
        End Get
        Set(ByVal Value As String)
            m_X_Y = Value
        End Set
    End Property
    Public Property Ns() As Short
        Get
            Ns = m_Ns
        End Get
        Set(ByVal Value As Short)
            m_Ns = Value
        End Set
    End Property
    Public Property lType() As Short
        Get
            lType = m_type
        End Get
        Set(ByVal Value As Short)
            m_type = Value
        End Set
    End Property
    Public Property Direction() As Short
        Get
            Direction = m_direction
        End Get
        Set(ByVal Value As Short)
            m_direction = Value
        End Set
    End Property
    Public Property val1() As Double
        Get
            val1 = m_val1
        End Get
        Set(ByVal Value As Double)
            m_val1 = Value
        End Set
    End Property
    Public Property val2() As Double
        Get
            val2 = m_val2
        End Get
        Set(ByVal Value As Double)
            m_val2 = Value
        End Set
    End Property
    Public Property Ls() As Double
        Get
            Ls = m_Ls
        End Get
        Set(ByVal Value As Double)
            m_Ls = Value
        End Set
    End Property
    Public Property l() As Double
        Get
            l = m_L
        End Get
        Set(ByVal Value As Double)
            m_L = Value
        End Set
    End Property

End Class

Friend Class cMessage
    ''''    cMessage class
    ''''    A class for holding a message
    Public Message As String
End Class

''' <summary>
''' The ProgId is the name COM clients use to create this class. Renaming it breaks any client that
''' creates the class by that name.
''' </summary>
<System.Runtime.InteropServices.ProgId("CNode_NET.CNode")>
Public Class CNode

#Region "data"
    ''' <summary>
    ''' The node reference number. Member and load records refer to a node both by this number and
    ''' by an index.
    ''' </summary>
    Private m_iID As Short '  the node reference number
    Private m_X As Double 'the global X coordinate of the node
    Private m_Y As Double ' The global Y coordinate of the node
    Private m_FX As Double 'the global X node support restraint cde F = free  N = Non-Global x direction
    Private m_FY As Double
    Private m_MZ As Double
#End Region

    Public Sub New()
    End Sub

    Public Property ID() As Short
        Get
            ID = m_iID
        End Get
        Set(ByVal Value As Short)
            m_iID = Value
        End Set
    End Property

    Public Property X() As Double
        Get
            X = m_X
        End Get
        Set(ByVal Value As Double)
            m_X = Value
        End Set
    End Property

    Public Property Y() As Double
        Get
            Y = m_Y
        End Get
        Set(ByVal Value As Double)
            m_Y = Value
        End Set
    End Property

    Public Property FX() As Double
        Get
            FX = m_FX
        End Get
        Set(ByVal Value As Double)
            m_FX = Value
        End Set
    End Property
    Public Property fy() As Double
        Get
            fy = m_FY
        End Get
        Set(ByVal Value As Double)
            m_FY = Value
        End Set
    End Property
    Public Property MZ() As Double
        Get
            MZ = m_MZ
        End Get
        Set(ByVal Value As Double)
            m_MZ = Value
        End Set
    End Property

End Class

''' <summary>
''' The ProgId is the name COM clients use to create this class. Changing it breaks clients that
''' create the class by that name.
''' </summary>
<System.Runtime.InteropServices.ProgId("cNodeLoad_NET.cNodeLoad")>
Public Class cNodeLoad
    Private m_LoadCase As Short 'the number of the load case with which this load is associated
    Private m_Nodei As Short ' the reference index of the node at which the load is applied
    Private m_NodeID As Short
    Private m_Direction As Short
    Private m_Load As Double
    Private m_FX As Double
    Private m_FY As Double
    Private m_MZ As Double


    Public ReadOnly Property loadcase() As Short
        Get
            loadcase = m_LoadCase
        End Get
    End Property


    Public WriteOnly Property Member() As Short
        Set(ByVal Value As Short)
            m_LoadCase = Value
        End Set
    End Property

    Public Property Nodei() As Short
        Get
            Nodei = m_Nodei
        End Get
        Set(ByVal Value As Short)
            m_Nodei = Value
        End Set
    End Property
    Public Property NodeID() As Short
        Get
            NodeID = m_NodeID
        End Get
        Set(ByVal Value As Short)
            m_NodeID = Value
        End Set
    End Property
    Public Property Direction() As Short
        Get
            Direction = m_Direction
        End Get
        Set(ByVal Value As Short)
            m_Direction = Value
        End Set
    End Property

    Public Property Load() As Double
        Get
            Load = m_Load
        End Get
        Set(ByVal Value As Double)
            m_Load = Value
        End Set
    End Property

    Public Property FX() As Double
        Get
            FX = m_FX
        End Get
        Set(ByVal Value As Double)
            m_FX = Value
        End Set
    End Property
    Public Property FY() As Double
        Get
            FY = m_FY
        End Get
        Set(ByVal Value As Double)
            m_FY = Value
        End Set
    End Property
    Public Property MZ() As Double
        Get
            MZ = m_MZ
        End Get
        Set(ByVal Value As Double)
            m_MZ = Value
        End Set
    End Property

End Class
