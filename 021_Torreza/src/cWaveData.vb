''' <summary>
''' Holds wave input values, derived wave results, crest kinematics, a warning text and a surface
''' profile collection as public fields. It also keeps a wave theory name that sets a numeric key.
''' Only the WaveTheory setter computes anything.
''' </summary>
Public Class cWaveData

    Public WaveHeight As Double
    Public WavePeriod As Double
    Public WavePeriodUsed As Double
    Public StillWaterDepth As Double
    Public CrestXcoord As Double
    Public SeaBedYcoord As Double
    Public VelocityEnhancementHoriz As Double

    Public WaveLength As Double
    Public Celerity As Double
    Public K_D As Double
    Public Lambda As Double
    Public CrestHeight As Double


    Public Slope As Double        'Surface slope

    '*** for Undertow [NA]
    Public UvelCrest As Double
    Public VvelCrest As Double
    Public UdotCrest As Double
    Public VdotCrest As Double

    Public WarningMessage As String

    Private mWaveTheory As String
    Public Property WaveTheory() As String
        Get
            Return mWaveTheory
        End Get
        Set(ByVal value As String)
            mWaveTheory = value
            ' "Airy" gives key 1, "Stokes 5th" gives 2, and any other text, including Nothing,
            ' gives 0.
            If value = "Airy" Then
                mWaveTheoryKey = 1
            ElseIf value = "Stokes 5th" Then
                mWaveTheoryKey = 2
            Else
                mWaveTheoryKey = 0 'Couldn't figure out the wave theory to select
            End If

        End Set
    End Property

    ''' <summary>
    ''' The key stays 0 until WaveTheory is set.
    ''' </summary>
    Private mWaveTheoryKey As Integer = 0
    Public ReadOnly Property WaveTheoryKey() As Integer
        Get
            Return mWaveTheoryKey
        End Get
    End Property

    ''' <summary>
    ''' Each instance gets its own empty Visual Basic Collection, whose items are indexed from 1.
    ''' </summary>
    Public SurfaceProfile As New Collection

End Class
