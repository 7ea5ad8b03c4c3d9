Partial Friend Class frmApiPunchWSD_2014
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents optUnitsUS As System.Windows.Forms.RadioButton
	Public WithEvents optUnitsSI As System.Windows.Forms.RadioButton
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCalcDetails As System.Windows.Forms.Button
	Public WithEvents lbl_brace_f_0 As System.Windows.Forms.Label
	Public WithEvents lbl_brace_f_1 As System.Windows.Forms.Label
	Public WithEvents lbl_brace_f_2 As System.Windows.Forms.Label
	Public WithEvents lblLine As System.Windows.Forms.Label
	Public WithEvents lbl_stresses_4 As System.Windows.Forms.Label
	Public WithEvents lbl_chord_f_2 As System.Windows.Forms.Label
	Public WithEvents lbl_chord_f_1 As System.Windows.Forms.Label
	Public WithEvents lbl_chord_f_0 As System.Windows.Forms.Label
	Public WithEvents lbl_stresses_3 As System.Windows.Forms.Label
	Public WithEvents lbl_stresses_2 As System.Windows.Forms.Label
	Public WithEvents lbl_stresses_1 As System.Windows.Forms.Label
	Public WithEvents lbl_stresses_0 As System.Windows.Forms.Label
	Public WithEvents fraStresses As System.Windows.Forms.GroupBox
	Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_6 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_10 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_11 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_12 As System.Windows.Forms.TextBox
	Public WithEvents lblUnits_2 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents lblLoads_0 As System.Windows.Forms.Label
	Public WithEvents lblLoads_1 As System.Windows.Forms.Label
	Public WithEvents lblLoads_2 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents lblLoads_3 As System.Windows.Forms.Label
	Public WithEvents lblLoads_4 As System.Windows.Forms.Label
	Public WithEvents lblLoads_5 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_8 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_9 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_16 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_15 As System.Windows.Forms.TextBox
#End Region 
End Class
