''' <summary>
''' Holds one message text in a single public field that any code can change.
''' </summary>
Friend Class cMessage

#Region "Declarations"

    Public Message As String

#End Region
End Class
