''' <summary>
''' Wraps a single publicly writable message string.
''' </summary>
Friend Class cMessage
    Public Message As String
End Class
