''' <summary>
''' Holds thirteen public string fields and no methods; callers set and read them directly, without
''' validation or defaults.
''' </summary>
Public Class cGridContents
    Public t1 As String
    Public t2 As String
    Public t3 As String
    Public t4 As String
    Public t5 As String
    Public t6 As String
    Public t7 As String
    Public t8 As String
    Public t9 As String
    Public t10 As String
    Public t11 As String
    Public t12 As String
    Public t13 As String
End Class
