Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents optRT_F1_3 As System.Windows.Forms.RadioButton
	Public WithEvents optRT_C_F1_1 As System.Windows.Forms.RadioButton
	Public WithEvents fraRT As System.Windows.Forms.GroupBox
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
	Public WithEvents _lblLine_3 As System.Windows.Forms.Label
	Public WithEvents _lblLine_2 As System.Windows.Forms.Label
	Public WithEvents _lblLine_1 As System.Windows.Forms.Label
	Public WithEvents lblLine_0 As System.Windows.Forms.Label
    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_3 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_1 As System.Windows.Forms.PictureBox
    Public WithEvents imgShape_0 As System.Windows.Forms.PictureBox
	Public WithEvents lblGen_1 As System.Windows.Forms.Label
    Public WithEvents _lblGen_3 As System.Windows.Forms.Label
    Public WithEvents _lblGen_4 As System.Windows.Forms.Label
    Public WithEvents _lblGen_5 As System.Windows.Forms.Label
    Public WithEvents _lblGen_6 As System.Windows.Forms.Label
    Public WithEvents _lblGen_7 As System.Windows.Forms.Label
    Public WithEvents _lblGen_8 As System.Windows.Forms.Label
    Public WithEvents _lblGen_9 As System.Windows.Forms.Label
    Public WithEvents _lblGen_10 As System.Windows.Forms.Label
    Public WithEvents _lblGen_12 As System.Windows.Forms.Label
    Public WithEvents _lblGen_13 As System.Windows.Forms.Label
    Public WithEvents _lblGen_15 As System.Windows.Forms.Label
    Public WithEvents _lblGen_16 As System.Windows.Forms.Label
    Public WithEvents _lblGen_14 As System.Windows.Forms.Label
    Public WithEvents _lblGen_17 As System.Windows.Forms.Label
    Public WithEvents _lblGen_11 As System.Windows.Forms.Label
    Public WithEvents lbl_set_Fy As System.Windows.Forms.Label
    Public WithEvents _lblGen_2 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
#End Region 
End Class
