Option Strict Off
Option Explicit On

''' <summary>
''' Von Mises stresses round the ring from the current results.
''' </summary>
Public Class frm_vonmises
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtStresses As System.Windows.Forms.TextBox
    Friend WithEvents cmdDone As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        txtStresses = New TextBox With {.Location = New Point(10, 10), .Size = New Size(380, 400), .Multiline = True, .ScrollBars = ScrollBars.Vertical, .ReadOnly = True, .Font = New Font("Courier New", 8.25!)}
        cmdDone = New Button With {.Location = New Point(300, 420), .Size = New Size(90, 26), .Text = "Done"}
        Me.Controls.Add(txtStresses)
        Me.Controls.Add(cmdDone)
        Me.ClientSize = New Size(400, 455)
        Me.Text = "Von Mises stresses"
    End Sub

    Private Sub frm_vonmises_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtStresses.Text = ROARK1.VonMisesStresses()
    End Sub

    Private Sub frm_vonmises_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtStresses.Text = ROARK1.VonMisesStresses()
    End Sub

    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        Me.Close()
    End Sub

End Class
