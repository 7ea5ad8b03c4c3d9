''' <summary>
''' Theta and Phase are whole degrees. The batch form loads the arc from Theta + Phase over 360 - 2
''' * Theta degrees, so Theta 30 and Phase 0 give 30 to 330.
''' </summary>
Public Class cLoadCase
    Private mTitle As String
    Private mLoadCase As Integer
    Private mW As Double
    Private mTheta As Integer
    Private mThetaRad As Double
    Private mPhi As Integer
    Private mPhase As Integer

    Public Property Title() As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
        End Set
    End Property

    Public Property LoadCase() As Integer
        Get
            Return mLoadCase
        End Get
        Set(ByVal value As Integer)
            mLoadCase = value
        End Set
    End Property

    Public Property Load_W() As Double
        Get
            Return mW
        End Get
        Set(ByVal value As Double)
            mW = value
        End Set
    End Property

    Public Property Theta() As Integer
        Get
            Return mTheta
        End Get
        Set(ByVal value As Integer)
            ' Stored as given with no range check, so zero, negative or over-360 values pass
            ' straight through to ThetaRad.
            mTheta = value
        End Set
    End Property

    Public ReadOnly Property ThetaRad() As Double
        Get
            ' Computed on each read from the current Theta rather than cached, so it always
            ' follows later Theta changes; mTheta is widened to Double before the multiply, so
            ' Theta 30 gives 30 * pi / 180, about 0.5236 radians.
            Return mTheta * Math.PI / 180
        End Get
    End Property

    Public Property Phi() As Integer
        Get
            Return mPhi
        End Get
        Set(ByVal value As Integer)
            mPhi = value
        End Set
    End Property

    Public Property Phase() As Integer
        Get
            Return mPhase
        End Get
        Set(ByVal value As Integer)
            ' Not wrapped to 0-359 here; Theta 30 with Phase 350 gives a start of 380 degrees.
            mPhase = value
        End Set
    End Property

End Class
