Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents txtForcingLoads_6 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_0 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_1 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_2 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_3 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_4 As System.Windows.Forms.TextBox
	Public WithEvents txtForcingLoads_5 As System.Windows.Forms.TextBox
	Public WithEvents txtforcingFreq_0 As System.Windows.Forms.TextBox
	Public WithEvents txtforcingFreq_1 As System.Windows.Forms.TextBox
	Public WithEvents txtforcingFreq_2 As System.Windows.Forms.TextBox
	Public WithEvents txtforcingFreq_3 As System.Windows.Forms.TextBox
	Public WithEvents txtforcingFreq_4 As System.Windows.Forms.TextBox
	Public WithEvents txtforcingFreq_5 As System.Windows.Forms.TextBox
	Public WithEvents _lblDynHeader_9 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_8 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_11 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_10 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_7 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_6 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_5 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_4 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_3 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_2 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_0 As System.Windows.Forms.Label
	Public WithEvents _lblDynHeader_1 As System.Windows.Forms.Label
	Public WithEvents fraDynamic As System.Windows.Forms.Panel
	Public WithEvents cmdDataPoint_3 As System.Windows.Forms.Button
	Public WithEvents cmdDataPoint_1 As System.Windows.Forms.Button
	Public WithEvents cmdDataPoint_0 As System.Windows.Forms.Button
	Public WithEvents _lblDynHeader_12 As System.Windows.Forms.Label
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents _Label21_1 As System.Windows.Forms.Label
	Public WithEvents _lblDynamic_4 As System.Windows.Forms.Label
	Public WithEvents _lblDynamic_3 As System.Windows.Forms.Label
	Public WithEvents _lblDynamic_2 As System.Windows.Forms.Label
	Public WithEvents _lblDynamic_1 As System.Windows.Forms.Label
	Public WithEvents _Label20_0 As System.Windows.Forms.Label
	Public WithEvents _lblDynamic_0 As System.Windows.Forms.Label
	Public WithEvents _tabMain_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents cmdUnitsHelp_2 As System.Windows.Forms.Button
	Public WithEvents cmdSlabModelPlot As System.Windows.Forms.Button
	Public WithEvents picSlabPlot As System.Windows.Forms.PictureBox
	Public WithEvents optSlabDims_1 As System.Windows.Forms.RadioButton
	Public WithEvents optSlabDims_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraSlabDimensions As System.Windows.Forms.GroupBox
	Public WithEvents cmdSlabPlot As System.Windows.Forms.Button
#End Region
End Class
