' Resizes the list box to follow the form's height whenever the form resizes.
Partial Friend Class frmWgText

	Private Sub frmWgText_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Below 50 the list takes 90%, so a height of 40 gives 36.
		If Me.Height < 50 Then
			listText.Height = CInt(0.9 * Me.Height)
		Else
			listText.Height = Me.Height - 50
		End If
	End Sub
	
End Class
