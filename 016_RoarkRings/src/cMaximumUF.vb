''' <summary>
''' Pairs a load case label with its MaxUF value.
''' </summary>
Public Class cMaximumUF
    Public Loadcase As String
    Public MaxUF As Double
End Class
