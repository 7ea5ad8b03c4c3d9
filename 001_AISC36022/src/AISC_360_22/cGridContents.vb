' Bundles thirteen public string fields, t1 to t13, which callers set and read directly as one
' object.
Namespace AISC_360_22
Public Class cGridContents
    'used for convenience to pass values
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
End Namespace
