''' <summary>
''' Stores one node's number, its coordinates, its applied force and moment values, its velocities
''' and accelerations, and the Current and Growth values. Each value sits in its own private field
''' and is read and written through a matching property. Nothing is computed: setting a velocity
''' does not update an acceleration or a load, and every Double starts at 0. Callers may fill and
''' read the fields in any order.
''' </summary>
Public Class cNode

    Private m_iID As Short
    Public Property ID() As Short
        Get
            ' CShort leaves the value unchanged because m_iID is already Short; the getter just
            ' returns the stored number.
            ID = CShort(m_iID) 'Node Number
        End Get
        Set(ByVal Value As Short)
            m_iID = Value
        End Set
    End Property

    Private m_X As Double
    Public Property X() As Double
        Get
            X = m_X 'X Coord
        End Get
        Set(ByVal Value As Double)
            m_X = Value
        End Set
    End Property


    Private m_Y As Double
    Public Property Y() As Double
        Get
            Y = m_Y ' Y Coord
        End Get
        Set(ByVal Value As Double)
            m_Y = Value
        End Set
    End Property

    Private m_FX As Double
    Public Property FX() As Double
        Get
            FX = m_FX 'X Load magnitude
        End Get
        Set(ByVal Value As Double)
            m_FX = Value
        End Set
    End Property


    Private m_FY As Double
    ''' <summary>
    ''' The property is spelled fy, but since Visual Basic is case-insensitive, callers may write
    ''' FY; it reads and writes m_FY.
    ''' </summary>
    Public Property fy() As Double
        Get
            fy = m_FY ' Y load magnitude
        End Get
        Set(ByVal Value As Double)
            m_FY = Value
        End Set
    End Property

    Private m_MZ As Double
    Public Property MZ() As Double
        Get
            MZ = m_MZ ' Moment magnitude
        End Get
        Set(ByVal Value As Double)
            m_MZ = Value
        End Set
    End Property




    Private m_Uvel As Double
    Public Property Uvel() As Double
        Get
            Uvel = m_Uvel ' X velocity
        End Get
        Set(ByVal Value As Double)
            m_Uvel = Value
        End Set
    End Property

    Private m_Vvel As Double
    Public Property Vvel() As Double
        Get
            Vvel = m_Vvel ' Yvelocity
        End Get
        Set(ByVal Value As Double)
            m_Vvel = Value
        End Set
    End Property

    Private m_Udot As Double
    Public Property Udot() As Double
        Get
            Udot = m_Udot ' X Acceleration
        End Get
        Set(ByVal Value As Double)
            m_Udot = Value
        End Set
    End Property

    Private m_Vdot As Double
    Public Property Vdot() As Double
        Get
            Vdot = m_Vdot ' Y acceleration
        End Get
        Set(ByVal Value As Double)
            m_Vdot = Value
        End Set
    End Property

    ''' <summary>
    ''' Current and Growth are plain stored Doubles with no link to the coordinate, load or motion
    ''' fields.
    ''' </summary>
    Private m_Current As Double
    Public Property Current() As Double
        Get
            Current = m_Current
        End Get
        Set(ByVal Value As Double)
            m_Current = Value
        End Set
    End Property

    Private m_Growth As Double
    Public Property Growth() As Double
        Get
            Growth = m_Growth
        End Get
        Set(ByVal Value As Double)
            m_Growth = Value
        End Set
    End Property

End Class
