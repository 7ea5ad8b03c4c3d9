' The basic load types of the batch analysis: the values frmBatchAnalysis sets in
' cBatchAnalysisLoad.LoadKey (1 P, 2 M, 3 U, 4 T) and reads back when it prints the loads.
Public Class cBasicLoad
    Public Enum eLoadKey
        VconcentratedLoad = 1
        Moment = 2
        UniformVLoad = 3
        TrapezoidalVLoad = 4
    End Enum
End Class
