' Holds one public text field, Message, and has no other members.
Option Explicit On
Public Class cMessageJoint
	Public Message As String
End Class
