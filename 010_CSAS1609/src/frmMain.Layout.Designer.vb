Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtInput_6 = New System.Windows.Forms.TextBox
		Me.txtCol_Ky = New System.Windows.Forms.TextBox
		Me.txtCol_Kx = New System.Windows.Forms.TextBox
		Me.txtInput_5 = New System.Windows.Forms.TextBox
		Me.txtInput_4 = New System.Windows.Forms.TextBox
		Me.txtInput_3 = New System.Windows.Forms.TextBox
		Me.txt_Fy = New System.Windows.Forms.TextBox
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMRUbar = New System.Windows.Forms.ToolStripSeparator
		Me.mnufileExit = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintMSWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.lbl_Pyz_dat = New System.Windows.Forms.Label
		Me.lbl_Pyz = New System.Windows.Forms.Label
		Me.lblGeneral_31 = New System.Windows.Forms.Label
		Me.lblGeneral_27 = New System.Windows.Forms.Label
		Me.lbl_Tr_dat = New System.Windows.Forms.Label
		Me.lbl_Tr = New System.Windows.Forms.Label
		Me.lbl_add_data_8 = New System.Windows.Forms.Label
		Me.lblMemberStresses_0 = New System.Windows.Forms.Label
		Me.lblMemberStresses_1 = New System.Windows.Forms.Label
		Me.lblMemberStresses_2 = New System.Windows.Forms.Label
		Me.lblMemberStresses_3 = New System.Windows.Forms.Label
		Me.lblMemberStresses_4 = New System.Windows.Forms.Label
		Me.lblCapacities = New System.Windows.Forms.Label
		Me.lbl_Px = New System.Windows.Forms.Label
		Me.lbl_Py = New System.Windows.Forms.Label
		Me.lbl_My = New System.Windows.Forms.Label
		Me.lbl_Pv = New System.Windows.Forms.Label
		Me.lbl_Px_dat = New System.Windows.Forms.Label
		Me.lbl_Py_dat = New System.Windows.Forms.Label
		Me.lbl_Mx_dat = New System.Windows.Forms.Label
		Me.lbl_My_dat = New System.Windows.Forms.Label
		Me.lbl_Pv_dat = New System.Windows.Forms.Label
		Me.lbl_Pz = New System.Windows.Forms.Label
		Me.lbl_Pz_dat = New System.Windows.Forms.Label
		Me.lblGeneral_24 = New System.Windows.Forms.Label
		Me.lblGeneral_25 = New System.Windows.Forms.Label
		Me.lblGeneral_26 = New System.Windows.Forms.Label
		Me.lblGeneral_28 = New System.Windows.Forms.Label
		Me.lblGeneral_29 = New System.Windows.Forms.Label
		Me.lblGeneral_30 = New System.Windows.Forms.Label
		Me.Label57 = New System.Windows.Forms.Label
		Me.lbl_add_data_1 = New System.Windows.Forms.Label
		Me.lbl_add_data_2 = New System.Windows.Forms.Label
		Me.lbl_add_data_3 = New System.Windows.Forms.Label
		Me.lbl_add_data_4 = New System.Windows.Forms.Label
		Me.lbl_add_data_5 = New System.Windows.Forms.Label
		Me.lbl_add_data_6 = New System.Windows.Forms.Label
		Me.lbl_add_data_7 = New System.Windows.Forms.Label
		Me.lbl_Mx = New System.Windows.Forms.Label
		Me.lbl_axial_SL = New System.Windows.Forms.Label
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.fraMessages = New System.Windows.Forms.GroupBox
		Me.lstErrors = New System.Windows.Forms.ListBox
		Me.lstWarnings = New System.Windows.Forms.ListBox
		Me.lbl_lstErrors = New System.Windows.Forms.Label
		Me.Lbl_LstWarnings = New System.Windows.Forms.Label
		Me.cmdMoreData = New System.Windows.Forms.Button
		Me.lbl_res_4 = New System.Windows.Forms.Label
		Me.lbl_res_5 = New System.Windows.Forms.Label
		Me.lbl_res_7 = New System.Windows.Forms.Label
		Me.lbl_res_8 = New System.Windows.Forms.Label
		Me.lbl_res_9 = New System.Windows.Forms.Label
		Me.lbl_res_10 = New System.Windows.Forms.Label
		Me.lbl_res_1 = New System.Windows.Forms.Label
		Me.lbl_res_2 = New System.Windows.Forms.Label
		Me.lbl_res_3 = New System.Windows.Forms.Label
		Me.lbl_res_6 = New System.Windows.Forms.Label
		Me.lbl_res_11 = New System.Windows.Forms.Label
		Me.lbl_res_13 = New System.Windows.Forms.Label
		Me.lbl_res_12 = New System.Windows.Forms.Label
		Me.lbl_res_14 = New System.Windows.Forms.Label
		Me.lblShear_3 = New System.Windows.Forms.Label
		Me.lblShear_0 = New System.Windows.Forms.Label
		Me.lblShear_1 = New System.Windows.Forms.Label
		Me.lblShear_2 = New System.Windows.Forms.Label
		Me.lblCodeCheck_20 = New System.Windows.Forms.Label
		Me.lblCodeCheck_21 = New System.Windows.Forms.Label
		Me.lblCodeCheck_22 = New System.Windows.Forms.Label
		Me.lblCodeCheck_23 = New System.Windows.Forms.Label
		Me.lblCodeCheck_24 = New System.Windows.Forms.Label
		Me.lblPass_Fail_5 = New System.Windows.Forms.Label
		Me.lblCodeCheck_4 = New System.Windows.Forms.Label
		Me.lblCodeCheck_3 = New System.Windows.Forms.Label
		Me.lblCodeCheck_2 = New System.Windows.Forms.Label
		Me.lblCodeCheck_1 = New System.Windows.Forms.Label
		Me.lblCodeCheck_0 = New System.Windows.Forms.Label
		Me.lblPass_Fail_4 = New System.Windows.Forms.Label
		Me.lblPass_Fail_3 = New System.Windows.Forms.Label
		Me.lblPass_Fail_1 = New System.Windows.Forms.Label
		Me.lblPass_Fail_2 = New System.Windows.Forms.Label
		Me.lblCodeCheck_9 = New System.Windows.Forms.Label
		Me.lblCodeCheck_8 = New System.Windows.Forms.Label
		Me.lblCodeCheck_7 = New System.Windows.Forms.Label
		Me.lblCodeCheck_6 = New System.Windows.Forms.Label
		Me.lblCodeCheck_5 = New System.Windows.Forms.Label
		Me.lblCodeCheck_14 = New System.Windows.Forms.Label
		Me.lblCodeCheck_13 = New System.Windows.Forms.Label
		Me.lblCodeCheck_12 = New System.Windows.Forms.Label
		Me.lblCodeCheck_11 = New System.Windows.Forms.Label
		Me.lblCodeCheck_10 = New System.Windows.Forms.Label
		Me.lblCodeCheck_19 = New System.Windows.Forms.Label
		Me.lblCodeCheck_18 = New System.Windows.Forms.Label
		Me.lblCodeCheck_17 = New System.Windows.Forms.Label
		Me.lblCodeCheck_16 = New System.Windows.Forms.Label
		Me.lblCodeCheck_15 = New System.Windows.Forms.Label
		Me.lblPass_Fail_0 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.cmdShape_reverse = New System.Windows.Forms.Button
		Me.cmdShape_All = New System.Windows.Forms.Button
		Me.cmdShape_CHS = New System.Windows.Forms.Button
		Me.cmdShape_RHS = New System.Windows.Forms.Button
		Me.cmdShape_C = New System.Windows.Forms.Button
		Me.cmdShape_I = New System.Windows.Forms.Button
		Me.lblsection = New System.Windows.Forms.Label
		Me.cmdViewSection = New System.Windows.Forms.Button
		Me.fraRolledWelded = New System.Windows.Forms.Panel
		Me.optManufacture_0 = New System.Windows.Forms.RadioButton
		Me.optManufacture_1 = New System.Windows.Forms.RadioButton
		Me.lstSections = New System.Windows.Forms.ListBox
		Me.cmdUserSection = New System.Windows.Forms.Button
		Me.Combo_sect = New System.Windows.Forms.ComboBox
		Me.lblLine3 = New System.Windows.Forms.Label
		Me.lbl_sec_data_4 = New System.Windows.Forms.Label
		Me.lbl_sec_data_3 = New System.Windows.Forms.Label
		Me.lbl_sec_data_2 = New System.Windows.Forms.Label
		Me.lbl_sec_data_1 = New System.Windows.Forms.Label
		Me.lbl_sec_data_5 = New System.Windows.Forms.Label
		Me.lbl_sec_data_9 = New System.Windows.Forms.Label
		Me.lbl_sec_data_8 = New System.Windows.Forms.Label
		Me.lbl_sec_data_7 = New System.Windows.Forms.Label
		Me.lbl_sec_data_6 = New System.Windows.Forms.Label
		Me.lbl_sec_data_10 = New System.Windows.Forms.Label
		Me.lbl_sec_data_0 = New System.Windows.Forms.Label
		Me._lblGeneral_20 = New System.Windows.Forms.Label
		Me._lblGeneral_21 = New System.Windows.Forms.Label
		Me.lbl_sec_data_15 = New System.Windows.Forms.Label
		Me.lbl_sec_data_14 = New System.Windows.Forms.Label
		Me.lbl_sec_data_12 = New System.Windows.Forms.Label
		Me.lbl_sec_data_11 = New System.Windows.Forms.Label
		Me.lbl_sec_data_13 = New System.Windows.Forms.Label
		Me.lbl_sec_data_16 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.lblGrade = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.lbl_Fy = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.cmdContinuousBeam = New System.Windows.Forms.Button
		Me.txtInput_2 = New System.Windows.Forms.TextBox
		Me.Frame7 = New System.Windows.Forms.Panel
		Me.cmdReset = New System.Windows.Forms.Button
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.imgShape_2 = New System.Windows.Forms.PictureBox
		Me.imgShape_3 = New System.Windows.Forms.PictureBox
		Me.imgShape_1 = New System.Windows.Forms.PictureBox
		Me.imgShape_0 = New System.Windows.Forms.PictureBox
		Me.lblGeneral_10 = New System.Windows.Forms.Label
		Me._lblGeneral_9 = New System.Windows.Forms.Label
		Me._lblGeneral_8 = New System.Windows.Forms.Label
		Me.lblGeneral_7 = New System.Windows.Forms.Label
		Me.lblLine = New System.Windows.Forms.Label
		Me.Frame6 = New System.Windows.Forms.Panel
		Me.txtInput_10 = New System.Windows.Forms.TextBox
		Me.txtInput_9 = New System.Windows.Forms.TextBox
		Me.txtInput_8 = New System.Windows.Forms.TextBox
		Me.txtInput_7 = New System.Windows.Forms.TextBox
		Me.lblGeneral_16 = New System.Windows.Forms.Label
		Me.lblGeneral_13 = New System.Windows.Forms.Label
		Me.lblGeneral_15 = New System.Windows.Forms.Label
		Me.lblGeneral_14 = New System.Windows.Forms.Label
		Me.lblGeneral_12 = New System.Windows.Forms.Label
		Me.fraUnits = New System.Windows.Forms.Panel
		Me.optUnits_1 = New System.Windows.Forms.RadioButton
		Me.optUnits_0 = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.Panel
		Me.lstSteelGrade = New System.Windows.Forms.ListBox
		Me.lstSteel = New System.Windows.Forms.ListBox
		Me.lbl_Fy_set = New System.Windows.Forms.Label
		Me.lblGeneral_1 = New System.Windows.Forms.Label
		Me.lblGeneral_0 = New System.Windows.Forms.Label
		Me.cmdGetOmega = New System.Windows.Forms.Button
		Me.txtInput_0 = New System.Windows.Forms.TextBox
		Me.txtInput_1 = New System.Windows.Forms.TextBox
		Me.cmd_calc_loads = New System.Windows.Forms.Button
		Me.fraInPlaneMoment = New System.Windows.Forms.GroupBox
		Me.optBraced = New System.Windows.Forms.RadioButton
		Me.optUnBraced = New System.Windows.Forms.RadioButton
		Me.lblLine4 = New System.Windows.Forms.Label
		Me.lbl_w2 = New System.Windows.Forms.Label
		Me.lblLine2 = New System.Windows.Forms.Label
		Me.lblLine1 = New System.Windows.Forms.Label
		Me._lblGeneral_3 = New System.Windows.Forms.Label
		Me.lbl_w1x = New System.Windows.Forms.Label
		Me.lbl_w1y = New System.Windows.Forms.Label
		Me.lblGeneral_11 = New System.Windows.Forms.Label
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.MainMenu1.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.fraMessages.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.fraRolledWelded.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame7.SuspendLayout()
		CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame6.SuspendLayout()
		Me.fraUnits.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.fraInPlaneMoment.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtInput_6
		'
		Me.txtInput_6.AcceptsReturn = True
		Me.txtInput_6.BackColor = System.Drawing.Color.White
		Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_6.Location = New System.Drawing.Point(147, 108)
		Me.txtInput_6.MaxLength = 0
		Me.txtInput_6.Name = "txtInput_6"
		Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_6.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_6.TabIndex = 11
		Me.txtInput_6.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_6, " Column torsional length Lz ")
		'
		'txtCol_Ky
		'
		Me.txtCol_Ky.AcceptsReturn = True
		Me.txtCol_Ky.BackColor = System.Drawing.SystemColors.Window
		Me.txtCol_Ky.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCol_Ky.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCol_Ky.Location = New System.Drawing.Point(58, 87)
		Me.txtCol_Ky.MaxLength = 0
		Me.txtCol_Ky.Name = "txtCol_Ky"
		Me.txtCol_Ky.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCol_Ky.Size = New System.Drawing.Size(43, 20)
		Me.txtCol_Ky.TabIndex = 9
		Me.ToolTip1.SetToolTip(Me.txtCol_Ky, " Col. effective length factor Ky ")
		'
		'txtCol_Kx
		'
		Me.txtCol_Kx.AcceptsReturn = True
		Me.txtCol_Kx.BackColor = System.Drawing.SystemColors.Window
		Me.txtCol_Kx.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCol_Kx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCol_Kx.Location = New System.Drawing.Point(58, 66)
		Me.txtCol_Kx.MaxLength = 0
		Me.txtCol_Kx.Name = "txtCol_Kx"
		Me.txtCol_Kx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCol_Kx.Size = New System.Drawing.Size(43, 20)
		Me.txtCol_Kx.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.txtCol_Kx, " Col. effective length factor Kx ")
		'
		'txtInput_5
		'
		Me.txtInput_5.AcceptsReturn = True
		Me.txtInput_5.BackColor = System.Drawing.Color.White
		Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_5.Location = New System.Drawing.Point(147, 87)
		Me.txtInput_5.MaxLength = 0
		Me.txtInput_5.Name = "txtInput_5"
		Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_5.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_5.TabIndex = 10
		Me.txtInput_5.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_5, " Column actual length Ly ")
		'
		'txtInput_4
		'
		Me.txtInput_4.AcceptsReturn = True
		Me.txtInput_4.BackColor = System.Drawing.Color.White
		Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_4.Location = New System.Drawing.Point(147, 66)
		Me.txtInput_4.MaxLength = 0
		Me.txtInput_4.Name = "txtInput_4"
		Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_4.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_4.TabIndex = 8
		Me.txtInput_4.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_4, " Column actual length Lx ")
		'
		'txtInput_3
		'
		Me.txtInput_3.AcceptsReturn = True
		Me.txtInput_3.BackColor = System.Drawing.Color.White
		Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_3.Location = New System.Drawing.Point(147, 36)
		Me.txtInput_3.MaxLength = 0
		Me.txtInput_3.Name = "txtInput_3"
		Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_3.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_3.TabIndex = 6
		Me.txtInput_3.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_3, " Beam flange unbraced length ")
		'
		'txt_Fy
		'
		Me.txt_Fy.AcceptsReturn = True
		Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Fy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Fy.Location = New System.Drawing.Point(150, 51)
		Me.txt_Fy.MaxLength = 0
		Me.txt_Fy.Name = "txt_Fy"
		Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Fy.Size = New System.Drawing.Size(70, 20)
		Me.txt_Fy.TabIndex = 1
		Me.txt_Fy.TabStop = False
		Me.txt_Fy.Text = " "
		Me.ToolTip1.SetToolTip(Me.txt_Fy, " To use a specific value of Fy, click on the input box then enter Fy """)
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuprintM, Me.mnu_calc, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(858, 24)
		Me.MainMenu1.TabIndex = 60
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuMRUbar, Me.mnufileExit, Me.ToolStripMenuItem1, Me.mnuMRU})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
		Me.mnuFileM.Text = "File"
		'
		'mnuOpen
		'
		Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
		Me.mnuOpen.Name = "mnuOpen"
		Me.mnuOpen.Size = New System.Drawing.Size(155, 22)
		Me.mnuOpen.Text = "Open data file"
		'
		'mnuSave
		'
		Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.Size = New System.Drawing.Size(155, 22)
		Me.mnuSave.Text = "Save input data"
		'
		'mnuMRUbar
		'
		Me.mnuMRUbar.Name = "mnuMRUbar"
		Me.mnuMRUbar.Size = New System.Drawing.Size(152, 6)
		'
		'mnufileExit
		'
		Me.mnufileExit.Name = "mnufileExit"
		Me.mnufileExit.Size = New System.Drawing.Size(155, 22)
		Me.mnufileExit.Text = "Exit"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 6)
		'
		'mnuMRU
		'
		Me.mnuMRU.Name = "mnuMRU"
		Me.mnuMRU.Size = New System.Drawing.Size(155, 22)
		Me.mnuMRU.Text = "Recent files..."
		'
		'mnuprintM
		'
		Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrintMSWord})
		Me.mnuprintM.Name = "mnuprintM"
		Me.mnuprintM.Size = New System.Drawing.Size(95, 20)
		Me.mnuprintM.Text = "Print output    "
		'
		'mnuPrint
		'
		Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
		Me.mnuPrint.Name = "mnuPrint"
		Me.mnuPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrint.Text = "Print"
		'
		'mnuPrintPreview
		'
		Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
		Me.mnuPrintPreview.Name = "mnuPrintPreview"
		Me.mnuPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrintPreview.Text = "Print preview"
		'
		'mnuPrintMSWord
		'
		Me.mnuPrintMSWord.Image = CType(resources.GetObject("mnuPrintMSWord.Image"), System.Drawing.Image)
		Me.mnuPrintMSWord.Name = "mnuPrintMSWord"
		Me.mnuPrintMSWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrintMSWord.Text = "MS Word"
		'
		'mnu_calc
		'
		Me.mnu_calc.Name = "mnu_calc"
		Me.mnu_calc.Size = New System.Drawing.Size(82, 20)
		Me.mnu_calc.Text = "Calculator   "
		'
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuHelp_2, Me.mnuHelpAbout})
		Me.mnuHelpM.Name = "mnuHelpM"
		Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelpM.Text = "Help"
		'
		'mnuHelp
		'
		Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(122, 22)
		Me.mnuHelp.Text = "Contents"
		'
		'mnuHelp_2
		'
		Me.mnuHelp_2.Name = "mnuHelp_2"
		Me.mnuHelp_2.Size = New System.Drawing.Size(119, 6)
		Me.mnuHelp_2.Visible = False
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
		Me.mnuHelpAbout.Text = "About"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.Frame5.Controls.Add(Me.lbl_Pyz_dat)
		Me.Frame5.Controls.Add(Me.lbl_Pyz)
		Me.Frame5.Controls.Add(Me.lblGeneral_31)
		Me.Frame5.Controls.Add(Me.lblGeneral_27)
		Me.Frame5.Controls.Add(Me.lbl_Tr_dat)
		Me.Frame5.Controls.Add(Me.lbl_Tr)
		Me.Frame5.Controls.Add(Me.lbl_add_data_8)
		Me.Frame5.Controls.Add(Me.lblMemberStresses_0)
		Me.Frame5.Controls.Add(Me.lblMemberStresses_1)
		Me.Frame5.Controls.Add(Me.lblMemberStresses_2)
		Me.Frame5.Controls.Add(Me.lblMemberStresses_3)
		Me.Frame5.Controls.Add(Me.lblMemberStresses_4)
		Me.Frame5.Controls.Add(Me.lblCapacities)
		Me.Frame5.Controls.Add(Me.lbl_Px)
		Me.Frame5.Controls.Add(Me.lbl_Py)
		Me.Frame5.Controls.Add(Me.lbl_My)
		Me.Frame5.Controls.Add(Me.lbl_Pv)
		Me.Frame5.Controls.Add(Me.lbl_Px_dat)
		Me.Frame5.Controls.Add(Me.lbl_Py_dat)
		Me.Frame5.Controls.Add(Me.lbl_Mx_dat)
		Me.Frame5.Controls.Add(Me.lbl_My_dat)
		Me.Frame5.Controls.Add(Me.lbl_Pv_dat)
		Me.Frame5.Controls.Add(Me.lbl_Pz)
		Me.Frame5.Controls.Add(Me.lbl_Pz_dat)
		Me.Frame5.Controls.Add(Me.lblGeneral_24)
		Me.Frame5.Controls.Add(Me.lblGeneral_25)
		Me.Frame5.Controls.Add(Me.lblGeneral_26)
		Me.Frame5.Controls.Add(Me.lblGeneral_28)
		Me.Frame5.Controls.Add(Me.lblGeneral_29)
		Me.Frame5.Controls.Add(Me.lblGeneral_30)
		Me.Frame5.Controls.Add(Me.Label57)
		Me.Frame5.Controls.Add(Me.lbl_add_data_1)
		Me.Frame5.Controls.Add(Me.lbl_add_data_2)
		Me.Frame5.Controls.Add(Me.lbl_add_data_3)
		Me.Frame5.Controls.Add(Me.lbl_add_data_4)
		Me.Frame5.Controls.Add(Me.lbl_add_data_5)
		Me.Frame5.Controls.Add(Me.lbl_add_data_6)
		Me.Frame5.Controls.Add(Me.lbl_add_data_7)
		Me.Frame5.Controls.Add(Me.lbl_Mx)
		Me.Frame5.Controls.Add(Me.lbl_axial_SL)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(674, 30)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(172, 603)
		Me.Frame5.TabIndex = 59
		Me.Frame5.TabStop = False
		Me.Frame5.Text = " Additional results"
		'
		'lbl_Pyz_dat
		'
		Me.lbl_Pyz_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pyz_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pyz_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pyz_dat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Pyz_dat.Location = New System.Drawing.Point(42, 372)
		Me.lbl_Pyz_dat.Name = "lbl_Pyz_dat"
		Me.lbl_Pyz_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pyz_dat.Size = New System.Drawing.Size(76, 16)
		Me.lbl_Pyz_dat.TabIndex = 180
		Me.lbl_Pyz_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Pyz
		'
		Me.lbl_Pyz.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pyz.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pyz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pyz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Pyz.Location = New System.Drawing.Point(6, 372)
		Me.lbl_Pyz.Name = "lbl_Pyz"
		Me.lbl_Pyz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pyz.Size = New System.Drawing.Size(34, 16)
		Me.lbl_Pyz.TabIndex = 179
		Me.lbl_Pyz.Text = "Label1"
		'
		'lblGeneral_31
		'
		Me.lblGeneral_31.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_31.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_31.Location = New System.Drawing.Point(126, 462)
		Me.lblGeneral_31.Name = "lblGeneral_31"
		Me.lblGeneral_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_31.Size = New System.Drawing.Size(31, 18)
		Me.lblGeneral_31.TabIndex = 178
		Me.lblGeneral_31.Text = "kN"
		'
		'lblGeneral_27
		'
		Me.lblGeneral_27.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_27.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_27.Location = New System.Drawing.Point(126, 372)
		Me.lblGeneral_27.Name = "lblGeneral_27"
		Me.lblGeneral_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_27.Size = New System.Drawing.Size(31, 17)
		Me.lblGeneral_27.TabIndex = 156
		Me.lblGeneral_27.Text = "kN"
		'
		'lbl_Tr_dat
		'
		Me.lbl_Tr_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Tr_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Tr_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Tr_dat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Tr_dat.Location = New System.Drawing.Point(48, 390)
		Me.lbl_Tr_dat.Name = "lbl_Tr_dat"
		Me.lbl_Tr_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Tr_dat.Size = New System.Drawing.Size(70, 17)
		Me.lbl_Tr_dat.TabIndex = 155
		Me.lbl_Tr_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Tr
		'
		Me.lbl_Tr.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Tr.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Tr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Tr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_Tr.Location = New System.Drawing.Point(6, 390)
		Me.lbl_Tr.Name = "lbl_Tr"
		Me.lbl_Tr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Tr.Size = New System.Drawing.Size(43, 17)
		Me.lbl_Tr.TabIndex = 154
		Me.lbl_Tr.Text = "Tr"
		'
		'lbl_add_data_8
		'
		Me.lbl_add_data_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_8.Location = New System.Drawing.Point(9, 135)
		Me.lbl_add_data_8.Name = "lbl_add_data_8"
		Me.lbl_add_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_8.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_8.TabIndex = 131
		Me.lbl_add_data_8.Text = "Additional data"
		'
		'lblMemberStresses_0
		'
		Me.lblMemberStresses_0.BackColor = System.Drawing.Color.Transparent
		Me.lblMemberStresses_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMemberStresses_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMemberStresses_0.Location = New System.Drawing.Point(6, 153)
		Me.lblMemberStresses_0.Name = "lblMemberStresses_0"
		Me.lblMemberStresses_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_0.Size = New System.Drawing.Size(142, 16)
		Me.lblMemberStresses_0.TabIndex = 130
		Me.lblMemberStresses_0.Text = "Section elastic stresses "
		'
		'lblMemberStresses_1
		'
		Me.lblMemberStresses_1.BackColor = System.Drawing.Color.Transparent
		Me.lblMemberStresses_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMemberStresses_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMemberStresses_1.Location = New System.Drawing.Point(9, 171)
		Me.lblMemberStresses_1.Name = "lblMemberStresses_1"
		Me.lblMemberStresses_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_1.Size = New System.Drawing.Size(136, 16)
		Me.lblMemberStresses_1.TabIndex = 129
		Me.lblMemberStresses_1.Text = " "
		'
		'lblMemberStresses_2
		'
		Me.lblMemberStresses_2.BackColor = System.Drawing.Color.Transparent
		Me.lblMemberStresses_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMemberStresses_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMemberStresses_2.Location = New System.Drawing.Point(9, 186)
		Me.lblMemberStresses_2.Name = "lblMemberStresses_2"
		Me.lblMemberStresses_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_2.Size = New System.Drawing.Size(136, 16)
		Me.lblMemberStresses_2.TabIndex = 128
		Me.lblMemberStresses_2.Text = " "
		'
		'lblMemberStresses_3
		'
		Me.lblMemberStresses_3.BackColor = System.Drawing.Color.Transparent
		Me.lblMemberStresses_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMemberStresses_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMemberStresses_3.Location = New System.Drawing.Point(9, 201)
		Me.lblMemberStresses_3.Name = "lblMemberStresses_3"
		Me.lblMemberStresses_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_3.Size = New System.Drawing.Size(136, 16)
		Me.lblMemberStresses_3.TabIndex = 127
		Me.lblMemberStresses_3.Text = " "
		'
		'lblMemberStresses_4
		'
		Me.lblMemberStresses_4.BackColor = System.Drawing.Color.Transparent
		Me.lblMemberStresses_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMemberStresses_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMemberStresses_4.Location = New System.Drawing.Point(9, 216)
		Me.lblMemberStresses_4.Name = "lblMemberStresses_4"
		Me.lblMemberStresses_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_4.Size = New System.Drawing.Size(136, 16)
		Me.lblMemberStresses_4.TabIndex = 126
		Me.lblMemberStresses_4.Text = " "
		'
		'lblCapacities
		'
		Me.lblCapacities.BackColor = System.Drawing.SystemColors.Control
		Me.lblCapacities.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCapacities.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCapacities.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCapacities.Location = New System.Drawing.Point(4, 276)
		Me.lblCapacities.Name = "lblCapacities"
		Me.lblCapacities.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCapacities.Size = New System.Drawing.Size(113, 17)
		Me.lblCapacities.TabIndex = 87
		Me.lblCapacities.Text = "Member capacities"
		'
		'lbl_Px
		'
		Me.lbl_Px.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Px.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Px.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Px.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Px.Location = New System.Drawing.Point(6, 314)
		Me.lbl_Px.Name = "lbl_Px"
		Me.lbl_Px.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Px.Size = New System.Drawing.Size(42, 17)
		Me.lbl_Px.TabIndex = 86
		Me.lbl_Px.Text = "Pc(x)  "
		'
		'lbl_Py
		'
		Me.lbl_Py.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Py.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Py.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Py.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Py.Location = New System.Drawing.Point(6, 333)
		Me.lbl_Py.Name = "lbl_Py"
		Me.lbl_Py.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Py.Size = New System.Drawing.Size(42, 17)
		Me.lbl_Py.TabIndex = 85
		Me.lbl_Py.Text = "Pc(y)"
		'
		'lbl_My
		'
		Me.lbl_My.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_My.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_My.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_My.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_My.Location = New System.Drawing.Point(6, 436)
		Me.lbl_My.Name = "lbl_My"
		Me.lbl_My.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_My.Size = New System.Drawing.Size(41, 17)
		Me.lbl_My.TabIndex = 84
		Me.lbl_My.Text = "Mb(y) "
		'
		'lbl_Pv
		'
		Me.lbl_Pv.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pv.Location = New System.Drawing.Point(6, 463)
		Me.lbl_Pv.Name = "lbl_Pv"
		Me.lbl_Pv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pv.Size = New System.Drawing.Size(49, 17)
		Me.lbl_Pv.TabIndex = 83
		Me.lbl_Pv.Text = "Pv (y)"
		'
		'lbl_Px_dat
		'
		Me.lbl_Px_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Px_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Px_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Px_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Px_dat.Location = New System.Drawing.Point(45, 314)
		Me.lbl_Px_dat.Name = "lbl_Px_dat"
		Me.lbl_Px_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Px_dat.Size = New System.Drawing.Size(74, 17)
		Me.lbl_Px_dat.TabIndex = 82
		Me.lbl_Px_dat.Text = " "
		Me.lbl_Px_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Py_dat
		'
		Me.lbl_Py_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Py_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Py_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Py_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Py_dat.Location = New System.Drawing.Point(48, 333)
		Me.lbl_Py_dat.Name = "lbl_Py_dat"
		Me.lbl_Py_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Py_dat.Size = New System.Drawing.Size(71, 17)
		Me.lbl_Py_dat.TabIndex = 81
		Me.lbl_Py_dat.Text = " "
		Me.lbl_Py_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Mx_dat
		'
		Me.lbl_Mx_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Mx_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Mx_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Mx_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Mx_dat.Location = New System.Drawing.Point(45, 417)
		Me.lbl_Mx_dat.Name = "lbl_Mx_dat"
		Me.lbl_Mx_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Mx_dat.Size = New System.Drawing.Size(74, 17)
		Me.lbl_Mx_dat.TabIndex = 80
		Me.lbl_Mx_dat.Text = " "
		Me.lbl_Mx_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_My_dat
		'
		Me.lbl_My_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_My_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_My_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_My_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_My_dat.Location = New System.Drawing.Point(48, 436)
		Me.lbl_My_dat.Name = "lbl_My_dat"
		Me.lbl_My_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_My_dat.Size = New System.Drawing.Size(71, 17)
		Me.lbl_My_dat.TabIndex = 79
		Me.lbl_My_dat.Text = " "
		Me.lbl_My_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Pv_dat
		'
		Me.lbl_Pv_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pv_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pv_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pv_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pv_dat.Location = New System.Drawing.Point(60, 462)
		Me.lbl_Pv_dat.Name = "lbl_Pv_dat"
		Me.lbl_Pv_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pv_dat.Size = New System.Drawing.Size(58, 17)
		Me.lbl_Pv_dat.TabIndex = 78
		Me.lbl_Pv_dat.Text = " "
		Me.lbl_Pv_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Pz
		'
		Me.lbl_Pz.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pz.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pz.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pz.Location = New System.Drawing.Point(6, 352)
		Me.lbl_Pz.Name = "lbl_Pz"
		Me.lbl_Pz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pz.Size = New System.Drawing.Size(44, 17)
		Me.lbl_Pz.TabIndex = 77
		Me.lbl_Pz.Text = "Pz"
		'
		'lbl_Pz_dat
		'
		Me.lbl_Pz_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pz_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pz_dat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pz_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pz_dat.Location = New System.Drawing.Point(48, 352)
		Me.lbl_Pz_dat.Name = "lbl_Pz_dat"
		Me.lbl_Pz_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pz_dat.Size = New System.Drawing.Size(71, 17)
		Me.lbl_Pz_dat.TabIndex = 76
		Me.lbl_Pz_dat.Text = " "
		Me.lbl_Pz_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblGeneral_24
		'
		Me.lblGeneral_24.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_24.Location = New System.Drawing.Point(126, 314)
		Me.lblGeneral_24.Name = "lblGeneral_24"
		Me.lblGeneral_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_24.Size = New System.Drawing.Size(31, 17)
		Me.lblGeneral_24.TabIndex = 75
		Me.lblGeneral_24.Text = "kN"
		'
		'lblGeneral_25
		'
		Me.lblGeneral_25.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_25.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_25.Location = New System.Drawing.Point(126, 333)
		Me.lblGeneral_25.Name = "lblGeneral_25"
		Me.lblGeneral_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_25.Size = New System.Drawing.Size(31, 17)
		Me.lblGeneral_25.TabIndex = 74
		Me.lblGeneral_25.Text = "kN"
		'
		'lblGeneral_26
		'
		Me.lblGeneral_26.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_26.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_26.Location = New System.Drawing.Point(126, 352)
		Me.lblGeneral_26.Name = "lblGeneral_26"
		Me.lblGeneral_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_26.Size = New System.Drawing.Size(31, 17)
		Me.lblGeneral_26.TabIndex = 73
		Me.lblGeneral_26.Text = "kN"
		'
		'lblGeneral_28
		'
		Me.lblGeneral_28.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_28.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_28.Location = New System.Drawing.Point(126, 390)
		Me.lblGeneral_28.Name = "lblGeneral_28"
		Me.lblGeneral_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_28.Size = New System.Drawing.Size(30, 17)
		Me.lblGeneral_28.TabIndex = 72
		Me.lblGeneral_28.Text = "kN"
		'
		'lblGeneral_29
		'
		Me.lblGeneral_29.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_29.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_29.Location = New System.Drawing.Point(126, 417)
		Me.lblGeneral_29.Name = "lblGeneral_29"
		Me.lblGeneral_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_29.Size = New System.Drawing.Size(43, 18)
		Me.lblGeneral_29.TabIndex = 71
		Me.lblGeneral_29.Text = "kNm"
		'
		'lblGeneral_30
		'
		Me.lblGeneral_30.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_30.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_30.Location = New System.Drawing.Point(126, 435)
		Me.lblGeneral_30.Name = "lblGeneral_30"
		Me.lblGeneral_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_30.Size = New System.Drawing.Size(43, 18)
		Me.lblGeneral_30.TabIndex = 70
		Me.lblGeneral_30.Text = "kNm"
		'
		'Label57
		'
		Me.Label57.BackColor = System.Drawing.SystemColors.Control
		Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label57.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label57.Location = New System.Drawing.Point(4, 292)
		Me.Label57.Name = "Label57"
		Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label57.Size = New System.Drawing.Size(116, 22)
		Me.Label57.TabIndex = 69
		Me.Label57.Text = " ( Taken individually )"
		'
		'lbl_add_data_1
		'
		Me.lbl_add_data_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_1.Location = New System.Drawing.Point(8, 24)
		Me.lbl_add_data_1.Name = "lbl_add_data_1"
		Me.lbl_add_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_1.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_1.TabIndex = 68
		Me.lbl_add_data_1.Text = "Additional data"
		'
		'lbl_add_data_2
		'
		Me.lbl_add_data_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_2.Location = New System.Drawing.Point(8, 40)
		Me.lbl_add_data_2.Name = "lbl_add_data_2"
		Me.lbl_add_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_2.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_2.TabIndex = 67
		Me.lbl_add_data_2.Text = "Additional data"
		'
		'lbl_add_data_3
		'
		Me.lbl_add_data_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_3.Location = New System.Drawing.Point(8, 56)
		Me.lbl_add_data_3.Name = "lbl_add_data_3"
		Me.lbl_add_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_3.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_3.TabIndex = 66
		Me.lbl_add_data_3.Text = "Additional data"
		'
		'lbl_add_data_4
		'
		Me.lbl_add_data_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_4.Location = New System.Drawing.Point(8, 72)
		Me.lbl_add_data_4.Name = "lbl_add_data_4"
		Me.lbl_add_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_4.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_4.TabIndex = 65
		Me.lbl_add_data_4.Text = "Additional data"
		'
		'lbl_add_data_5
		'
		Me.lbl_add_data_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_5.Location = New System.Drawing.Point(8, 88)
		Me.lbl_add_data_5.Name = "lbl_add_data_5"
		Me.lbl_add_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_5.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_5.TabIndex = 64
		Me.lbl_add_data_5.Text = "Additional data"
		'
		'lbl_add_data_6
		'
		Me.lbl_add_data_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_6.Location = New System.Drawing.Point(8, 104)
		Me.lbl_add_data_6.Name = "lbl_add_data_6"
		Me.lbl_add_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_6.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_6.TabIndex = 63
		Me.lbl_add_data_6.Text = "Additional data"
		'
		'lbl_add_data_7
		'
		Me.lbl_add_data_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_add_data_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_7.Location = New System.Drawing.Point(8, 120)
		Me.lbl_add_data_7.Name = "lbl_add_data_7"
		Me.lbl_add_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_7.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_7.TabIndex = 62
		Me.lbl_add_data_7.Text = "Additional data"
		'
		'lbl_Mx
		'
		Me.lbl_Mx.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Mx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Mx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Mx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Mx.Location = New System.Drawing.Point(6, 416)
		Me.lbl_Mx.Name = "lbl_Mx"
		Me.lbl_Mx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Mx.Size = New System.Drawing.Size(41, 17)
		Me.lbl_Mx.TabIndex = 61
		Me.lbl_Mx.Text = "Mx"
		'
		'lbl_axial_SL
		'
		Me.lbl_axial_SL.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_axial_SL.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_axial_SL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_axial_SL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_axial_SL.Location = New System.Drawing.Point(6, 237)
		Me.lbl_axial_SL.Name = "lbl_axial_SL"
		Me.lbl_axial_SL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_axial_SL.Size = New System.Drawing.Size(138, 35)
		Me.lbl_axial_SL.TabIndex = 60
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.Frame4.Controls.Add(Me.fraMessages)
		Me.Frame4.Controls.Add(Me.cmdMoreData)
		Me.Frame4.Controls.Add(Me.lbl_res_4)
		Me.Frame4.Controls.Add(Me.lbl_res_5)
		Me.Frame4.Controls.Add(Me.lbl_res_7)
		Me.Frame4.Controls.Add(Me.lbl_res_8)
		Me.Frame4.Controls.Add(Me.lbl_res_9)
		Me.Frame4.Controls.Add(Me.lbl_res_10)
		Me.Frame4.Controls.Add(Me.lbl_res_1)
		Me.Frame4.Controls.Add(Me.lbl_res_2)
		Me.Frame4.Controls.Add(Me.lbl_res_3)
		Me.Frame4.Controls.Add(Me.lbl_res_6)
		Me.Frame4.Controls.Add(Me.lbl_res_11)
		Me.Frame4.Controls.Add(Me.lbl_res_13)
		Me.Frame4.Controls.Add(Me.lbl_res_12)
		Me.Frame4.Controls.Add(Me.lbl_res_14)
		Me.Frame4.Controls.Add(Me.lblShear_3)
		Me.Frame4.Controls.Add(Me.lblShear_0)
		Me.Frame4.Controls.Add(Me.lblShear_1)
		Me.Frame4.Controls.Add(Me.lblShear_2)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_20)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_21)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_22)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_23)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_24)
		Me.Frame4.Controls.Add(Me.lblPass_Fail_5)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_4)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_3)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_2)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_1)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_0)
		Me.Frame4.Controls.Add(Me.lblPass_Fail_4)
		Me.Frame4.Controls.Add(Me.lblPass_Fail_3)
		Me.Frame4.Controls.Add(Me.lblPass_Fail_1)
		Me.Frame4.Controls.Add(Me.lblPass_Fail_2)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_9)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_8)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_7)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_6)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_5)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_14)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_13)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_12)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_11)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_10)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_19)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_18)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_17)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_16)
		Me.Frame4.Controls.Add(Me.lblCodeCheck_15)
		Me.Frame4.Controls.Add(Me.lblPass_Fail_0)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(449, 30)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(226, 603)
		Me.Frame4.TabIndex = 56
		Me.Frame4.TabStop = False
		Me.Frame4.Text = " Code check results "
		'
		'fraMessages
		'
		Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
		Me.fraMessages.Controls.Add(Me.lstErrors)
		Me.fraMessages.Controls.Add(Me.lstWarnings)
		Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
		Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
		Me.fraMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMessages.Location = New System.Drawing.Point(6, 351)
		Me.fraMessages.Name = "fraMessages"
		Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMessages.Size = New System.Drawing.Size(211, 193)
		Me.fraMessages.TabIndex = 118
		Me.fraMessages.TabStop = False
		Me.fraMessages.Text = "Messages"
		'
		'lstErrors
		'
		Me.lstErrors.BackColor = System.Drawing.Color.White
		Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstErrors.ForeColor = System.Drawing.Color.White
		Me.lstErrors.Location = New System.Drawing.Point(3, 39)
		Me.lstErrors.Name = "lstErrors"
		Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstErrors.Size = New System.Drawing.Size(202, 56)
		Me.lstErrors.TabIndex = 120
		'
		'lstWarnings
		'
		Me.lstWarnings.BackColor = System.Drawing.Color.White
		Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstWarnings.Location = New System.Drawing.Point(3, 118)
		Me.lstWarnings.Name = "lstWarnings"
		Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstWarnings.Size = New System.Drawing.Size(202, 69)
		Me.lstWarnings.TabIndex = 119
		'
		'lbl_lstErrors
		'
		Me.lbl_lstErrors.BackColor = System.Drawing.Color.Red
		Me.lbl_lstErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lbl_lstErrors.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_lstErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_lstErrors.ForeColor = System.Drawing.Color.White
		Me.lbl_lstErrors.Location = New System.Drawing.Point(3, 21)
		Me.lbl_lstErrors.Name = "lbl_lstErrors"
		Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_lstErrors.Size = New System.Drawing.Size(202, 19)
		Me.lbl_lstErrors.TabIndex = 122
		Me.lbl_lstErrors.Text = "Errors"
		Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl_lstErrors.Visible = False
		'
		'Lbl_LstWarnings
		'
		Me.Lbl_LstWarnings.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Lbl_LstWarnings.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_LstWarnings.Location = New System.Drawing.Point(3, 100)
		Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
		Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_LstWarnings.Size = New System.Drawing.Size(202, 19)
		Me.Lbl_LstWarnings.TabIndex = 121
		Me.Lbl_LstWarnings.Text = "Warnings"
		Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Lbl_LstWarnings.Visible = False
		'
		'cmdMoreData
		'
		Me.cmdMoreData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMoreData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMoreData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMoreData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMoreData.Location = New System.Drawing.Point(6, 552)
		Me.cmdMoreData.Name = "cmdMoreData"
		Me.cmdMoreData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMoreData.Size = New System.Drawing.Size(211, 22)
		Me.cmdMoreData.TabIndex = 57
		Me.cmdMoreData.Text = "View calculation details"
		Me.cmdMoreData.UseVisualStyleBackColor = True
		'
		'lbl_res_4
		'
		Me.lbl_res_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_4.Location = New System.Drawing.Point(117, 81)
		Me.lbl_res_4.Name = "lbl_res_4"
		Me.lbl_res_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_4.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_4.TabIndex = 149
		Me.lbl_res_4.Text = "Fb(y-y)"
		'
		'lbl_res_5
		'
		Me.lbl_res_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_5.Location = New System.Drawing.Point(159, 81)
		Me.lbl_res_5.Name = "lbl_res_5"
		Me.lbl_res_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_5.Size = New System.Drawing.Size(49, 19)
		Me.lbl_res_5.TabIndex = 148
		Me.lbl_res_5.Text = "Label50"
		'
		'lbl_res_7
		'
		Me.lbl_res_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_7.Location = New System.Drawing.Point(6, 117)
		Me.lbl_res_7.Name = "lbl_res_7"
		Me.lbl_res_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_7.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_7.TabIndex = 147
		Me.lbl_res_7.Text = "Facx"
		'
		'lbl_res_8
		'
		Me.lbl_res_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_8.Location = New System.Drawing.Point(48, 117)
		Me.lbl_res_8.Name = "lbl_res_8"
		Me.lbl_res_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_8.Size = New System.Drawing.Size(55, 19)
		Me.lbl_res_8.TabIndex = 146
		Me.lbl_res_8.Text = "Label52"
		'
		'lbl_res_9
		'
		Me.lbl_res_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_9.Location = New System.Drawing.Point(117, 117)
		Me.lbl_res_9.Name = "lbl_res_9"
		Me.lbl_res_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_9.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_9.TabIndex = 145
		Me.lbl_res_9.Text = "Facy"
		'
		'lbl_res_10
		'
		Me.lbl_res_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_10.Location = New System.Drawing.Point(159, 117)
		Me.lbl_res_10.Name = "lbl_res_10"
		Me.lbl_res_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_10.Size = New System.Drawing.Size(58, 19)
		Me.lbl_res_10.TabIndex = 144
		Me.lbl_res_10.Text = "Label54"
		'
		'lbl_res_1
		'
		Me.lbl_res_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_1.Location = New System.Drawing.Point(6, 66)
		Me.lbl_res_1.Name = "lbl_res_1"
		Me.lbl_res_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_1.Size = New System.Drawing.Size(202, 16)
		Me.lbl_res_1.TabIndex = 143
		Me.lbl_res_1.Text = "Bending  capacity stresses      (MPa)"
		'
		'lbl_res_2
		'
		Me.lbl_res_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_2.Location = New System.Drawing.Point(6, 81)
		Me.lbl_res_2.Name = "lbl_res_2"
		Me.lbl_res_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_2.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_2.TabIndex = 142
		Me.lbl_res_2.Text = "Fb(x-x) "
		'
		'lbl_res_3
		'
		Me.lbl_res_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_3.Location = New System.Drawing.Point(48, 81)
		Me.lbl_res_3.Name = "lbl_res_3"
		Me.lbl_res_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_3.Size = New System.Drawing.Size(52, 19)
		Me.lbl_res_3.TabIndex = 141
		Me.lbl_res_3.Text = "Label60"
		'
		'lbl_res_6
		'
		Me.lbl_res_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_6.Location = New System.Drawing.Point(6, 102)
		Me.lbl_res_6.Name = "lbl_res_6"
		Me.lbl_res_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_6.Size = New System.Drawing.Size(169, 16)
		Me.lbl_res_6.TabIndex = 140
		Me.lbl_res_6.Text = "Axial capacities  (MPa,  kN)"
		'
		'lbl_res_11
		'
		Me.lbl_res_11.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_11.Location = New System.Drawing.Point(6, 132)
		Me.lbl_res_11.Name = "lbl_res_11"
		Me.lbl_res_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_11.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_11.TabIndex = 139
		Me.lbl_res_11.Text = "phi Pnx"
		'
		'lbl_res_13
		'
		Me.lbl_res_13.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_13.Location = New System.Drawing.Point(117, 132)
		Me.lbl_res_13.Name = "lbl_res_13"
		Me.lbl_res_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_13.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_13.TabIndex = 138
		Me.lbl_res_13.Text = "phi Pny"
		'
		'lbl_res_12
		'
		Me.lbl_res_12.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_12.Location = New System.Drawing.Point(48, 132)
		Me.lbl_res_12.Name = "lbl_res_12"
		Me.lbl_res_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_12.Size = New System.Drawing.Size(55, 19)
		Me.lbl_res_12.TabIndex = 137
		Me.lbl_res_12.Text = "Label2"
		'
		'lbl_res_14
		'
		Me.lbl_res_14.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_res_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_14.Location = New System.Drawing.Point(159, 132)
		Me.lbl_res_14.Name = "lbl_res_14"
		Me.lbl_res_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_14.Size = New System.Drawing.Size(58, 19)
		Me.lbl_res_14.TabIndex = 136
		Me.lbl_res_14.Text = "Label2"
		'
		'lblShear_3
		'
		Me.lblShear_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblShear_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_3.Location = New System.Drawing.Point(141, 36)
		Me.lblShear_3.Name = "lblShear_3"
		Me.lblShear_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_3.Size = New System.Drawing.Size(49, 17)
		Me.lblShear_3.TabIndex = 135
		Me.lblShear_3.Text = "fv / Fv ="
		'
		'lblShear_0
		'
		Me.lblShear_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblShear_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_0.Location = New System.Drawing.Point(6, 18)
		Me.lblShear_0.Name = "lblShear_0"
		Me.lblShear_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_0.Size = New System.Drawing.Size(166, 19)
		Me.lblShear_0.TabIndex = 134
		Me.lblShear_0.Text = "Shear.       Fv ="
		'
		'lblShear_1
		'
		Me.lblShear_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblShear_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_1.Location = New System.Drawing.Point(174, 18)
		Me.lblShear_1.Name = "lblShear_1"
		Me.lblShear_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_1.Size = New System.Drawing.Size(46, 19)
		Me.lblShear_1.TabIndex = 133
		Me.lblShear_1.Text = " "
		'
		'lblShear_2
		'
		Me.lblShear_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblShear_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_2.Location = New System.Drawing.Point(6, 36)
		Me.lblShear_2.Name = "lblShear_2"
		Me.lblShear_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_2.Size = New System.Drawing.Size(127, 19)
		Me.lblShear_2.TabIndex = 132
		Me.lblShear_2.Text = " "
		'
		'lblCodeCheck_20
		'
		Me.lblCodeCheck_20.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_20.Location = New System.Drawing.Point(12, 306)
		Me.lblCodeCheck_20.Name = "lblCodeCheck_20"
		Me.lblCodeCheck_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_20.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_20.TabIndex = 117
		Me.lblCodeCheck_20.Text = "20"
		'
		'lblCodeCheck_21
		'
		Me.lblCodeCheck_21.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_21.Location = New System.Drawing.Point(15, 324)
		Me.lblCodeCheck_21.Name = "lblCodeCheck_21"
		Me.lblCodeCheck_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_21.Size = New System.Drawing.Size(43, 16)
		Me.lblCodeCheck_21.TabIndex = 116
		Me.lblCodeCheck_21.Text = "21"
		Me.lblCodeCheck_21.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCodeCheck_22
		'
		Me.lblCodeCheck_22.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_22.Location = New System.Drawing.Point(69, 324)
		Me.lblCodeCheck_22.Name = "lblCodeCheck_22"
		Me.lblCodeCheck_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_22.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_22.TabIndex = 115
		Me.lblCodeCheck_22.Text = "22"
		'
		'lblCodeCheck_23
		'
		Me.lblCodeCheck_23.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_23.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_23.Location = New System.Drawing.Point(117, 324)
		Me.lblCodeCheck_23.Name = "lblCodeCheck_23"
		Me.lblCodeCheck_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_23.Size = New System.Drawing.Size(31, 16)
		Me.lblCodeCheck_23.TabIndex = 114
		Me.lblCodeCheck_23.Text = "23"
		'
		'lblCodeCheck_24
		'
		Me.lblCodeCheck_24.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_24.Location = New System.Drawing.Point(165, 324)
		Me.lblCodeCheck_24.Name = "lblCodeCheck_24"
		Me.lblCodeCheck_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_24.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_24.TabIndex = 113
		Me.lblCodeCheck_24.Text = "24"
		'
		'lblPass_Fail_5
		'
		Me.lblPass_Fail_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_5.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_5.Location = New System.Drawing.Point(204, 324)
		Me.lblPass_Fail_5.Name = "lblPass_Fail_5"
		Me.lblPass_Fail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_5.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_5.TabIndex = 112
		Me.lblPass_Fail_5.Text = "5"
		Me.lblPass_Fail_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblCodeCheck_4
		'
		Me.lblCodeCheck_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_4.Location = New System.Drawing.Point(165, 168)
		Me.lblCodeCheck_4.Name = "lblCodeCheck_4"
		Me.lblCodeCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_4.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_4.TabIndex = 111
		Me.lblCodeCheck_4.Text = "4"
		'
		'lblCodeCheck_3
		'
		Me.lblCodeCheck_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_3.Location = New System.Drawing.Point(123, 168)
		Me.lblCodeCheck_3.Name = "lblCodeCheck_3"
		Me.lblCodeCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_3.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_3.TabIndex = 110
		Me.lblCodeCheck_3.Text = "3"
		'
		'lblCodeCheck_2
		'
		Me.lblCodeCheck_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_2.Location = New System.Drawing.Point(75, 168)
		Me.lblCodeCheck_2.Name = "lblCodeCheck_2"
		Me.lblCodeCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_2.Size = New System.Drawing.Size(40, 16)
		Me.lblCodeCheck_2.TabIndex = 109
		Me.lblCodeCheck_2.Text = "2"
		'
		'lblCodeCheck_1
		'
		Me.lblCodeCheck_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_1.Location = New System.Drawing.Point(15, 168)
		Me.lblCodeCheck_1.Name = "lblCodeCheck_1"
		Me.lblCodeCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_1.Size = New System.Drawing.Size(52, 16)
		Me.lblCodeCheck_1.TabIndex = 108
		Me.lblCodeCheck_1.Text = "1"
		'
		'lblCodeCheck_0
		'
		Me.lblCodeCheck_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_0.Location = New System.Drawing.Point(9, 150)
		Me.lblCodeCheck_0.Name = "lblCodeCheck_0"
		Me.lblCodeCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_0.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_0.TabIndex = 107
		Me.lblCodeCheck_0.Text = "0"
		'
		'lblPass_Fail_4
		'
		Me.lblPass_Fail_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_4.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_4.Location = New System.Drawing.Point(204, 285)
		Me.lblPass_Fail_4.Name = "lblPass_Fail_4"
		Me.lblPass_Fail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_4.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_4.TabIndex = 106
		Me.lblPass_Fail_4.Text = "4"
		Me.lblPass_Fail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_3
		'
		Me.lblPass_Fail_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_3.Location = New System.Drawing.Point(204, 246)
		Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
		Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_3.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_3.TabIndex = 105
		Me.lblPass_Fail_3.Text = "3"
		Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_1
		'
		Me.lblPass_Fail_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_1.Location = New System.Drawing.Point(204, 168)
		Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
		Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_1.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_1.TabIndex = 104
		Me.lblPass_Fail_1.Text = "1"
		Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_2
		'
		Me.lblPass_Fail_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_2.Location = New System.Drawing.Point(204, 207)
		Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
		Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_2.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_2.TabIndex = 103
		Me.lblPass_Fail_2.Text = "2"
		Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblCodeCheck_9
		'
		Me.lblCodeCheck_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_9.Location = New System.Drawing.Point(165, 207)
		Me.lblCodeCheck_9.Name = "lblCodeCheck_9"
		Me.lblCodeCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_9.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_9.TabIndex = 102
		Me.lblCodeCheck_9.Text = "9"
		'
		'lblCodeCheck_8
		'
		Me.lblCodeCheck_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_8.Location = New System.Drawing.Point(123, 207)
		Me.lblCodeCheck_8.Name = "lblCodeCheck_8"
		Me.lblCodeCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_8.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_8.TabIndex = 101
		Me.lblCodeCheck_8.Text = "8"
		'
		'lblCodeCheck_7
		'
		Me.lblCodeCheck_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_7.Location = New System.Drawing.Point(75, 207)
		Me.lblCodeCheck_7.Name = "lblCodeCheck_7"
		Me.lblCodeCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_7.Size = New System.Drawing.Size(40, 16)
		Me.lblCodeCheck_7.TabIndex = 100
		Me.lblCodeCheck_7.Text = "7"
		'
		'lblCodeCheck_6
		'
		Me.lblCodeCheck_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_6.Location = New System.Drawing.Point(15, 207)
		Me.lblCodeCheck_6.Name = "lblCodeCheck_6"
		Me.lblCodeCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_6.Size = New System.Drawing.Size(55, 16)
		Me.lblCodeCheck_6.TabIndex = 99
		Me.lblCodeCheck_6.Text = "6"
		'
		'lblCodeCheck_5
		'
		Me.lblCodeCheck_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_5.Location = New System.Drawing.Point(9, 189)
		Me.lblCodeCheck_5.Name = "lblCodeCheck_5"
		Me.lblCodeCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_5.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_5.TabIndex = 98
		Me.lblCodeCheck_5.Text = "5"
		'
		'lblCodeCheck_14
		'
		Me.lblCodeCheck_14.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_14.Location = New System.Drawing.Point(165, 246)
		Me.lblCodeCheck_14.Name = "lblCodeCheck_14"
		Me.lblCodeCheck_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_14.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_14.TabIndex = 97
		Me.lblCodeCheck_14.Text = "14"
		'
		'lblCodeCheck_13
		'
		Me.lblCodeCheck_13.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_13.Location = New System.Drawing.Point(123, 246)
		Me.lblCodeCheck_13.Name = "lblCodeCheck_13"
		Me.lblCodeCheck_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_13.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_13.TabIndex = 96
		Me.lblCodeCheck_13.Text = "13"
		'
		'lblCodeCheck_12
		'
		Me.lblCodeCheck_12.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_12.Location = New System.Drawing.Point(75, 246)
		Me.lblCodeCheck_12.Name = "lblCodeCheck_12"
		Me.lblCodeCheck_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_12.Size = New System.Drawing.Size(40, 16)
		Me.lblCodeCheck_12.TabIndex = 95
		Me.lblCodeCheck_12.Text = "12"
		'
		'lblCodeCheck_11
		'
		Me.lblCodeCheck_11.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_11.Location = New System.Drawing.Point(15, 246)
		Me.lblCodeCheck_11.Name = "lblCodeCheck_11"
		Me.lblCodeCheck_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_11.Size = New System.Drawing.Size(58, 16)
		Me.lblCodeCheck_11.TabIndex = 94
		Me.lblCodeCheck_11.Text = "11"
		'
		'lblCodeCheck_10
		'
		Me.lblCodeCheck_10.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_10.Location = New System.Drawing.Point(9, 228)
		Me.lblCodeCheck_10.Name = "lblCodeCheck_10"
		Me.lblCodeCheck_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_10.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_10.TabIndex = 93
		Me.lblCodeCheck_10.Text = "10"
		'
		'lblCodeCheck_19
		'
		Me.lblCodeCheck_19.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_19.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_19.Location = New System.Drawing.Point(165, 285)
		Me.lblCodeCheck_19.Name = "lblCodeCheck_19"
		Me.lblCodeCheck_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_19.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_19.TabIndex = 92
		Me.lblCodeCheck_19.Text = "19"
		'
		'lblCodeCheck_18
		'
		Me.lblCodeCheck_18.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_18.Location = New System.Drawing.Point(123, 285)
		Me.lblCodeCheck_18.Name = "lblCodeCheck_18"
		Me.lblCodeCheck_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_18.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_18.TabIndex = 91
		Me.lblCodeCheck_18.Text = "18"
		'
		'lblCodeCheck_17
		'
		Me.lblCodeCheck_17.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_17.Location = New System.Drawing.Point(75, 285)
		Me.lblCodeCheck_17.Name = "lblCodeCheck_17"
		Me.lblCodeCheck_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_17.Size = New System.Drawing.Size(40, 16)
		Me.lblCodeCheck_17.TabIndex = 90
		Me.lblCodeCheck_17.Text = "17"
		'
		'lblCodeCheck_16
		'
		Me.lblCodeCheck_16.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_16.Location = New System.Drawing.Point(15, 285)
		Me.lblCodeCheck_16.Name = "lblCodeCheck_16"
		Me.lblCodeCheck_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_16.Size = New System.Drawing.Size(58, 16)
		Me.lblCodeCheck_16.TabIndex = 89
		Me.lblCodeCheck_16.Text = "16"
		'
		'lblCodeCheck_15
		'
		Me.lblCodeCheck_15.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCodeCheck_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_15.Location = New System.Drawing.Point(9, 267)
		Me.lblCodeCheck_15.Name = "lblCodeCheck_15"
		Me.lblCodeCheck_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_15.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_15.TabIndex = 88
		Me.lblCodeCheck_15.Text = "15"
		'
		'lblPass_Fail_0
		'
		Me.lblPass_Fail_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_0.Location = New System.Drawing.Point(204, 38)
		Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
		Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_0.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_0.TabIndex = 58
		Me.lblPass_Fail_0.Text = " "
		Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.Controls.Add(Me.cmdShape_reverse)
		Me.Frame3.Controls.Add(Me.cmdShape_All)
		Me.Frame3.Controls.Add(Me.cmdShape_CHS)
		Me.Frame3.Controls.Add(Me.cmdShape_RHS)
		Me.Frame3.Controls.Add(Me.cmdShape_C)
		Me.Frame3.Controls.Add(Me.cmdShape_I)
		Me.Frame3.Controls.Add(Me.lblsection)
		Me.Frame3.Controls.Add(Me.cmdViewSection)
		Me.Frame3.Controls.Add(Me.fraRolledWelded)
		Me.Frame3.Controls.Add(Me.lstSections)
		Me.Frame3.Controls.Add(Me.cmdUserSection)
		Me.Frame3.Controls.Add(Me.Combo_sect)
		Me.Frame3.Controls.Add(Me.lblLine3)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_4)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_3)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_2)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_1)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_5)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_9)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_8)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_7)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_6)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_10)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_0)
		Me.Frame3.Controls.Add(Me._lblGeneral_20)
		Me.Frame3.Controls.Add(Me._lblGeneral_21)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_15)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_14)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_12)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_11)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_13)
		Me.Frame3.Controls.Add(Me.lbl_sec_data_16)
		Me.Frame3.Controls.Add(Me.Label26)
		Me.Frame3.Controls.Add(Me.Label23)
		Me.Frame3.Controls.Add(Me.lblGrade)
		Me.Frame3.Controls.Add(Me.Label30)
		Me.Frame3.Controls.Add(Me.lbl_Fy)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(245, 30)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(205, 603)
		Me.Frame3.TabIndex = 27
		Me.Frame3.TabStop = False
		Me.Frame3.Text = " Section data "
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Black
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(7, 314)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(190, 2)
		Me.Label5.TabIndex = 242
		'
		'cmdShape_reverse
		'
		Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
		Me.cmdShape_reverse.Location = New System.Drawing.Point(160, 41)
		Me.cmdShape_reverse.Name = "cmdShape_reverse"
		Me.cmdShape_reverse.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_reverse.TabIndex = 241
		Me.cmdShape_reverse.UseVisualStyleBackColor = True
		'
		'cmdShape_All
		'
		Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdShape_All.Location = New System.Drawing.Point(10, 41)
		Me.cmdShape_All.Name = "cmdShape_All"
		Me.cmdShape_All.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_All.TabIndex = 240
		Me.cmdShape_All.Text = "All"
		Me.cmdShape_All.UseVisualStyleBackColor = True
		'
		'cmdShape_CHS
		'
		Me.cmdShape_CHS.AutoSize = True
		Me.cmdShape_CHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_CHS.Image = CType(resources.GetObject("cmdShape_CHS.Image"), System.Drawing.Image)
		Me.cmdShape_CHS.Location = New System.Drawing.Point(130, 41)
		Me.cmdShape_CHS.Name = "cmdShape_CHS"
		Me.cmdShape_CHS.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_CHS.TabIndex = 239
		Me.cmdShape_CHS.UseVisualStyleBackColor = True
		'
		'cmdShape_RHS
		'
		Me.cmdShape_RHS.AutoSize = True
		Me.cmdShape_RHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_RHS.Image = CType(resources.GetObject("cmdShape_RHS.Image"), System.Drawing.Image)
		Me.cmdShape_RHS.Location = New System.Drawing.Point(100, 41)
		Me.cmdShape_RHS.Name = "cmdShape_RHS"
		Me.cmdShape_RHS.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_RHS.TabIndex = 238
		Me.cmdShape_RHS.UseVisualStyleBackColor = True
		'
		'cmdShape_C
		'
		Me.cmdShape_C.AutoSize = True
		Me.cmdShape_C.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_C.Image = CType(resources.GetObject("cmdShape_C.Image"), System.Drawing.Image)
		Me.cmdShape_C.Location = New System.Drawing.Point(70, 41)
		Me.cmdShape_C.Name = "cmdShape_C"
		Me.cmdShape_C.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_C.TabIndex = 237
		Me.cmdShape_C.UseVisualStyleBackColor = True
		'
		'cmdShape_I
		'
		Me.cmdShape_I.AutoSize = True
		Me.cmdShape_I.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_I.Image = CType(resources.GetObject("cmdShape_I.Image"), System.Drawing.Image)
		Me.cmdShape_I.Location = New System.Drawing.Point(40, 41)
		Me.cmdShape_I.Name = "cmdShape_I"
		Me.cmdShape_I.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_I.TabIndex = 236
		Me.cmdShape_I.UseVisualStyleBackColor = True
		'
		'lblsection
		'
		Me.lblsection.BackColor = System.Drawing.SystemColors.Control
		Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblsection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblsection.ForeColor = System.Drawing.Color.Black
		Me.lblsection.Location = New System.Drawing.Point(63, 319)
		Me.lblsection.Name = "lblsection"
		Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblsection.Size = New System.Drawing.Size(129, 18)
		Me.lblsection.TabIndex = 35
		Me.lblsection.Text = " "
		'
		'cmdViewSection
		'
		Me.cmdViewSection.BackColor = System.Drawing.SystemColors.Control
		Me.cmdViewSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdViewSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdViewSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdViewSection.Location = New System.Drawing.Point(144, 379)
		Me.cmdViewSection.Name = "cmdViewSection"
		Me.cmdViewSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdViewSection.Size = New System.Drawing.Size(39, 20)
		Me.cmdViewSection.TabIndex = 181
		Me.cmdViewSection.Text = "View"
		Me.cmdViewSection.UseVisualStyleBackColor = True
		'
		'fraRolledWelded
		'
		Me.fraRolledWelded.BackColor = System.Drawing.SystemColors.Control
		Me.fraRolledWelded.Controls.Add(Me.optManufacture_0)
		Me.fraRolledWelded.Controls.Add(Me.optManufacture_1)
		Me.fraRolledWelded.Cursor = System.Windows.Forms.Cursors.Default
		Me.fraRolledWelded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraRolledWelded.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraRolledWelded.Location = New System.Drawing.Point(9, 257)
		Me.fraRolledWelded.Name = "fraRolledWelded"
		Me.fraRolledWelded.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraRolledWelded.Size = New System.Drawing.Size(183, 20)
		Me.fraRolledWelded.TabIndex = 123
		Me.fraRolledWelded.Text = "Section type"
		'
		'optManufacture_0
		'
		Me.optManufacture_0.BackColor = System.Drawing.SystemColors.Control
		Me.optManufacture_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optManufacture_0.Checked = True
		Me.optManufacture_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optManufacture_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optManufacture_0.Location = New System.Drawing.Point(6, 3)
		Me.optManufacture_0.Name = "optManufacture_0"
		Me.optManufacture_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optManufacture_0.Size = New System.Drawing.Size(61, 15)
		Me.optManufacture_0.TabIndex = 125
		Me.optManufacture_0.TabStop = True
		Me.optManufacture_0.Text = "Rolled"
		Me.optManufacture_0.UseVisualStyleBackColor = False
		'
		'optManufacture_1
		'
		Me.optManufacture_1.BackColor = System.Drawing.SystemColors.Control
		Me.optManufacture_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optManufacture_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optManufacture_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optManufacture_1.Location = New System.Drawing.Point(106, 3)
		Me.optManufacture_1.Name = "optManufacture_1"
		Me.optManufacture_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optManufacture_1.Size = New System.Drawing.Size(68, 15)
		Me.optManufacture_1.TabIndex = 124
		Me.optManufacture_1.TabStop = True
		Me.optManufacture_1.Text = "Welded"
		Me.optManufacture_1.UseVisualStyleBackColor = False
		'
		'lstSections
		'
		Me.lstSections.BackColor = System.Drawing.Color.White
		Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSections.Location = New System.Drawing.Point(10, 63)
		Me.lstSections.Name = "lstSections"
		Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSections.Size = New System.Drawing.Size(180, 186)
		Me.lstSections.TabIndex = 30
		'
		'cmdUserSection
		'
		Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUserSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUserSection.Location = New System.Drawing.Point(9, 285)
		Me.cmdUserSection.Name = "cmdUserSection"
		Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUserSection.Size = New System.Drawing.Size(186, 22)
		Me.cmdUserSection.TabIndex = 29
		Me.cmdUserSection.Text = "Input section data directly"
		Me.cmdUserSection.UseVisualStyleBackColor = True
		'
		'Combo_sect
		'
		Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
		Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo_sect.Location = New System.Drawing.Point(10, 19)
		Me.Combo_sect.Name = "Combo_sect"
		Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo_sect.Size = New System.Drawing.Size(180, 21)
		Me.Combo_sect.TabIndex = 28
		Me.Combo_sect.Text = "British"
		'
		'lblLine3
		'
		Me.lblLine3.BackColor = System.Drawing.Color.Black
		Me.lblLine3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine3.Location = New System.Drawing.Point(6, 371)
		Me.lblLine3.Name = "lblLine3"
		Me.lblLine3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine3.Size = New System.Drawing.Size(190, 2)
		Me.lblLine3.TabIndex = 177
		'
		'lbl_sec_data_4
		'
		Me.lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_4.Location = New System.Drawing.Point(102, 419)
		Me.lbl_sec_data_4.Name = "lbl_sec_data_4"
		Me.lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_4.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_4.TabIndex = 55
		Me.lbl_sec_data_4.Text = "tw"
		'
		'lbl_sec_data_3
		'
		Me.lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_3.Location = New System.Drawing.Point(6, 419)
		Me.lbl_sec_data_3.Name = "lbl_sec_data_3"
		Me.lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_3.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_3.TabIndex = 54
		Me.lbl_sec_data_3.Text = "Tf"
		'
		'lbl_sec_data_2
		'
		Me.lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_2.Location = New System.Drawing.Point(102, 401)
		Me.lbl_sec_data_2.Name = "lbl_sec_data_2"
		Me.lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_2.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_2.TabIndex = 53
		Me.lbl_sec_data_2.Text = "B"
		'
		'lbl_sec_data_1
		'
		Me.lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_1.Location = New System.Drawing.Point(6, 401)
		Me.lbl_sec_data_1.Name = "lbl_sec_data_1"
		Me.lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_1.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_1.TabIndex = 52
		Me.lbl_sec_data_1.Text = "D"
		'
		'lbl_sec_data_5
		'
		Me.lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_5.Location = New System.Drawing.Point(6, 437)
		Me.lbl_sec_data_5.Name = "lbl_sec_data_5"
		Me.lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_5.Size = New System.Drawing.Size(112, 14)
		Me.lbl_sec_data_5.TabIndex = 51
		Me.lbl_sec_data_5.Text = "area"
		'
		'lbl_sec_data_9
		'
		Me.lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_9.Location = New System.Drawing.Point(102, 473)
		Me.lbl_sec_data_9.Name = "lbl_sec_data_9"
		Me.lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_9.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_9.TabIndex = 50
		Me.lbl_sec_data_9.Text = "ry"
		'
		'lbl_sec_data_8
		'
		Me.lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_8.Location = New System.Drawing.Point(6, 473)
		Me.lbl_sec_data_8.Name = "lbl_sec_data_8"
		Me.lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_8.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_8.TabIndex = 49
		Me.lbl_sec_data_8.Text = "rx"
		'
		'lbl_sec_data_7
		'
		Me.lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_7.Location = New System.Drawing.Point(102, 455)
		Me.lbl_sec_data_7.Name = "lbl_sec_data_7"
		Me.lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_7.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_7.TabIndex = 48
		Me.lbl_sec_data_7.Text = "Iy"
		'
		'lbl_sec_data_6
		'
		Me.lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_6.Location = New System.Drawing.Point(6, 455)
		Me.lbl_sec_data_6.Name = "lbl_sec_data_6"
		Me.lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_6.Size = New System.Drawing.Size(90, 14)
		Me.lbl_sec_data_6.TabIndex = 47
		Me.lbl_sec_data_6.Text = "Ix"
		'
		'lbl_sec_data_10
		'
		Me.lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_10.Location = New System.Drawing.Point(124, 437)
		Me.lbl_sec_data_10.Name = "lbl_sec_data_10"
		Me.lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_10.Size = New System.Drawing.Size(59, 14)
		Me.lbl_sec_data_10.TabIndex = 46
		Me.lbl_sec_data_10.Text = "rt"
		'
		'lbl_sec_data_0
		'
		Me.lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_0.Location = New System.Drawing.Point(3, 497)
		Me.lbl_sec_data_0.Name = "lbl_sec_data_0"
		Me.lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_0.Size = New System.Drawing.Size(162, 14)
		Me.lbl_sec_data_0.TabIndex = 45
		Me.lbl_sec_data_0.Text = "Moduli         x-x                  y-y"
		'
		'_lblGeneral_20
		'
		Me._lblGeneral_20.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_20.Location = New System.Drawing.Point(3, 512)
		Me._lblGeneral_20.Name = "_lblGeneral_20"
		Me._lblGeneral_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_20.Size = New System.Drawing.Size(33, 14)
		Me._lblGeneral_20.TabIndex = 44
		Me._lblGeneral_20.Text = "Elast."
		'
		'_lblGeneral_21
		'
		Me._lblGeneral_21.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_21.Location = New System.Drawing.Point(3, 530)
		Me._lblGeneral_21.Name = "_lblGeneral_21"
		Me._lblGeneral_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_21.Size = New System.Drawing.Size(30, 14)
		Me._lblGeneral_21.TabIndex = 43
		Me._lblGeneral_21.Text = "Plast."
		'
		'lbl_sec_data_15
		'
		Me.lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_15.Location = New System.Drawing.Point(112, 530)
		Me.lbl_sec_data_15.Name = "lbl_sec_data_15"
		Me.lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_15.Size = New System.Drawing.Size(71, 14)
		Me.lbl_sec_data_15.TabIndex = 42
		Me.lbl_sec_data_15.Text = "Sy"
		'
		'lbl_sec_data_14
		'
		Me.lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_14.Location = New System.Drawing.Point(42, 530)
		Me.lbl_sec_data_14.Name = "lbl_sec_data_14"
		Me.lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_14.Size = New System.Drawing.Size(64, 14)
		Me.lbl_sec_data_14.TabIndex = 41
		Me.lbl_sec_data_14.Text = "Sx"
		'
		'lbl_sec_data_12
		'
		Me.lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_12.Location = New System.Drawing.Point(112, 512)
		Me.lbl_sec_data_12.Name = "lbl_sec_data_12"
		Me.lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_12.Size = New System.Drawing.Size(71, 14)
		Me.lbl_sec_data_12.TabIndex = 40
		Me.lbl_sec_data_12.Text = "Zy"
		'
		'lbl_sec_data_11
		'
		Me.lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_11.Location = New System.Drawing.Point(42, 512)
		Me.lbl_sec_data_11.Name = "lbl_sec_data_11"
		Me.lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_11.Size = New System.Drawing.Size(64, 11)
		Me.lbl_sec_data_11.TabIndex = 39
		Me.lbl_sec_data_11.Text = "Zx"
		'
		'lbl_sec_data_13
		'
		Me.lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_13.Location = New System.Drawing.Point(3, 557)
		Me.lbl_sec_data_13.Name = "lbl_sec_data_13"
		Me.lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_13.Size = New System.Drawing.Size(189, 14)
		Me.lbl_sec_data_13.TabIndex = 38
		Me.lbl_sec_data_13.Text = "weight"
		'
		'lbl_sec_data_16
		'
		Me.lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sec_data_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sec_data_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sec_data_16.Location = New System.Drawing.Point(6, 383)
		Me.lbl_sec_data_16.Name = "lbl_sec_data_16"
		Me.lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sec_data_16.Size = New System.Drawing.Size(81, 14)
		Me.lbl_sec_data_16.TabIndex = 37
		Me.lbl_sec_data_16.Text = "Properties"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label26.Location = New System.Drawing.Point(4, 320)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(57, 15)
		Me.Label26.TabIndex = 36
		Me.Label26.Text = "Section"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label23.Location = New System.Drawing.Point(4, 344)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(44, 17)
		Me.Label23.TabIndex = 34
		Me.Label23.Text = "Grade"
		'
		'lblGrade
		'
		Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
		Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGrade.Location = New System.Drawing.Point(50, 344)
		Me.lblGrade.Name = "lblGrade"
		Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGrade.Size = New System.Drawing.Size(46, 17)
		Me.lblGrade.TabIndex = 33
		Me.lblGrade.Text = " "
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label30.Location = New System.Drawing.Point(100, 344)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(26, 17)
		Me.Label30.TabIndex = 32
		Me.Label30.Text = "Fy"
		'
		'lbl_Fy
		'
		Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Fy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Fy.Location = New System.Drawing.Point(132, 344)
		Me.lbl_Fy.Name = "lbl_Fy"
		Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fy.Size = New System.Drawing.Size(51, 16)
		Me.lbl_Fy.TabIndex = 31
		Me.lbl_Fy.Text = " "
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.cmdContinuousBeam)
		Me.Frame1.Controls.Add(Me.txtInput_2)
		Me.Frame1.Controls.Add(Me.Frame7)
		Me.Frame1.Controls.Add(Me.lblLine)
		Me.Frame1.Controls.Add(Me.Frame6)
		Me.Frame1.Controls.Add(Me.fraUnits)
		Me.Frame1.Controls.Add(Me.Frame2)
		Me.Frame1.Controls.Add(Me.cmdGetOmega)
		Me.Frame1.Controls.Add(Me.txtInput_0)
		Me.Frame1.Controls.Add(Me.txtInput_1)
		Me.Frame1.Controls.Add(Me.cmd_calc_loads)
		Me.Frame1.Controls.Add(Me.fraInPlaneMoment)
		Me.Frame1.Controls.Add(Me.lblLine4)
		Me.Frame1.Controls.Add(Me.lbl_w2)
		Me.Frame1.Controls.Add(Me.lblLine2)
		Me.Frame1.Controls.Add(Me.lblLine1)
		Me.Frame1.Controls.Add(Me._lblGeneral_3)
		Me.Frame1.Controls.Add(Me.lbl_w1x)
		Me.Frame1.Controls.Add(Me.lbl_w1y)
		Me.Frame1.Controls.Add(Me.lblGeneral_11)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(6, 30)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(240, 603)
		Me.Frame1.TabIndex = 18
		Me.Frame1.TabStop = False
		Me.Frame1.Text = " General data  "
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(122, 429)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(74, 13)
		Me.Label6.TabIndex = 190
		Me.Label6.Text = "Beam analysis"
		'
		'cmdContinuousBeam
		'
		Me.cmdContinuousBeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdContinuousBeam.Location = New System.Drawing.Point(173, 443)
		Me.cmdContinuousBeam.Name = "cmdContinuousBeam"
		Me.cmdContinuousBeam.Size = New System.Drawing.Size(44, 22)
		Me.cmdContinuousBeam.TabIndex = 189
		Me.cmdContinuousBeam.Text = "Multi"
		Me.cmdContinuousBeam.UseVisualStyleBackColor = True
		'
		'txtInput_2
		'
		Me.txtInput_2.AcceptsReturn = True
		Me.txtInput_2.BackColor = System.Drawing.Color.White
		Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_2.Location = New System.Drawing.Point(183, 181)
		Me.txtInput_2.MaxLength = 0
		Me.txtInput_2.Name = "txtInput_2"
		Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_2.Size = New System.Drawing.Size(33, 20)
		Me.txtInput_2.TabIndex = 4
		Me.txtInput_2.Text = "mmx"
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.txtInput_6)
		Me.Frame7.Controls.Add(Me.txtCol_Ky)
		Me.Frame7.Controls.Add(Me.txtCol_Kx)
		Me.Frame7.Controls.Add(Me.cmdReset)
		Me.Frame7.Controls.Add(Me.txtInput_5)
		Me.Frame7.Controls.Add(Me.txtInput_4)
		Me.Frame7.Controls.Add(Me.txtInput_3)
		Me.Frame7.Controls.Add(Me.Label4)
		Me.Frame7.Controls.Add(Me.Label3)
		Me.Frame7.Controls.Add(Me.Label1)
		Me.Frame7.Controls.Add(Me.imgShape_2)
		Me.Frame7.Controls.Add(Me.imgShape_3)
		Me.Frame7.Controls.Add(Me.imgShape_1)
		Me.Frame7.Controls.Add(Me.imgShape_0)
		Me.Frame7.Controls.Add(Me.lblGeneral_10)
		Me.Frame7.Controls.Add(Me._lblGeneral_9)
		Me.Frame7.Controls.Add(Me._lblGeneral_8)
		Me.Frame7.Controls.Add(Me.lblGeneral_7)
		Me.Frame7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(9, 282)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(220, 133)
		Me.Frame7.TabIndex = 5
		'
		'cmdReset
		'
		Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReset.Location = New System.Drawing.Point(164, 9)
		Me.cmdReset.Name = "cmdReset"
		Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReset.Size = New System.Drawing.Size(43, 22)
		Me.cmdReset.TabIndex = 171
		Me.cmdReset.TabStop = False
		Me.cmdReset.Text = "Clear"
		Me.cmdReset.UseVisualStyleBackColor = True
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(10, 114)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(79, 13)
		Me.Label4.TabIndex = 184
		Me.Label4.Text = "Column  Lz "
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(115, 90)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(19, 16)
		Me.Label3.TabIndex = 182
		Me.Label3.Text = "Ly"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(115, 69)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(19, 16)
		Me.Label1.TabIndex = 181
		Me.Label1.Text = "Lx"
		'
		'imgShape_2
		'
		Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
		Me.imgShape_2.Location = New System.Drawing.Point(123, 3)
		Me.imgShape_2.Name = "imgShape_2"
		Me.imgShape_2.Size = New System.Drawing.Size(32, 24)
		Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_2.TabIndex = 185
		Me.imgShape_2.TabStop = False
		'
		'imgShape_3
		'
		Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
		Me.imgShape_3.Location = New System.Drawing.Point(123, 3)
		Me.imgShape_3.Name = "imgShape_3"
		Me.imgShape_3.Size = New System.Drawing.Size(30, 24)
		Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_3.TabIndex = 186
		Me.imgShape_3.TabStop = False
		'
		'imgShape_1
		'
		Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
		Me.imgShape_1.Location = New System.Drawing.Point(123, 3)
		Me.imgShape_1.Name = "imgShape_1"
		Me.imgShape_1.Size = New System.Drawing.Size(30, 24)
		Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_1.TabIndex = 187
		Me.imgShape_1.TabStop = False
		'
		'imgShape_0
		'
		Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
		Me.imgShape_0.Location = New System.Drawing.Point(123, 3)
		Me.imgShape_0.Name = "imgShape_0"
		Me.imgShape_0.Size = New System.Drawing.Size(30, 24)
		Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_0.TabIndex = 188
		Me.imgShape_0.TabStop = False
		'
		'lblGeneral_10
		'
		Me.lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_10.Location = New System.Drawing.Point(10, 90)
		Me.lblGeneral_10.Name = "lblGeneral_10"
		Me.lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_10.Size = New System.Drawing.Size(58, 17)
		Me.lblGeneral_10.TabIndex = 175
		Me.lblGeneral_10.Text = "Col.  Ky"
		'
		'_lblGeneral_9
		'
		Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_9.Location = New System.Drawing.Point(10, 69)
		Me._lblGeneral_9.Name = "_lblGeneral_9"
		Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_9.Size = New System.Drawing.Size(58, 20)
		Me._lblGeneral_9.TabIndex = 174
		Me._lblGeneral_9.Text = "Col.  Kx "
		'
		'_lblGeneral_8
		'
		Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_8.Location = New System.Drawing.Point(10, 39)
		Me._lblGeneral_8.Name = "_lblGeneral_8"
		Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_8.Size = New System.Drawing.Size(131, 17)
		Me._lblGeneral_8.TabIndex = 173
		Me._lblGeneral_8.Text = "Beam unbraced length L"
		'
		'lblGeneral_7
		'
		Me.lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_7.Location = New System.Drawing.Point(3, 12)
		Me.lblGeneral_7.Name = "lblGeneral_7"
		Me.lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_7.Size = New System.Drawing.Size(116, 17)
		Me.lblGeneral_7.TabIndex = 172
		Me.lblGeneral_7.Text = "Lengths (mm)"
		'
		'lblLine
		'
		Me.lblLine.BackColor = System.Drawing.Color.Black
		Me.lblLine.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine.Location = New System.Drawing.Point(10, 63)
		Me.lblLine.Name = "lblLine"
		Me.lblLine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine.Size = New System.Drawing.Size(220, 2)
		Me.lblLine.TabIndex = 163
		Me.lblLine.Text = "Label2"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.txtInput_10)
		Me.Frame6.Controls.Add(Me.txtInput_9)
		Me.Frame6.Controls.Add(Me.txtInput_8)
		Me.Frame6.Controls.Add(Me.txtInput_7)
		Me.Frame6.Controls.Add(Me.lblGeneral_16)
		Me.Frame6.Controls.Add(Me.lblGeneral_13)
		Me.Frame6.Controls.Add(Me.lblGeneral_15)
		Me.Frame6.Controls.Add(Me.lblGeneral_14)
		Me.Frame6.Controls.Add(Me.lblGeneral_12)
		Me.Frame6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(11, 471)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(218, 127)
		Me.Frame6.TabIndex = 12
		'
		'txtInput_10
		'
		Me.txtInput_10.AcceptsReturn = True
		Me.txtInput_10.BackColor = System.Drawing.Color.White
		Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_10.Location = New System.Drawing.Point(147, 91)
		Me.txtInput_10.MaxLength = 0
		Me.txtInput_10.Name = "txtInput_10"
		Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_10.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_10.TabIndex = 16
		Me.txtInput_10.Text = " "
		'
		'txtInput_9
		'
		Me.txtInput_9.AcceptsReturn = True
		Me.txtInput_9.BackColor = System.Drawing.Color.White
		Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_9.Location = New System.Drawing.Point(146, 60)
		Me.txtInput_9.MaxLength = 0
		Me.txtInput_9.Name = "txtInput_9"
		Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_9.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_9.TabIndex = 15
		Me.txtInput_9.Text = " "
		'
		'txtInput_8
		'
		Me.txtInput_8.AcceptsReturn = True
		Me.txtInput_8.BackColor = System.Drawing.Color.White
		Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_8.Location = New System.Drawing.Point(146, 36)
		Me.txtInput_8.MaxLength = 0
		Me.txtInput_8.Name = "txtInput_8"
		Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_8.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_8.TabIndex = 14
		Me.txtInput_8.Text = " "
		'
		'txtInput_7
		'
		Me.txtInput_7.AcceptsReturn = True
		Me.txtInput_7.BackColor = System.Drawing.Color.White
		Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_7.Location = New System.Drawing.Point(147, 8)
		Me.txtInput_7.MaxLength = 0
		Me.txtInput_7.Name = "txtInput_7"
		Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_7.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_7.TabIndex = 13
		Me.txtInput_7.Text = " "
		'
		'lblGeneral_16
		'
		Me.lblGeneral_16.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_16.Location = New System.Drawing.Point(12, 90)
		Me.lblGeneral_16.Name = "lblGeneral_16"
		Me.lblGeneral_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_16.Size = New System.Drawing.Size(121, 27)
		Me.lblGeneral_16.TabIndex = 169
		Me.lblGeneral_16.Text = "Shear (y)   Vf     kN    (vector sum for tubulars)"
		'
		'lblGeneral_13
		'
		Me.lblGeneral_13.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_13.Location = New System.Drawing.Point(9, 16)
		Me.lblGeneral_13.Name = "lblGeneral_13"
		Me.lblGeneral_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_13.Size = New System.Drawing.Size(119, 19)
		Me.lblGeneral_13.TabIndex = 168
		Me.lblGeneral_13.Text = "(compression is +ve)"
		'
		'lblGeneral_15
		'
		Me.lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_15.Location = New System.Drawing.Point(12, 63)
		Me.lblGeneral_15.Name = "lblGeneral_15"
		Me.lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_15.Size = New System.Drawing.Size(105, 17)
		Me.lblGeneral_15.TabIndex = 167
		Me.lblGeneral_15.Text = "Mf y-y   kN-m"
		'
		'lblGeneral_14
		'
		Me.lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_14.Location = New System.Drawing.Point(12, 39)
		Me.lblGeneral_14.Name = "lblGeneral_14"
		Me.lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_14.Size = New System.Drawing.Size(105, 13)
		Me.lblGeneral_14.TabIndex = 166
		Me.lblGeneral_14.Text = "Mf x-x   kN-m"
		'
		'lblGeneral_12
		'
		Me.lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_12.Location = New System.Drawing.Point(10, 0)
		Me.lblGeneral_12.Name = "lblGeneral_12"
		Me.lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_12.Size = New System.Drawing.Size(105, 17)
		Me.lblGeneral_12.TabIndex = 165
		Me.lblGeneral_12.Text = "Axial load      Cf    kN"
		'
		'fraUnits
		'
		Me.fraUnits.BackColor = System.Drawing.SystemColors.Control
		Me.fraUnits.Controls.Add(Me.optUnits_1)
		Me.fraUnits.Controls.Add(Me.optUnits_0)
		Me.fraUnits.Controls.Add(Me.Label2)
		Me.fraUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.fraUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraUnits.Location = New System.Drawing.Point(9, 20)
		Me.fraUnits.Name = "fraUnits"
		Me.fraUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraUnits.Size = New System.Drawing.Size(226, 42)
		Me.fraUnits.TabIndex = 161
		'
		'optUnits_1
		'
		Me.optUnits_1.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_1.Checked = True
		Me.optUnits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_1.Location = New System.Drawing.Point(45, 21)
		Me.optUnits_1.Name = "optUnits_1"
		Me.optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_1.Size = New System.Drawing.Size(151, 16)
		Me.optUnits_1.TabIndex = 15
		Me.optUnits_1.TabStop = True
		Me.optUnits_1.Text = "SI (mm, MPa, kN, kNm)"
		Me.optUnits_1.UseVisualStyleBackColor = False
		'
		'optUnits_0
		'
		Me.optUnits_0.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_0.Location = New System.Drawing.Point(45, 0)
		Me.optUnits_0.Name = "optUnits_0"
		Me.optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_0.Size = New System.Drawing.Size(130, 18)
		Me.optUnits_0.TabIndex = 14
		Me.optUnits_0.TabStop = True
		Me.optUnits_0.Text = "US (kips, inches)"
		Me.optUnits_0.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(6, 0)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(55, 16)
		Me.Label2.TabIndex = 162
		Me.Label2.Text = "Units"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txt_Fy)
		Me.Frame2.Controls.Add(Me.lstSteelGrade)
		Me.Frame2.Controls.Add(Me.lstSteel)
		Me.Frame2.Controls.Add(Me.lbl_Fy_set)
		Me.Frame2.Controls.Add(Me.lblGeneral_1)
		Me.Frame2.Controls.Add(Me.lblGeneral_0)
		Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(9, 68)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(226, 77)
		Me.Frame2.TabIndex = 0
		'
		'lstSteelGrade
		'
		Me.lstSteelGrade.BackColor = System.Drawing.Color.White
		Me.lstSteelGrade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSteelGrade.Location = New System.Drawing.Point(150, 0)
		Me.lstSteelGrade.Name = "lstSteelGrade"
		Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSteelGrade.Size = New System.Drawing.Size(68, 43)
		Me.lstSteelGrade.TabIndex = 17
		Me.lstSteelGrade.TabStop = False
		'
		'lstSteel
		'
		Me.lstSteel.BackColor = System.Drawing.SystemColors.Window
		Me.lstSteel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSteel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSteel.Location = New System.Drawing.Point(69, 0)
		Me.lstSteel.Name = "lstSteel"
		Me.lstSteel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSteel.Size = New System.Drawing.Size(70, 43)
		Me.lstSteel.TabIndex = 16
		Me.lstSteel.TabStop = False
		'
		'lbl_Fy_set
		'
		Me.lbl_Fy_set.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Fy_set.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fy_set.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Fy_set.Location = New System.Drawing.Point(3, 54)
		Me.lbl_Fy_set.Name = "lbl_Fy_set"
		Me.lbl_Fy_set.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fy_set.Size = New System.Drawing.Size(150, 19)
		Me.lbl_Fy_set.TabIndex = 160
		Me.lbl_Fy_set.Text = "Specify Fy yourself  (MPa)"
		'
		'lblGeneral_1
		'
		Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_1.Location = New System.Drawing.Point(6, 30)
		Me.lblGeneral_1.Name = "lblGeneral_1"
		Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_1.Size = New System.Drawing.Size(25, 13)
		Me.lblGeneral_1.TabIndex = 159
		Me.lblGeneral_1.Text = "OR"
		'
		'lblGeneral_0
		'
		Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_0.Location = New System.Drawing.Point(0, 6)
		Me.lblGeneral_0.Name = "lblGeneral_0"
		Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_0.Size = New System.Drawing.Size(64, 16)
		Me.lblGeneral_0.TabIndex = 158
		Me.lblGeneral_0.Text = "Steel grade"
		'
		'cmdGetOmega
		'
		Me.cmdGetOmega.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGetOmega.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGetOmega.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGetOmega.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGetOmega.Location = New System.Drawing.Point(153, 153)
		Me.cmdGetOmega.Name = "cmdGetOmega"
		Me.cmdGetOmega.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGetOmega.Size = New System.Drawing.Size(76, 22)
		Me.cmdGetOmega.TabIndex = 153
		Me.cmdGetOmega.TabStop = False
		Me.cmdGetOmega.Text = "Get w"
		Me.cmdGetOmega.UseVisualStyleBackColor = True
		'
		'txtInput_0
		'
		Me.txtInput_0.AcceptsReturn = True
		Me.txtInput_0.BackColor = System.Drawing.Color.White
		Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_0.Location = New System.Drawing.Point(42, 180)
		Me.txtInput_0.MaxLength = 0
		Me.txtInput_0.Name = "txtInput_0"
		Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_0.Size = New System.Drawing.Size(33, 20)
		Me.txtInput_0.TabIndex = 2
		Me.txtInput_0.Text = "txtn"
		Me.txtInput_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtInput_1
		'
		Me.txtInput_1.AcceptsReturn = True
		Me.txtInput_1.BackColor = System.Drawing.Color.White
		Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_1.Location = New System.Drawing.Point(117, 181)
		Me.txtInput_1.MaxLength = 0
		Me.txtInput_1.Name = "txtInput_1"
		Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_1.Size = New System.Drawing.Size(33, 20)
		Me.txtInput_1.TabIndex = 3
		Me.txtInput_1.Text = "mmx"
		'
		'cmd_calc_loads
		'
		Me.cmd_calc_loads.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_calc_loads.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_calc_loads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_calc_loads.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_calc_loads.Location = New System.Drawing.Point(120, 443)
		Me.cmd_calc_loads.Name = "cmd_calc_loads"
		Me.cmd_calc_loads.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_calc_loads.Size = New System.Drawing.Size(45, 22)
		Me.cmd_calc_loads.TabIndex = 22
		Me.cmd_calc_loads.Text = "Single"
		Me.cmd_calc_loads.UseVisualStyleBackColor = True
		'
		'fraInPlaneMoment
		'
		Me.fraInPlaneMoment.BackColor = System.Drawing.SystemColors.Control
		Me.fraInPlaneMoment.Controls.Add(Me.optBraced)
		Me.fraInPlaneMoment.Controls.Add(Me.optUnBraced)
		Me.fraInPlaneMoment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraInPlaneMoment.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraInPlaneMoment.Location = New System.Drawing.Point(9, 210)
		Me.fraInPlaneMoment.Name = "fraInPlaneMoment"
		Me.fraInPlaneMoment.Padding = New System.Windows.Forms.Padding(0)
		Me.fraInPlaneMoment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraInPlaneMoment.Size = New System.Drawing.Size(220, 58)
		Me.fraInPlaneMoment.TabIndex = 19
		Me.fraInPlaneMoment.TabStop = False
		Me.fraInPlaneMoment.Text = "Member is part of :   "
		'
		'optBraced
		'
		Me.optBraced.BackColor = System.Drawing.SystemColors.Control
		Me.optBraced.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optBraced.Checked = True
		Me.optBraced.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBraced.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBraced.Location = New System.Drawing.Point(15, 18)
		Me.optBraced.Name = "optBraced"
		Me.optBraced.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBraced.Size = New System.Drawing.Size(119, 17)
		Me.optBraced.TabIndex = 21
		Me.optBraced.TabStop = True
		Me.optBraced.Text = "A braced frame"
		Me.optBraced.UseVisualStyleBackColor = False
		'
		'optUnBraced
		'
		Me.optUnBraced.BackColor = System.Drawing.SystemColors.Control
		Me.optUnBraced.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optUnBraced.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnBraced.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnBraced.Location = New System.Drawing.Point(15, 36)
		Me.optUnBraced.Name = "optUnBraced"
		Me.optUnBraced.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnBraced.Size = New System.Drawing.Size(119, 17)
		Me.optUnBraced.TabIndex = 20
		Me.optUnBraced.TabStop = True
		Me.optUnBraced.Text = "An unbraced frame"
		Me.optUnBraced.UseVisualStyleBackColor = False
		'
		'lblLine4
		'
		Me.lblLine4.BackColor = System.Drawing.Color.Black
		Me.lblLine4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine4.Location = New System.Drawing.Point(13, 417)
		Me.lblLine4.Name = "lblLine4"
		Me.lblLine4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine4.Size = New System.Drawing.Size(213, 2)
		Me.lblLine4.TabIndex = 183
		'
		'lbl_w2
		'
		Me.lbl_w2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_w2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_w2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_w2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_w2.Location = New System.Drawing.Point(162, 184)
		Me.lbl_w2.Name = "lbl_w2"
		Me.lbl_w2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_w2.Size = New System.Drawing.Size(22, 20)
		Me.lbl_w2.TabIndex = 176
		Me.lbl_w2.Text = "w2"
		'
		'lblLine2
		'
		Me.lblLine2.BackColor = System.Drawing.Color.Black
		Me.lblLine2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine2.Location = New System.Drawing.Point(13, 273)
		Me.lblLine2.Name = "lblLine2"
		Me.lblLine2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine2.Size = New System.Drawing.Size(215, 2)
		Me.lblLine2.TabIndex = 152
		'
		'lblLine1
		'
		Me.lblLine1.BackColor = System.Drawing.Color.Black
		Me.lblLine1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLine1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine1.Location = New System.Drawing.Point(10, 147)
		Me.lblLine1.Name = "lblLine1"
		Me.lblLine1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine1.Size = New System.Drawing.Size(219, 2)
		Me.lblLine1.TabIndex = 151
		'
		'_lblGeneral_3
		'
		Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_3.Location = New System.Drawing.Point(9, 156)
		Me._lblGeneral_3.Name = "_lblGeneral_3"
		Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_3.Size = New System.Drawing.Size(155, 17)
		Me._lblGeneral_3.TabIndex = 26
		Me._lblGeneral_3.Text = "Moment modifiers (omega)"
		'
		'lbl_w1x
		'
		Me.lbl_w1x.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_w1x.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_w1x.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_w1x.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_w1x.Location = New System.Drawing.Point(8, 183)
		Me.lbl_w1x.Name = "lbl_w1x"
		Me.lbl_w1x.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_w1x.Size = New System.Drawing.Size(38, 20)
		Me.lbl_w1x.TabIndex = 25
		Me.lbl_w1x.Text = "w1 x"
		'
		'lbl_w1y
		'
		Me.lbl_w1y.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_w1y.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_w1y.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_w1y.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_w1y.Location = New System.Drawing.Point(87, 184)
		Me.lbl_w1y.Name = "lbl_w1y"
		Me.lbl_w1y.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_w1y.Size = New System.Drawing.Size(43, 20)
		Me.lbl_w1y.TabIndex = 24
		Me.lbl_w1y.Text = "w1 y"
		'
		'lblGeneral_11
		'
		Me.lblGeneral_11.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGeneral_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_11.Location = New System.Drawing.Point(10, 427)
		Me.lblGeneral_11.Name = "lblGeneral_11"
		Me.lblGeneral_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_11.Size = New System.Drawing.Size(104, 21)
		Me.lblGeneral_11.TabIndex = 23
		Me.lblGeneral_11.Text = "Design loads"
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'PrintPreviewDialog1
		'
		Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
		Me.PrintPreviewDialog1.Enabled = True
		Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
		Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
		Me.PrintPreviewDialog1.Visible = False
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(858, 637)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(38, 50)
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "CSA S16-09 LRFD Code check"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.fraMessages.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.fraRolledWelded.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame7.ResumeLayout(False)
		Me.Frame7.PerformLayout()
		CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.fraUnits.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.fraInPlaneMoment.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
