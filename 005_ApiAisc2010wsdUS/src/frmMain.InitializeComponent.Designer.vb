Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.fraSingleSymBendingC = New System.Windows.Forms.GroupBox()
		Me.optBendingFlange_0 = New System.Windows.Forms.RadioButton()
		Me.optBendingFlange_1 = New System.Windows.Forms.RadioButton()
		Me.txtInput_6 = New System.Windows.Forms.TextBox()
		Me.txtInput_3 = New System.Windows.Forms.TextBox()
		Me.txtInput_4 = New System.Windows.Forms.TextBox()
		Me.txtInput_5 = New System.Windows.Forms.TextBox()
		Me.lblStressRatio2 = New System.Windows.Forms.Label()
		Me.lblStressRatio3 = New System.Windows.Forms.Label()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFactors = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintWord = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWebLoads = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAngleSection = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTeeSection = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAPIpunchM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuAPIpunch_2007 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuConvertUnits = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.cmdShape_reverse = New System.Windows.Forms.Button()
		Me.cmdShape_All = New System.Windows.Forms.Button()
		Me.cmdShape_CHS = New System.Windows.Forms.Button()
		Me.cmdShape_RHS = New System.Windows.Forms.Button()
		Me.cmdShape_C = New System.Windows.Forms.Button()
		Me.cmdShape_I = New System.Windows.Forms.Button()
		Me.cmdViewSection = New System.Windows.Forms.Button()
		Me.Combo_sect = New System.Windows.Forms.ComboBox()
		Me.cmdUserSection = New System.Windows.Forms.Button()
		Me.lstSections = New System.Windows.Forms.ListBox()
		Me.fraRolledWelded = New System.Windows.Forms.Panel()
		Me.optManufacture_1 = New System.Windows.Forms.RadioButton()
		Me.optManufacture_0 = New System.Windows.Forms.RadioButton()
		Me.lbl_Fy = New System.Windows.Forms.Label()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.lblGrade = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.lblsection = New System.Windows.Forms.Label()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_19 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_13 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_12 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_15 = New System.Windows.Forms.Label()
		Me.lblGeneral_21 = New System.Windows.Forms.Label()
		Me.lblGeneral_20 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_0 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_10 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_6 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_7 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_8 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_9 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_5 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_1 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_2 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_3 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_4 = New System.Windows.Forms.Label()
		Me._lblLine_6 = New System.Windows.Forms.Label()
		Me._lblLine_5 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_16 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_17 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_11 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_14 = New System.Windows.Forms.Label()
		Me.Lbl_sec_data_18 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.lbl_res_4 = New System.Windows.Forms.Label()
		Me.lbl_res_5 = New System.Windows.Forms.Label()
		Me.lbl_res_7 = New System.Windows.Forms.Label()
		Me.lbl_res_8 = New System.Windows.Forms.Label()
		Me.lbl_res_9 = New System.Windows.Forms.Label()
		Me.lbl_res_10 = New System.Windows.Forms.Label()
		Me.lbl_res_1 = New System.Windows.Forms.Label()
		Me.lbl_res_2 = New System.Windows.Forms.Label()
		Me.lbl_res_3 = New System.Windows.Forms.Label()
		Me.lbl_res_6 = New System.Windows.Forms.Label()
		Me.lbl_res_11 = New System.Windows.Forms.Label()
		Me.lbl_res_13 = New System.Windows.Forms.Label()
		Me.lbl_res_12 = New System.Windows.Forms.Label()
		Me.lbl_res_14 = New System.Windows.Forms.Label()
		Me.lblShear_3 = New System.Windows.Forms.Label()
		Me.lblShear_0 = New System.Windows.Forms.Label()
		Me.lblShear_1 = New System.Windows.Forms.Label()
		Me.lblShear_2 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_20 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_21 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_22 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_23 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_24 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_5 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_4 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_3 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_2 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_1 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_0 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_4 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_3 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_1 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_2 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_9 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_8 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_7 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_6 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_5 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_14 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_13 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_12 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_11 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_10 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_19 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_18 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_17 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_16 = New System.Windows.Forms.Label()
		Me.lblCodeCheck_15 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_0 = New System.Windows.Forms.Label()
		Me.fraMessages = New System.Windows.Forms.GroupBox()
		Me.lstWarnings = New System.Windows.Forms.ListBox()
		Me.lstErrors = New System.Windows.Forms.ListBox()
		Me.Lbl_LstWarnings = New System.Windows.Forms.Label()
		Me.lbl_lstErrors = New System.Windows.Forms.Label()
		Me.cmdMoreData = New System.Windows.Forms.Button()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.lbl_add_data_8 = New System.Windows.Forms.Label()
		Me.lblYieldRatioShear = New System.Windows.Forms.Label()
		Me.lblStressRatio1 = New System.Windows.Forms.Label()
		Me.lblYieldRatioMin = New System.Windows.Forms.Label()
		Me.lblYieldRatioMax = New System.Windows.Forms.Label()
		Me.lblPhiOmega_4 = New System.Windows.Forms.Label()
		Me.lblPhiOmega_3 = New System.Windows.Forms.Label()
		Me.lblPhiOmega_2 = New System.Windows.Forms.Label()
		Me.lblPhiOmega_1 = New System.Windows.Forms.Label()
		Me.lblPhiOmega_0 = New System.Windows.Forms.Label()
		Me.lblMemberStresses_5 = New System.Windows.Forms.Label()
		Me.lblGeneral_24 = New System.Windows.Forms.Label()
		Me.lblGeneral_25 = New System.Windows.Forms.Label()
		Me.lblGeneral_26 = New System.Windows.Forms.Label()
		Me.lblGeneral_27 = New System.Windows.Forms.Label()
		Me.lblGeneral_28 = New System.Windows.Forms.Label()
		Me.lblGeneral_29 = New System.Windows.Forms.Label()
		Me.lbl_Mx = New System.Windows.Forms.Label()
		Me.lbl_Pt_dat = New System.Windows.Forms.Label()
		Me.lbl_Pt = New System.Windows.Forms.Label()
		Me.lbl_Pv_dat = New System.Windows.Forms.Label()
		Me.lbl_My_dat = New System.Windows.Forms.Label()
		Me.lbl_Mx_dat = New System.Windows.Forms.Label()
		Me.lbl_Py_dat = New System.Windows.Forms.Label()
		Me.lbl_Px_dat = New System.Windows.Forms.Label()
		Me.lbl_Pv = New System.Windows.Forms.Label()
		Me.lbl_My = New System.Windows.Forms.Label()
		Me.lbl_Py = New System.Windows.Forms.Label()
		Me.lbl_Px = New System.Windows.Forms.Label()
		Me.lbl_axial_SL = New System.Windows.Forms.Label()
		Me.lblCapacities = New System.Windows.Forms.Label()
		Me.lblGen_22 = New System.Windows.Forms.Label()
		Me.lbl_add_data_1 = New System.Windows.Forms.Label()
		Me.lbl_add_data_2 = New System.Windows.Forms.Label()
		Me.lbl_add_data_3 = New System.Windows.Forms.Label()
		Me.lbl_add_data_4 = New System.Windows.Forms.Label()
		Me.lbl_add_data_5 = New System.Windows.Forms.Label()
		Me.lbl_add_data_6 = New System.Windows.Forms.Label()
		Me.lbl_add_data_7 = New System.Windows.Forms.Label()
		Me.lblMemberStresses_0 = New System.Windows.Forms.Label()
		Me.lblMemberStresses_1 = New System.Windows.Forms.Label()
		Me.lblMemberStresses_2 = New System.Windows.Forms.Label()
		Me.lblMemberStresses_3 = New System.Windows.Forms.Label()
		Me.lblMemberStresses_4 = New System.Windows.Forms.Label()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.cmdContinuousBeam = New System.Windows.Forms.Button()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.fraInPlaneMoment = New System.Windows.Forms.Panel()
		Me.optIPmoment_1 = New System.Windows.Forms.RadioButton()
		Me.optIPmoment_0 = New System.Windows.Forms.RadioButton()
		Me.txtInput_2 = New System.Windows.Forms.TextBox()
		Me.picPhiNonstandard = New System.Windows.Forms.PictureBox()
		Me.cmdBatchAnalysis = New System.Windows.Forms.Button()
		Me.lstSteel = New System.Windows.Forms.ListBox()
		Me.optUnits_0 = New System.Windows.Forms.RadioButton()
		Me.optUnits_1 = New System.Windows.Forms.RadioButton()
		Me.fraHydrostatic = New System.Windows.Forms.GroupBox()
		Me.cmdHydroData = New System.Windows.Forms.Button()
		Me.optHydro_1 = New System.Windows.Forms.RadioButton()
		Me.optHydro_0 = New System.Windows.Forms.RadioButton()
		Me.txtInput_0 = New System.Windows.Forms.TextBox()
		Me.txtInput_1 = New System.Windows.Forms.TextBox()
		Me.lstSteelGrade = New System.Windows.Forms.ListBox()
		Me.txtInput_7 = New System.Windows.Forms.TextBox()
		Me.txtInput_8 = New System.Windows.Forms.TextBox()
		Me.txtInput_9 = New System.Windows.Forms.TextBox()
		Me.txtInput_10 = New System.Windows.Forms.TextBox()
		Me.txt_Fy = New System.Windows.Forms.TextBox()
		Me.cmd_calc_loads = New System.Windows.Forms.Button()
		Me.cmdReset = New System.Windows.Forms.Button()
		Me._lblLine_4 = New System.Windows.Forms.Label()
		Me._lblLine_3 = New System.Windows.Forms.Label()
		Me._lblLine_2 = New System.Windows.Forms.Label()
		Me._lblLine_1 = New System.Windows.Forms.Label()
		Me._lblLine_0 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.imgShape_2 = New System.Windows.Forms.PictureBox()
		Me.imgShape_3 = New System.Windows.Forms.PictureBox()
		Me.imgShape_1 = New System.Windows.Forms.PictureBox()
		Me.imgShape_0 = New System.Windows.Forms.PictureBox()
		Me.lblGen_1 = New System.Windows.Forms.Label()
		Me.lblGen_3 = New System.Windows.Forms.Label()
		Me.lblGen_4 = New System.Windows.Forms.Label()
		Me.lblCmx = New System.Windows.Forms.Label()
		Me.lblCmy = New System.Windows.Forms.Label()
		Me.lblGen_7 = New System.Windows.Forms.Label()
		Me.lblGen_8 = New System.Windows.Forms.Label()
		Me.lblGen_9 = New System.Windows.Forms.Label()
		Me.lblGen_10 = New System.Windows.Forms.Label()
		Me.lblGen_12 = New System.Windows.Forms.Label()
		Me.lblGen_13 = New System.Windows.Forms.Label()
		Me.lblGen_15 = New System.Windows.Forms.Label()
		Me.lblGen_16 = New System.Windows.Forms.Label()
		Me.lblGen_14 = New System.Windows.Forms.Label()
		Me.lblGen_17 = New System.Windows.Forms.Label()
		Me.lblGen_11 = New System.Windows.Forms.Label()
		Me.lbl_set_Fy = New System.Windows.Forms.Label()
		Me.lblGen_2 = New System.Windows.Forms.Label()
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
		Me.dlgPrint = New System.Windows.Forms.PrintDialog()
		Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
		Me.fraSingleSymBendingC.SuspendLayout()
		Me.MainMenu1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.fraRolledWelded.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.fraMessages.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.fraInPlaneMoment.SuspendLayout()
		CType(Me.picPhiNonstandard, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraHydrostatic.SuspendLayout()
		CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'fraSingleSymBendingC
		'
		Me.fraSingleSymBendingC.BackColor = System.Drawing.SystemColors.Control
		Me.fraSingleSymBendingC.Controls.Add(Me.optBendingFlange_0)
		Me.fraSingleSymBendingC.Controls.Add(Me.optBendingFlange_1)
		Me.fraSingleSymBendingC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSingleSymBendingC.Location = New System.Drawing.Point(14, 418)
		Me.fraSingleSymBendingC.Name = "fraSingleSymBendingC"
		Me.fraSingleSymBendingC.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSingleSymBendingC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSingleSymBendingC.Size = New System.Drawing.Size(196, 36)
		Me.fraSingleSymBendingC.TabIndex = 142
		Me.fraSingleSymBendingC.TabStop = False
		Me.fraSingleSymBendingC.Text = "Compression flange in bending"
		Me.ToolTip1.SetToolTip(Me.fraSingleSymBendingC, "Select the flange that is in bending compression.")
		Me.fraSingleSymBendingC.Visible = False
		'
		'optBendingFlange_0
		'
		Me.optBendingFlange_0.BackColor = System.Drawing.SystemColors.Control
		Me.optBendingFlange_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optBendingFlange_0.Checked = True
		Me.optBendingFlange_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBendingFlange_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBendingFlange_0.Location = New System.Drawing.Point(18, 13)
		Me.optBendingFlange_0.Name = "optBendingFlange_0"
		Me.optBendingFlange_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBendingFlange_0.Size = New System.Drawing.Size(52, 19)
		Me.optBendingFlange_0.TabIndex = 144
		Me.optBendingFlange_0.TabStop = True
		Me.optBendingFlange_0.Text = "Top"
		Me.optBendingFlange_0.UseVisualStyleBackColor = False
		'
		'optBendingFlange_1
		'
		Me.optBendingFlange_1.BackColor = System.Drawing.SystemColors.Control
		Me.optBendingFlange_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optBendingFlange_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optBendingFlange_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optBendingFlange_1.Location = New System.Drawing.Point(109, 13)
		Me.optBendingFlange_1.Name = "optBendingFlange_1"
		Me.optBendingFlange_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optBendingFlange_1.Size = New System.Drawing.Size(64, 19)
		Me.optBendingFlange_1.TabIndex = 143
		Me.optBendingFlange_1.TabStop = True
		Me.optBendingFlange_1.Text = "Bottom"
		Me.optBendingFlange_1.UseVisualStyleBackColor = False
		'
		'txtInput_6
		'
		Me.txtInput_6.AcceptsReturn = True
		Me.txtInput_6.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_6.Location = New System.Drawing.Point(145, 309)
		Me.txtInput_6.MaxLength = 0
		Me.txtInput_6.Name = "txtInput_6"
		Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_6.Size = New System.Drawing.Size(68, 20)
		Me.txtInput_6.TabIndex = 12
		Me.txtInput_6.TabStop = False
		Me.txtInput_6.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_6, " Usually 1.0 or 1.33 for 1/3 increase ")
		'
		'txtInput_3
		'
		Me.txtInput_3.AcceptsReturn = True
		Me.txtInput_3.BackColor = System.Drawing.Color.White
		Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_3.Location = New System.Drawing.Point(145, 228)
		Me.txtInput_3.MaxLength = 0
		Me.txtInput_3.Name = "txtInput_3"
		Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_3.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_3.TabIndex = 4
		Me.txtInput_3.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_3, "Unbraced length of compression flange")
		'
		'txtInput_4
		'
		Me.txtInput_4.AcceptsReturn = True
		Me.txtInput_4.BackColor = System.Drawing.Color.White
		Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_4.Location = New System.Drawing.Point(145, 249)
		Me.txtInput_4.MaxLength = 0
		Me.txtInput_4.Name = "txtInput_4"
		Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_4.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_4.TabIndex = 5
		Me.txtInput_4.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_4, "Column buckling length = Kx.Lx")
		'
		'txtInput_5
		'
		Me.txtInput_5.AcceptsReturn = True
		Me.txtInput_5.BackColor = System.Drawing.Color.White
		Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_5.Location = New System.Drawing.Point(145, 270)
		Me.txtInput_5.MaxLength = 0
		Me.txtInput_5.Name = "txtInput_5"
		Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_5.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_5.TabIndex = 6
		Me.txtInput_5.Text = " "
		Me.ToolTip1.SetToolTip(Me.txtInput_5, "Column buckling length = Ky.Ly")
		'
		'lblStressRatio2
		'
		Me.lblStressRatio2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblStressRatio2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblStressRatio2.Location = New System.Drawing.Point(146, 271)
		Me.lblStressRatio2.Name = "lblStressRatio2"
		Me.lblStressRatio2.Size = New System.Drawing.Size(12, 12)
		Me.lblStressRatio2.TabIndex = 192
		Me.ToolTip1.SetToolTip(Me.lblStressRatio2, "A warning check on the ratio f/Fy.")
		'
		'lblStressRatio3
		'
		Me.lblStressRatio3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblStressRatio3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblStressRatio3.Location = New System.Drawing.Point(146, 286)
		Me.lblStressRatio3.Name = "lblStressRatio3"
		Me.lblStressRatio3.Size = New System.Drawing.Size(12, 12)
		Me.lblStressRatio3.TabIndex = 230
		Me.ToolTip1.SetToolTip(Me.lblStressRatio3, "A warning check on the ratio f/Fy.")
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuFactors, Me.mnuprintM, Me.mnu_calc, Me.mnuWebLoads, Me.mnuAngleSection, Me.mnuTeeSection, Me.mnuAPIpunchM, Me.mnuConvertUnits, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(856, 24)
		Me.MainMenu1.TabIndex = 146
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripMenuItem2, Me.mnuFileExit, Me.ToolStripMenuItem3, Me.mnuMRU})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(40, 20)
		Me.mnuFileM.Text = "File "
		'
		'mnuOpen
		'
		Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
		Me.mnuOpen.Name = "mnuOpen"
		Me.mnuOpen.Size = New System.Drawing.Size(160, 22)
		Me.mnuOpen.Text = "Open input data"
		'
		'mnuSave
		'
		Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.Size = New System.Drawing.Size(160, 22)
		Me.mnuSave.Text = "Save input data"
		'
		'ToolStripMenuItem2
		'
		Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
		Me.ToolStripMenuItem2.Size = New System.Drawing.Size(157, 6)
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Size = New System.Drawing.Size(160, 22)
		Me.mnuFileExit.Text = "Exit"
		'
		'ToolStripMenuItem3
		'
		Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
		Me.ToolStripMenuItem3.Size = New System.Drawing.Size(157, 6)
		'
		'mnuMRU
		'
		Me.mnuMRU.Name = "mnuMRU"
		Me.mnuMRU.Size = New System.Drawing.Size(160, 22)
		Me.mnuMRU.Text = "Recent files..."
		'
		'mnuFactors
		'
		Me.mnuFactors.Name = "mnuFactors"
		Me.mnuFactors.Size = New System.Drawing.Size(77, 20)
		Me.mnuFactors.Text = "Set Omega"
		'
		'mnuprintM
		'
		Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrintWord})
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
		'mnuPrintWord
		'
		Me.mnuPrintWord.Image = CType(resources.GetObject("mnuPrintWord.Image"), System.Drawing.Image)
		Me.mnuPrintWord.Name = "mnuPrintWord"
		Me.mnuPrintWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrintWord.Text = "To MS Word"
		'
		'mnu_calc
		'
		Me.mnu_calc.Name = "mnu_calc"
		Me.mnu_calc.Size = New System.Drawing.Size(82, 20)
		Me.mnu_calc.Text = "Calculator   "
		'
		'mnuWebLoads
		'
		Me.mnuWebLoads.Name = "mnuWebLoads"
		Me.mnuWebLoads.Size = New System.Drawing.Size(104, 20)
		Me.mnuWebLoads.Text = "Web loads (J10.)"
		'
		'mnuAngleSection
		'
		Me.mnuAngleSection.Name = "mnuAngleSection"
		Me.mnuAngleSection.Size = New System.Drawing.Size(91, 20)
		Me.mnuAngleSection.Text = "Angle section"
		'
		'mnuTeeSection
		'
		Me.mnuTeeSection.Name = "mnuTeeSection"
		Me.mnuTeeSection.Size = New System.Drawing.Size(79, 20)
		Me.mnuTeeSection.Text = "Tee section"
		'
		'mnuAPIpunchM
		'
		Me.mnuAPIpunchM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAPIpunch_2007})
		Me.mnuAPIpunchM.Name = "mnuAPIpunchM"
		Me.mnuAPIpunchM.Size = New System.Drawing.Size(64, 20)
		Me.mnuAPIpunchM.Text = "API &joint"
		'
		'mnuAPIpunch_2007
		'
		Me.mnuAPIpunch_2007.Name = "mnuAPIpunch_2007"
		Me.mnuAPIpunch_2007.Size = New System.Drawing.Size(152, 22)
		Me.mnuAPIpunch_2007.Text = "22st Ed 2014"
		'
		'mnuConvertUnits
		'
		Me.mnuConvertUnits.Name = "mnuConvertUnits"
		Me.mnuConvertUnits.Size = New System.Drawing.Size(90, 20)
		Me.mnuConvertUnits.Text = "Convert units"
		'
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.ToolStripMenuItem1, Me.mnuHelpAbout})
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
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(119, 6)
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
		Me.mnuHelpAbout.Text = "About"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.cmdShape_reverse)
		Me.Frame4.Controls.Add(Me.cmdShape_All)
		Me.Frame4.Controls.Add(Me.cmdShape_CHS)
		Me.Frame4.Controls.Add(Me.cmdShape_RHS)
		Me.Frame4.Controls.Add(Me.cmdShape_C)
		Me.Frame4.Controls.Add(Me.cmdShape_I)
		Me.Frame4.Controls.Add(Me.cmdViewSection)
		Me.Frame4.Controls.Add(Me.Combo_sect)
		Me.Frame4.Controls.Add(Me.cmdUserSection)
		Me.Frame4.Controls.Add(Me.lstSections)
		Me.Frame4.Controls.Add(Me.fraRolledWelded)
		Me.Frame4.Controls.Add(Me.lbl_Fy)
		Me.Frame4.Controls.Add(Me.Label30)
		Me.Frame4.Controls.Add(Me.lblGrade)
		Me.Frame4.Controls.Add(Me.Label23)
		Me.Frame4.Controls.Add(Me.lblsection)
		Me.Frame4.Controls.Add(Me.Label26)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_19)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_13)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_12)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_15)
		Me.Frame4.Controls.Add(Me.lblGeneral_21)
		Me.Frame4.Controls.Add(Me.lblGeneral_20)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_0)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_10)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_6)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_7)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_8)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_9)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_5)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_1)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_2)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_3)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_4)
		Me.Frame4.Controls.Add(Me._lblLine_6)
		Me.Frame4.Controls.Add(Me._lblLine_5)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_16)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_17)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_11)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_14)
		Me.Frame4.Controls.Add(Me.Lbl_sec_data_18)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(225, 27)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(208, 572)
		Me.Frame4.TabIndex = 145
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Section data "
		'
		'cmdShape_reverse
		'
		Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
		Me.cmdShape_reverse.Location = New System.Drawing.Point(161, 42)
		Me.cmdShape_reverse.Name = "cmdShape_reverse"
		Me.cmdShape_reverse.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_reverse.TabIndex = 247
		Me.cmdShape_reverse.UseVisualStyleBackColor = True
		'
		'cmdShape_All
		'
		Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdShape_All.Location = New System.Drawing.Point(11, 42)
		Me.cmdShape_All.Name = "cmdShape_All"
		Me.cmdShape_All.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_All.TabIndex = 246
		Me.cmdShape_All.Text = "All"
		Me.cmdShape_All.UseVisualStyleBackColor = True
		'
		'cmdShape_CHS
		'
		Me.cmdShape_CHS.AutoSize = True
		Me.cmdShape_CHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_CHS.Image = CType(resources.GetObject("cmdShape_CHS.Image"), System.Drawing.Image)
		Me.cmdShape_CHS.Location = New System.Drawing.Point(131, 42)
		Me.cmdShape_CHS.Name = "cmdShape_CHS"
		Me.cmdShape_CHS.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_CHS.TabIndex = 245
		Me.cmdShape_CHS.UseVisualStyleBackColor = True
		'
		'cmdShape_RHS
		'
		Me.cmdShape_RHS.AutoSize = True
		Me.cmdShape_RHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_RHS.Image = CType(resources.GetObject("cmdShape_RHS.Image"), System.Drawing.Image)
		Me.cmdShape_RHS.Location = New System.Drawing.Point(101, 42)
		Me.cmdShape_RHS.Name = "cmdShape_RHS"
		Me.cmdShape_RHS.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_RHS.TabIndex = 244
		Me.cmdShape_RHS.UseVisualStyleBackColor = True
		'
		'cmdShape_C
		'
		Me.cmdShape_C.AutoSize = True
		Me.cmdShape_C.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_C.Image = CType(resources.GetObject("cmdShape_C.Image"), System.Drawing.Image)
		Me.cmdShape_C.Location = New System.Drawing.Point(71, 42)
		Me.cmdShape_C.Name = "cmdShape_C"
		Me.cmdShape_C.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_C.TabIndex = 243
		Me.cmdShape_C.UseVisualStyleBackColor = True
		'
		'cmdShape_I
		'
		Me.cmdShape_I.AutoSize = True
		Me.cmdShape_I.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdShape_I.Image = CType(resources.GetObject("cmdShape_I.Image"), System.Drawing.Image)
		Me.cmdShape_I.Location = New System.Drawing.Point(41, 42)
		Me.cmdShape_I.Name = "cmdShape_I"
		Me.cmdShape_I.Size = New System.Drawing.Size(30, 22)
		Me.cmdShape_I.TabIndex = 242
		Me.cmdShape_I.UseVisualStyleBackColor = True
		'
		'cmdViewSection
		'
		Me.cmdViewSection.BackColor = System.Drawing.SystemColors.Control
		Me.cmdViewSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdViewSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdViewSection.Location = New System.Drawing.Point(153, 323)
		Me.cmdViewSection.Name = "cmdViewSection"
		Me.cmdViewSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdViewSection.Size = New System.Drawing.Size(39, 20)
		Me.cmdViewSection.TabIndex = 184
		Me.cmdViewSection.Text = "View"
		Me.cmdViewSection.UseVisualStyleBackColor = True
		'
		'Combo_sect
		'
		Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
		Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo_sect.Location = New System.Drawing.Point(10, 19)
		Me.Combo_sect.Name = "Combo_sect"
		Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo_sect.Size = New System.Drawing.Size(182, 21)
		Me.Combo_sect.TabIndex = 152
		Me.Combo_sect.Text = "British"
		'
		'cmdUserSection
		'
		Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUserSection.Location = New System.Drawing.Point(15, 250)
		Me.cmdUserSection.Name = "cmdUserSection"
		Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUserSection.Size = New System.Drawing.Size(173, 22)
		Me.cmdUserSection.TabIndex = 151
		Me.cmdUserSection.Text = "Input section data directly"
		Me.cmdUserSection.UseVisualStyleBackColor = True
		'
		'lstSections
		'
		Me.lstSections.BackColor = System.Drawing.Color.White
		Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSections.Location = New System.Drawing.Point(11, 64)
		Me.lstSections.Name = "lstSections"
		Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSections.Size = New System.Drawing.Size(180, 160)
		Me.lstSections.TabIndex = 150
		'
		'fraRolledWelded
		'
		Me.fraRolledWelded.BackColor = System.Drawing.SystemColors.Control
		Me.fraRolledWelded.Controls.Add(Me.optManufacture_1)
		Me.fraRolledWelded.Controls.Add(Me.optManufacture_0)
		Me.fraRolledWelded.Cursor = System.Windows.Forms.Cursors.Default
		Me.fraRolledWelded.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraRolledWelded.Location = New System.Drawing.Point(18, 227)
		Me.fraRolledWelded.Name = "fraRolledWelded"
		Me.fraRolledWelded.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraRolledWelded.Size = New System.Drawing.Size(160, 23)
		Me.fraRolledWelded.TabIndex = 147
		Me.fraRolledWelded.Text = "Section type"
		'
		'optManufacture_1
		'
		Me.optManufacture_1.BackColor = System.Drawing.SystemColors.Control
		Me.optManufacture_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optManufacture_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optManufacture_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optManufacture_1.Location = New System.Drawing.Point(90, 4)
		Me.optManufacture_1.Name = "optManufacture_1"
		Me.optManufacture_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optManufacture_1.Size = New System.Drawing.Size(68, 15)
		Me.optManufacture_1.TabIndex = 149
		Me.optManufacture_1.TabStop = True
		Me.optManufacture_1.Text = "Welded"
		Me.optManufacture_1.UseVisualStyleBackColor = False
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
		Me.optManufacture_0.TabIndex = 148
		Me.optManufacture_0.TabStop = True
		Me.optManufacture_0.Text = "Rolled"
		Me.optManufacture_0.UseVisualStyleBackColor = False
		'
		'lbl_Fy
		'
		Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Fy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Fy.Location = New System.Drawing.Point(135, 299)
		Me.lbl_Fy.Name = "lbl_Fy"
		Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Fy.Size = New System.Drawing.Size(56, 14)
		Me.lbl_Fy.TabIndex = 182
		Me.lbl_Fy.Text = " "
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label30.Location = New System.Drawing.Point(114, 299)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(28, 14)
		Me.Label30.TabIndex = 181
		Me.Label30.Text = "Fy"
		'
		'lblGrade
		'
		Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
		Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGrade.Location = New System.Drawing.Point(57, 299)
		Me.lblGrade.Name = "lblGrade"
		Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGrade.Size = New System.Drawing.Size(55, 14)
		Me.lblGrade.TabIndex = 180
		Me.lblGrade.Text = " "
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label23.Location = New System.Drawing.Point(7, 299)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(44, 17)
		Me.Label23.TabIndex = 179
		Me.Label23.Text = "Grade"
		'
		'lblsection
		'
		Me.lblsection.BackColor = System.Drawing.SystemColors.Control
		Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblsection.ForeColor = System.Drawing.Color.Black
		Me.lblsection.Location = New System.Drawing.Point(59, 282)
		Me.lblsection.Name = "lblsection"
		Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblsection.Size = New System.Drawing.Size(136, 14)
		Me.lblsection.TabIndex = 178
		Me.lblsection.Text = " "
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label26.Location = New System.Drawing.Point(6, 281)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(46, 14)
		Me.Label26.TabIndex = 177
		Me.Label26.Text = "Section"
		'
		'Lbl_sec_data_19
		'
		Me.Lbl_sec_data_19.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_19.Location = New System.Drawing.Point(9, 327)
		Me.Lbl_sec_data_19.Name = "Lbl_sec_data_19"
		Me.Lbl_sec_data_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_19.Size = New System.Drawing.Size(81, 14)
		Me.Lbl_sec_data_19.TabIndex = 176
		Me.Lbl_sec_data_19.Text = "Properties"
		'
		'Lbl_sec_data_13
		'
		Me.Lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_13.Location = New System.Drawing.Point(6, 527)
		Me.Lbl_sec_data_13.Name = "Lbl_sec_data_13"
		Me.Lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_13.Size = New System.Drawing.Size(176, 14)
		Me.Lbl_sec_data_13.TabIndex = 175
		Me.Lbl_sec_data_13.Text = "weight"
		'
		'Lbl_sec_data_12
		'
		Me.Lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_12.Location = New System.Drawing.Point(126, 475)
		Me.Lbl_sec_data_12.Name = "Lbl_sec_data_12"
		Me.Lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_12.Size = New System.Drawing.Size(77, 13)
		Me.Lbl_sec_data_12.TabIndex = 174
		Me.Lbl_sec_data_12.Text = "Zy"
		'
		'Lbl_sec_data_15
		'
		Me.Lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_15.Location = New System.Drawing.Point(129, 505)
		Me.Lbl_sec_data_15.Name = "Lbl_sec_data_15"
		Me.Lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_15.Size = New System.Drawing.Size(74, 14)
		Me.Lbl_sec_data_15.TabIndex = 173
		Me.Lbl_sec_data_15.Text = "Sy"
		'
		'lblGeneral_21
		'
		Me.lblGeneral_21.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_21.Location = New System.Drawing.Point(6, 506)
		Me.lblGeneral_21.Name = "lblGeneral_21"
		Me.lblGeneral_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_21.Size = New System.Drawing.Size(30, 14)
		Me.lblGeneral_21.TabIndex = 172
		Me.lblGeneral_21.Text = "Plast."
		'
		'lblGeneral_20
		'
		Me.lblGeneral_20.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_20.Location = New System.Drawing.Point(6, 475)
		Me.lblGeneral_20.Name = "lblGeneral_20"
		Me.lblGeneral_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_20.Size = New System.Drawing.Size(33, 11)
		Me.lblGeneral_20.TabIndex = 171
		Me.lblGeneral_20.Text = "Elast."
		'
		'Lbl_sec_data_0
		'
		Me.Lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_0.Location = New System.Drawing.Point(6, 460)
		Me.Lbl_sec_data_0.Name = "Lbl_sec_data_0"
		Me.Lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_0.Size = New System.Drawing.Size(174, 14)
		Me.Lbl_sec_data_0.TabIndex = 170
		Me.Lbl_sec_data_0.Text = "Moduli         x-x                        y-y"
		'
		'Lbl_sec_data_10
		'
		Me.Lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_10.Location = New System.Drawing.Point(114, 398)
		Me.Lbl_sec_data_10.Name = "Lbl_sec_data_10"
		Me.Lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_10.Size = New System.Drawing.Size(57, 14)
		Me.Lbl_sec_data_10.TabIndex = 169
		Me.Lbl_sec_data_10.Text = "rt"
		'
		'Lbl_sec_data_6
		'
		Me.Lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_6.Location = New System.Drawing.Point(9, 417)
		Me.Lbl_sec_data_6.Name = "Lbl_sec_data_6"
		Me.Lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_6.Size = New System.Drawing.Size(84, 14)
		Me.Lbl_sec_data_6.TabIndex = 168
		Me.Lbl_sec_data_6.Text = "Ix"
		'
		'Lbl_sec_data_7
		'
		Me.Lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_7.Location = New System.Drawing.Point(114, 417)
		Me.Lbl_sec_data_7.Name = "Lbl_sec_data_7"
		Me.Lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_7.Size = New System.Drawing.Size(86, 14)
		Me.Lbl_sec_data_7.TabIndex = 167
		Me.Lbl_sec_data_7.Text = "Iy"
		'
		'Lbl_sec_data_8
		'
		Me.Lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_8.Location = New System.Drawing.Point(9, 435)
		Me.Lbl_sec_data_8.Name = "Lbl_sec_data_8"
		Me.Lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_8.Size = New System.Drawing.Size(69, 14)
		Me.Lbl_sec_data_8.TabIndex = 166
		Me.Lbl_sec_data_8.Text = "rx"
		'
		'Lbl_sec_data_9
		'
		Me.Lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_9.Location = New System.Drawing.Point(114, 436)
		Me.Lbl_sec_data_9.Name = "Lbl_sec_data_9"
		Me.Lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_9.Size = New System.Drawing.Size(69, 14)
		Me.Lbl_sec_data_9.TabIndex = 165
		Me.Lbl_sec_data_9.Text = "ry"
		'
		'Lbl_sec_data_5
		'
		Me.Lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_5.Location = New System.Drawing.Point(9, 398)
		Me.Lbl_sec_data_5.Name = "Lbl_sec_data_5"
		Me.Lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_5.Size = New System.Drawing.Size(96, 14)
		Me.Lbl_sec_data_5.TabIndex = 164
		Me.Lbl_sec_data_5.Text = "area"
		'
		'Lbl_sec_data_1
		'
		Me.Lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_1.Location = New System.Drawing.Point(9, 349)
		Me.Lbl_sec_data_1.Name = "Lbl_sec_data_1"
		Me.Lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_1.Size = New System.Drawing.Size(90, 14)
		Me.Lbl_sec_data_1.TabIndex = 163
		Me.Lbl_sec_data_1.Text = "D"
		'
		'Lbl_sec_data_2
		'
		Me.Lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_2.Location = New System.Drawing.Point(9, 366)
		Me.Lbl_sec_data_2.Name = "Lbl_sec_data_2"
		Me.Lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_2.Size = New System.Drawing.Size(90, 14)
		Me.Lbl_sec_data_2.TabIndex = 162
		Me.Lbl_sec_data_2.Text = "B1"
		'
		'Lbl_sec_data_3
		'
		Me.Lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_3.Location = New System.Drawing.Point(114, 366)
		Me.Lbl_sec_data_3.Name = "Lbl_sec_data_3"
		Me.Lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_3.Size = New System.Drawing.Size(83, 14)
		Me.Lbl_sec_data_3.TabIndex = 161
		Me.Lbl_sec_data_3.Text = "Tf1"
		'
		'Lbl_sec_data_4
		'
		Me.Lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_4.Location = New System.Drawing.Point(114, 349)
		Me.Lbl_sec_data_4.Name = "Lbl_sec_data_4"
		Me.Lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_4.Size = New System.Drawing.Size(81, 14)
		Me.Lbl_sec_data_4.TabIndex = 160
		Me.Lbl_sec_data_4.Text = "tw"
		'
		'_lblLine_6
		'
		Me._lblLine_6.BackColor = System.Drawing.Color.Black
		Me._lblLine_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_6.Location = New System.Drawing.Point(6, 274)
		Me._lblLine_6.Name = "_lblLine_6"
		Me._lblLine_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_6.Size = New System.Drawing.Size(193, 2)
		Me._lblLine_6.TabIndex = 159
		Me._lblLine_6.Text = "Label2"
		'
		'_lblLine_5
		'
		Me._lblLine_5.BackColor = System.Drawing.Color.Black
		Me._lblLine_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_5.Location = New System.Drawing.Point(6, 317)
		Me._lblLine_5.Name = "_lblLine_5"
		Me._lblLine_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_5.Size = New System.Drawing.Size(193, 2)
		Me._lblLine_5.TabIndex = 158
		Me._lblLine_5.Text = "Label2"
		'
		'Lbl_sec_data_16
		'
		Me.Lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_16.Location = New System.Drawing.Point(9, 382)
		Me.Lbl_sec_data_16.Name = "Lbl_sec_data_16"
		Me.Lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_16.Size = New System.Drawing.Size(83, 14)
		Me.Lbl_sec_data_16.TabIndex = 157
		Me.Lbl_sec_data_16.Text = "B2"
		'
		'Lbl_sec_data_17
		'
		Me.Lbl_sec_data_17.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_17.Location = New System.Drawing.Point(114, 382)
		Me.Lbl_sec_data_17.Name = "Lbl_sec_data_17"
		Me.Lbl_sec_data_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_17.Size = New System.Drawing.Size(84, 14)
		Me.Lbl_sec_data_17.TabIndex = 156
		Me.Lbl_sec_data_17.Text = "T2"
		'
		'Lbl_sec_data_11
		'
		Me.Lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_11.Location = New System.Drawing.Point(39, 475)
		Me.Lbl_sec_data_11.Name = "Lbl_sec_data_11"
		Me.Lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_11.Size = New System.Drawing.Size(74, 13)
		Me.Lbl_sec_data_11.TabIndex = 155
		Me.Lbl_sec_data_11.Text = "Zx"
		'
		'Lbl_sec_data_14
		'
		Me.Lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_14.Location = New System.Drawing.Point(39, 505)
		Me.Lbl_sec_data_14.Name = "Lbl_sec_data_14"
		Me.Lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_14.Size = New System.Drawing.Size(74, 14)
		Me.Lbl_sec_data_14.TabIndex = 154
		Me.Lbl_sec_data_14.Text = "Sx"
		'
		'Lbl_sec_data_18
		'
		Me.Lbl_sec_data_18.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_sec_data_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_sec_data_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_sec_data_18.Location = New System.Drawing.Point(39, 490)
		Me.Lbl_sec_data_18.Name = "Lbl_sec_data_18"
		Me.Lbl_sec_data_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_sec_data_18.Size = New System.Drawing.Size(74, 13)
		Me.Lbl_sec_data_18.TabIndex = 153
		Me.Lbl_sec_data_18.Text = "Zx"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.lbl_res_4)
		Me.Frame2.Controls.Add(Me.lbl_res_5)
		Me.Frame2.Controls.Add(Me.lbl_res_7)
		Me.Frame2.Controls.Add(Me.lbl_res_8)
		Me.Frame2.Controls.Add(Me.lbl_res_9)
		Me.Frame2.Controls.Add(Me.lbl_res_10)
		Me.Frame2.Controls.Add(Me.lbl_res_1)
		Me.Frame2.Controls.Add(Me.lbl_res_2)
		Me.Frame2.Controls.Add(Me.lbl_res_3)
		Me.Frame2.Controls.Add(Me.lbl_res_6)
		Me.Frame2.Controls.Add(Me.lbl_res_11)
		Me.Frame2.Controls.Add(Me.lbl_res_13)
		Me.Frame2.Controls.Add(Me.lbl_res_12)
		Me.Frame2.Controls.Add(Me.lbl_res_14)
		Me.Frame2.Controls.Add(Me.lblShear_3)
		Me.Frame2.Controls.Add(Me.lblShear_0)
		Me.Frame2.Controls.Add(Me.lblShear_1)
		Me.Frame2.Controls.Add(Me.lblShear_2)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_20)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_21)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_22)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_23)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_24)
		Me.Frame2.Controls.Add(Me.lblPass_Fail_5)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_4)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_3)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_2)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_1)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_0)
		Me.Frame2.Controls.Add(Me.lblPass_Fail_4)
		Me.Frame2.Controls.Add(Me.lblPass_Fail_3)
		Me.Frame2.Controls.Add(Me.lblPass_Fail_1)
		Me.Frame2.Controls.Add(Me.lblPass_Fail_2)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_9)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_8)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_7)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_6)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_5)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_14)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_13)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_12)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_11)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_10)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_19)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_18)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_17)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_16)
		Me.Frame2.Controls.Add(Me.lblCodeCheck_15)
		Me.Frame2.Controls.Add(Me.lblPass_Fail_0)
		Me.Frame2.Controls.Add(Me.fraMessages)
		Me.Frame2.Controls.Add(Me.cmdMoreData)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(433, 27)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(232, 571)
		Me.Frame2.TabIndex = 55
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Code check results "
		'
		'lbl_res_4
		'
		Me.lbl_res_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_4.Location = New System.Drawing.Point(120, 78)
		Me.lbl_res_4.Name = "lbl_res_4"
		Me.lbl_res_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_4.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_4.TabIndex = 204
		Me.lbl_res_4.Text = "Fb(y-y)"
		'
		'lbl_res_5
		'
		Me.lbl_res_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_5.Location = New System.Drawing.Point(162, 78)
		Me.lbl_res_5.Name = "lbl_res_5"
		Me.lbl_res_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_5.Size = New System.Drawing.Size(49, 19)
		Me.lbl_res_5.TabIndex = 203
		Me.lbl_res_5.Text = "Label50"
		'
		'lbl_res_7
		'
		Me.lbl_res_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_7.Location = New System.Drawing.Point(9, 114)
		Me.lbl_res_7.Name = "lbl_res_7"
		Me.lbl_res_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_7.Size = New System.Drawing.Size(43, 16)
		Me.lbl_res_7.TabIndex = 202
		Me.lbl_res_7.Text = "Facx"
		'
		'lbl_res_8
		'
		Me.lbl_res_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_8.Location = New System.Drawing.Point(51, 114)
		Me.lbl_res_8.Name = "lbl_res_8"
		Me.lbl_res_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_8.Size = New System.Drawing.Size(55, 16)
		Me.lbl_res_8.TabIndex = 201
		Me.lbl_res_8.Text = "Label52"
		'
		'lbl_res_9
		'
		Me.lbl_res_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_9.Location = New System.Drawing.Point(120, 114)
		Me.lbl_res_9.Name = "lbl_res_9"
		Me.lbl_res_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_9.Size = New System.Drawing.Size(43, 16)
		Me.lbl_res_9.TabIndex = 200
		Me.lbl_res_9.Text = "Facy"
		'
		'lbl_res_10
		'
		Me.lbl_res_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_10.Location = New System.Drawing.Point(162, 114)
		Me.lbl_res_10.Name = "lbl_res_10"
		Me.lbl_res_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_10.Size = New System.Drawing.Size(58, 16)
		Me.lbl_res_10.TabIndex = 199
		Me.lbl_res_10.Text = "Label54"
		'
		'lbl_res_1
		'
		Me.lbl_res_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_1.Location = New System.Drawing.Point(9, 63)
		Me.lbl_res_1.Name = "lbl_res_1"
		Me.lbl_res_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_1.Size = New System.Drawing.Size(202, 16)
		Me.lbl_res_1.TabIndex = 198
		Me.lbl_res_1.Text = "Bending  capacity stresses      (MPa)"
		'
		'lbl_res_2
		'
		Me.lbl_res_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_2.Location = New System.Drawing.Point(9, 78)
		Me.lbl_res_2.Name = "lbl_res_2"
		Me.lbl_res_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_2.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_2.TabIndex = 197
		Me.lbl_res_2.Text = "Fb(x-x) "
		'
		'lbl_res_3
		'
		Me.lbl_res_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_3.Location = New System.Drawing.Point(51, 78)
		Me.lbl_res_3.Name = "lbl_res_3"
		Me.lbl_res_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_3.Size = New System.Drawing.Size(52, 19)
		Me.lbl_res_3.TabIndex = 196
		Me.lbl_res_3.Text = "Label60"
		'
		'lbl_res_6
		'
		Me.lbl_res_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_6.Location = New System.Drawing.Point(9, 99)
		Me.lbl_res_6.Name = "lbl_res_6"
		Me.lbl_res_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_6.Size = New System.Drawing.Size(169, 16)
		Me.lbl_res_6.TabIndex = 195
		Me.lbl_res_6.Text = "Axial capacities  (MPa,  kN)"
		'
		'lbl_res_11
		'
		Me.lbl_res_11.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_11.Location = New System.Drawing.Point(9, 129)
		Me.lbl_res_11.Name = "lbl_res_11"
		Me.lbl_res_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_11.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_11.TabIndex = 194
		Me.lbl_res_11.Text = "phi Pnx"
		'
		'lbl_res_13
		'
		Me.lbl_res_13.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_13.Location = New System.Drawing.Point(120, 129)
		Me.lbl_res_13.Name = "lbl_res_13"
		Me.lbl_res_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_13.Size = New System.Drawing.Size(43, 19)
		Me.lbl_res_13.TabIndex = 193
		Me.lbl_res_13.Text = "phi Pny"
		'
		'lbl_res_12
		'
		Me.lbl_res_12.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_12.Location = New System.Drawing.Point(51, 129)
		Me.lbl_res_12.Name = "lbl_res_12"
		Me.lbl_res_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_12.Size = New System.Drawing.Size(55, 19)
		Me.lbl_res_12.TabIndex = 192
		Me.lbl_res_12.Text = "Label2"
		'
		'lbl_res_14
		'
		Me.lbl_res_14.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_res_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_res_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_res_14.Location = New System.Drawing.Point(162, 129)
		Me.lbl_res_14.Name = "lbl_res_14"
		Me.lbl_res_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_res_14.Size = New System.Drawing.Size(58, 19)
		Me.lbl_res_14.TabIndex = 191
		Me.lbl_res_14.Text = "Label2"
		'
		'lblShear_3
		'
		Me.lblShear_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_3.Location = New System.Drawing.Point(144, 33)
		Me.lblShear_3.Name = "lblShear_3"
		Me.lblShear_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_3.Size = New System.Drawing.Size(49, 17)
		Me.lblShear_3.TabIndex = 190
		Me.lblShear_3.Text = "fv / Fv ="
		'
		'lblShear_0
		'
		Me.lblShear_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_0.Location = New System.Drawing.Point(9, 15)
		Me.lblShear_0.Name = "lblShear_0"
		Me.lblShear_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_0.Size = New System.Drawing.Size(166, 19)
		Me.lblShear_0.TabIndex = 189
		Me.lblShear_0.Text = "Shear.       Fv ="
		'
		'lblShear_1
		'
		Me.lblShear_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_1.Location = New System.Drawing.Point(177, 15)
		Me.lblShear_1.Name = "lblShear_1"
		Me.lblShear_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_1.Size = New System.Drawing.Size(46, 19)
		Me.lblShear_1.TabIndex = 188
		Me.lblShear_1.Text = " "
		'
		'lblShear_2
		'
		Me.lblShear_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblShear_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblShear_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblShear_2.Location = New System.Drawing.Point(9, 33)
		Me.lblShear_2.Name = "lblShear_2"
		Me.lblShear_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblShear_2.Size = New System.Drawing.Size(127, 19)
		Me.lblShear_2.TabIndex = 187
		Me.lblShear_2.Text = " "
		'
		'lblCodeCheck_20
		'
		Me.lblCodeCheck_20.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_20.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_20.Location = New System.Drawing.Point(15, 303)
		Me.lblCodeCheck_20.Name = "lblCodeCheck_20"
		Me.lblCodeCheck_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_20.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_20.TabIndex = 186
		Me.lblCodeCheck_20.Text = "20"
		'
		'lblCodeCheck_21
		'
		Me.lblCodeCheck_21.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_21.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_21.Location = New System.Drawing.Point(18, 321)
		Me.lblCodeCheck_21.Name = "lblCodeCheck_21"
		Me.lblCodeCheck_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_21.Size = New System.Drawing.Size(43, 16)
		Me.lblCodeCheck_21.TabIndex = 185
		Me.lblCodeCheck_21.Text = "21"
		Me.lblCodeCheck_21.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCodeCheck_22
		'
		Me.lblCodeCheck_22.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_22.Location = New System.Drawing.Point(72, 321)
		Me.lblCodeCheck_22.Name = "lblCodeCheck_22"
		Me.lblCodeCheck_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_22.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_22.TabIndex = 184
		Me.lblCodeCheck_22.Text = "22"
		'
		'lblCodeCheck_23
		'
		Me.lblCodeCheck_23.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_23.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_23.Location = New System.Drawing.Point(120, 321)
		Me.lblCodeCheck_23.Name = "lblCodeCheck_23"
		Me.lblCodeCheck_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_23.Size = New System.Drawing.Size(31, 16)
		Me.lblCodeCheck_23.TabIndex = 183
		Me.lblCodeCheck_23.Text = "23"
		'
		'lblCodeCheck_24
		'
		Me.lblCodeCheck_24.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_24.Location = New System.Drawing.Point(168, 321)
		Me.lblCodeCheck_24.Name = "lblCodeCheck_24"
		Me.lblCodeCheck_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_24.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_24.TabIndex = 182
		Me.lblCodeCheck_24.Text = "24"
		'
		'lblPass_Fail_5
		'
		Me.lblPass_Fail_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_5.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_5.Location = New System.Drawing.Point(207, 321)
		Me.lblPass_Fail_5.Name = "lblPass_Fail_5"
		Me.lblPass_Fail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_5.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_5.TabIndex = 181
		Me.lblPass_Fail_5.Text = "5"
		Me.lblPass_Fail_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblCodeCheck_4
		'
		Me.lblCodeCheck_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_4.Location = New System.Drawing.Point(168, 165)
		Me.lblCodeCheck_4.Name = "lblCodeCheck_4"
		Me.lblCodeCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_4.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_4.TabIndex = 180
		Me.lblCodeCheck_4.Text = "4"
		'
		'lblCodeCheck_3
		'
		Me.lblCodeCheck_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_3.Location = New System.Drawing.Point(126, 165)
		Me.lblCodeCheck_3.Name = "lblCodeCheck_3"
		Me.lblCodeCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_3.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_3.TabIndex = 179
		Me.lblCodeCheck_3.Text = "3"
		'
		'lblCodeCheck_2
		'
		Me.lblCodeCheck_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_2.Location = New System.Drawing.Point(78, 165)
		Me.lblCodeCheck_2.Name = "lblCodeCheck_2"
		Me.lblCodeCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_2.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_2.TabIndex = 178
		Me.lblCodeCheck_2.Text = "2"
		'
		'lblCodeCheck_1
		'
		Me.lblCodeCheck_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_1.Location = New System.Drawing.Point(18, 165)
		Me.lblCodeCheck_1.Name = "lblCodeCheck_1"
		Me.lblCodeCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_1.Size = New System.Drawing.Size(52, 16)
		Me.lblCodeCheck_1.TabIndex = 177
		Me.lblCodeCheck_1.Text = "1"
		'
		'lblCodeCheck_0
		'
		Me.lblCodeCheck_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_0.Location = New System.Drawing.Point(12, 147)
		Me.lblCodeCheck_0.Name = "lblCodeCheck_0"
		Me.lblCodeCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_0.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_0.TabIndex = 176
		Me.lblCodeCheck_0.Text = "0"
		'
		'lblPass_Fail_4
		'
		Me.lblPass_Fail_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_4.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_4.Location = New System.Drawing.Point(207, 282)
		Me.lblPass_Fail_4.Name = "lblPass_Fail_4"
		Me.lblPass_Fail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_4.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_4.TabIndex = 175
		Me.lblPass_Fail_4.Text = "4"
		Me.lblPass_Fail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_3
		'
		Me.lblPass_Fail_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_3.Location = New System.Drawing.Point(207, 243)
		Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
		Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_3.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_3.TabIndex = 174
		Me.lblPass_Fail_3.Text = "3"
		Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_1
		'
		Me.lblPass_Fail_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_1.Location = New System.Drawing.Point(207, 165)
		Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
		Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_1.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_1.TabIndex = 173
		Me.lblPass_Fail_1.Text = "1"
		Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_2
		'
		Me.lblPass_Fail_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_2.Location = New System.Drawing.Point(207, 204)
		Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
		Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_2.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_2.TabIndex = 172
		Me.lblPass_Fail_2.Text = "2"
		Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblCodeCheck_9
		'
		Me.lblCodeCheck_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_9.Location = New System.Drawing.Point(168, 204)
		Me.lblCodeCheck_9.Name = "lblCodeCheck_9"
		Me.lblCodeCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_9.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_9.TabIndex = 171
		Me.lblCodeCheck_9.Text = "9"
		'
		'lblCodeCheck_8
		'
		Me.lblCodeCheck_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_8.Location = New System.Drawing.Point(126, 204)
		Me.lblCodeCheck_8.Name = "lblCodeCheck_8"
		Me.lblCodeCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_8.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_8.TabIndex = 170
		Me.lblCodeCheck_8.Text = "8"
		'
		'lblCodeCheck_7
		'
		Me.lblCodeCheck_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_7.Location = New System.Drawing.Point(78, 204)
		Me.lblCodeCheck_7.Name = "lblCodeCheck_7"
		Me.lblCodeCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_7.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_7.TabIndex = 169
		Me.lblCodeCheck_7.Text = "7"
		'
		'lblCodeCheck_6
		'
		Me.lblCodeCheck_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_6.Location = New System.Drawing.Point(18, 204)
		Me.lblCodeCheck_6.Name = "lblCodeCheck_6"
		Me.lblCodeCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_6.Size = New System.Drawing.Size(55, 16)
		Me.lblCodeCheck_6.TabIndex = 168
		Me.lblCodeCheck_6.Text = "6"
		'
		'lblCodeCheck_5
		'
		Me.lblCodeCheck_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_5.Location = New System.Drawing.Point(12, 186)
		Me.lblCodeCheck_5.Name = "lblCodeCheck_5"
		Me.lblCodeCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_5.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_5.TabIndex = 167
		Me.lblCodeCheck_5.Text = "5"
		'
		'lblCodeCheck_14
		'
		Me.lblCodeCheck_14.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_14.Location = New System.Drawing.Point(168, 243)
		Me.lblCodeCheck_14.Name = "lblCodeCheck_14"
		Me.lblCodeCheck_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_14.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_14.TabIndex = 166
		Me.lblCodeCheck_14.Text = "14"
		'
		'lblCodeCheck_13
		'
		Me.lblCodeCheck_13.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_13.Location = New System.Drawing.Point(126, 243)
		Me.lblCodeCheck_13.Name = "lblCodeCheck_13"
		Me.lblCodeCheck_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_13.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_13.TabIndex = 165
		Me.lblCodeCheck_13.Text = "13"
		'
		'lblCodeCheck_12
		'
		Me.lblCodeCheck_12.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_12.Location = New System.Drawing.Point(78, 243)
		Me.lblCodeCheck_12.Name = "lblCodeCheck_12"
		Me.lblCodeCheck_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_12.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_12.TabIndex = 164
		Me.lblCodeCheck_12.Text = "12"
		'
		'lblCodeCheck_11
		'
		Me.lblCodeCheck_11.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_11.Location = New System.Drawing.Point(18, 243)
		Me.lblCodeCheck_11.Name = "lblCodeCheck_11"
		Me.lblCodeCheck_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_11.Size = New System.Drawing.Size(58, 16)
		Me.lblCodeCheck_11.TabIndex = 163
		Me.lblCodeCheck_11.Text = "11"
		'
		'lblCodeCheck_10
		'
		Me.lblCodeCheck_10.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_10.Location = New System.Drawing.Point(12, 225)
		Me.lblCodeCheck_10.Name = "lblCodeCheck_10"
		Me.lblCodeCheck_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_10.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_10.TabIndex = 162
		Me.lblCodeCheck_10.Text = "10"
		'
		'lblCodeCheck_19
		'
		Me.lblCodeCheck_19.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_19.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_19.Location = New System.Drawing.Point(168, 282)
		Me.lblCodeCheck_19.Name = "lblCodeCheck_19"
		Me.lblCodeCheck_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_19.Size = New System.Drawing.Size(28, 16)
		Me.lblCodeCheck_19.TabIndex = 161
		Me.lblCodeCheck_19.Text = "19"
		'
		'lblCodeCheck_18
		'
		Me.lblCodeCheck_18.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_18.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_18.Location = New System.Drawing.Point(126, 282)
		Me.lblCodeCheck_18.Name = "lblCodeCheck_18"
		Me.lblCodeCheck_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_18.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_18.TabIndex = 160
		Me.lblCodeCheck_18.Text = "18"
		'
		'lblCodeCheck_17
		'
		Me.lblCodeCheck_17.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_17.Location = New System.Drawing.Point(78, 282)
		Me.lblCodeCheck_17.Name = "lblCodeCheck_17"
		Me.lblCodeCheck_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_17.Size = New System.Drawing.Size(37, 16)
		Me.lblCodeCheck_17.TabIndex = 159
		Me.lblCodeCheck_17.Text = "17"
		'
		'lblCodeCheck_16
		'
		Me.lblCodeCheck_16.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_16.Location = New System.Drawing.Point(18, 282)
		Me.lblCodeCheck_16.Name = "lblCodeCheck_16"
		Me.lblCodeCheck_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_16.Size = New System.Drawing.Size(58, 16)
		Me.lblCodeCheck_16.TabIndex = 158
		Me.lblCodeCheck_16.Text = "16"
		'
		'lblCodeCheck_15
		'
		Me.lblCodeCheck_15.BackColor = System.Drawing.SystemColors.Control
		Me.lblCodeCheck_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCodeCheck_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCodeCheck_15.Location = New System.Drawing.Point(12, 264)
		Me.lblCodeCheck_15.Name = "lblCodeCheck_15"
		Me.lblCodeCheck_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCodeCheck_15.Size = New System.Drawing.Size(196, 16)
		Me.lblCodeCheck_15.TabIndex = 157
		Me.lblCodeCheck_15.Text = "15"
		'
		'lblPass_Fail_0
		'
		Me.lblPass_Fail_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_0.Location = New System.Drawing.Point(207, 35)
		Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
		Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_0.Size = New System.Drawing.Size(16, 16)
		Me.lblPass_Fail_0.TabIndex = 156
		Me.lblPass_Fail_0.Text = " "
		Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'fraMessages
		'
		Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
		Me.fraMessages.Controls.Add(Me.lstWarnings)
		Me.fraMessages.Controls.Add(Me.lstErrors)
		Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
		Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
		Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMessages.Location = New System.Drawing.Point(12, 346)
		Me.fraMessages.Name = "fraMessages"
		Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMessages.Size = New System.Drawing.Size(211, 161)
		Me.fraMessages.TabIndex = 92
		Me.fraMessages.TabStop = False
		Me.fraMessages.Text = "Messages"
		'
		'lstWarnings
		'
		Me.lstWarnings.BackColor = System.Drawing.Color.White
		Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstWarnings.Location = New System.Drawing.Point(3, 102)
		Me.lstWarnings.Name = "lstWarnings"
		Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstWarnings.Size = New System.Drawing.Size(202, 56)
		Me.lstWarnings.TabIndex = 94
		'
		'lstErrors
		'
		Me.lstErrors.BackColor = System.Drawing.Color.White
		Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstErrors.ForeColor = System.Drawing.Color.White
		Me.lstErrors.Location = New System.Drawing.Point(3, 36)
		Me.lstErrors.Name = "lstErrors"
		Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstErrors.Size = New System.Drawing.Size(202, 43)
		Me.lstErrors.TabIndex = 93
		'
		'Lbl_LstWarnings
		'
		Me.Lbl_LstWarnings.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Lbl_LstWarnings.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_LstWarnings.Location = New System.Drawing.Point(3, 84)
		Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
		Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_LstWarnings.Size = New System.Drawing.Size(202, 19)
		Me.Lbl_LstWarnings.TabIndex = 96
		Me.Lbl_LstWarnings.Text = "Warnings"
		Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Lbl_LstWarnings.Visible = False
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
		Me.lbl_lstErrors.Size = New System.Drawing.Size(202, 16)
		Me.lbl_lstErrors.TabIndex = 95
		Me.lbl_lstErrors.Text = "Errors"
		Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl_lstErrors.Visible = False
		'
		'cmdMoreData
		'
		Me.cmdMoreData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMoreData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMoreData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMoreData.Location = New System.Drawing.Point(15, 515)
		Me.cmdMoreData.Name = "cmdMoreData"
		Me.cmdMoreData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMoreData.Size = New System.Drawing.Size(202, 22)
		Me.cmdMoreData.TabIndex = 56
		Me.cmdMoreData.Text = "View  calculation details"
		Me.cmdMoreData.UseVisualStyleBackColor = True
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.lbl_add_data_8)
		Me.Frame3.Controls.Add(Me.lblStressRatio3)
		Me.Frame3.Controls.Add(Me.lblYieldRatioShear)
		Me.Frame3.Controls.Add(Me.lblStressRatio2)
		Me.Frame3.Controls.Add(Me.lblStressRatio1)
		Me.Frame3.Controls.Add(Me.lblYieldRatioMin)
		Me.Frame3.Controls.Add(Me.lblYieldRatioMax)
		Me.Frame3.Controls.Add(Me.lblPhiOmega_4)
		Me.Frame3.Controls.Add(Me.lblPhiOmega_3)
		Me.Frame3.Controls.Add(Me.lblPhiOmega_2)
		Me.Frame3.Controls.Add(Me.lblPhiOmega_1)
		Me.Frame3.Controls.Add(Me.lblPhiOmega_0)
		Me.Frame3.Controls.Add(Me.lblMemberStresses_5)
		Me.Frame3.Controls.Add(Me.lblGeneral_24)
		Me.Frame3.Controls.Add(Me.lblGeneral_25)
		Me.Frame3.Controls.Add(Me.lblGeneral_26)
		Me.Frame3.Controls.Add(Me.lblGeneral_27)
		Me.Frame3.Controls.Add(Me.lblGeneral_28)
		Me.Frame3.Controls.Add(Me.lblGeneral_29)
		Me.Frame3.Controls.Add(Me.lbl_Mx)
		Me.Frame3.Controls.Add(Me.lbl_Pt_dat)
		Me.Frame3.Controls.Add(Me.lbl_Pt)
		Me.Frame3.Controls.Add(Me.lbl_Pv_dat)
		Me.Frame3.Controls.Add(Me.lbl_My_dat)
		Me.Frame3.Controls.Add(Me.lbl_Mx_dat)
		Me.Frame3.Controls.Add(Me.lbl_Py_dat)
		Me.Frame3.Controls.Add(Me.lbl_Px_dat)
		Me.Frame3.Controls.Add(Me.lbl_Pv)
		Me.Frame3.Controls.Add(Me.lbl_My)
		Me.Frame3.Controls.Add(Me.lbl_Py)
		Me.Frame3.Controls.Add(Me.lbl_Px)
		Me.Frame3.Controls.Add(Me.lbl_axial_SL)
		Me.Frame3.Controls.Add(Me.lblCapacities)
		Me.Frame3.Controls.Add(Me.lblGen_22)
		Me.Frame3.Controls.Add(Me.lbl_add_data_1)
		Me.Frame3.Controls.Add(Me.lbl_add_data_2)
		Me.Frame3.Controls.Add(Me.lbl_add_data_3)
		Me.Frame3.Controls.Add(Me.lbl_add_data_4)
		Me.Frame3.Controls.Add(Me.lbl_add_data_5)
		Me.Frame3.Controls.Add(Me.lbl_add_data_6)
		Me.Frame3.Controls.Add(Me.lbl_add_data_7)
		Me.Frame3.Controls.Add(Me.lblMemberStresses_0)
		Me.Frame3.Controls.Add(Me.lblMemberStresses_1)
		Me.Frame3.Controls.Add(Me.lblMemberStresses_2)
		Me.Frame3.Controls.Add(Me.lblMemberStresses_3)
		Me.Frame3.Controls.Add(Me.lblMemberStresses_4)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(664, 27)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(184, 571)
		Me.Frame3.TabIndex = 34
		Me.Frame3.TabStop = False
		Me.Frame3.Text = " Additional results "
		'
		'lbl_add_data_8
		'
		Me.lbl_add_data_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_8.Location = New System.Drawing.Point(8, 142)
		Me.lbl_add_data_8.Name = "lbl_add_data_8"
		Me.lbl_add_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_8.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_8.TabIndex = 231
		Me.lbl_add_data_8.Text = "Additional data"
		'
		'lblYieldRatioShear
		'
		Me.lblYieldRatioShear.BackColor = System.Drawing.SystemColors.Control
		Me.lblYieldRatioShear.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblYieldRatioShear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblYieldRatioShear.Location = New System.Drawing.Point(8, 286)
		Me.lblYieldRatioShear.Name = "lblYieldRatioShear"
		Me.lblYieldRatioShear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblYieldRatioShear.Size = New System.Drawing.Size(129, 13)
		Me.lblYieldRatioShear.TabIndex = 229
		Me.lblYieldRatioShear.Text = "Additional data"
		'
		'lblStressRatio1
		'
		Me.lblStressRatio1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblStressRatio1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblStressRatio1.Location = New System.Drawing.Point(146, 257)
		Me.lblStressRatio1.Name = "lblStressRatio1"
		Me.lblStressRatio1.Size = New System.Drawing.Size(12, 12)
		Me.lblStressRatio1.TabIndex = 191
		'
		'lblYieldRatioMin
		'
		Me.lblYieldRatioMin.BackColor = System.Drawing.SystemColors.Control
		Me.lblYieldRatioMin.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblYieldRatioMin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblYieldRatioMin.Location = New System.Drawing.Point(8, 271)
		Me.lblYieldRatioMin.Name = "lblYieldRatioMin"
		Me.lblYieldRatioMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblYieldRatioMin.Size = New System.Drawing.Size(134, 13)
		Me.lblYieldRatioMin.TabIndex = 190
		Me.lblYieldRatioMin.Text = " "
		'
		'lblYieldRatioMax
		'
		Me.lblYieldRatioMax.BackColor = System.Drawing.SystemColors.Control
		Me.lblYieldRatioMax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblYieldRatioMax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblYieldRatioMax.Location = New System.Drawing.Point(8, 256)
		Me.lblYieldRatioMax.Name = "lblYieldRatioMax"
		Me.lblYieldRatioMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblYieldRatioMax.Size = New System.Drawing.Size(132, 13)
		Me.lblYieldRatioMax.TabIndex = 189
		Me.lblYieldRatioMax.Text = " "
		'
		'lblPhiOmega_4
		'
		Me.lblPhiOmega_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblPhiOmega_4.Location = New System.Drawing.Point(81, 382)
		Me.lblPhiOmega_4.Name = "lblPhiOmega_4"
		Me.lblPhiOmega_4.Size = New System.Drawing.Size(59, 14)
		Me.lblPhiOmega_4.TabIndex = 188
		'
		'lblPhiOmega_3
		'
		Me.lblPhiOmega_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblPhiOmega_3.Location = New System.Drawing.Point(7, 382)
		Me.lblPhiOmega_3.Name = "lblPhiOmega_3"
		Me.lblPhiOmega_3.Size = New System.Drawing.Size(59, 14)
		Me.lblPhiOmega_3.TabIndex = 187
		'
		'lblPhiOmega_2
		'
		Me.lblPhiOmega_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblPhiOmega_2.Location = New System.Drawing.Point(82, 365)
		Me.lblPhiOmega_2.Name = "lblPhiOmega_2"
		Me.lblPhiOmega_2.Size = New System.Drawing.Size(58, 14)
		Me.lblPhiOmega_2.TabIndex = 186
		'
		'lblPhiOmega_1
		'
		Me.lblPhiOmega_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPhiOmega_1.Location = New System.Drawing.Point(7, 365)
		Me.lblPhiOmega_1.Name = "lblPhiOmega_1"
		Me.lblPhiOmega_1.Size = New System.Drawing.Size(58, 14)
		Me.lblPhiOmega_1.TabIndex = 185
		'
		'lblPhiOmega_0
		'
		Me.lblPhiOmega_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblPhiOmega_0.Location = New System.Drawing.Point(7, 348)
		Me.lblPhiOmega_0.Name = "lblPhiOmega_0"
		Me.lblPhiOmega_0.Size = New System.Drawing.Size(119, 14)
		Me.lblPhiOmega_0.TabIndex = 184
		'
		'lblMemberStresses_5
		'
		Me.lblMemberStresses_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblMemberStresses_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMemberStresses_5.Location = New System.Drawing.Point(8, 241)
		Me.lblMemberStresses_5.Name = "lblMemberStresses_5"
		Me.lblMemberStresses_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_5.Size = New System.Drawing.Size(139, 13)
		Me.lblMemberStresses_5.TabIndex = 183
		Me.lblMemberStresses_5.Text = " "
		'
		'lblGeneral_24
		'
		Me.lblGeneral_24.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_24.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_24.Location = New System.Drawing.Point(123, 438)
		Me.lblGeneral_24.Name = "lblGeneral_24"
		Me.lblGeneral_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_24.Size = New System.Drawing.Size(28, 16)
		Me.lblGeneral_24.TabIndex = 135
		Me.lblGeneral_24.Text = "kN"
		'
		'lblGeneral_25
		'
		Me.lblGeneral_25.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_25.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_25.Location = New System.Drawing.Point(123, 456)
		Me.lblGeneral_25.Name = "lblGeneral_25"
		Me.lblGeneral_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_25.Size = New System.Drawing.Size(28, 16)
		Me.lblGeneral_25.TabIndex = 134
		Me.lblGeneral_25.Text = "kN"
		'
		'lblGeneral_26
		'
		Me.lblGeneral_26.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_26.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_26.Location = New System.Drawing.Point(123, 474)
		Me.lblGeneral_26.Name = "lblGeneral_26"
		Me.lblGeneral_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_26.Size = New System.Drawing.Size(28, 16)
		Me.lblGeneral_26.TabIndex = 133
		Me.lblGeneral_26.Text = "kN"
		'
		'lblGeneral_27
		'
		Me.lblGeneral_27.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_27.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_27.Location = New System.Drawing.Point(123, 498)
		Me.lblGeneral_27.Name = "lblGeneral_27"
		Me.lblGeneral_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_27.Size = New System.Drawing.Size(34, 16)
		Me.lblGeneral_27.TabIndex = 132
		Me.lblGeneral_27.Text = "kN-m"
		'
		'lblGeneral_28
		'
		Me.lblGeneral_28.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_28.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_28.Location = New System.Drawing.Point(123, 516)
		Me.lblGeneral_28.Name = "lblGeneral_28"
		Me.lblGeneral_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_28.Size = New System.Drawing.Size(34, 16)
		Me.lblGeneral_28.TabIndex = 131
		Me.lblGeneral_28.Text = "kN-m"
		'
		'lblGeneral_29
		'
		Me.lblGeneral_29.BackColor = System.Drawing.SystemColors.Control
		Me.lblGeneral_29.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGeneral_29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGeneral_29.Location = New System.Drawing.Point(123, 537)
		Me.lblGeneral_29.Name = "lblGeneral_29"
		Me.lblGeneral_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGeneral_29.Size = New System.Drawing.Size(28, 16)
		Me.lblGeneral_29.TabIndex = 130
		Me.lblGeneral_29.Text = "kN"
		'
		'lbl_Mx
		'
		Me.lbl_Mx.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Mx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Mx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Mx.Location = New System.Drawing.Point(6, 498)
		Me.lbl_Mx.Name = "lbl_Mx"
		Me.lbl_Mx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Mx.Size = New System.Drawing.Size(43, 15)
		Me.lbl_Mx.TabIndex = 126
		Me.lbl_Mx.Text = "Mx"
		'
		'lbl_Pt_dat
		'
		Me.lbl_Pt_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pt_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pt_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pt_dat.Location = New System.Drawing.Point(54, 474)
		Me.lbl_Pt_dat.Name = "lbl_Pt_dat"
		Me.lbl_Pt_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pt_dat.Size = New System.Drawing.Size(64, 16)
		Me.lbl_Pt_dat.TabIndex = 125
		Me.lbl_Pt_dat.Text = " "
		Me.lbl_Pt_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Pt
		'
		Me.lbl_Pt.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pt.Location = New System.Drawing.Point(6, 474)
		Me.lbl_Pt.Name = "lbl_Pt"
		Me.lbl_Pt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pt.Size = New System.Drawing.Size(43, 16)
		Me.lbl_Pt.TabIndex = 124
		Me.lbl_Pt.Text = "Pten."
		'
		'lbl_Pv_dat
		'
		Me.lbl_Pv_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pv_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pv_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pv_dat.Location = New System.Drawing.Point(54, 537)
		Me.lbl_Pv_dat.Name = "lbl_Pv_dat"
		Me.lbl_Pv_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pv_dat.Size = New System.Drawing.Size(64, 16)
		Me.lbl_Pv_dat.TabIndex = 123
		Me.lbl_Pv_dat.Text = " "
		Me.lbl_Pv_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_My_dat
		'
		Me.lbl_My_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_My_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_My_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_My_dat.Location = New System.Drawing.Point(54, 516)
		Me.lbl_My_dat.Name = "lbl_My_dat"
		Me.lbl_My_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_My_dat.Size = New System.Drawing.Size(64, 16)
		Me.lbl_My_dat.TabIndex = 122
		Me.lbl_My_dat.Text = " "
		Me.lbl_My_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Mx_dat
		'
		Me.lbl_Mx_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Mx_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Mx_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Mx_dat.Location = New System.Drawing.Point(54, 498)
		Me.lbl_Mx_dat.Name = "lbl_Mx_dat"
		Me.lbl_Mx_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Mx_dat.Size = New System.Drawing.Size(64, 16)
		Me.lbl_Mx_dat.TabIndex = 121
		Me.lbl_Mx_dat.Text = " "
		Me.lbl_Mx_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Py_dat
		'
		Me.lbl_Py_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Py_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Py_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Py_dat.Location = New System.Drawing.Point(54, 456)
		Me.lbl_Py_dat.Name = "lbl_Py_dat"
		Me.lbl_Py_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Py_dat.Size = New System.Drawing.Size(64, 16)
		Me.lbl_Py_dat.TabIndex = 120
		Me.lbl_Py_dat.Text = " "
		Me.lbl_Py_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Px_dat
		'
		Me.lbl_Px_dat.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Px_dat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Px_dat.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Px_dat.Location = New System.Drawing.Point(54, 438)
		Me.lbl_Px_dat.Name = "lbl_Px_dat"
		Me.lbl_Px_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Px_dat.Size = New System.Drawing.Size(64, 16)
		Me.lbl_Px_dat.TabIndex = 119
		Me.lbl_Px_dat.Text = " "
		Me.lbl_Px_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lbl_Pv
		'
		Me.lbl_Pv.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pv.Location = New System.Drawing.Point(6, 537)
		Me.lbl_Pv.Name = "lbl_Pv"
		Me.lbl_Pv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pv.Size = New System.Drawing.Size(43, 16)
		Me.lbl_Pv.TabIndex = 118
		Me.lbl_Pv.Text = "Pv (y)"
		'
		'lbl_My
		'
		Me.lbl_My.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_My.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_My.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_My.Location = New System.Drawing.Point(6, 516)
		Me.lbl_My.Name = "lbl_My"
		Me.lbl_My.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_My.Size = New System.Drawing.Size(43, 15)
		Me.lbl_My.TabIndex = 117
		Me.lbl_My.Text = "Mb(y) "
		'
		'lbl_Py
		'
		Me.lbl_Py.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Py.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Py.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Py.Location = New System.Drawing.Point(6, 456)
		Me.lbl_Py.Name = "lbl_Py"
		Me.lbl_Py.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Py.Size = New System.Drawing.Size(58, 16)
		Me.lbl_Py.TabIndex = 116
		Me.lbl_Py.Text = "Pc(y)"
		'
		'lbl_Px
		'
		Me.lbl_Px.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Px.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Px.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Px.Location = New System.Drawing.Point(6, 438)
		Me.lbl_Px.Name = "lbl_Px"
		Me.lbl_Px.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Px.Size = New System.Drawing.Size(58, 16)
		Me.lbl_Px.TabIndex = 115
		Me.lbl_Px.Text = "Pc(x)  "
		'
		'lbl_axial_SL
		'
		Me.lbl_axial_SL.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_axial_SL.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_axial_SL.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_axial_SL.Location = New System.Drawing.Point(6, 304)
		Me.lbl_axial_SL.Name = "lbl_axial_SL"
		Me.lbl_axial_SL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_axial_SL.Size = New System.Drawing.Size(139, 40)
		Me.lbl_axial_SL.TabIndex = 50
		Me.lbl_axial_SL.Text = " "
		'
		'lblCapacities
		'
		Me.lblCapacities.BackColor = System.Drawing.SystemColors.Control
		Me.lblCapacities.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCapacities.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCapacities.Location = New System.Drawing.Point(6, 403)
		Me.lblCapacities.Name = "lblCapacities"
		Me.lblCapacities.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCapacities.Size = New System.Drawing.Size(113, 17)
		Me.lblCapacities.TabIndex = 49
		Me.lblCapacities.Text = "Member safe loads"
		'
		'lblGen_22
		'
		Me.lblGen_22.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_22.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_22.Location = New System.Drawing.Point(6, 421)
		Me.lblGen_22.Name = "lblGen_22"
		Me.lblGen_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_22.Size = New System.Drawing.Size(136, 17)
		Me.lblGen_22.TabIndex = 48
		Me.lblGen_22.Text = "( Taken individually )"
		'
		'lbl_add_data_1
		'
		Me.lbl_add_data_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_1.Location = New System.Drawing.Point(8, 15)
		Me.lbl_add_data_1.Name = "lbl_add_data_1"
		Me.lbl_add_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_1.Size = New System.Drawing.Size(129, 14)
		Me.lbl_add_data_1.TabIndex = 47
		Me.lbl_add_data_1.Text = "Additional data"
		'
		'lbl_add_data_2
		'
		Me.lbl_add_data_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_2.Location = New System.Drawing.Point(8, 33)
		Me.lbl_add_data_2.Name = "lbl_add_data_2"
		Me.lbl_add_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_2.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_2.TabIndex = 46
		Me.lbl_add_data_2.Text = "Additional data"
		'
		'lbl_add_data_3
		'
		Me.lbl_add_data_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_3.Location = New System.Drawing.Point(8, 51)
		Me.lbl_add_data_3.Name = "lbl_add_data_3"
		Me.lbl_add_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_3.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_3.TabIndex = 45
		Me.lbl_add_data_3.Text = "Additional data"
		'
		'lbl_add_data_4
		'
		Me.lbl_add_data_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_4.Location = New System.Drawing.Point(8, 69)
		Me.lbl_add_data_4.Name = "lbl_add_data_4"
		Me.lbl_add_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_4.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_4.TabIndex = 44
		Me.lbl_add_data_4.Text = "Additional data"
		'
		'lbl_add_data_5
		'
		Me.lbl_add_data_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_5.Location = New System.Drawing.Point(8, 87)
		Me.lbl_add_data_5.Name = "lbl_add_data_5"
		Me.lbl_add_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_5.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_5.TabIndex = 43
		Me.lbl_add_data_5.Text = "Additional data"
		'
		'lbl_add_data_6
		'
		Me.lbl_add_data_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_6.Location = New System.Drawing.Point(8, 105)
		Me.lbl_add_data_6.Name = "lbl_add_data_6"
		Me.lbl_add_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_6.Size = New System.Drawing.Size(172, 17)
		Me.lbl_add_data_6.TabIndex = 42
		Me.lbl_add_data_6.Text = "Additional data"
		'
		'lbl_add_data_7
		'
		Me.lbl_add_data_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_add_data_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_add_data_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_add_data_7.Location = New System.Drawing.Point(8, 123)
		Me.lbl_add_data_7.Name = "lbl_add_data_7"
		Me.lbl_add_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_add_data_7.Size = New System.Drawing.Size(129, 17)
		Me.lbl_add_data_7.TabIndex = 41
		Me.lbl_add_data_7.Text = "Additional data"
		'
		'lblMemberStresses_0
		'
		Me.lblMemberStresses_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblMemberStresses_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMemberStresses_0.Location = New System.Drawing.Point(8, 163)
		Me.lblMemberStresses_0.Name = "lblMemberStresses_0"
		Me.lblMemberStresses_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_0.Size = New System.Drawing.Size(133, 16)
		Me.lblMemberStresses_0.TabIndex = 39
		Me.lblMemberStresses_0.Text = "Section stresses "
		'
		'lblMemberStresses_1
		'
		Me.lblMemberStresses_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblMemberStresses_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMemberStresses_1.Location = New System.Drawing.Point(8, 181)
		Me.lblMemberStresses_1.Name = "lblMemberStresses_1"
		Me.lblMemberStresses_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_1.Size = New System.Drawing.Size(139, 13)
		Me.lblMemberStresses_1.TabIndex = 38
		Me.lblMemberStresses_1.Text = " "
		'
		'lblMemberStresses_2
		'
		Me.lblMemberStresses_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblMemberStresses_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMemberStresses_2.Location = New System.Drawing.Point(8, 196)
		Me.lblMemberStresses_2.Name = "lblMemberStresses_2"
		Me.lblMemberStresses_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_2.Size = New System.Drawing.Size(139, 13)
		Me.lblMemberStresses_2.TabIndex = 37
		Me.lblMemberStresses_2.Text = " "
		'
		'lblMemberStresses_3
		'
		Me.lblMemberStresses_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblMemberStresses_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMemberStresses_3.Location = New System.Drawing.Point(8, 211)
		Me.lblMemberStresses_3.Name = "lblMemberStresses_3"
		Me.lblMemberStresses_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_3.Size = New System.Drawing.Size(139, 13)
		Me.lblMemberStresses_3.TabIndex = 36
		Me.lblMemberStresses_3.Text = " "
		'
		'lblMemberStresses_4
		'
		Me.lblMemberStresses_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblMemberStresses_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemberStresses_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMemberStresses_4.Location = New System.Drawing.Point(8, 226)
		Me.lblMemberStresses_4.Name = "lblMemberStresses_4"
		Me.lblMemberStresses_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemberStresses_4.Size = New System.Drawing.Size(139, 13)
		Me.lblMemberStresses_4.TabIndex = 35
		Me.lblMemberStresses_4.Text = " "
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmdContinuousBeam)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.fraInPlaneMoment)
		Me.Frame1.Controls.Add(Me.txtInput_2)
		Me.Frame1.Controls.Add(Me.picPhiNonstandard)
		Me.Frame1.Controls.Add(Me.cmdBatchAnalysis)
		Me.Frame1.Controls.Add(Me.fraSingleSymBendingC)
		Me.Frame1.Controls.Add(Me.lstSteel)
		Me.Frame1.Controls.Add(Me.optUnits_0)
		Me.Frame1.Controls.Add(Me.optUnits_1)
		Me.Frame1.Controls.Add(Me.fraHydrostatic)
		Me.Frame1.Controls.Add(Me.txtInput_0)
		Me.Frame1.Controls.Add(Me.txtInput_1)
		Me.Frame1.Controls.Add(Me.txtInput_3)
		Me.Frame1.Controls.Add(Me.txtInput_4)
		Me.Frame1.Controls.Add(Me.txtInput_5)
		Me.Frame1.Controls.Add(Me.lstSteelGrade)
		Me.Frame1.Controls.Add(Me.txtInput_7)
		Me.Frame1.Controls.Add(Me.txtInput_8)
		Me.Frame1.Controls.Add(Me.txtInput_9)
		Me.Frame1.Controls.Add(Me.txtInput_10)
		Me.Frame1.Controls.Add(Me.txtInput_6)
		Me.Frame1.Controls.Add(Me.txt_Fy)
		Me.Frame1.Controls.Add(Me.cmd_calc_loads)
		Me.Frame1.Controls.Add(Me.cmdReset)
		Me.Frame1.Controls.Add(Me._lblLine_4)
		Me.Frame1.Controls.Add(Me._lblLine_3)
		Me.Frame1.Controls.Add(Me._lblLine_2)
		Me.Frame1.Controls.Add(Me._lblLine_1)
		Me.Frame1.Controls.Add(Me._lblLine_0)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.imgShape_2)
		Me.Frame1.Controls.Add(Me.imgShape_3)
		Me.Frame1.Controls.Add(Me.imgShape_1)
		Me.Frame1.Controls.Add(Me.imgShape_0)
		Me.Frame1.Controls.Add(Me.lblGen_1)
		Me.Frame1.Controls.Add(Me.lblGen_3)
		Me.Frame1.Controls.Add(Me.lblGen_4)
		Me.Frame1.Controls.Add(Me.lblCmx)
		Me.Frame1.Controls.Add(Me.lblCmy)
		Me.Frame1.Controls.Add(Me.lblGen_7)
		Me.Frame1.Controls.Add(Me.lblGen_8)
		Me.Frame1.Controls.Add(Me.lblGen_9)
		Me.Frame1.Controls.Add(Me.lblGen_10)
		Me.Frame1.Controls.Add(Me.lblGen_12)
		Me.Frame1.Controls.Add(Me.lblGen_13)
		Me.Frame1.Controls.Add(Me.lblGen_15)
		Me.Frame1.Controls.Add(Me.lblGen_16)
		Me.Frame1.Controls.Add(Me.lblGen_14)
		Me.Frame1.Controls.Add(Me.lblGen_17)
		Me.Frame1.Controls.Add(Me.lblGen_11)
		Me.Frame1.Controls.Add(Me.lbl_set_Fy)
		Me.Frame1.Controls.Add(Me.lblGen_2)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(3, 27)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(223, 571)
		Me.Frame1.TabIndex = 13
		Me.Frame1.TabStop = False
		Me.Frame1.Text = " General data "
		'
		'cmdContinuousBeam
		'
		Me.cmdContinuousBeam.Location = New System.Drawing.Point(72, 388)
		Me.cmdContinuousBeam.Name = "cmdContinuousBeam"
		Me.cmdContinuousBeam.Size = New System.Drawing.Size(44, 22)
		Me.cmdContinuousBeam.TabIndex = 192
		Me.cmdContinuousBeam.Text = "Multi"
		Me.cmdContinuousBeam.UseVisualStyleBackColor = True
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(17, 367)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(74, 13)
		Me.Label4.TabIndex = 191
		Me.Label4.Text = "Beam analysis"
		'
		'fraInPlaneMoment
		'
		Me.fraInPlaneMoment.Controls.Add(Me.optIPmoment_1)
		Me.fraInPlaneMoment.Controls.Add(Me.optIPmoment_0)
		Me.fraInPlaneMoment.Location = New System.Drawing.Point(13, 308)
		Me.fraInPlaneMoment.Name = "fraInPlaneMoment"
		Me.fraInPlaneMoment.Size = New System.Drawing.Size(200, 20)
		Me.fraInPlaneMoment.TabIndex = 100
		'
		'optIPmoment_1
		'
		Me.optIPmoment_1.BackColor = System.Drawing.SystemColors.Control
		Me.optIPmoment_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optIPmoment_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optIPmoment_1.FlatAppearance.BorderSize = 0
		Me.optIPmoment_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.optIPmoment_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optIPmoment_1.Location = New System.Drawing.Point(142, 3)
		Me.optIPmoment_1.Name = "optIPmoment_1"
		Me.optIPmoment_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optIPmoment_1.Size = New System.Drawing.Size(41, 14)
		Me.optIPmoment_1.TabIndex = 99
		Me.optIPmoment_1.TabStop = True
		Me.optIPmoment_1.Text = "My"
		Me.optIPmoment_1.UseVisualStyleBackColor = False
		Me.optIPmoment_1.Visible = False
		'
		'optIPmoment_0
		'
		Me.optIPmoment_0.BackColor = System.Drawing.SystemColors.Control
		Me.optIPmoment_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optIPmoment_0.Checked = True
		Me.optIPmoment_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optIPmoment_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optIPmoment_0.Location = New System.Drawing.Point(72, 2)
		Me.optIPmoment_0.Name = "optIPmoment_0"
		Me.optIPmoment_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optIPmoment_0.Size = New System.Drawing.Size(44, 17)
		Me.optIPmoment_0.TabIndex = 98
		Me.optIPmoment_0.TabStop = True
		Me.optIPmoment_0.Text = "Mx"
		Me.optIPmoment_0.UseVisualStyleBackColor = False
		Me.optIPmoment_0.Visible = False
		'
		'txtInput_2
		'
		Me.txtInput_2.AcceptsReturn = True
		Me.txtInput_2.BackColor = System.Drawing.Color.White
		Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_2.Location = New System.Drawing.Point(177, 160)
		Me.txtInput_2.MaxLength = 0
		Me.txtInput_2.Name = "txtInput_2"
		Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_2.Size = New System.Drawing.Size(33, 20)
		Me.txtInput_2.TabIndex = 3
		Me.txtInput_2.Text = "mmy"
		'
		'picPhiNonstandard
		'
		Me.picPhiNonstandard.BackColor = System.Drawing.SystemColors.Window
		Me.picPhiNonstandard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picPhiNonstandard.Cursor = System.Windows.Forms.Cursors.Default
		Me.picPhiNonstandard.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picPhiNonstandard.Image = CType(resources.GetObject("picPhiNonstandard.Image"), System.Drawing.Image)
		Me.picPhiNonstandard.Location = New System.Drawing.Point(138, 344)
		Me.picPhiNonstandard.Name = "picPhiNonstandard"
		Me.picPhiNonstandard.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picPhiNonstandard.Size = New System.Drawing.Size(70, 19)
		Me.picPhiNonstandard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPhiNonstandard.TabIndex = 186
		Me.picPhiNonstandard.TabStop = False
		Me.picPhiNonstandard.Visible = False
		'
		'cmdBatchAnalysis
		'
		Me.cmdBatchAnalysis.BackColor = System.Drawing.SystemColors.Control
		Me.cmdBatchAnalysis.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdBatchAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdBatchAnalysis.Location = New System.Drawing.Point(127, 387)
		Me.cmdBatchAnalysis.Name = "cmdBatchAnalysis"
		Me.cmdBatchAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdBatchAnalysis.Size = New System.Drawing.Size(80, 23)
		Me.cmdBatchAnalysis.TabIndex = 185
		Me.cmdBatchAnalysis.Text = "Combinations"
		Me.cmdBatchAnalysis.UseVisualStyleBackColor = True
		'
		'lstSteel
		'
		Me.lstSteel.BackColor = System.Drawing.SystemColors.Window
		Me.lstSteel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSteel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSteel.Location = New System.Drawing.Point(69, 63)
		Me.lstSteel.Name = "lstSteel"
		Me.lstSteel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSteel.Size = New System.Drawing.Size(70, 43)
		Me.lstSteel.TabIndex = 136
		'
		'optUnits_0
		'
		Me.optUnits_0.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_0.Checked = True
		Me.optUnits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_0.Location = New System.Drawing.Point(54, 18)
		Me.optUnits_0.Name = "optUnits_0"
		Me.optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_0.Size = New System.Drawing.Size(130, 16)
		Me.optUnits_0.TabIndex = 128
		Me.optUnits_0.TabStop = True
		Me.optUnits_0.Text = "US (kips, inches)"
		Me.optUnits_0.UseVisualStyleBackColor = False
		'
		'optUnits_1
		'
		Me.optUnits_1.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_1.Location = New System.Drawing.Point(54, 36)
		Me.optUnits_1.Name = "optUnits_1"
		Me.optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_1.Size = New System.Drawing.Size(151, 16)
		Me.optUnits_1.TabIndex = 127
		Me.optUnits_1.TabStop = True
		Me.optUnits_1.Text = "SI (mm, MPa, kN, kNm)"
		Me.optUnits_1.UseVisualStyleBackColor = False
		'
		'fraHydrostatic
		'
		Me.fraHydrostatic.BackColor = System.Drawing.SystemColors.Control
		Me.fraHydrostatic.Controls.Add(Me.cmdHydroData)
		Me.fraHydrostatic.Controls.Add(Me.optHydro_1)
		Me.fraHydrostatic.Controls.Add(Me.optHydro_0)
		Me.fraHydrostatic.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraHydrostatic.Location = New System.Drawing.Point(15, 418)
		Me.fraHydrostatic.Name = "fraHydrostatic"
		Me.fraHydrostatic.Padding = New System.Windows.Forms.Padding(0)
		Me.fraHydrostatic.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraHydrostatic.Size = New System.Drawing.Size(196, 36)
		Me.fraHydrostatic.TabIndex = 51
		Me.fraHydrostatic.TabStop = False
		Me.fraHydrostatic.Text = " Apply hydrostatic (API)"
		'
		'cmdHydroData
		'
		Me.cmdHydroData.BackColor = System.Drawing.SystemColors.Control
		Me.cmdHydroData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdHydroData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdHydroData.Location = New System.Drawing.Point(120, 12)
		Me.cmdHydroData.Name = "cmdHydroData"
		Me.cmdHydroData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdHydroData.Size = New System.Drawing.Size(67, 21)
		Me.cmdHydroData.TabIndex = 54
		Me.cmdHydroData.Text = "Hydro data"
		Me.cmdHydroData.UseVisualStyleBackColor = True
		'
		'optHydro_1
		'
		Me.optHydro_1.BackColor = System.Drawing.SystemColors.Control
		Me.optHydro_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optHydro_1.Checked = True
		Me.optHydro_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optHydro_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHydro_1.Location = New System.Drawing.Point(66, 15)
		Me.optHydro_1.Name = "optHydro_1"
		Me.optHydro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optHydro_1.Size = New System.Drawing.Size(42, 18)
		Me.optHydro_1.TabIndex = 53
		Me.optHydro_1.TabStop = True
		Me.optHydro_1.Text = "No"
		Me.optHydro_1.UseVisualStyleBackColor = False
		'
		'optHydro_0
		'
		Me.optHydro_0.BackColor = System.Drawing.SystemColors.Control
		Me.optHydro_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optHydro_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optHydro_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHydro_0.Location = New System.Drawing.Point(9, 15)
		Me.optHydro_0.Name = "optHydro_0"
		Me.optHydro_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optHydro_0.Size = New System.Drawing.Size(43, 18)
		Me.optHydro_0.TabIndex = 52
		Me.optHydro_0.TabStop = True
		Me.optHydro_0.Text = "Yes"
		Me.optHydro_0.UseVisualStyleBackColor = False
		'
		'txtInput_0
		'
		Me.txtInput_0.AcceptsReturn = True
		Me.txtInput_0.BackColor = System.Drawing.Color.White
		Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_0.Location = New System.Drawing.Point(33, 160)
		Me.txtInput_0.MaxLength = 0
		Me.txtInput_0.Name = "txtInput_0"
		Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_0.Size = New System.Drawing.Size(33, 20)
		Me.txtInput_0.TabIndex = 1
		Me.txtInput_0.Text = "txtn"
		Me.txtInput_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtInput_1
		'
		Me.txtInput_1.AcceptsReturn = True
		Me.txtInput_1.BackColor = System.Drawing.Color.White
		Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_1.Location = New System.Drawing.Point(105, 160)
		Me.txtInput_1.MaxLength = 0
		Me.txtInput_1.Name = "txtInput_1"
		Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_1.Size = New System.Drawing.Size(33, 20)
		Me.txtInput_1.TabIndex = 2
		Me.txtInput_1.Text = "mmx"
		'
		'lstSteelGrade
		'
		Me.lstSteelGrade.BackColor = System.Drawing.Color.White
		Me.lstSteelGrade.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSteelGrade.Location = New System.Drawing.Point(140, 63)
		Me.lstSteelGrade.Name = "lstSteelGrade"
		Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSteelGrade.Size = New System.Drawing.Size(70, 43)
		Me.lstSteelGrade.TabIndex = 11
		'
		'txtInput_7
		'
		Me.txtInput_7.AcceptsReturn = True
		Me.txtInput_7.BackColor = System.Drawing.Color.White
		Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_7.Location = New System.Drawing.Point(144, 463)
		Me.txtInput_7.MaxLength = 0
		Me.txtInput_7.Name = "txtInput_7"
		Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_7.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_7.TabIndex = 7
		Me.txtInput_7.Text = " "
		'
		'txtInput_8
		'
		Me.txtInput_8.AcceptsReturn = True
		Me.txtInput_8.BackColor = System.Drawing.Color.White
		Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_8.Location = New System.Drawing.Point(144, 490)
		Me.txtInput_8.MaxLength = 0
		Me.txtInput_8.Name = "txtInput_8"
		Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_8.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_8.TabIndex = 8
		Me.txtInput_8.Text = " "
		'
		'txtInput_9
		'
		Me.txtInput_9.AcceptsReturn = True
		Me.txtInput_9.BackColor = System.Drawing.Color.White
		Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_9.Location = New System.Drawing.Point(144, 511)
		Me.txtInput_9.MaxLength = 0
		Me.txtInput_9.Name = "txtInput_9"
		Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_9.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_9.TabIndex = 9
		Me.txtInput_9.Text = " "
		'
		'txtInput_10
		'
		Me.txtInput_10.AcceptsReturn = True
		Me.txtInput_10.BackColor = System.Drawing.Color.White
		Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_10.Location = New System.Drawing.Point(144, 537)
		Me.txtInput_10.MaxLength = 0
		Me.txtInput_10.Name = "txtInput_10"
		Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_10.Size = New System.Drawing.Size(67, 20)
		Me.txtInput_10.TabIndex = 10
		Me.txtInput_10.Text = " "
		'
		'txt_Fy
		'
		Me.txt_Fy.AcceptsReturn = True
		Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Fy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Fy.Location = New System.Drawing.Point(140, 112)
		Me.txt_Fy.MaxLength = 0
		Me.txt_Fy.Name = "txt_Fy"
		Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Fy.Size = New System.Drawing.Size(70, 20)
		Me.txt_Fy.TabIndex = 0
		Me.txt_Fy.Text = " "
		'
		'cmd_calc_loads
		'
		Me.cmd_calc_loads.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_calc_loads.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_calc_loads.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_calc_loads.Location = New System.Drawing.Point(15, 387)
		Me.cmd_calc_loads.Name = "cmd_calc_loads"
		Me.cmd_calc_loads.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_calc_loads.Size = New System.Drawing.Size(51, 23)
		Me.cmd_calc_loads.TabIndex = 15
		Me.cmd_calc_loads.TabStop = False
		Me.cmd_calc_loads.Text = "Single"
		Me.cmd_calc_loads.UseVisualStyleBackColor = True
		'
		'cmdReset
		'
		Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReset.Location = New System.Drawing.Point(171, 199)
		Me.cmdReset.Name = "cmdReset"
		Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReset.Size = New System.Drawing.Size(40, 22)
		Me.cmdReset.TabIndex = 14
		Me.cmdReset.TabStop = False
		Me.cmdReset.Text = "Clear"
		Me.cmdReset.UseVisualStyleBackColor = True
		'
		'_lblLine_4
		'
		Me._lblLine_4.BackColor = System.Drawing.Color.Black
		Me._lblLine_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_4.Location = New System.Drawing.Point(9, 136)
		Me._lblLine_4.Name = "_lblLine_4"
		Me._lblLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_4.Size = New System.Drawing.Size(200, 2)
		Me._lblLine_4.TabIndex = 141
		Me._lblLine_4.Text = "Label2"
		'
		'_lblLine_3
		'
		Me._lblLine_3.BackColor = System.Drawing.Color.Black
		Me._lblLine_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_3.Location = New System.Drawing.Point(9, 55)
		Me._lblLine_3.Name = "_lblLine_3"
		Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_3.Size = New System.Drawing.Size(200, 2)
		Me._lblLine_3.TabIndex = 140
		Me._lblLine_3.Text = "Label2"
		'
		'_lblLine_2
		'
		Me._lblLine_2.BackColor = System.Drawing.Color.Black
		Me._lblLine_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_2.Location = New System.Drawing.Point(9, 187)
		Me._lblLine_2.Name = "_lblLine_2"
		Me._lblLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_2.Size = New System.Drawing.Size(200, 2)
		Me._lblLine_2.TabIndex = 139
		Me._lblLine_2.Text = "Label2"
		'
		'_lblLine_1
		'
		Me._lblLine_1.BackColor = System.Drawing.Color.Black
		Me._lblLine_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_1.Location = New System.Drawing.Point(12, 337)
		Me._lblLine_1.Name = "_lblLine_1"
		Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_1.Size = New System.Drawing.Size(200, 2)
		Me._lblLine_1.TabIndex = 138
		Me._lblLine_1.Text = "Label2"
		'
		'_lblLine_0
		'
		Me._lblLine_0.BackColor = System.Drawing.Color.Black
		Me._lblLine_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_0.Location = New System.Drawing.Point(12, 295)
		Me._lblLine_0.Name = "_lblLine_0"
		Me._lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_0.Size = New System.Drawing.Size(200, 2)
		Me._lblLine_0.TabIndex = 137
		Me._lblLine_0.Text = "Label2"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(15, 18)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(55, 16)
		Me.Label1.TabIndex = 129
		Me.Label1.Text = "Units"
		'
		'imgShape_2
		'
		Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
		Me.imgShape_2.Location = New System.Drawing.Point(137, 200)
		Me.imgShape_2.Name = "imgShape_2"
		Me.imgShape_2.Size = New System.Drawing.Size(32, 24)
		Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_2.TabIndex = 187
		Me.imgShape_2.TabStop = False
		'
		'imgShape_3
		'
		Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
		Me.imgShape_3.Location = New System.Drawing.Point(137, 200)
		Me.imgShape_3.Name = "imgShape_3"
		Me.imgShape_3.Size = New System.Drawing.Size(30, 24)
		Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_3.TabIndex = 188
		Me.imgShape_3.TabStop = False
		'
		'imgShape_1
		'
		Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
		Me.imgShape_1.Location = New System.Drawing.Point(137, 200)
		Me.imgShape_1.Name = "imgShape_1"
		Me.imgShape_1.Size = New System.Drawing.Size(30, 24)
		Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_1.TabIndex = 189
		Me.imgShape_1.TabStop = False
		'
		'imgShape_0
		'
		Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
		Me.imgShape_0.Location = New System.Drawing.Point(137, 200)
		Me.imgShape_0.Name = "imgShape_0"
		Me.imgShape_0.Size = New System.Drawing.Size(30, 24)
		Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.imgShape_0.TabIndex = 190
		Me.imgShape_0.TabStop = False
		'
		'lblGen_1
		'
		Me.lblGen_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_1.Location = New System.Drawing.Point(9, 69)
		Me.lblGen_1.Name = "lblGen_1"
		Me.lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_1.Size = New System.Drawing.Size(75, 17)
		Me.lblGen_1.TabIndex = 33
		Me.lblGen_1.Text = "Steel grade "
		'
		'lblGen_3
		'
		Me.lblGen_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_3.Location = New System.Drawing.Point(9, 142)
		Me.lblGen_3.Name = "lblGen_3"
		Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_3.Size = New System.Drawing.Size(113, 17)
		Me.lblGen_3.TabIndex = 32
		Me.lblGen_3.Text = "Moment modifiers :"
		'
		'lblGen_4
		'
		Me.lblGen_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_4.Location = New System.Drawing.Point(14, 163)
		Me.lblGen_4.Name = "lblGen_4"
		Me.lblGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_4.Size = New System.Drawing.Size(21, 17)
		Me.lblGen_4.TabIndex = 31
		Me.lblGen_4.Text = "Cb"
		'
		'lblCmx
		'
		Me.lblCmx.BackColor = System.Drawing.SystemColors.Control
		Me.lblCmx.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCmx.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCmx.Location = New System.Drawing.Point(78, 163)
		Me.lblCmx.Name = "lblCmx"
		Me.lblCmx.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCmx.Size = New System.Drawing.Size(30, 17)
		Me.lblCmx.TabIndex = 30
		Me.lblCmx.Text = "Cmx"
		'
		'lblCmy
		'
		Me.lblCmy.BackColor = System.Drawing.SystemColors.Control
		Me.lblCmy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCmy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblCmy.Location = New System.Drawing.Point(150, 163)
		Me.lblCmy.Name = "lblCmy"
		Me.lblCmy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCmy.Size = New System.Drawing.Size(30, 17)
		Me.lblCmy.TabIndex = 29
		Me.lblCmy.Text = "Cmy"
		'
		'lblGen_7
		'
		Me.lblGen_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_7.Location = New System.Drawing.Point(9, 199)
		Me.lblGen_7.Name = "lblGen_7"
		Me.lblGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_7.Size = New System.Drawing.Size(122, 17)
		Me.lblGen_7.TabIndex = 28
		Me.lblGen_7.Text = "Effective lengths (mm)"
		'
		'lblGen_8
		'
		Me.lblGen_8.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_8.Location = New System.Drawing.Point(17, 228)
		Me.lblGen_8.Name = "lblGen_8"
		Me.lblGen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_8.Size = New System.Drawing.Size(113, 17)
		Me.lblGen_8.TabIndex = 27
		Me.lblGen_8.Text = "Lb  beam comp. flange"
		'
		'lblGen_9
		'
		Me.lblGen_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_9.Location = New System.Drawing.Point(17, 249)
		Me.lblGen_9.Name = "lblGen_9"
		Me.lblGen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_9.Size = New System.Drawing.Size(121, 17)
		Me.lblGen_9.TabIndex = 26
		Me.lblGen_9.Text = "Kx.L  col x-x buckling"
		'
		'lblGen_10
		'
		Me.lblGen_10.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_10.Location = New System.Drawing.Point(17, 270)
		Me.lblGen_10.Name = "lblGen_10"
		Me.lblGen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_10.Size = New System.Drawing.Size(121, 17)
		Me.lblGen_10.TabIndex = 25
		Me.lblGen_10.Text = "Ky.L  col y-y buckling"
		'
		'lblGen_12
		'
		Me.lblGen_12.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_12.Location = New System.Drawing.Point(6, 347)
		Me.lblGen_12.Name = "lblGen_12"
		Me.lblGen_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_12.Size = New System.Drawing.Size(111, 17)
		Me.lblGen_12.TabIndex = 24
		Me.lblGen_12.Text = "Design loads (ASD)"
		'
		'lblGen_13
		'
		Me.lblGen_13.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_13.Location = New System.Drawing.Point(18, 460)
		Me.lblGen_13.Name = "lblGen_13"
		Me.lblGen_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_13.Size = New System.Drawing.Size(106, 16)
		Me.lblGen_13.TabIndex = 23
		Me.lblGen_13.Text = "Axial load       kN"
		'
		'lblGen_15
		'
		Me.lblGen_15.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_15.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_15.Location = New System.Drawing.Point(18, 493)
		Me.lblGen_15.Name = "lblGen_15"
		Me.lblGen_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_15.Size = New System.Drawing.Size(120, 19)
		Me.lblGen_15.TabIndex = 22
		Me.lblGen_15.Text = "Moment x-x     kN-m"
		'
		'lblGen_16
		'
		Me.lblGen_16.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_16.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_16.Location = New System.Drawing.Point(18, 514)
		Me.lblGen_16.Name = "lblGen_16"
		Me.lblGen_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_16.Size = New System.Drawing.Size(120, 17)
		Me.lblGen_16.TabIndex = 21
		Me.lblGen_16.Text = "Moment y-y     kN-m"
		'
		'lblGen_14
		'
		Me.lblGen_14.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_14.Location = New System.Drawing.Point(18, 475)
		Me.lblGen_14.Name = "lblGen_14"
		Me.lblGen_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_14.Size = New System.Drawing.Size(106, 13)
		Me.lblGen_14.TabIndex = 20
		Me.lblGen_14.Text = "compression is +ve"
		'
		'lblGen_17
		'
		Me.lblGen_17.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_17.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_17.Location = New System.Drawing.Point(17, 534)
		Me.lblGen_17.Name = "lblGen_17"
		Me.lblGen_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_17.Size = New System.Drawing.Size(121, 27)
		Me.lblGen_17.TabIndex = 19
		Me.lblGen_17.Text = "Shear (y)         kN    (vector sum for tubulars)"
		'
		'lblGen_11
		'
		Me.lblGen_11.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_11.Location = New System.Drawing.Point(18, 311)
		Me.lblGen_11.Name = "lblGen_11"
		Me.lblGen_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_11.Size = New System.Drawing.Size(116, 17)
		Me.lblGen_11.TabIndex = 18
		Me.lblGen_11.Text = "Allowable stress factor"
		'
		'lbl_set_Fy
		'
		Me.lbl_set_Fy.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_set_Fy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_set_Fy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_set_Fy.Location = New System.Drawing.Point(9, 115)
		Me.lbl_set_Fy.Name = "lbl_set_Fy"
		Me.lbl_set_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_set_Fy.Size = New System.Drawing.Size(137, 17)
		Me.lbl_set_Fy.TabIndex = 17
		Me.lbl_set_Fy.Text = "Specify Fy yourself "
		'
		'lblGen_2
		'
		Me.lblGen_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_2.Location = New System.Drawing.Point(17, 95)
		Me.lblGen_2.Name = "lblGen_2"
		Me.lblGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_2.Size = New System.Drawing.Size(25, 13)
		Me.lblGen_2.TabIndex = 16
		Me.lblGen_2.Text = "OR"
		'
		'dlgPrint
		'
		Me.dlgPrint.UseEXDialog = True
		'
		'dlgPrintPreview
		'
		Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
		Me.dlgPrintPreview.Enabled = True
		Me.dlgPrintPreview.Icon = CType(resources.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
		Me.dlgPrintPreview.Name = "PrintPreviewDialog1"
		Me.dlgPrintPreview.Visible = False
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(856, 612)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(37, 40)
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = " "
		Me.fraSingleSymBendingC.ResumeLayout(False)
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.fraRolledWelded.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.fraMessages.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.fraInPlaneMoment.ResumeLayout(False)
		CType(Me.picPhiNonstandard, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraHydrostatic.ResumeLayout(False)
		CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
