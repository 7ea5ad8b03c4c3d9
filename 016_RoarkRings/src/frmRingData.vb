' Closes the ring data form when its Done menu item is clicked.
Option Strict Off
Option Explicit On

Public Class frmRingData

    Public Sub mnuDone_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDone.Click
        Me.Close()
    End Sub

End Class
