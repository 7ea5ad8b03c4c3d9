''' <summary>
''' Pairs a reference string with a single-precision IR value.
''' </summary>
Class cUnityCheck
    Public Reference As String
    Public IR As System.Single

End Class
