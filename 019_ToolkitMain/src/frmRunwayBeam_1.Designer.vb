Partial Class frmRunwayBeam_1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        IsInitializing = True
        InitializeComponent()
        IsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents mnuOpen As ToolStripMenuItem
    Public WithEvents mnuSave As ToolStripMenuItem
    Public WithEvents _mnufile_3 As ToolStripSeparator
    Public WithEvents mnuFileExit As ToolStripMenuItem
    Public WithEvents mnuFileM As ToolStripMenuItem
    Public WithEvents mnuprintM As ToolStripMenuItem
    Public WithEvents mnuExit As ToolStripMenuItem
    Public WithEvents mnuHelp As ToolStripMenuItem
    Public WithEvents _mnuHelp_2 As ToolStripSeparator
    Public WithEvents mnuHelpAbout As ToolStripMenuItem
    Public WithEvents mnuHelpM As ToolStripMenuItem
    Public WithEvents MainMenu1 As MenuStrip
    Public WithEvents chkEndStop As CheckBox
    Public WithEvents _lblLine_2 As Label
    Public WithEvents _lblLine_1 As Label
    Public WithEvents _lblLine_0 As Label
    Public WithEvents lbl_comb_txt As Label
    Public WithEvents lbl_ir_2 As Label
    Public WithEvents lbl_ir_1 As Label
    Public WithEvents lbl_ir_0 As Label
    Public WithEvents lbl_fig_5_6_pass As Label
    Public WithEvents lbl_fig_5_6 As Label
    Public WithEvents lbl_comb_title As Label
    Public WithEvents lbl_Pass_fail_3 As Label
    Public WithEvents lbl_Pass_fail_2 As Label
    Public WithEvents lbl_Pass_fail_1 As Label
    Public WithEvents lbl_Pass_fail_0 As Label
    Public WithEvents lbl_shear_allow As Label
    Public WithEvents _lblGeneral_20 As Label
    Public WithEvents lbl_f2_allow As Label
    Public WithEvents _lblGeneral_19 As Label
    Public WithEvents _lblGeneral_17 As Label
    Public WithEvents _lblGeneral_18 As Label
    Public WithEvents lbl_Pbc As Label
    Public WithEvents lbl_f2_close As Label
    Public WithEvents lbl_f2_text As Label
    Public WithEvents lbl_fvy As Label
    Public WithEvents lbl_f2_rem As Label
    Public WithEvents lbl_f1 As Label
    Public WithEvents lbl_shear As Label
    Public WithEvents _lblGeneral_16 As Label
    Public WithEvents _lblGeneral_15 As Label
    Public WithEvents _lblGeneral_14 As Label
    Public WithEvents lbl_R2 As Label
    Public WithEvents lbl_R1 As Label
    Public WithEvents _lblGeneral_13 As Label
    Public WithEvents _lblGeneral_12 As Label
    Public WithEvents _lblGeneral_11 As Label
    Public WithEvents lbl_l_span As Label
    Public WithEvents lbl_delta As Label
    Public WithEvents _lblGeneral_10 As Label
    Public WithEvents Frame3 As GroupBox
    Public WithEvents txtData As TextBox
    Public WithEvents Combo_sect As ComboBox
    Public WithEvents list2 As ListBox
    Public WithEvents txt_kl As TextBox
    Public WithEvents txt_centres As TextBox
    Public WithEvents optHoist_1 As RadioButton
    Public WithEvents optHoist_0 As RadioButton
    Public WithEvents Frame2 As GroupBox
    Public WithEvents txt_backspan As TextBox
    Public WithEvents optSpan_1 As RadioButton
    Public WithEvents optSpan_0 As RadioButton
    Public WithEvents Frame1 As GroupBox
End Class
