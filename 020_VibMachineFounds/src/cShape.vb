''' <summary>
''' Groups cFace objects into one shape with an ID, a System.Drawing colour and a type string; the
''' constructor creates the empty face Collection, AddFace appends in call order, and
''' FacesCollection returns that same Collection object, so callers can read or alter its contents
''' but cannot swap it for another.
''' </summary>
Class cShape
    Private mID As Integer
    Private mType As String
    Private mColour As System.Drawing.Color
    Private mcFaces As Collection

    Public Sub New()
        mcFaces = New Collection()
    End Sub
    Public Sub AddFace(ByRef f As cFace)
        mcFaces.Add(f)
    End Sub
    Public ReadOnly Property FacesCollection() As Collection
        Get
            Return mcFaces
        End Get
    End Property
    Public Property Colour() As System.Drawing.Color
        Get
            Return mColour
        End Get
        Set(ByVal value As System.Drawing.Color)
            mColour = value
        End Set
    End Property
    Public Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property
    Public Property Type_F_E() As String
        Get
            Return mType
        End Get
        Set(ByVal value As String)
            mType = value
        End Set
    End Property
End Class
