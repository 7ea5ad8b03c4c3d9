Partial Class frmJointPunch1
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
    Private mchrGamma As String = "Ɣ"
    Private mchrTheta As String = "Ɵ"
    Private mchrBeta As String = "β"
    Private mchrtau As String = "τ"
    Public WithEvents _mnuFile_3 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintMSWord As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintOutputM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents _mnuHelp_4 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdCalcDetails As System.Windows.Forms.Button
    Public WithEvents txtCalcDetails As System.Windows.Forms.TextBox

    Public WithEvents fraDetails As System.Windows.Forms.GroupBox
    Public WithEvents lbl_IRout_9 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_8 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_7 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_6 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_5 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_4 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_3 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_2 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_1 As System.Windows.Forms.Label
    Public WithEvents lbl_IRout_0 As System.Windows.Forms.Label
    Public WithEvents lbl_sym_2 As System.Windows.Forms.Label
    Public WithEvents lbl_sym_1 As System.Windows.Forms.Label
    Public WithEvents lbl_sym_0 As System.Windows.Forms.Label
    Public WithEvents lbl_IR_3 As System.Windows.Forms.Label
    Public WithEvents lbl_IR_2 As System.Windows.Forms.Label
    Public WithEvents lbl_IR_1 As System.Windows.Forms.Label
    Public WithEvents lbl_IR_0 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_3 As System.Windows.Forms.Label
    Public WithEvents lbl_cap_3 As System.Windows.Forms.Label
    Public WithEvents lbl_cap_2 As System.Windows.Forms.Label
    Public WithEvents lbl_cap_1 As System.Windows.Forms.Label
    Public WithEvents Lbl_q_5 As System.Windows.Forms.Label
    Public WithEvents Lbl_q_3 As System.Windows.Forms.Label
    Public WithEvents Lbl_q_2 As System.Windows.Forms.Label
    Public WithEvents Lbl_q_1 As System.Windows.Forms.Label
    Public WithEvents Lbl_q_0 As System.Windows.Forms.Label
    Public WithEvents _Lbl_q_h_1 As System.Windows.Forms.Label
    Public WithEvents _Lbl_q_h_0 As System.Windows.Forms.Label
    Public WithEvents lbl_chord_A As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_2 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_1 As System.Windows.Forms.Label

    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents lblPass_Fail_0 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents _Label29_0 As System.Windows.Forms.Label
    Public WithEvents _lblGeneral_8 As System.Windows.Forms.Label
    Public WithEvents _Label29_1 As System.Windows.Forms.Label
    Public WithEvents Lbl_q_6 As System.Windows.Forms.Label
    Public WithEvents Lbl_q_7 As System.Windows.Forms.Label
    Public WithEvents lbl_cap_0 As System.Windows.Forms.Label
    Public WithEvents img_gamma As System.Windows.Forms.PictureBox
    Public WithEvents img_beta As System.Windows.Forms.PictureBox
    Public WithEvents img_tor As System.Windows.Forms.PictureBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents _lbl_Muj_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_Muj_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_Muj_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_4 As System.Windows.Forms.Label
    Public WithEvents _lbl_Puj_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_Puj_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_Puj_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_3 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_stresses_0 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
#End Region
End Class
