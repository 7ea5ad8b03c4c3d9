''' <summary>
''' Plain pair of X and Y double coordinates, registered for COM by ProgId.
''' </summary>
<System.Runtime.InteropServices.ProgId("cPoint_NET.cPoint")> Public Class cPoint
	
	Public X As Double
	Public Y As Double
	
End Class
