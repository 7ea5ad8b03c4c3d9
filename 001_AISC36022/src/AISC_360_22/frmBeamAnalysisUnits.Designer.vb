Namespace AISC_360_22
Partial Friend Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        mchrDelta = "Δ"
        mcLoads = New Collection()
        mcLoadsAnalysis = New Collection()
        mAddSelfWeight = False
        IsInitialising = True

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        IsInitialising = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBMplot_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBMplot_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBMplotM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCalculator As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBeamIntegrals As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrinter As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu_exit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents chkSelfWeight As System.Windows.Forms.CheckBox
    Public WithEvents cmd_moment_x As System.Windows.Forms.Button
    Public WithEvents cmd_shear As System.Windows.Forms.Button
    Public WithEvents pic_cursor As System.Windows.Forms.PictureBox
    Public WithEvents cmd_clear_loads As System.Windows.Forms.Button
    Public WithEvents cmd_add_load As System.Windows.Forms.Button
    Public WithEvents pic_BMD As System.Windows.Forms.PictureBox
    Public WithEvents hsc_cursor As System.Windows.Forms.HScrollBar
    Public WithEvents pic_SFD As System.Windows.Forms.PictureBox
    Public WithEvents pic_comb As System.Windows.Forms.PictureBox
    Public WithEvents opt_ec_end_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_end_0 As System.Windows.Forms.RadioButton
    Public WithEvents frame_ec_end As System.Windows.Forms.GroupBox
    Public WithEvents opt_ec_start_3 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_2 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_1 As System.Windows.Forms.RadioButton
    Public WithEvents opt_ec_start_0 As System.Windows.Forms.RadioButton
    Public WithEvents frame_ec_start As System.Windows.Forms.GroupBox
    Public WithEvents txt_span As System.Windows.Forms.TextBox
    Public WithEvents txt_load_w_0 As System.Windows.Forms.TextBox
    Public WithEvents txt_dist_l_1 As System.Windows.Forms.TextBox
    Public WithEvents txt_dist_l_0 As System.Windows.Forms.TextBox
    Public WithEvents txt_load_w_1 As System.Windows.Forms.TextBox
    Public WithEvents lbl_load_units_2 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_3 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_units_0 As System.Windows.Forms.Label
    Public WithEvents lbl_load_l_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_l_0 As System.Windows.Forms.Label
    Public WithEvents lbl_load_w_1 As System.Windows.Forms.Label
    Public WithEvents lbl_load_w_0 As System.Windows.Forms.Label
    Public WithEvents frame_load As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbl_section As System.Windows.Forms.Label
    Public WithEvents lbl_period As System.Windows.Forms.Label
    Public WithEvents im_ec_end_s As System.Windows.Forms.PictureBox
    Public WithEvents im_ec_st_s As System.Windows.Forms.PictureBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents lbl_rotation As System.Windows.Forms.Label
    Public WithEvents lbl_gen_8 As System.Windows.Forms.Label
    Public WithEvents lbl_deflection As System.Windows.Forms.Label
    Public WithEvents lbl_gen_7 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents lbl_max_moment As System.Windows.Forms.Label
    Public WithEvents lbl_max_shear As System.Windows.Forms.Label
End Class
End Namespace
