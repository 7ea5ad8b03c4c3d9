''' <summary>
''' Holds one pile's input geometry and the results cPileGroup writes back: XCoG and YCoG offsets
''' from the group centroid, static and dynamic loads, and LoadMaxZ and LoadMinZ as static plus or
''' minus dynamic vertical load.
''' </summary>
Class cPileObject
    Public Description As String
    Public Shape As String
    Public Breadth As Double
    Public Area As Double
    Public XCoordinate As Double
    Public YCoordinate As Double
    Public XCoG As Double
    Public YCoG As Double
    Public IxxArea As Double
    Public IyyArea As Double
    Public IzzArea As Double

    Public StiffnessVertical As Double
    Public StiffnessHorizontal As Double
    Public LoadStaticZ As Double
    Public LoadX As Double
    Public LoadY As Double
    Public LoadZ As Double
    Public LoadMaxZ As Double
    Public LoadMinZ As Double
End Class
