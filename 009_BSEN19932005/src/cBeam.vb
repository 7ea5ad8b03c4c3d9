''***************************************************************
''* BEAM ANALYSIS
''***************************************************************
Public Class cBeam
    Public ID As Short
    Public Notes As String
    Public Description As String

    Public Ibend As Double
    Public Ax As Double
    Public Span As Double
    ''' <summary>
    ''' A VB Collection is 1-based and untyped, so items read back from it come out as Object and
    ''' must be cast before their fields are used.
    ''' </summary>
    Public cLoads As Collection
    Public StartOffset As Double
    ' results not stored in project file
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
    ' The values of Key: 1 point load, 2 moment, 3 uniform load, 4 trapezoidal load.
    Public Enum enumBeamLoadType As Short
        ''' <summary>
        ''' Numbering starts at 1, so a Key left at its default of 0 matches no load type.
        ''' </summary>
        PointA = 1
        MomentA = 2
        UDL = 3
        TrapezoidalLoad = 4
    End Enum
    Public Index As Integer
    Public Description As String
    Public IsSelfWeight As Boolean
    ''' <summary>
    ''' Short matches the enum's underlying type, so any enumBeamLoadType value fits here unchanged.
    ''' </summary>
    Public Key As Short
    Public PointValue As Double
    Public UDL1 As Double
    Public UDL2 As Double
    Public Dist_a As Double
    Public Dist_b As Double
End Class
