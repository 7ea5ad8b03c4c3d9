''' <summary>
''' One load on a span. Dist_a and Dist_b are shifted by the span's StartOffset before the stiffness
''' analysis runs.
''' </summary>
Public Class cBeamLoad

    Public Index As Integer
    Public Description As String
    Public IsSelfWeight As Boolean
    Public Key As Int16
    Public PointValue As Double
    Public UDL1 As Double
    Public UDL2 As Double
    Public Dist_a As Double
    Public Dist_b As Double

End Class
