Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents lbl_add_data_1 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_2 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_3 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_4 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_5 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_6 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_7 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_0 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_1 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_2 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_3 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_4 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents picPhiNonstandard As System.Windows.Forms.PictureBox
	Public WithEvents cmdBatchAnalysis As System.Windows.Forms.Button
	Public WithEvents optBendingFlange_0 As System.Windows.Forms.RadioButton
	Public WithEvents optBendingFlange_1 As System.Windows.Forms.RadioButton
	Public WithEvents fraSingleSymBendingC As System.Windows.Forms.GroupBox
	Public WithEvents lstSteel As System.Windows.Forms.ListBox
    Public WithEvents optUnits_0 As System.Windows.Forms.RadioButton
	Public WithEvents optUnits_1 As System.Windows.Forms.RadioButton
    Public WithEvents optIPmoment_1 As System.Windows.Forms.RadioButton
    Public WithEvents optIPmoment_0 As System.Windows.Forms.RadioButton
	Public WithEvents cmdHydroData As System.Windows.Forms.Button
	Public WithEvents optHydro_1 As System.Windows.Forms.RadioButton
    Public WithEvents optHydro_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraHydrostatic As System.Windows.Forms.GroupBox
	Public WithEvents txtInput_0 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_1 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_2 As System.Windows.Forms.TextBox
    Public WithEvents txtInput_3 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_4 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_5 As System.Windows.Forms.TextBox
	Public WithEvents lstSteelGrade As System.Windows.Forms.ListBox
	Public WithEvents txtInput_7 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_8 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_9 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_10 As System.Windows.Forms.TextBox
	Public WithEvents txtInput_6 As System.Windows.Forms.TextBox
	Public WithEvents txt_Fy As System.Windows.Forms.TextBox
    Public WithEvents cmd_calc_loads As System.Windows.Forms.Button
	Public WithEvents cmdReset As System.Windows.Forms.Button
	Public WithEvents _lblLine_4 As System.Windows.Forms.Label
#End Region 
End Class
