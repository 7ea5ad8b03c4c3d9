' Holds one Message string; Friend limits use to this assembly.
Namespace AISC_360_22
Friend Class cMessage
    Public Message As String

End Class
End Namespace
