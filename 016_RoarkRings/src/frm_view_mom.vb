''' <summary>
''' Form that calls ROARK1.LoadMomentsGrid when first loaded and hides itself when Done is chosen.
''' </summary>
Public Class frm_view_mom
    Inherits System.Windows.Forms.Form

    Private Sub frm_view_mom_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ROARK1.LoadMomentsGrid()


    End Sub

    Private Sub mnuDone_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDone.Click
        ' Hiding leaves the instance undisposed, so showing it again reuses it without rerunning
        ' Load.
        Me.Hide()
    End Sub
End Class
