Partial Class frmOmniMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        mClient = Nothing
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLegalDisclaimer As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuValidation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCheckupdatesM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDirectories As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdAOptions_6 As System.Windows.Forms.Button
    Public WithEvents cmdAOptions_5 As System.Windows.Forms.Button
    Public WithEvents cmdAOptions_4 As System.Windows.Forms.Button
    Public WithEvents cmdAOptions_0 As System.Windows.Forms.Button
    Public WithEvents cmdAOptions_3 As System.Windows.Forms.Button
    Public WithEvents cmdAOptions_1 As System.Windows.Forms.Button
    Public WithEvents cmdAOptions_2 As System.Windows.Forms.Button
    Public WithEvents lblAoption_6 As System.Windows.Forms.Label
    Public WithEvents lblAoption_5 As System.Windows.Forms.Label
    Public WithEvents lblAoption_4 As System.Windows.Forms.Label
    Public WithEvents lblAoption_1 As System.Windows.Forms.Label
    Public WithEvents lblAoption_3 As System.Windows.Forms.Label
    Public WithEvents lblAoption_0 As System.Windows.Forms.Label
    Public WithEvents lblAoption_2 As System.Windows.Forms.Label
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdBoption_4 As System.Windows.Forms.Button
    Public WithEvents cmdBoption_0 As System.Windows.Forms.Button
    Public WithEvents cmdBoption_1 As System.Windows.Forms.Button
    Public WithEvents cmdBoption_2 As System.Windows.Forms.Button
    Public WithEvents cmdBoption_3 As System.Windows.Forms.Button
    Public WithEvents imgBoption_4 As System.Windows.Forms.PictureBox
    Public WithEvents lblBoption_4 As System.Windows.Forms.Label
    Public WithEvents lblBoption_3 As System.Windows.Forms.Label
    Public WithEvents lblBoption_2 As System.Windows.Forms.Label
    Public WithEvents lblBoption_1 As System.Windows.Forms.Label
    Public WithEvents lblBoption_0 As System.Windows.Forms.Label
    Public WithEvents imgBoption_0 As System.Windows.Forms.PictureBox
    Public WithEvents imgBoption_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgBoption_2 As System.Windows.Forms.PictureBox
    Public WithEvents imgBoption_3 As System.Windows.Forms.PictureBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmdCoption_8 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_7 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_6 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_5 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_0 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_1 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_2 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_3 As System.Windows.Forms.Button
    Public WithEvents cmdCoption_4 As System.Windows.Forms.Button
    Public WithEvents lblCoption_8 As System.Windows.Forms.Label
    Public WithEvents lblCoption_7 As System.Windows.Forms.Label
    Public WithEvents lblCoption_6 As System.Windows.Forms.Label
    Public WithEvents lblCoption_5 As System.Windows.Forms.Label
    Public WithEvents lblCoption_4 As System.Windows.Forms.Label
    Public WithEvents lblCoption_3 As System.Windows.Forms.Label
    Public WithEvents lblCoption_2 As System.Windows.Forms.Label
    Public WithEvents lblCoption_1 As System.Windows.Forms.Label
    Public WithEvents lblCoption_0 As System.Windows.Forms.Label
End Class
