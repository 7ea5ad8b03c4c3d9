''' <summary>
''' This is a plain field record, and nothing here checks or relates the values.
''' </summary>
Public Class cBeamLoad

    Public Index As Integer
    Public Description As String

    'Sample self weight for rampload
    Public IsSelfWeight As Boolean

    'Sample load point and uniform data
    Public Key As Short
    Public PointValue As Double
    Public UDL1 As Double
    Public UDL2 As Double

    'Sample load point and uniform data
    Public Dist_a As Double
    Public Dist_b As Double

End Class
