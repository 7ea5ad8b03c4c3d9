''' <summary>
''' Holds one nodal load record: node identifiers, a direction with a single load value, and
''' separate FX, FY and MZ components. The ProgId attribute names the class for COM clients. Each
''' value lives in its own field, and none is derived from another.
''' </summary>
<System.Runtime.InteropServices.ProgId("cNodeLoad_NET.cNodeLoad")> Public Class cNodeLoad

    Private m_LoadCase As Short
    Public ReadOnly Property loadcase() As Short

        Get
            loadcase = m_LoadCase
        End Get

    End Property

    ''' <summary>
    ''' Member is write-only and stores into m_LoadCase, so setting Member = 3 makes loadcase return
    ''' 3; it is the only way to set loadcase.
    ''' </summary>
    Public WriteOnly Property Member() As Short
        Set(ByVal Value As Short)
            m_LoadCase = Value
        End Set
    End Property


    Private m_Nodei As Short

    Public Property Nodei() As Short
        Get
            Nodei = m_Nodei
        End Get
        Set(ByVal Value As Short)
            m_Nodei = Value
        End Set
    End Property


    Private m_NodeID As Short
    Public Property NodeID() As Short
        Get
            NodeID = m_NodeID
        End Get
        Set(ByVal Value As Short)
            m_NodeID = Value
        End Set
    End Property


    Private m_Direction As Short
    Public Property Direction() As Short
        Get
            Direction = m_Direction
        End Get
        Set(ByVal Value As Short)
            m_Direction = Value
        End Set
    End Property


    ''' <summary>
    ''' Setting Load and Direction does not fill FX, FY or MZ; those must be assigned separately.
    ''' </summary>
    Private m_Load As Double
    Public Property Load() As Double
        Get
            Load = m_Load
        End Get
        Set(ByVal Value As Double)
            m_Load = Value
        End Set
    End Property


    Private m_FX As Double
    Public Property FX() As Double
        Get
            FX = m_FX
        End Get
        Set(ByVal Value As Double)
            m_FX = Value
        End Set
    End Property


    Private m_FY As Double
    Public Property FY() As Double
        Get
            FY = m_FY
        End Get
        Set(ByVal Value As Double)
            m_FY = Value
        End Set
    End Property


    Private m_MZ As Double
    Public Property MZ() As Double
        Get
            MZ = m_MZ
        End Get
        Set(ByVal Value As Double)
            m_MZ = Value
        End Set
    End Property

End Class
