' Exposes five read-only totals, two for wave loads and three for node loads, each returning an
' m-prefixed field of the form, alongside a clear button, three labels and an event-raising list
' field.
Imports Torreza.cGlobals
Imports Torreza.cTorreza
Partial Friend Class frm2DLoading
    Inherits System.Windows.Forms.Form

    Public WithEvents cmdClearNodeLoads As System.Windows.Forms.Button
    Public WithEvents _lblgeneral_0 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_4 As System.Windows.Forms.Label
    Public WithEvents _lblgeneral_2 As System.Windows.Forms.Label

    ''' <summary>
    ''' WithEvents lets this form handle cMruList events with Handles clauses.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' Each getter returns its stored field without recomputing, so a caller sees the value from
    ''' when that field was last assigned.
    ''' </summary>
    Public ReadOnly Property SumWaveFX() As Double
        Get
            SumWaveFX = mSumWaveFX
        End Get
    End Property
    Public ReadOnly Property SumWaveFY() As Double
        Get
            SumWaveFY = mSumWaveFY
        End Get
    End Property
    Public ReadOnly Property SumNodeFX() As Double
        Get
            SumNodeFX = mSumNodeFX
        End Get
    End Property
    Public ReadOnly Property SumNodeFY() As Double
        Get
            SumNodeFY = mSumNodeFY
        End Get
    End Property
    Public ReadOnly Property SumNodeMZ() As Double
        Get
            SumNodeMZ = mSumNodeMZ
        End Get
    End Property
End Class
