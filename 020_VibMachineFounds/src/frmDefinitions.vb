' Declares a Windows Forms form whose Load event handler runs no code.
Option Strict Off
Option Explicit On
Friend Class frmDefinitions
	Inherits System.Windows.Forms.Form
	Private Sub frmDefinitions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


    End Sub

End Class
