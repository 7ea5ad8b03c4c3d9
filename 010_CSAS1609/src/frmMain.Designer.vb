Partial Class frmMain
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		mSelectedShape = "ALL"
		mReverseOrder = False
		IsInitialising = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitialising = False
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
	Public WithEvents mnuMRUbar As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnufileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuprintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnu_calc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp_2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents lbl_Pyz_dat As System.Windows.Forms.Label
	Public WithEvents lbl_Pyz As System.Windows.Forms.Label
	Public WithEvents lblGeneral_31 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_27 As System.Windows.Forms.Label
	Public WithEvents lbl_Tr_dat As System.Windows.Forms.Label
	Public WithEvents lbl_Tr As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_8 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_0 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_1 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_2 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_3 As System.Windows.Forms.Label
	Public WithEvents lblMemberStresses_4 As System.Windows.Forms.Label
	Public WithEvents lblCapacities As System.Windows.Forms.Label
	Public WithEvents lbl_Px As System.Windows.Forms.Label
	Public WithEvents lbl_Py As System.Windows.Forms.Label
	Public WithEvents lbl_My As System.Windows.Forms.Label
	Public WithEvents lbl_Pv As System.Windows.Forms.Label
	Public WithEvents lbl_Px_dat As System.Windows.Forms.Label
	Public WithEvents lbl_Py_dat As System.Windows.Forms.Label
	Public WithEvents lbl_Mx_dat As System.Windows.Forms.Label
	Public WithEvents lbl_My_dat As System.Windows.Forms.Label
	Public WithEvents lbl_Pv_dat As System.Windows.Forms.Label
	Public WithEvents lbl_Pz As System.Windows.Forms.Label
	Public WithEvents lbl_Pz_dat As System.Windows.Forms.Label
	Public WithEvents lblGeneral_24 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_25 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_26 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_28 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_29 As System.Windows.Forms.Label
	Public WithEvents lblGeneral_30 As System.Windows.Forms.Label
	Public WithEvents Label57 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_1 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_2 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_3 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_4 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_5 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_6 As System.Windows.Forms.Label
	Public WithEvents lbl_add_data_7 As System.Windows.Forms.Label
	Public WithEvents lbl_Mx As System.Windows.Forms.Label
	Public WithEvents lbl_axial_SL As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents lstErrors As System.Windows.Forms.ListBox
	Public WithEvents lstWarnings As System.Windows.Forms.ListBox
	Public WithEvents lbl_lstErrors As System.Windows.Forms.Label
	Public WithEvents Lbl_LstWarnings As System.Windows.Forms.Label
	Public WithEvents fraMessages As System.Windows.Forms.GroupBox
	Public WithEvents cmdMoreData As System.Windows.Forms.Button
	Public WithEvents lbl_res_4 As System.Windows.Forms.Label
	Public WithEvents lbl_res_5 As System.Windows.Forms.Label
	Public WithEvents lbl_res_7 As System.Windows.Forms.Label
	Public WithEvents lbl_res_8 As System.Windows.Forms.Label
	Public WithEvents lbl_res_9 As System.Windows.Forms.Label
	Public WithEvents lbl_res_10 As System.Windows.Forms.Label
	Public WithEvents lbl_res_1 As System.Windows.Forms.Label
	Public WithEvents lbl_res_2 As System.Windows.Forms.Label
	Public WithEvents lbl_res_3 As System.Windows.Forms.Label
	Public WithEvents lbl_res_6 As System.Windows.Forms.Label
	Public WithEvents lbl_res_11 As System.Windows.Forms.Label
#End Region
End Class
