Friend Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents _lblLine_3 As System.Windows.Forms.Label
	Public WithEvents _lblLine_2 As System.Windows.Forms.Label
	Public WithEvents _lblLine_1 As System.Windows.Forms.Label
	Public WithEvents _lblLine_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents imgShape_2 As System.Windows.Forms.PictureBox
	Public WithEvents imgShape_3 As System.Windows.Forms.PictureBox
	Public WithEvents imgShape_1 As System.Windows.Forms.PictureBox
	Public WithEvents imgShape_0 As System.Windows.Forms.PictureBox
	Public WithEvents lblGen_1 As System.Windows.Forms.Label
	Public WithEvents lblGen_3 As System.Windows.Forms.Label
	Public WithEvents lblGen_4 As System.Windows.Forms.Label
	Public WithEvents lblCmx As System.Windows.Forms.Label
	Public WithEvents lblCmy As System.Windows.Forms.Label
	Public WithEvents lblGen_7 As System.Windows.Forms.Label
	Public WithEvents lblGen_8 As System.Windows.Forms.Label
	Public WithEvents lblGen_9 As System.Windows.Forms.Label
	Public WithEvents lblGen_10 As System.Windows.Forms.Label
	Public WithEvents lblGen_12 As System.Windows.Forms.Label
	Public WithEvents lblGen_13 As System.Windows.Forms.Label
	Public WithEvents lblGen_15 As System.Windows.Forms.Label
	Public WithEvents lblGen_16 As System.Windows.Forms.Label
	Public WithEvents lblGen_14 As System.Windows.Forms.Label
	Public WithEvents lblGen_17 As System.Windows.Forms.Label
	Public WithEvents lblGen_11 As System.Windows.Forms.Label
	Public WithEvents lbl_set_Fy As System.Windows.Forms.Label
	Public WithEvents lblGen_2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
#End Region 
End Class
