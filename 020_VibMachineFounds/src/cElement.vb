''' <summary>
''' Holds one element's number, type text and the numbers of its start and end nodes, each read and
''' written through a plain property over a private field. No value is checked, so any integer or
''' string is accepted.
''' </summary>
Class cElement
    ''' <summary>
    ''' Declared with no type, so this is an Object field that can hold a value of any type.
    ''' </summary>
    Public ElementColour
    Private m_Type As String
    Private m_startN As Integer
    Private m_endN As Integer
    Private m_PropertyNumber As Integer
    Private m_elementNumber As Integer

    Public Property Number() As Integer
        Get
            Return m_elementNumber
        End Get
        Set(value As Integer)
            m_elementNumber = value
        End Set
    End Property

    Public Property ElementType() As String
        Get
            Return m_Type
        End Get
        Set(value As String)
            m_Type = value
        End Set
    End Property

    Public Property startN() As Integer
        Get
            Return m_startN
        End Get
        Set(value As Integer)
            m_startN = value
        End Set
    End Property

    Public Property endN() As Integer
        Get
            Return m_endN
        End Get
        Set(value As Integer)
            m_endN = value
        End Set
    End Property
End Class
