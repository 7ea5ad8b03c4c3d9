Namespace AISC_360_22
Partial Class frmSpanAnalysis
	Inherits System.Windows.Forms.Form

	Public WithEvents picUDL As System.Windows.Forms.PictureBox
	Public WithEvents picMoment As System.Windows.Forms.PictureBox
	Public WithEvents picTrap As System.Windows.Forms.PictureBox
	Public WithEvents picPoint As System.Windows.Forms.PictureBox
	Public WithEvents frame_load As System.Windows.Forms.GroupBox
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
	Public WithEvents cmdAddLoad As System.Windows.Forms.Button
	Friend WithEvents tabSpanLoads As TabControl
	Friend WithEvents TabPage1 As TabPage
	Friend WithEvents TabPage2 As TabPage
	Friend WithEvents lblLine1 As Label
	Friend WithEvents TabPage3 As TabPage
	Friend WithEvents TabPage4 As TabPage
	Friend WithEvents TabPage5 As TabPage
	Friend WithEvents dgvSpan3 As DataGridView
	Friend WithEvents dgvSpan4 As DataGridView
	Friend WithEvents dgvSpan5 As DataGridView
	Friend WithEvents Label1 As Label
	Friend WithEvents cboSpans As ComboBox
	Friend WithEvents dgvSpan1 As DataGridView
	Friend WithEvents dgvSpan2 As DataGridView
	Friend WithEvents MenuStrip1 As MenuStrip
	Friend WithEvents mnuFileM As ToolStripMenuItem
	Friend WithEvents lblSpanLengths As Label
	Friend WithEvents txtSpanL1 As TextBox
	Friend WithEvents txtSpanL2 As TextBox
	Friend WithEvents txtSpanL3 As TextBox
	Friend WithEvents txtSpanL4 As TextBox
	Friend WithEvents txtSpanL5 As TextBox
	Friend WithEvents lblError As Label
	Friend WithEvents lblspanL1 As Label
	Friend WithEvents lblSpanL5 As Label
	Friend WithEvents lblSpanL4 As Label
	Friend WithEvents lblSpanL3 As Label
	Friend WithEvents lblSpanL2 As Label
	Friend WithEvents cmdShape_reverse As Button
	Friend WithEvents cmdShape_All As Button
	Friend WithEvents cmdShape_CHS As Button
	Friend WithEvents cmdShape_RHS As Button
	Friend WithEvents cmdShape_C As Button
	Friend WithEvents cmdShape_I As Button
	Public WithEvents cboSectionFile As ComboBox
	Friend WithEvents cboSections As ComboBox
	Friend WithEvents dlgOpen As OpenFileDialog
	Friend WithEvents chkSectionAll As CheckBox
	Friend WithEvents chkSection1 As CheckBox
	Friend WithEvents chkSection2 As CheckBox
	Friend WithEvents chkSection3 As CheckBox
	Friend WithEvents chkSection4 As CheckBox
	Friend WithEvents chkSection5 As CheckBox
End Class
End Namespace
