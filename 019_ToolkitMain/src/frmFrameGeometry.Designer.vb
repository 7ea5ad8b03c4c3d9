Partial Class frmFrameGeometry
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code"
    Public Sub New()
        MyBase.New()
        mPrintNodes = New Integer(4) {}
        IsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        IsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnufile_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmd_file_enter As System.Windows.Forms.Button
    Public WithEvents txt_u_node_3 As System.Windows.Forms.TextBox
    Public WithEvents txt_u_node_2 As System.Windows.Forms.TextBox
    Public WithEvents txt_u_node_1 As System.Windows.Forms.TextBox
    Public WithEvents txt_u_node_0 As System.Windows.Forms.TextBox
    Public WithEvents lbl_u_nodes As System.Windows.Forms.Label
    Public WithEvents fraNodes As System.Windows.Forms.GroupBox
    Public WithEvents optDirect As System.Windows.Forms.RadioButton
    Public WithEvents optFile As System.Windows.Forms.RadioButton
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents optMillimetres As System.Windows.Forms.RadioButton
    Public WithEvents optMetres As System.Windows.Forms.RadioButton
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents txt_input_10 As System.Windows.Forms.TextBox
    Public WithEvents cmd_view_1 As System.Windows.Forms.Button
    Public WithEvents cmd_view_0 As System.Windows.Forms.Button
    Public WithEvents cmd_nodes As System.Windows.Forms.Button
    Public WithEvents pic_plot As System.Windows.Forms.PictureBox
    Public WithEvents txt_node_9 As System.Windows.Forms.TextBox
    Public WithEvents txt_node_10 As System.Windows.Forms.TextBox
    Public WithEvents txt_node_11 As System.Windows.Forms.TextBox
    Public WithEvents txt_node_8 As System.Windows.Forms.TextBox
    Public WithEvents txt_node_7 As System.Windows.Forms.TextBox
    Public WithEvents txt_node_6 As System.Windows.Forms.TextBox
    Public WithEvents txt_node_5 As System.Windows.Forms.TextBox
    Public WithEvents txt_node_4 As System.Windows.Forms.TextBox
#End Region
End Class
