' Holds one text message as a public field for joint results.
Namespace AISC_360_22
Public Class cMessageJoint
    Public Message As String
End Class
End Namespace
