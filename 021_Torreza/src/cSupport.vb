''' <summary>
''' One support: its node, restraint code, KS value, and FX, FY and MZ values. ProgId sets the COM
''' name if registered for interop.
''' </summary>
<System.Runtime.InteropServices.ProgId("CSupport_NET.CSupport")> Public Class CSupport
    'local variable(s) to hold property value(s)
    Private m_node As Short 'local copy
    Public Property node() As Short
        Get
            node = m_node
        End Get
        Set(ByVal Value As Short)
            m_node = Value
        End Set
    End Property
    'local variable(s) to hold property value(s)
    Private m_nodei As Short 'local copy
    ''' <summary>
    ''' nodei is independent of node. Setting one leaves the other unchanged.
    ''' </summary>
    Public Property nodei() As Short
        Get
            nodei = m_nodei
        End Get
        Set(ByVal Value As Short)
            m_nodei = Value
        End Set
    End Property
    'local variable(s) to hold property value(s)
    Private m_description As String 'local copy
    ''' <summary>
    ''' Description is Nothing, not an empty string, until set.
    ''' </summary>
    Public Property Description() As String
        Get
            Description = m_description
        End Get
        Set(ByVal Value As String)
            m_description = Value
        End Set
    End Property
    'local variable(s) to hold property value(s)
    Private m_restraint As Short 'local copy
    ''' <summary>
    ''' Restraint is a Short code taken as given. No range is enforced.
    ''' </summary>
    Public Property Restraint() As Short
        Get
            Restraint = m_restraint
        End Get
        Set(ByVal Value As Short)
            m_restraint = Value
        End Set
    End Property
    'local variable(s) to hold property value(s)
    Private m_KS As Double 'local copy
    Public Property KS() As Double
        Get
            KS = m_KS
        End Get
        Set(ByVal Value As Double)
            m_KS = Value
        End Set
    End Property
    'local variable(s) to hold property value(s)
    Private m_FX As Double 'local copy
    Public Property FX() As Double
        Get
            FX = m_FX
        End Get
        Set(ByVal Value As Double)
            m_FX = Value
        End Set
    End Property
    'local variable(s) to hold property value(s)
    Private m_FY As Double 'local copy
    Public Property FY() As Double
        Get
            FY = m_FY
        End Get
        Set(ByVal Value As Double)
            m_FY = Value
        End Set
    End Property
    'local variable(s) to hold property value(s)
    Private m_MZ As Double 'local copy
    Public Property MZ() As Double
        Get
            MZ = m_MZ
        End Get
        Set(ByVal Value As Double)
            m_MZ = Value
        End Set
    End Property
End Class
