''' <summary>
''' A plain data holder for one span. It holds the span's section properties, its length, its loads,
''' its start offset along the whole beam, its end node numbers and its results. The form's code
''' fills these fields directly.
''' </summary>
Public Class cBeam

    Public ID As Int16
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
