''' <summary>
''' Plain data holders. cBeam describes one span: its section properties and length, its collection
''' of loads, its start and end nodes, and analysis results such as end moments, end shears and
''' deflections. cBeamLoad describes one point or distributed load, placed by the distances Dist_a
''' and Dist_b.
''' </summary>
Public Class cBeam
   Public ID As Short
   Public Notes As String
   Public Description As String
    Public Ibend As Double
    Public Ax As Double
    Public Span As Double
    Public cLoads As Collection
    Public StartOffset As Double
    Public BM_span As Double
    Public BM_span_i As Double
    Public BM_Start As Double
    Public BM_End As Double
    Public StartNode As Integer
    Public EndNode As Integer
    Public StartShear As Double
    Public EndShear As Double
    Public MaxDeflection As Double
    Public MaxAbsDeflection As Double
End Class
Public Class cBeamLoad

    Public Index As Integer
    Public Description As String
    Public IsSelfWeight As Boolean
    Public Key As Short
    Public PointValue As Double
    Public UDL1 As Double
    Public UDL2 As Double
    Public Dist_a As Double
    Public Dist_b As Double

End Class
