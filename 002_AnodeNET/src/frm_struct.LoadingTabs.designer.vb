Partial Class frm_struct
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
	Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents tabLoading As System.Windows.Forms.TabControl
	Public WithEvents TabPagePile As System.Windows.Forms.TabPage
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents txt_pile As System.Windows.Forms.TextBox
    Public WithEvents txt_accel_4 As System.Windows.Forms.TextBox
	Public WithEvents txt_accel_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_accel_0 As System.Windows.Forms.TextBox
	Public WithEvents txt_DAFmin As System.Windows.Forms.TextBox
    Public WithEvents lbl_general_22_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_26_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_25_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_24_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_23_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_12_load As System.Windows.Forms.Label
	Public WithEvents TabPageStorm As System.Windows.Forms.TabPage
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txt_hydro_7 As System.Windows.Forms.TextBox
	Public WithEvents txt_hydro_6 As System.Windows.Forms.TextBox
	Public WithEvents txt_hydro_5 As System.Windows.Forms.TextBox
	Public WithEvents txt_hydro_4 As System.Windows.Forms.TextBox
	Public WithEvents txt_hydro_3 As System.Windows.Forms.TextBox
	Public WithEvents txt_hydro_2 As System.Windows.Forms.TextBox
	Public WithEvents txt_hydro_1 As System.Windows.Forms.TextBox
	Public WithEvents txt_hydro_0 As System.Windows.Forms.TextBox
	Public WithEvents Frame4_1_load As System.Windows.Forms.GroupBox
    Public WithEvents txt_allow_SF As System.Windows.Forms.TextBox
    Public WithEvents txt_chord_A As System.Windows.Forms.TextBox
    Public WithEvents Label4_load As System.Windows.Forms.Label
    Public WithEvents Label5_load As System.Windows.Forms.Label
    Public WithEvents Label10_load As System.Windows.Forms.Label
    Public WithEvents Label2_0_load As System.Windows.Forms.Label
    Public WithEvents Label1_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_10_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_9_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_8_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_3_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_2_load As System.Windows.Forms.Label
    Public WithEvents lbl_general_1_load As System.Windows.Forms.Label
    Public WithEvents TabPageFatigue As System.Windows.Forms.TabPage
    Public WithEvents _Frame5_0 As System.Windows.Forms.GroupBox
    Public WithEvents txt_hydro_8 As System.Windows.Forms.TextBox
    Public WithEvents txt_hydro_9 As System.Windows.Forms.TextBox
#End Region
End Class
