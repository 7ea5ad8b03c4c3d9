''' <summary>
''' Keeps a list of cElement lines: the constructor starts it empty, AddLine appends to it, and
''' LineCollection reads or replaces the whole Collection.
''' </summary>
Class cInertiaObject
    Private mcLines As Collection

    Public Sub New()
        mcLines = New Collection()
    End Sub
    Public Sub AddLine(ByRef v As cElement)
        mcLines.Add(v)
    End Sub
    Public Property LineCollection() As Collection
        Get
            Return mcLines
        End Get
        Set(ByVal value As Collection)
            mcLines = value
        End Set
    End Property
End Class
