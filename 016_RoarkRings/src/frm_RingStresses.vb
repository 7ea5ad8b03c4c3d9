' On load the form hands its setup to ROARK1.LoadStressesGrid, and its Done menu item closes it.
Option Strict Off
Option Explicit On

Public Class frm_RingStresses

    Private Sub frm_RingStresses_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Called with no arguments, so the form passes no values to this routine.
        ROARK1.LoadStressesGrid()

    End Sub


    Private Sub mnuDoneClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDone.Click
        Me.Close()

    End Sub
End Class
