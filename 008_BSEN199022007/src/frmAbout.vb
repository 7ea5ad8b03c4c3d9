' About dialog: clicking the link label hands the label's own text to the Windows shell, and the
' Done button closes the form.
Option Strict Off
Option Explicit On

Friend Class frmAbout
	Inherits System.Windows.Forms.Form
	
	Private Declare Function ShellExecute Lib "shell32.dll"  Alias "ShellExecuteA"(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
	
	Private Sub lblURL_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblURL.MouseDown
		'   Open web page using hyperlink
		ShellExecute(0, vbNullString, lblURL.Text, vbNullString, vbNullString, 1)
	End Sub
	
	Private Sub cmdDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDone.Click
		Me.Close()
	End Sub
	
	Private Sub lblURL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblURL.Click
		
	End Sub
End Class
