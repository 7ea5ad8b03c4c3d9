''' <summary>
''' Point load record: node number, numeric direction code and magnitude.
''' </summary>
Public Class cNodeLoad
    Public Node As Integer
    Public LoadDirection As Integer
    Public LoadMagnitude As Double
End Class
