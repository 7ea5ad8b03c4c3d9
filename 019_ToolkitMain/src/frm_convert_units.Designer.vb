Partial Class frm_convert_units
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelpM_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmd_done As System.Windows.Forms.Button
    Public WithEvents opt_L_6 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_5 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_4 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_L_0 As System.Windows.Forms.RadioButton
    Public WithEvents txt_L As System.Windows.Forms.TextBox
    Public WithEvents lbl_i_L_3 As System.Windows.Forms.Label
    Public WithEvents lbl_i_L_2 As System.Windows.Forms.Label
    Public WithEvents lbl_i_L_1 As System.Windows.Forms.Label
    Public WithEvents lbl_i_L_0 As System.Windows.Forms.Label
    Public WithEvents lbl_m_L_2 As System.Windows.Forms.Label
    Public WithEvents lbl_m_L_1 As System.Windows.Forms.Label
    Public WithEvents lbl_m_L_0 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents _tabConvert_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents opt_F_7 As System.Windows.Forms.RadioButton
    Public WithEvents opt_F_6 As System.Windows.Forms.RadioButton
    Public WithEvents opt_F_5 As System.Windows.Forms.RadioButton
    Public WithEvents opt_F_4 As System.Windows.Forms.RadioButton
    Public WithEvents opt_F_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_F_2 As System.Windows.Forms.RadioButton
    Public WithEvents txt_F As System.Windows.Forms.TextBox
    Public WithEvents opt_F_0 As System.Windows.Forms.RadioButton
    Public WithEvents opt_F_1 As System.Windows.Forms.RadioButton
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lbl_m_F_0 As System.Windows.Forms.Label
    Public WithEvents lbl_m_F_1 As System.Windows.Forms.Label
    Public WithEvents lbl_m_F_2 As System.Windows.Forms.Label
    Public WithEvents lbl_m_F_3 As System.Windows.Forms.Label
    Public WithEvents lbl_i_F_0 As System.Windows.Forms.Label
    Public WithEvents lbl_i_F_1 As System.Windows.Forms.Label
    Public WithEvents lbl_i_F_2 As System.Windows.Forms.Label
    Public WithEvents lbl_i_F_3 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents _tabConvert_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents opt_S_8 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_7 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_6 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_5 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_4 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_S_0 As System.Windows.Forms.RadioButton
    Public WithEvents txt_S As System.Windows.Forms.TextBox
    Public WithEvents lbl_i_S_3 As System.Windows.Forms.Label
#End Region
End Class
