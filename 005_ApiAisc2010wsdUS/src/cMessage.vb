' Carries a single message string in one public field.
Option Strict Off
Option Explicit On

Friend Class cMessage
	
	Public Message As String
	
End Class
