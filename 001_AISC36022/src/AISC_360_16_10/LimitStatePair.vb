' Holds a numeric value together with a text description, both publicly writable.
Namespace AISC_360_16_10
    Friend Class LimitStatePair
        Public Value As Double
        Public Description As String
    End Class
End Namespace
