Partial Class frmOmniMain
	Inherits System.Windows.Forms.Form

	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents cmdDOption_5 As System.Windows.Forms.Button
	Public WithEvents cmdDOption_3 As System.Windows.Forms.Button
	Public WithEvents cmdDOption_1 As System.Windows.Forms.Button
	Public WithEvents cmdDOption_2 As System.Windows.Forms.Button
	Public WithEvents lblDoption_5 As System.Windows.Forms.Label
	Public WithEvents imgDOption_5 As System.Windows.Forms.PictureBox
	Public WithEvents lblDoption_3 As System.Windows.Forms.Label
	Public WithEvents lblDoption_2 As System.Windows.Forms.Label
	Public WithEvents lblDoption_1 As System.Windows.Forms.Label
	Public WithEvents lblDoption_0 As System.Windows.Forms.Label
	Public WithEvents imgDOption_3 As System.Windows.Forms.PictureBox
	Public WithEvents imgDOption_2 As System.Windows.Forms.PictureBox
	Public WithEvents imgDOption_1 As System.Windows.Forms.PictureBox
	Public WithEvents imgDOption_0 As System.Windows.Forms.PictureBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents cmdFoption_2 As System.Windows.Forms.Button
	Public WithEvents cmdFoption_1 As System.Windows.Forms.Button
	Public WithEvents cmdFoption_0 As System.Windows.Forms.Button
	Public WithEvents lblFoption_2 As System.Windows.Forms.Label
	Public WithEvents imgFoption_2 As System.Windows.Forms.PictureBox
	Public WithEvents lblFoption_1 As System.Windows.Forms.Label
	Public WithEvents imgFoption_1 As System.Windows.Forms.PictureBox
	Public WithEvents imgFoption_0 As System.Windows.Forms.PictureBox
	Public WithEvents lblFoption_0 As System.Windows.Forms.Label
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents cmdGoption_0 As System.Windows.Forms.Button
	Public WithEvents cmdGoption_1 As System.Windows.Forms.Button
	Public WithEvents imgGoption_0 As System.Windows.Forms.PictureBox
	Public WithEvents lblGoption_0 As System.Windows.Forms.Label
	Public WithEvents lblDemos As System.Windows.Forms.Label
	Public WithEvents imgGoption_1 As System.Windows.Forms.PictureBox
	Public WithEvents lblGoption_1 As System.Windows.Forms.Label
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage6 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents lblLicenceWarning As System.Windows.Forms.Label
End Class
