Option Strict Off
Option Explicit On

''' <summary>
''' The start form: runs the licence and set-up steps (ROARK1.Main) and leads to the Roark ring
''' (frm_geometry), the 2D ring analysis (frm_section, then frm_calc_forces) and the batch mode.
''' The load case diagrams in img_roark0..12 and img_2D0..5 are drawn on the printed definitions.
''' </summary>
Public Class frm_Main

    Private mClient As SecureOnCloudClient.SOCClient
    Private mLicenceDataFileName As String

    Public WriteOnly Property Client() As SecureOnCloudClient.SOCClient
        Set(ByVal value As SecureOnCloudClient.SOCClient)
            mClient = value
        End Set
    End Property

    Public WriteOnly Property LicenceDataFileName() As String
        Set(ByVal value As String)
            mLicenceDataFileName = value
        End Set
    End Property

    Private Sub frm_Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ROARK1.Main()
        Me.Text = ROARK1.AppName
    End Sub

    Private Sub cmdRoark_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRoark.Click
        A_2D = False
        frm_geometry.Show()
        Me.Hide()
    End Sub

    Private Sub cmd2D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd2D.Click
        A_2D = True
        ' sizes the node arrays that the section form fills and the analysis form lists
        redim_arrays()
        frm_section.Show()
        Me.Hide()
    End Sub

    Private Sub cmdBatch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBatch.Click
        frmBatchMode.Show()
    End Sub

    Private Sub mnuHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelp.Click
        ShowHelpFile(Me, ROARK1.AppHelpFileName)
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ROARK1.ShowAboutForm()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

End Class
