' Plain record of marine growth level, thickness and an applied flag.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Public Class cMarineGrowth
	
	Public Level As Double
	Public Thickness As Double
	Public IsApplied As Boolean
	
End Class
