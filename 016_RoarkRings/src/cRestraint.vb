''' <summary>
''' Support record for one ring node. It holds the node ID and restraint code, its Theta and
''' Condition values behind plain properties, and reaction fields FX, FY and MZ.
''' </summary>
Public Class cRestraint
    Private mTheta As Integer
    Private mCondition As String
    Public NodeID As Int16
    Public Restraint As Integer
    Public Reaction_FX As Double
    Public Reaction_FY As Double
    Public Reaction_MZ As Double

    Public Property Theta() As Integer
        Get
            Return mTheta
        End Get
        Set(ByVal value As Integer)
            mTheta = value
        End Set
    End Property

    Public Property Condition() As String
        Get
            Return mCondition
        End Get
        Set(ByVal value As String)
            mCondition = value
        End Set
    End Property

End Class
