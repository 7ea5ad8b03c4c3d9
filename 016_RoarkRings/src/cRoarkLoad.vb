''' <summary>
''' Groups seven public Double load fields, each zero until set, without methods or validation.
''' </summary>
Friend Class cRoarkLoad

    Public LoadNumber As Double
    Public LoadCase As Double
    Public LoadValue As Double
    Public LoadDirection As Double
    Public Theta As Double
    Public Phi As Double
    Public Phase As Double

End Class
