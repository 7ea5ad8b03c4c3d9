Option Strict Off
Option Explicit On

''' <summary>
''' Wave theory keys as cWaveData.WaveTheoryKey gives them: 1 Airy, 2 Stokes fifth order.
''' </summary>
Module ModWaveAnal

    Public Enum enumWaveTheory
        Airy = 1
        StokesFifth = 2
    End Enum

End Module

Public Enum eWaveTheoryIDs
    Airy = 1
    Stokes_5 = 2
End Enum
