''' <summary>
''' Wraps a single public Message string, Nothing until assigned.
''' </summary>
Friend Class cMessage
    Public Message As String

End Class
