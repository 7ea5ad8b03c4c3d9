' Holds one record of member-related values as plain properties, each backed by a private field of
' the same type that the getter returns and the setter overwrites with no checks or conversion.
' Paired values such as startN and endN, or startNi and endNi, are stored independently, so any
' ordering between them is left to callers. No call order is needed; unset Short and Double values
' read as 0 and strings as Nothing.
Option Strict On
Option Explicit On
''' <summary>
''' Friend limits the class to its own assembly; under Option Strict, callers must convert Integer
''' or Double results explicitly before storing them in the Short properties, and CShort throws
''' OverflowException outside -32768 to 32767.
''' </summary>
Friend Class CMemberLoad
    Dim m_Member As Short
    Public Property Member() As Short
        Get
            Member = m_Member
        End Get
        Set(ByVal Value As Short)
            m_Member = Value
        End Set
    End Property

    Dim m_Memberi As Short
    Public Property Memberi() As Short
        Get
            Memberi = m_Memberi
        End Get
        Set(ByVal Value As Short)
            m_Memberi = Value
        End Set
    End Property


    Dim m_startN As Short
    Public Property startN() As Short
        Get
            startN = m_startN
        End Get
        Set(ByVal Value As Short)
            m_startN = Value
        End Set
    End Property

    Dim m_endN As Short
    Public Property endN() As Short
        Get
            endN = m_endN
        End Get
        Set(ByVal Value As Short)
            m_endN = Value
        End Set
    End Property

    Dim m_startNi As Short
    Public Property startNi() As Short
        Get
            startNi = m_startNi
        End Get
        Set(ByVal Value As Short)
            m_startNi = Value
        End Set
    End Property


    Dim m_endNi As Short
    Public Property endNi() As Short
        Get
            endNi = m_endNi
        End Get
        Set(ByVal Value As Short)
            m_endNi = Value
        End Set
    End Property


    ''' <summary>
    ''' Description, G_L and X_Y keep strings exactly as given, including Nothing or empty, with no
    ''' trimming or validation.
    ''' </summary>
    Dim m_description As String
    Public Property Description() As String
        Get
            Description = m_description
        End Get
        Set(ByVal Value As String)
            m_description = Value
        End Set
    End Property


    Dim m_G_L As String
    Public Property G_L() As String
        Get
            G_L = m_G_L
        End Get
        Set(ByVal Value As String)
            m_G_L = Value
        End Set
    End Property

    Dim m_X_Y As String
    Public Property X_Y() As String
        Get
            X_Y = m_X_Y
        End Get
        Set(ByVal Value As String)
            m_X_Y = Value
        End Set
    End Property

    Dim m_Ns As Short
    Public Property Ns() As Short
        Get
            Ns = m_Ns
        End Get
        Set(ByVal Value As Short)
            m_Ns = Value
        End Set
    End Property


    Dim m_Ne As Short
 
    Dim m_type As Short
    ''' <summary>
    ''' The property is named lType but its backing field is m_type, so trace uses under both names.
    ''' </summary>
    Public Property lType() As Short
        Get
            lType = m_type
        End Get
        Set(ByVal Value As Short)
            m_type = Value
        End Set
    End Property

    Dim m_direction As Short
    Public Property Direction() As Short
        Get
            Direction = m_direction
        End Get
        Set(ByVal Value As Short)
            m_direction = Value
        End Set
    End Property

    ''' <summary>
    ''' val1 and Val2 are stored independently; nothing here derives either one from the other or
    ''' from Ls and l.
    ''' </summary>
    Dim m_val1 As Double
    Public Property val1() As Double
        Get
            val1 = m_val1
        End Get
        Set(ByVal Value As Double)
            m_val1 = Value
        End Set
    End Property

    Dim m_val2 As Double
    Public Property Val2() As Double
        Get
            Val2 = m_val2
        End Get
        Set(ByVal Value As Double)
            m_val2 = Value
        End Set
    End Property

    Dim m_Ls As Double
    Public Property Ls() As Double
        Get
            Ls = m_Ls
        End Get
        Set(ByVal Value As Double)
            m_Ls = Value
        End Set
    End Property


    Dim m_L As Double
    ''' <summary>
    ''' Visual Basic names are case-insensitive, so callers may write L or l for this property; it
    ''' reads and writes m_L.
    ''' </summary>
    Public Property l() As Double
        Get
            l = m_L
        End Get
        Set(ByVal Value As Double)
            m_L = Value
        End Set
    End Property


End Class
