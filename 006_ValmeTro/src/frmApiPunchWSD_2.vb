Option Strict Off
Option Explicit On

''' <summary>
''' The overlapped K joint definitions (API RP2A-WSD 4.3.2) for the l1 and l2 lengths typed on
''' the joint form; the WSD sibling of frmApiPunchLRFD_2.
''' </summary>
Friend Class frmApiPunchWSD_2
    Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        ' Hides instead of closing, so the same form can be shown again.
        Me.Hide()
    End Sub

End Class
