' Plain record of current level, velocity values and an applied flag.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Public Class cCurrentData
	
	Public Level As Double
	Public Velocity As Double
	Public Vel_X_blockage As Double
	Public IsApplied As Boolean
	
End Class
