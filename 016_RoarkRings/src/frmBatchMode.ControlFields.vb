' Declares the batch-mode form's controls: a tab control with three tab pages holding picture
' boxes, and a private cMruList field. Closing the form always calls General1.EndProgram, so this
' close is routed to program-level handling.
Partial Public Class frmBatchMode
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are WithEvents so handlers elsewhere in the class can bind to them with Handles
    ''' clauses, and Public so other code can reach the controls directly.
    ''' </summary>
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents img_roark11 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark0 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark1 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark6 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark2 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark5 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark3 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark4 As System.Windows.Forms.PictureBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents img_roark12 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark9 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark7 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark8 As System.Windows.Forms.PictureBox
    Public WithEvents img_roark10 As System.Windows.Forms.PictureBox
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox6 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' WithEvents lets this class handle the list's events with Handles clauses; being Private,
    ''' only this class can use it.
    ''' </summary>
    Private WithEvents m_MruList As cMruList

    ''' <summary>
    ''' This runs on every FormClosed, whatever the CloseReason.
    ''' </summary>
    Private Sub frmBatchMode_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        General1.EndProgram()
    End Sub

End Class
