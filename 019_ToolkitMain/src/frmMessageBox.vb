''' <summary>
''' Message shown when the check for updates cannot reach the versions file: the message text in
''' lblMessage1 and the link to the updates page below it.
''' </summary>
Public Class frmMessageBox

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start(LinkLabel1.Text)
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
