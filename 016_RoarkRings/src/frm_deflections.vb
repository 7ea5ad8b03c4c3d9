''' <summary>
''' Shows the deflections window: on load, ROARK1 fills its grid, and the Done menu item closes it.
''' </summary>
Public Class frm_deflections
	Inherits System.Windows.Forms.Form

    Private Sub frm_deflections_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call ROARK1.LoadDeflectionsGrid()
    End Sub

	Private Sub _mnuDone_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _mnuDone_0.Click
		Me.Close()
	End Sub

End Class
