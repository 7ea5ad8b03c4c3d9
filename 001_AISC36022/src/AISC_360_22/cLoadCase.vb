' Plain data holders pairing a Double value with a load-case label.
Namespace AISC_360_22
Public Class cLoadCase
    Public V As Double
    Public LCase As String
End Class
End Namespace
