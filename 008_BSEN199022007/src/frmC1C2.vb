' Opens the address shown in lblURL through the shell when the label is pressed. On load, it fills
' lblC2 with guidance on the sign of C2 for the loading point location.
Option Strict Off
Option Explicit On
Friend Class frmC1C2
	Inherits System.Windows.Forms.Form
		
	Private Sub lblURL_MouseDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblURL.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		
        ' A null verb makes the shell use the default action for lblURL.Text, in a normally shown
        ' window.
        Call General1.ShellExecute(0, vbNullString, lblURL.Text, vbNullString, vbNullString, SW_SHOWNORMAL)
	End Sub
	
	
	Private Sub frmC1C2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Dim s As String
        
        s = "To account for loading point location (in Toolkit) set C2 as;" & vbCrLf
        s = s & "   +ve for destabilising load" & vbCrLf
        s = s & "   zero for load at shear centre of section" & vbCrLf
        s = s & "   -ve for stabilising load" & vbCrLf

        lblC2.Text = s
		
		
	End Sub
	
End Class
