Option Strict Off
Option Explicit On

''' <summary>
''' The API RP2A-LRFD load factors the loading screen shows and the loads apply:
''' FactorD1 on dead loads (self weight, buoyancy), FactorW on wave and current loads.
''' </summary>
Friend Class cApiLrfdLoadFactors

    Public Property FactorD1 As Double
    Public Property FactorW As Double

End Class
