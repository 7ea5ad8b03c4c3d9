' Copies the self-weight checkbox state into the shared gAddSelfWeight flag each time the box is
' toggled, so other code can read it.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frm2DLoading
	Inherits System.Windows.Forms.Form

    Private Sub chkSelfWeight_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSelfWeight.CheckedChanged
        gAddSelfWeight = chkSelfWeight.Checked
    End Sub


End Class
