' Pairs a numeric value with a text description, each stored and returned unchanged through a
' read-write property.
Namespace AISC_360_22
Public Class cLimitStatePair
    Private mVal As Double
    Private mDescription As String
    Public Property Value As Double
        Get
            Return mVal
        End Get
        Set(value As Double)
            mVal = value
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing until a description is assigned.
    ''' </summary>
    Public Property Description As String
        Get
            Return mDescription
        End Get
        Set(value As String)
            mDescription = value
        End Set
    End Property
End Class
End Namespace
