' Windows form whose only shown handler hides the form when Command1 is clicked.
Option Strict Off
Option Explicit On

Friend Class frmApiPunchLRFD_2
    Inherits System.Windows.Forms.Form
    Private Sub Command1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' Hide only makes the form invisible and does not dispose it, so it can be shown again.
        Me.Hide()
    End Sub

End Class
