Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.picPhiNonstandard = New System.Windows.Forms.PictureBox()
        Me.fraSingleSymBendingC = New System.Windows.Forms.GroupBox()
        Me.optBendingFlange_1 = New System.Windows.Forms.RadioButton()
        Me.optBendingFlange_0 = New System.Windows.Forms.RadioButton()
        Me.txt_Fy = New System.Windows.Forms.TextBox()
        Me.txtInput_4 = New System.Windows.Forms.TextBox()
        Me.txtInput_5 = New System.Windows.Forms.TextBox()
        Me.lblStressRatio2 = New System.Windows.Forms.Label()
        Me.lblStressRatio3 = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFactors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebCrippling = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAngleSection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTeeSection = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAPIjoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConvert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.lbl_add_data_8 = New System.Windows.Forms.Label()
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
        Me.lblYieldRatioShear = New System.Windows.Forms.Label()
        Me.lblMemberStresses_0 = New System.Windows.Forms.Label()
        Me.lblMemberStresses_1 = New System.Windows.Forms.Label()
        Me.lblMemberStresses_2 = New System.Windows.Forms.Label()
        Me.lblMemberStresses_3 = New System.Windows.Forms.Label()
        Me.lblMemberStresses_4 = New System.Windows.Forms.Label()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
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
        Me.lstErrors = New System.Windows.Forms.ListBox()
        Me.lstWarnings = New System.Windows.Forms.ListBox()
        Me.lbl_lstErrors = New System.Windows.Forms.Label()
        Me.Lbl_LstWarnings = New System.Windows.Forms.Label()
        Me.cmdMoreData = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cmdShape_reverse = New System.Windows.Forms.Button()
        Me.cmdShape_All = New System.Windows.Forms.Button()
        Me.cmdShape_CHS = New System.Windows.Forms.Button()
        Me.cmdShape_RHS = New System.Windows.Forms.Button()
        Me.cmdShape_C = New System.Windows.Forms.Button()
        Me.cmdShape_I = New System.Windows.Forms.Button()
        Me.lblsection = New System.Windows.Forms.Label()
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
        Me.Lbl_sec_data_16 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_17 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_11 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_14 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_18 = New System.Windows.Forms.Label()
        Me.cmdViewSection = New System.Windows.Forms.Button()
        Me.cmdDisplaySectProps = New System.Windows.Forms.Button()
        Me.fraRolledWelded = New System.Windows.Forms.Panel()
        Me.optManufacture_0 = New System.Windows.Forms.RadioButton()
        Me.optManufacture_1 = New System.Windows.Forms.RadioButton()
        Me.lstSections = New System.Windows.Forms.ListBox()
        Me.cmdUserSection = New System.Windows.Forms.Button()
        Me.Combo_sect = New System.Windows.Forms.ComboBox()
        Me._lblLine_5 = New System.Windows.Forms.Label()
        Me._lblLine_4 = New System.Windows.Forms.Label()
        Me.Lbl_sec_data_19 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblGrade = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lbl_Fy = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdContinuousBeam = New System.Windows.Forms.Button()
        Me.cmdBatchAnalysis = New System.Windows.Forms.Button()
        Me.lstSteel = New System.Windows.Forms.ListBox()
        Me.optUnits_1 = New System.Windows.Forms.RadioButton()
        Me.optUnits_0 = New System.Windows.Forms.RadioButton()
        Me.fraHydrostatic = New System.Windows.Forms.GroupBox()
        Me.optHydro_0 = New System.Windows.Forms.RadioButton()
        Me.optHydro_1 = New System.Windows.Forms.RadioButton()
        Me.cmdHydroData = New System.Windows.Forms.Button()
        Me.txtInput_0 = New System.Windows.Forms.TextBox()
        Me.txtInput_1 = New System.Windows.Forms.TextBox()
        Me.txtInput_2 = New System.Windows.Forms.TextBox()
        Me.txtInput_3 = New System.Windows.Forms.TextBox()
        Me.lstSteelGrade = New System.Windows.Forms.ListBox()
        Me.txtInput_7 = New System.Windows.Forms.TextBox()
        Me.txtInput_8 = New System.Windows.Forms.TextBox()
        Me.txtInput_9 = New System.Windows.Forms.TextBox()
        Me.txtInput_10 = New System.Windows.Forms.TextBox()
        Me.cmd_calc_loads = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me.fraInPlaneMoment = New System.Windows.Forms.GroupBox()
        Me.optIPmoment_0 = New System.Windows.Forms.RadioButton()
        Me.optIPmoment_1 = New System.Windows.Forms.RadioButton()
        Me._lblLine_3 = New System.Windows.Forms.Label()
        Me._lblLine_2 = New System.Windows.Forms.Label()
        Me._lblLine_1 = New System.Windows.Forms.Label()
        Me._lblLine_0 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.imgShape_0 = New System.Windows.Forms.PictureBox()
        Me.imgShape_1 = New System.Windows.Forms.PictureBox()
        Me.imgShape_3 = New System.Windows.Forms.PictureBox()
        Me.imgShape_2 = New System.Windows.Forms.PictureBox()
        Me.lblGeneral_0 = New System.Windows.Forms.Label()
        Me._lblGeneral_3 = New System.Windows.Forms.Label()
        Me._lblGeneral_4 = New System.Windows.Forms.Label()
        Me.lblCmx = New System.Windows.Forms.Label()
        Me.lblCmy = New System.Windows.Forms.Label()
        Me.lblGeneral_7 = New System.Windows.Forms.Label()
        Me.lblGeneral_8 = New System.Windows.Forms.Label()
        Me._lblGeneral_9 = New System.Windows.Forms.Label()
        Me._lblGeneral_10 = New System.Windows.Forms.Label()
        Me._lblGeneral_11 = New System.Windows.Forms.Label()
        Me.lblGeneral_12 = New System.Windows.Forms.Label()
        Me.lblGeneral_14 = New System.Windows.Forms.Label()
        Me.lblGeneral_15 = New System.Windows.Forms.Label()
        Me.lblGeneral_13 = New System.Windows.Forms.Label()
        Me.lblGeneral_16 = New System.Windows.Forms.Label()
        Me._lblGeneral_1 = New System.Windows.Forms.Label()
        Me.lbl_Fy_set = New System.Windows.Forms.Label()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        CType(Me.picPhiNonstandard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSingleSymBendingC.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fraMessages.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.fraRolledWelded.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.fraHydrostatic.SuspendLayout()
        Me.fraInPlaneMoment.SuspendLayout()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picPhiNonstandard
        '
        Me.picPhiNonstandard.BackColor = System.Drawing.SystemColors.Window
        Me.picPhiNonstandard.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPhiNonstandard.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picPhiNonstandard.Image = CType(resources.GetObject("picPhiNonstandard.Image"), System.Drawing.Image)
        Me.picPhiNonstandard.Location = New System.Drawing.Point(138, 330)
        Me.picPhiNonstandard.Name = "picPhiNonstandard"
        Me.picPhiNonstandard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPhiNonstandard.Size = New System.Drawing.Size(68, 17)
        Me.picPhiNonstandard.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPhiNonstandard.TabIndex = 181
        Me.picPhiNonstandard.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picPhiNonstandard, " One or more phi values are not their standard value ")
        Me.picPhiNonstandard.Visible = False
        '
        'fraSingleSymBendingC
        '
        Me.fraSingleSymBendingC.BackColor = System.Drawing.SystemColors.Control
        Me.fraSingleSymBendingC.Controls.Add(Me.optBendingFlange_1)
        Me.fraSingleSymBendingC.Controls.Add(Me.optBendingFlange_0)
        Me.fraSingleSymBendingC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSingleSymBendingC.Location = New System.Drawing.Point(1, 0)
        Me.fraSingleSymBendingC.Name = "fraSingleSymBendingC"
        Me.fraSingleSymBendingC.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSingleSymBendingC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSingleSymBendingC.Size = New System.Drawing.Size(196, 34)
        Me.fraSingleSymBendingC.TabIndex = 173
        Me.fraSingleSymBendingC.TabStop = False
        Me.fraSingleSymBendingC.Text = "Compression flange in bending"
        Me.ToolTip1.SetToolTip(Me.fraSingleSymBendingC, "Select the flange that is in bending compression.")
        Me.fraSingleSymBendingC.Visible = False
        '
        'optBendingFlange_1
        '
        Me.optBendingFlange_1.BackColor = System.Drawing.SystemColors.Control
        Me.optBendingFlange_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optBendingFlange_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBendingFlange_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBendingFlange_1.Location = New System.Drawing.Point(114, 15)
        Me.optBendingFlange_1.Name = "optBendingFlange_1"
        Me.optBendingFlange_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBendingFlange_1.Size = New System.Drawing.Size(64, 16)
        Me.optBendingFlange_1.TabIndex = 175
        Me.optBendingFlange_1.TabStop = True
        Me.optBendingFlange_1.Text = "Bottom"
        Me.optBendingFlange_1.UseVisualStyleBackColor = False
        '
        'optBendingFlange_0
        '
        Me.optBendingFlange_0.BackColor = System.Drawing.SystemColors.Control
        Me.optBendingFlange_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optBendingFlange_0.Checked = True
        Me.optBendingFlange_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBendingFlange_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBendingFlange_0.Location = New System.Drawing.Point(18, 15)
        Me.optBendingFlange_0.Name = "optBendingFlange_0"
        Me.optBendingFlange_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBendingFlange_0.Size = New System.Drawing.Size(52, 17)
        Me.optBendingFlange_0.TabIndex = 174
        Me.optBendingFlange_0.TabStop = True
        Me.optBendingFlange_0.Text = "Top"
        Me.optBendingFlange_0.UseVisualStyleBackColor = False
        '
        'txt_Fy
        '
        Me.txt_Fy.AcceptsReturn = True
        Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Fy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Fy.Location = New System.Drawing.Point(137, 119)
        Me.txt_Fy.MaxLength = 0
        Me.txt_Fy.Name = "txt_Fy"
        Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Fy.Size = New System.Drawing.Size(66, 20)
        Me.txt_Fy.TabIndex = 17
        Me.txt_Fy.Text = " "
        Me.ToolTip1.SetToolTip(Me.txt_Fy, " To use a specific value of Fy, click on the input box then enter Fy """)
        '
        'txtInput_4
        '
        Me.txtInput_4.AcceptsReturn = True
        Me.txtInput_4.BackColor = System.Drawing.Color.White
        Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_4.Location = New System.Drawing.Point(139, 264)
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
        Me.txtInput_5.Location = New System.Drawing.Point(139, 287)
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
        Me.lblStressRatio2.Location = New System.Drawing.Point(146, 273)
        Me.lblStressRatio2.Name = "lblStressRatio2"
        Me.lblStressRatio2.Size = New System.Drawing.Size(12, 12)
        Me.lblStressRatio2.TabIndex = 227
        Me.ToolTip1.SetToolTip(Me.lblStressRatio2, "A warning check on the ratio f/Fy.")
        '
        'lblStressRatio3
        '
        Me.lblStressRatio3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblStressRatio3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStressRatio3.Location = New System.Drawing.Point(146, 288)
        Me.lblStressRatio3.Name = "lblStressRatio3"
        Me.lblStressRatio3.Size = New System.Drawing.Size(12, 12)
        Me.lblStressRatio3.TabIndex = 228
        Me.ToolTip1.SetToolTip(Me.lblStressRatio3, "A warning check on the ratio f/Fy.")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuFactors, Me.mnuprintM, Me.mnu_calc, Me.mnuWebCrippling, Me.mnuAngleSection, Me.mnuTeeSection, Me.mnuAPIjoints, Me.mnuConvert, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(829, 24)
        Me.MainMenu1.TabIndex = 68
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripMenuItem1, Me.mnufileExit, Me.ToolStripMenuItem2, Me.mnuMRU})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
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
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(157, 6)
        '
        'mnufileExit
        '
        Me.mnufileExit.Name = "mnufileExit"
        Me.mnufileExit.Size = New System.Drawing.Size(160, 22)
        Me.mnufileExit.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(157, 6)
        '
        'mnuMRU
        '
        Me.mnuMRU.Name = "mnuMRU"
        Me.mnuMRU.Size = New System.Drawing.Size(160, 22)
        Me.mnuMRU.Text = "Previous files..."
        '
        'mnuFactors
        '
        Me.mnuFactors.Name = "mnuFactors"
        Me.mnuFactors.Size = New System.Drawing.Size(55, 20)
        Me.mnuFactors.Text = "Set Phi"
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
        'mnuWebCrippling
        '
        Me.mnuWebCrippling.Name = "mnuWebCrippling"
        Me.mnuWebCrippling.Size = New System.Drawing.Size(104, 20)
        Me.mnuWebCrippling.Text = "Web loads (J10.)"
        '
        'mnuAngleSection
        '
        Me.mnuAngleSection.Name = "mnuAngleSection"
        Me.mnuAngleSection.Size = New System.Drawing.Size(94, 20)
        Me.mnuAngleSection.Text = "Angle section "
        '
        'mnuTeeSection
        '
        Me.mnuTeeSection.Name = "mnuTeeSection"
        Me.mnuTeeSection.Size = New System.Drawing.Size(79, 20)
        Me.mnuTeeSection.Text = "Tee section"
        '
        'mnuAPIjoints
        '
        Me.mnuAPIjoints.Name = "mnuAPIjoints"
        Me.mnuAPIjoints.Size = New System.Drawing.Size(69, 20)
        Me.mnuAPIjoints.Text = "API joints"
        '
        'mnuConvert
        '
        Me.mnuConvert.Name = "mnuConvert"
        Me.mnuConvert.Size = New System.Drawing.Size(90, 20)
        Me.mnuConvert.Text = "Convert units"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2, Me.mnuHelpAbout})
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
        '_mnuHelp_2
        '
        Me._mnuHelp_2.Name = "_mnuHelp_2"
        Me._mnuHelp_2.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.lbl_add_data_8)
        Me.Frame5.Controls.Add(Me.lblStressRatio3)
        Me.Frame5.Controls.Add(Me.lblStressRatio2)
        Me.Frame5.Controls.Add(Me.lblStressRatio1)
        Me.Frame5.Controls.Add(Me.lblYieldRatioMin)
        Me.Frame5.Controls.Add(Me.lblYieldRatioMax)
        Me.Frame5.Controls.Add(Me.lblPhiOmega_4)
        Me.Frame5.Controls.Add(Me.lblPhiOmega_3)
        Me.Frame5.Controls.Add(Me.lblPhiOmega_2)
        Me.Frame5.Controls.Add(Me.lblPhiOmega_1)
        Me.Frame5.Controls.Add(Me.lblPhiOmega_0)
        Me.Frame5.Controls.Add(Me.lblMemberStresses_5)
        Me.Frame5.Controls.Add(Me.lblGeneral_24)
        Me.Frame5.Controls.Add(Me.lblGeneral_25)
        Me.Frame5.Controls.Add(Me.lblGeneral_26)
        Me.Frame5.Controls.Add(Me.lblGeneral_27)
        Me.Frame5.Controls.Add(Me.lblGeneral_28)
        Me.Frame5.Controls.Add(Me.lblGeneral_29)
        Me.Frame5.Controls.Add(Me.lbl_Mx)
        Me.Frame5.Controls.Add(Me.lbl_Pt_dat)
        Me.Frame5.Controls.Add(Me.lbl_Pt)
        Me.Frame5.Controls.Add(Me.lbl_Pv_dat)
        Me.Frame5.Controls.Add(Me.lbl_My_dat)
        Me.Frame5.Controls.Add(Me.lbl_Mx_dat)
        Me.Frame5.Controls.Add(Me.lbl_Py_dat)
        Me.Frame5.Controls.Add(Me.lbl_Px_dat)
        Me.Frame5.Controls.Add(Me.lbl_Pv)
        Me.Frame5.Controls.Add(Me.lbl_My)
        Me.Frame5.Controls.Add(Me.lbl_Py)
        Me.Frame5.Controls.Add(Me.lbl_Px)
        Me.Frame5.Controls.Add(Me.lbl_axial_SL)
        Me.Frame5.Controls.Add(Me.lblCapacities)
        Me.Frame5.Controls.Add(Me.lblGen_22)
        Me.Frame5.Controls.Add(Me.lbl_add_data_1)
        Me.Frame5.Controls.Add(Me.lbl_add_data_2)
        Me.Frame5.Controls.Add(Me.lbl_add_data_3)
        Me.Frame5.Controls.Add(Me.lbl_add_data_4)
        Me.Frame5.Controls.Add(Me.lbl_add_data_5)
        Me.Frame5.Controls.Add(Me.lbl_add_data_6)
        Me.Frame5.Controls.Add(Me.lbl_add_data_7)
        Me.Frame5.Controls.Add(Me.lblYieldRatioShear)
        Me.Frame5.Controls.Add(Me.lblMemberStresses_0)
        Me.Frame5.Controls.Add(Me.lblMemberStresses_1)
        Me.Frame5.Controls.Add(Me.lblMemberStresses_2)
        Me.Frame5.Controls.Add(Me.lblMemberStresses_3)
        Me.Frame5.Controls.Add(Me.lblMemberStresses_4)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(645, 27)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(178, 560)
        Me.Frame5.TabIndex = 67
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Additional results"
        '
        'lbl_add_data_8
        '
        Me.lbl_add_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_8.Location = New System.Drawing.Point(8, 143)
        Me.lbl_add_data_8.Name = "lbl_add_data_8"
        Me.lbl_add_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_8.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_8.TabIndex = 229
        Me.lbl_add_data_8.Text = "Additional data"
        '
        'lblStressRatio1
        '
        Me.lblStressRatio1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblStressRatio1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStressRatio1.Location = New System.Drawing.Point(146, 258)
        Me.lblStressRatio1.Name = "lblStressRatio1"
        Me.lblStressRatio1.Size = New System.Drawing.Size(12, 12)
        Me.lblStressRatio1.TabIndex = 226
        '
        'lblYieldRatioMin
        '
        Me.lblYieldRatioMin.BackColor = System.Drawing.SystemColors.Control
        Me.lblYieldRatioMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYieldRatioMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYieldRatioMin.Location = New System.Drawing.Point(8, 272)
        Me.lblYieldRatioMin.Name = "lblYieldRatioMin"
        Me.lblYieldRatioMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYieldRatioMin.Size = New System.Drawing.Size(134, 13)
        Me.lblYieldRatioMin.TabIndex = 225
        Me.lblYieldRatioMin.Text = " "
        '
        'lblYieldRatioMax
        '
        Me.lblYieldRatioMax.BackColor = System.Drawing.SystemColors.Control
        Me.lblYieldRatioMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYieldRatioMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYieldRatioMax.Location = New System.Drawing.Point(8, 257)
        Me.lblYieldRatioMax.Name = "lblYieldRatioMax"
        Me.lblYieldRatioMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYieldRatioMax.Size = New System.Drawing.Size(132, 13)
        Me.lblYieldRatioMax.TabIndex = 224
        Me.lblYieldRatioMax.Text = " "
        '
        'lblPhiOmega_4
        '
        Me.lblPhiOmega_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblPhiOmega_4.Location = New System.Drawing.Point(82, 386)
        Me.lblPhiOmega_4.Name = "lblPhiOmega_4"
        Me.lblPhiOmega_4.Size = New System.Drawing.Size(59, 14)
        Me.lblPhiOmega_4.TabIndex = 223
        '
        'lblPhiOmega_3
        '
        Me.lblPhiOmega_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblPhiOmega_3.Location = New System.Drawing.Point(8, 386)
        Me.lblPhiOmega_3.Name = "lblPhiOmega_3"
        Me.lblPhiOmega_3.Size = New System.Drawing.Size(59, 14)
        Me.lblPhiOmega_3.TabIndex = 222
        '
        'lblPhiOmega_2
        '
        Me.lblPhiOmega_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblPhiOmega_2.Location = New System.Drawing.Point(83, 369)
        Me.lblPhiOmega_2.Name = "lblPhiOmega_2"
        Me.lblPhiOmega_2.Size = New System.Drawing.Size(58, 14)
        Me.lblPhiOmega_2.TabIndex = 221
        '
        'lblPhiOmega_1
        '
        Me.lblPhiOmega_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblPhiOmega_1.Location = New System.Drawing.Point(8, 369)
        Me.lblPhiOmega_1.Name = "lblPhiOmega_1"
        Me.lblPhiOmega_1.Size = New System.Drawing.Size(58, 14)
        Me.lblPhiOmega_1.TabIndex = 220
        '
        'lblPhiOmega_0
        '
        Me.lblPhiOmega_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblPhiOmega_0.Location = New System.Drawing.Point(8, 352)
        Me.lblPhiOmega_0.Name = "lblPhiOmega_0"
        Me.lblPhiOmega_0.Size = New System.Drawing.Size(119, 14)
        Me.lblPhiOmega_0.TabIndex = 219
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
        Me.lblMemberStresses_5.TabIndex = 218
        Me.lblMemberStresses_5.Text = " "
        '
        'lblGeneral_24
        '
        Me.lblGeneral_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_24.Location = New System.Drawing.Point(124, 436)
        Me.lblGeneral_24.Name = "lblGeneral_24"
        Me.lblGeneral_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_24.Size = New System.Drawing.Size(28, 16)
        Me.lblGeneral_24.TabIndex = 217
        Me.lblGeneral_24.Text = "kN"
        '
        'lblGeneral_25
        '
        Me.lblGeneral_25.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_25.Location = New System.Drawing.Point(124, 454)
        Me.lblGeneral_25.Name = "lblGeneral_25"
        Me.lblGeneral_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_25.Size = New System.Drawing.Size(28, 16)
        Me.lblGeneral_25.TabIndex = 216
        Me.lblGeneral_25.Text = "kN"
        '
        'lblGeneral_26
        '
        Me.lblGeneral_26.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_26.Location = New System.Drawing.Point(124, 472)
        Me.lblGeneral_26.Name = "lblGeneral_26"
        Me.lblGeneral_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_26.Size = New System.Drawing.Size(28, 16)
        Me.lblGeneral_26.TabIndex = 215
        Me.lblGeneral_26.Text = "kN"
        '
        'lblGeneral_27
        '
        Me.lblGeneral_27.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_27.Location = New System.Drawing.Point(124, 496)
        Me.lblGeneral_27.Name = "lblGeneral_27"
        Me.lblGeneral_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_27.Size = New System.Drawing.Size(34, 16)
        Me.lblGeneral_27.TabIndex = 214
        Me.lblGeneral_27.Text = "kN-m"
        '
        'lblGeneral_28
        '
        Me.lblGeneral_28.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_28.Location = New System.Drawing.Point(124, 514)
        Me.lblGeneral_28.Name = "lblGeneral_28"
        Me.lblGeneral_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_28.Size = New System.Drawing.Size(34, 16)
        Me.lblGeneral_28.TabIndex = 213
        Me.lblGeneral_28.Text = "kN-m"
        '
        'lblGeneral_29
        '
        Me.lblGeneral_29.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_29.Location = New System.Drawing.Point(124, 535)
        Me.lblGeneral_29.Name = "lblGeneral_29"
        Me.lblGeneral_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_29.Size = New System.Drawing.Size(28, 16)
        Me.lblGeneral_29.TabIndex = 212
        Me.lblGeneral_29.Text = "kN"
        '
        'lbl_Mx
        '
        Me.lbl_Mx.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Mx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Mx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Mx.Location = New System.Drawing.Point(7, 496)
        Me.lbl_Mx.Name = "lbl_Mx"
        Me.lbl_Mx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Mx.Size = New System.Drawing.Size(43, 19)
        Me.lbl_Mx.TabIndex = 211
        Me.lbl_Mx.Text = "Mx"
        '
        'lbl_Pt_dat
        '
        Me.lbl_Pt_dat.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pt_dat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Pt_dat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Pt_dat.Location = New System.Drawing.Point(55, 472)
        Me.lbl_Pt_dat.Name = "lbl_Pt_dat"
        Me.lbl_Pt_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pt_dat.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Pt_dat.TabIndex = 210
        Me.lbl_Pt_dat.Text = " "
        Me.lbl_Pt_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Pt
        '
        Me.lbl_Pt.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Pt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Pt.Location = New System.Drawing.Point(7, 472)
        Me.lbl_Pt.Name = "lbl_Pt"
        Me.lbl_Pt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pt.Size = New System.Drawing.Size(43, 19)
        Me.lbl_Pt.TabIndex = 209
        Me.lbl_Pt.Text = "Pten."
        '
        'lbl_Pv_dat
        '
        Me.lbl_Pv_dat.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pv_dat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Pv_dat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Pv_dat.Location = New System.Drawing.Point(55, 535)
        Me.lbl_Pv_dat.Name = "lbl_Pv_dat"
        Me.lbl_Pv_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pv_dat.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Pv_dat.TabIndex = 208
        Me.lbl_Pv_dat.Text = " "
        Me.lbl_Pv_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_My_dat
        '
        Me.lbl_My_dat.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_My_dat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_My_dat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_My_dat.Location = New System.Drawing.Point(55, 514)
        Me.lbl_My_dat.Name = "lbl_My_dat"
        Me.lbl_My_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_My_dat.Size = New System.Drawing.Size(64, 16)
        Me.lbl_My_dat.TabIndex = 207
        Me.lbl_My_dat.Text = " "
        Me.lbl_My_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Mx_dat
        '
        Me.lbl_Mx_dat.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Mx_dat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Mx_dat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Mx_dat.Location = New System.Drawing.Point(55, 496)
        Me.lbl_Mx_dat.Name = "lbl_Mx_dat"
        Me.lbl_Mx_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Mx_dat.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Mx_dat.TabIndex = 206
        Me.lbl_Mx_dat.Text = " "
        Me.lbl_Mx_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Py_dat
        '
        Me.lbl_Py_dat.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Py_dat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Py_dat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Py_dat.Location = New System.Drawing.Point(55, 454)
        Me.lbl_Py_dat.Name = "lbl_Py_dat"
        Me.lbl_Py_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Py_dat.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Py_dat.TabIndex = 205
        Me.lbl_Py_dat.Text = " "
        Me.lbl_Py_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Px_dat
        '
        Me.lbl_Px_dat.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Px_dat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Px_dat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Px_dat.Location = New System.Drawing.Point(55, 436)
        Me.lbl_Px_dat.Name = "lbl_Px_dat"
        Me.lbl_Px_dat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Px_dat.Size = New System.Drawing.Size(64, 16)
        Me.lbl_Px_dat.TabIndex = 204
        Me.lbl_Px_dat.Text = " "
        Me.lbl_Px_dat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Pv
        '
        Me.lbl_Pv.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Pv.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Pv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Pv.Location = New System.Drawing.Point(7, 535)
        Me.lbl_Pv.Name = "lbl_Pv"
        Me.lbl_Pv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Pv.Size = New System.Drawing.Size(43, 19)
        Me.lbl_Pv.TabIndex = 203
        Me.lbl_Pv.Text = "Pv (y)"
        '
        'lbl_My
        '
        Me.lbl_My.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_My.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_My.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_My.Location = New System.Drawing.Point(7, 514)
        Me.lbl_My.Name = "lbl_My"
        Me.lbl_My.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_My.Size = New System.Drawing.Size(43, 19)
        Me.lbl_My.TabIndex = 202
        Me.lbl_My.Text = "Mb(y) "
        '
        'lbl_Py
        '
        Me.lbl_Py.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Py.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Py.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Py.Location = New System.Drawing.Point(7, 454)
        Me.lbl_Py.Name = "lbl_Py"
        Me.lbl_Py.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Py.Size = New System.Drawing.Size(58, 16)
        Me.lbl_Py.TabIndex = 201
        Me.lbl_Py.Text = "Pc(y)"
        '
        'lbl_Px
        '
        Me.lbl_Px.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Px.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Px.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Px.Location = New System.Drawing.Point(7, 436)
        Me.lbl_Px.Name = "lbl_Px"
        Me.lbl_Px.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Px.Size = New System.Drawing.Size(58, 16)
        Me.lbl_Px.TabIndex = 200
        Me.lbl_Px.Text = "Pc(x)  "
        '
        'lbl_axial_SL
        '
        Me.lbl_axial_SL.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_axial_SL.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_axial_SL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_axial_SL.Location = New System.Drawing.Point(8, 309)
        Me.lbl_axial_SL.Name = "lbl_axial_SL"
        Me.lbl_axial_SL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_axial_SL.Size = New System.Drawing.Size(139, 40)
        Me.lbl_axial_SL.TabIndex = 199
        Me.lbl_axial_SL.Text = " "
        '
        'lblCapacities
        '
        Me.lblCapacities.BackColor = System.Drawing.SystemColors.Control
        Me.lblCapacities.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCapacities.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCapacities.Location = New System.Drawing.Point(7, 406)
        Me.lblCapacities.Name = "lblCapacities"
        Me.lblCapacities.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCapacities.Size = New System.Drawing.Size(113, 17)
        Me.lblCapacities.TabIndex = 198
        Me.lblCapacities.Text = "Member safe loads"
        '
        'lblGen_22
        '
        Me.lblGen_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_22.Location = New System.Drawing.Point(7, 422)
        Me.lblGen_22.Name = "lblGen_22"
        Me.lblGen_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_22.Size = New System.Drawing.Size(136, 17)
        Me.lblGen_22.TabIndex = 197
        Me.lblGen_22.Text = "( Taken individually )"
        '
        'lbl_add_data_1
        '
        Me.lbl_add_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_1.Location = New System.Drawing.Point(8, 17)
        Me.lbl_add_data_1.Name = "lbl_add_data_1"
        Me.lbl_add_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_1.Size = New System.Drawing.Size(129, 14)
        Me.lbl_add_data_1.TabIndex = 196
        Me.lbl_add_data_1.Text = "Additional data"
        '
        'lbl_add_data_2
        '
        Me.lbl_add_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_2.Location = New System.Drawing.Point(8, 35)
        Me.lbl_add_data_2.Name = "lbl_add_data_2"
        Me.lbl_add_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_2.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_2.TabIndex = 195
        Me.lbl_add_data_2.Text = "Additional data"
        '
        'lbl_add_data_3
        '
        Me.lbl_add_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_3.Location = New System.Drawing.Point(8, 53)
        Me.lbl_add_data_3.Name = "lbl_add_data_3"
        Me.lbl_add_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_3.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_3.TabIndex = 194
        Me.lbl_add_data_3.Text = "Additional data"
        '
        'lbl_add_data_4
        '
        Me.lbl_add_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_4.Location = New System.Drawing.Point(8, 71)
        Me.lbl_add_data_4.Name = "lbl_add_data_4"
        Me.lbl_add_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_4.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_4.TabIndex = 193
        Me.lbl_add_data_4.Text = "Additional data"
        '
        'lbl_add_data_5
        '
        Me.lbl_add_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_5.Location = New System.Drawing.Point(8, 89)
        Me.lbl_add_data_5.Name = "lbl_add_data_5"
        Me.lbl_add_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_5.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_5.TabIndex = 192
        Me.lbl_add_data_5.Text = "Additional data"
        '
        'lbl_add_data_6
        '
        Me.lbl_add_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_6.Location = New System.Drawing.Point(8, 107)
        Me.lbl_add_data_6.Name = "lbl_add_data_6"
        Me.lbl_add_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_6.Size = New System.Drawing.Size(165, 17)
        Me.lbl_add_data_6.TabIndex = 191
        Me.lbl_add_data_6.Text = "Additional data"
        '
        'lbl_add_data_7
        '
        Me.lbl_add_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_7.Location = New System.Drawing.Point(8, 125)
        Me.lbl_add_data_7.Name = "lbl_add_data_7"
        Me.lbl_add_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_7.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_7.TabIndex = 190
        Me.lbl_add_data_7.Text = "Additional data"
        '
        'lblYieldRatioShear
        '
        Me.lblYieldRatioShear.BackColor = System.Drawing.SystemColors.Control
        Me.lblYieldRatioShear.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYieldRatioShear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblYieldRatioShear.Location = New System.Drawing.Point(8, 287)
        Me.lblYieldRatioShear.Name = "lblYieldRatioShear"
        Me.lblYieldRatioShear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYieldRatioShear.Size = New System.Drawing.Size(129, 13)
        Me.lblYieldRatioShear.TabIndex = 189
        Me.lblYieldRatioShear.Text = "Additional data"
        '
        'lblMemberStresses_0
        '
        Me.lblMemberStresses_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemberStresses_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemberStresses_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemberStresses_0.Location = New System.Drawing.Point(8, 164)
        Me.lblMemberStresses_0.Name = "lblMemberStresses_0"
        Me.lblMemberStresses_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemberStresses_0.Size = New System.Drawing.Size(133, 16)
        Me.lblMemberStresses_0.TabIndex = 188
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
        Me.lblMemberStresses_1.TabIndex = 187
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
        Me.lblMemberStresses_2.TabIndex = 186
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
        Me.lblMemberStresses_3.TabIndex = 185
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
        Me.lblMemberStresses_4.TabIndex = 184
        Me.lblMemberStresses_4.Text = " "
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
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
        Me.Frame4.Controls.Add(Me.fraMessages)
        Me.Frame4.Controls.Add(Me.cmdMoreData)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(423, 27)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(225, 560)
        Me.Frame4.TabIndex = 64
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Code check results "
        '
        'lbl_res_4
        '
        Me.lbl_res_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_4.Location = New System.Drawing.Point(117, 82)
        Me.lbl_res_4.Name = "lbl_res_4"
        Me.lbl_res_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_4.Size = New System.Drawing.Size(43, 19)
        Me.lbl_res_4.TabIndex = 253
        Me.lbl_res_4.Text = "Fb(y-y)"
        '
        'lbl_res_5
        '
        Me.lbl_res_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_5.Location = New System.Drawing.Point(159, 82)
        Me.lbl_res_5.Name = "lbl_res_5"
        Me.lbl_res_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_5.Size = New System.Drawing.Size(49, 19)
        Me.lbl_res_5.TabIndex = 252
        Me.lbl_res_5.Text = "Label50"
        '
        'lbl_res_7
        '
        Me.lbl_res_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_7.Location = New System.Drawing.Point(6, 118)
        Me.lbl_res_7.Name = "lbl_res_7"
        Me.lbl_res_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_7.Size = New System.Drawing.Size(43, 16)
        Me.lbl_res_7.TabIndex = 251
        Me.lbl_res_7.Text = "Facx"
        '
        'lbl_res_8
        '
        Me.lbl_res_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_8.Location = New System.Drawing.Point(48, 118)
        Me.lbl_res_8.Name = "lbl_res_8"
        Me.lbl_res_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_8.Size = New System.Drawing.Size(55, 16)
        Me.lbl_res_8.TabIndex = 250
        Me.lbl_res_8.Text = "Label52"
        '
        'lbl_res_9
        '
        Me.lbl_res_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_9.Location = New System.Drawing.Point(117, 118)
        Me.lbl_res_9.Name = "lbl_res_9"
        Me.lbl_res_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_9.Size = New System.Drawing.Size(43, 16)
        Me.lbl_res_9.TabIndex = 249
        Me.lbl_res_9.Text = "Facy"
        '
        'lbl_res_10
        '
        Me.lbl_res_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_10.Location = New System.Drawing.Point(159, 118)
        Me.lbl_res_10.Name = "lbl_res_10"
        Me.lbl_res_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_10.Size = New System.Drawing.Size(58, 16)
        Me.lbl_res_10.TabIndex = 248
        Me.lbl_res_10.Text = "Label54"
        '
        'lbl_res_1
        '
        Me.lbl_res_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_1.Location = New System.Drawing.Point(6, 67)
        Me.lbl_res_1.Name = "lbl_res_1"
        Me.lbl_res_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_1.Size = New System.Drawing.Size(202, 16)
        Me.lbl_res_1.TabIndex = 247
        Me.lbl_res_1.Text = "Bending  capacity stresses      (MPa)"
        '
        'lbl_res_2
        '
        Me.lbl_res_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_2.Location = New System.Drawing.Point(6, 82)
        Me.lbl_res_2.Name = "lbl_res_2"
        Me.lbl_res_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_2.Size = New System.Drawing.Size(43, 19)
        Me.lbl_res_2.TabIndex = 246
        Me.lbl_res_2.Text = "Fb(x-x) "
        '
        'lbl_res_3
        '
        Me.lbl_res_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_3.Location = New System.Drawing.Point(48, 82)
        Me.lbl_res_3.Name = "lbl_res_3"
        Me.lbl_res_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_3.Size = New System.Drawing.Size(52, 19)
        Me.lbl_res_3.TabIndex = 245
        Me.lbl_res_3.Text = "Label60"
        '
        'lbl_res_6
        '
        Me.lbl_res_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_6.Location = New System.Drawing.Point(6, 103)
        Me.lbl_res_6.Name = "lbl_res_6"
        Me.lbl_res_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_6.Size = New System.Drawing.Size(169, 16)
        Me.lbl_res_6.TabIndex = 244
        Me.lbl_res_6.Text = "Axial capacities  (MPa,  kN)"
        '
        'lbl_res_11
        '
        Me.lbl_res_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_11.Location = New System.Drawing.Point(6, 133)
        Me.lbl_res_11.Name = "lbl_res_11"
        Me.lbl_res_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_11.Size = New System.Drawing.Size(43, 19)
        Me.lbl_res_11.TabIndex = 243
        Me.lbl_res_11.Text = "phi Pnx"
        '
        'lbl_res_13
        '
        Me.lbl_res_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_13.Location = New System.Drawing.Point(117, 133)
        Me.lbl_res_13.Name = "lbl_res_13"
        Me.lbl_res_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_13.Size = New System.Drawing.Size(43, 19)
        Me.lbl_res_13.TabIndex = 242
        Me.lbl_res_13.Text = "phi Pny"
        '
        'lbl_res_12
        '
        Me.lbl_res_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_12.Location = New System.Drawing.Point(48, 133)
        Me.lbl_res_12.Name = "lbl_res_12"
        Me.lbl_res_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_12.Size = New System.Drawing.Size(55, 19)
        Me.lbl_res_12.TabIndex = 241
        Me.lbl_res_12.Text = "Label2"
        '
        'lbl_res_14
        '
        Me.lbl_res_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_14.Location = New System.Drawing.Point(159, 133)
        Me.lbl_res_14.Name = "lbl_res_14"
        Me.lbl_res_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_14.Size = New System.Drawing.Size(58, 19)
        Me.lbl_res_14.TabIndex = 240
        Me.lbl_res_14.Text = "Label2"
        '
        'lblShear_3
        '
        Me.lblShear_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_3.Location = New System.Drawing.Point(141, 37)
        Me.lblShear_3.Name = "lblShear_3"
        Me.lblShear_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_3.Size = New System.Drawing.Size(49, 17)
        Me.lblShear_3.TabIndex = 239
        Me.lblShear_3.Text = "fv / Fv ="
        '
        'lblShear_0
        '
        Me.lblShear_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_0.Location = New System.Drawing.Point(6, 19)
        Me.lblShear_0.Name = "lblShear_0"
        Me.lblShear_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_0.Size = New System.Drawing.Size(166, 19)
        Me.lblShear_0.TabIndex = 238
        Me.lblShear_0.Text = "Shear.       Fv ="
        '
        'lblShear_1
        '
        Me.lblShear_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_1.Location = New System.Drawing.Point(174, 19)
        Me.lblShear_1.Name = "lblShear_1"
        Me.lblShear_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_1.Size = New System.Drawing.Size(46, 19)
        Me.lblShear_1.TabIndex = 237
        Me.lblShear_1.Text = " "
        '
        'lblShear_2
        '
        Me.lblShear_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_2.Location = New System.Drawing.Point(6, 37)
        Me.lblShear_2.Name = "lblShear_2"
        Me.lblShear_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_2.Size = New System.Drawing.Size(127, 19)
        Me.lblShear_2.TabIndex = 236
        Me.lblShear_2.Text = " "
        '
        'lblCodeCheck_20
        '
        Me.lblCodeCheck_20.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_20.Location = New System.Drawing.Point(12, 307)
        Me.lblCodeCheck_20.Name = "lblCodeCheck_20"
        Me.lblCodeCheck_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_20.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_20.TabIndex = 235
        Me.lblCodeCheck_20.Text = "20"
        '
        'lblCodeCheck_21
        '
        Me.lblCodeCheck_21.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_21.Location = New System.Drawing.Point(15, 325)
        Me.lblCodeCheck_21.Name = "lblCodeCheck_21"
        Me.lblCodeCheck_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_21.Size = New System.Drawing.Size(43, 16)
        Me.lblCodeCheck_21.TabIndex = 234
        Me.lblCodeCheck_21.Text = "21"
        Me.lblCodeCheck_21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCodeCheck_22
        '
        Me.lblCodeCheck_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_22.Location = New System.Drawing.Point(69, 325)
        Me.lblCodeCheck_22.Name = "lblCodeCheck_22"
        Me.lblCodeCheck_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_22.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_22.TabIndex = 233
        Me.lblCodeCheck_22.Text = "22"
        '
        'lblCodeCheck_23
        '
        Me.lblCodeCheck_23.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_23.Location = New System.Drawing.Point(117, 325)
        Me.lblCodeCheck_23.Name = "lblCodeCheck_23"
        Me.lblCodeCheck_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_23.Size = New System.Drawing.Size(31, 16)
        Me.lblCodeCheck_23.TabIndex = 232
        Me.lblCodeCheck_23.Text = "23"
        '
        'lblCodeCheck_24
        '
        Me.lblCodeCheck_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_24.Location = New System.Drawing.Point(165, 325)
        Me.lblCodeCheck_24.Name = "lblCodeCheck_24"
        Me.lblCodeCheck_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_24.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_24.TabIndex = 231
        Me.lblCodeCheck_24.Text = "24"
        '
        'lblPass_Fail_5
        '
        Me.lblPass_Fail_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_5.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_5.Location = New System.Drawing.Point(204, 325)
        Me.lblPass_Fail_5.Name = "lblPass_Fail_5"
        Me.lblPass_Fail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_5.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_5.TabIndex = 230
        Me.lblPass_Fail_5.Text = "5"
        Me.lblPass_Fail_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCodeCheck_4
        '
        Me.lblCodeCheck_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_4.Location = New System.Drawing.Point(165, 169)
        Me.lblCodeCheck_4.Name = "lblCodeCheck_4"
        Me.lblCodeCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_4.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_4.TabIndex = 229
        Me.lblCodeCheck_4.Text = "4"
        '
        'lblCodeCheck_3
        '
        Me.lblCodeCheck_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_3.Location = New System.Drawing.Point(123, 169)
        Me.lblCodeCheck_3.Name = "lblCodeCheck_3"
        Me.lblCodeCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_3.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_3.TabIndex = 228
        Me.lblCodeCheck_3.Text = "3"
        '
        'lblCodeCheck_2
        '
        Me.lblCodeCheck_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_2.Location = New System.Drawing.Point(75, 169)
        Me.lblCodeCheck_2.Name = "lblCodeCheck_2"
        Me.lblCodeCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_2.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_2.TabIndex = 227
        Me.lblCodeCheck_2.Text = "2"
        '
        'lblCodeCheck_1
        '
        Me.lblCodeCheck_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_1.Location = New System.Drawing.Point(15, 169)
        Me.lblCodeCheck_1.Name = "lblCodeCheck_1"
        Me.lblCodeCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_1.Size = New System.Drawing.Size(52, 16)
        Me.lblCodeCheck_1.TabIndex = 226
        Me.lblCodeCheck_1.Text = "1"
        '
        'lblCodeCheck_0
        '
        Me.lblCodeCheck_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_0.Location = New System.Drawing.Point(9, 151)
        Me.lblCodeCheck_0.Name = "lblCodeCheck_0"
        Me.lblCodeCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_0.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_0.TabIndex = 225
        Me.lblCodeCheck_0.Text = "0"
        '
        'lblPass_Fail_4
        '
        Me.lblPass_Fail_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_4.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_4.Location = New System.Drawing.Point(204, 286)
        Me.lblPass_Fail_4.Name = "lblPass_Fail_4"
        Me.lblPass_Fail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_4.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_4.TabIndex = 224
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
        Me.lblPass_Fail_3.Location = New System.Drawing.Point(204, 247)
        Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
        Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_3.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_3.TabIndex = 223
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
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(204, 169)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_1.TabIndex = 222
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
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(204, 208)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_2.TabIndex = 221
        Me.lblPass_Fail_2.Text = "2"
        Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCodeCheck_9
        '
        Me.lblCodeCheck_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_9.Location = New System.Drawing.Point(165, 208)
        Me.lblCodeCheck_9.Name = "lblCodeCheck_9"
        Me.lblCodeCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_9.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_9.TabIndex = 220
        Me.lblCodeCheck_9.Text = "9"
        '
        'lblCodeCheck_8
        '
        Me.lblCodeCheck_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_8.Location = New System.Drawing.Point(123, 208)
        Me.lblCodeCheck_8.Name = "lblCodeCheck_8"
        Me.lblCodeCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_8.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_8.TabIndex = 219
        Me.lblCodeCheck_8.Text = "8"
        '
        'lblCodeCheck_7
        '
        Me.lblCodeCheck_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_7.Location = New System.Drawing.Point(75, 208)
        Me.lblCodeCheck_7.Name = "lblCodeCheck_7"
        Me.lblCodeCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_7.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_7.TabIndex = 218
        Me.lblCodeCheck_7.Text = "7"
        '
        'lblCodeCheck_6
        '
        Me.lblCodeCheck_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_6.Location = New System.Drawing.Point(15, 208)
        Me.lblCodeCheck_6.Name = "lblCodeCheck_6"
        Me.lblCodeCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_6.Size = New System.Drawing.Size(55, 16)
        Me.lblCodeCheck_6.TabIndex = 217
        Me.lblCodeCheck_6.Text = "6"
        '
        'lblCodeCheck_5
        '
        Me.lblCodeCheck_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_5.Location = New System.Drawing.Point(9, 190)
        Me.lblCodeCheck_5.Name = "lblCodeCheck_5"
        Me.lblCodeCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_5.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_5.TabIndex = 216
        Me.lblCodeCheck_5.Text = "5"
        '
        'lblCodeCheck_14
        '
        Me.lblCodeCheck_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_14.Location = New System.Drawing.Point(165, 247)
        Me.lblCodeCheck_14.Name = "lblCodeCheck_14"
        Me.lblCodeCheck_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_14.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_14.TabIndex = 215
        Me.lblCodeCheck_14.Text = "14"
        '
        'lblCodeCheck_13
        '
        Me.lblCodeCheck_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_13.Location = New System.Drawing.Point(123, 247)
        Me.lblCodeCheck_13.Name = "lblCodeCheck_13"
        Me.lblCodeCheck_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_13.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_13.TabIndex = 214
        Me.lblCodeCheck_13.Text = "13"
        '
        'lblCodeCheck_12
        '
        Me.lblCodeCheck_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_12.Location = New System.Drawing.Point(75, 247)
        Me.lblCodeCheck_12.Name = "lblCodeCheck_12"
        Me.lblCodeCheck_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_12.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_12.TabIndex = 213
        Me.lblCodeCheck_12.Text = "12"
        '
        'lblCodeCheck_11
        '
        Me.lblCodeCheck_11.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_11.Location = New System.Drawing.Point(15, 247)
        Me.lblCodeCheck_11.Name = "lblCodeCheck_11"
        Me.lblCodeCheck_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_11.Size = New System.Drawing.Size(58, 16)
        Me.lblCodeCheck_11.TabIndex = 212
        Me.lblCodeCheck_11.Text = "11"
        '
        'lblCodeCheck_10
        '
        Me.lblCodeCheck_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_10.Location = New System.Drawing.Point(9, 229)
        Me.lblCodeCheck_10.Name = "lblCodeCheck_10"
        Me.lblCodeCheck_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_10.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_10.TabIndex = 211
        Me.lblCodeCheck_10.Text = "10"
        '
        'lblCodeCheck_19
        '
        Me.lblCodeCheck_19.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_19.Location = New System.Drawing.Point(165, 286)
        Me.lblCodeCheck_19.Name = "lblCodeCheck_19"
        Me.lblCodeCheck_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_19.Size = New System.Drawing.Size(28, 16)
        Me.lblCodeCheck_19.TabIndex = 210
        Me.lblCodeCheck_19.Text = "19"
        '
        'lblCodeCheck_18
        '
        Me.lblCodeCheck_18.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_18.Location = New System.Drawing.Point(123, 286)
        Me.lblCodeCheck_18.Name = "lblCodeCheck_18"
        Me.lblCodeCheck_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_18.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_18.TabIndex = 209
        Me.lblCodeCheck_18.Text = "18"
        '
        'lblCodeCheck_17
        '
        Me.lblCodeCheck_17.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_17.Location = New System.Drawing.Point(75, 286)
        Me.lblCodeCheck_17.Name = "lblCodeCheck_17"
        Me.lblCodeCheck_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_17.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_17.TabIndex = 208
        Me.lblCodeCheck_17.Text = "17"
        '
        'lblCodeCheck_16
        '
        Me.lblCodeCheck_16.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_16.Location = New System.Drawing.Point(15, 286)
        Me.lblCodeCheck_16.Name = "lblCodeCheck_16"
        Me.lblCodeCheck_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_16.Size = New System.Drawing.Size(58, 16)
        Me.lblCodeCheck_16.TabIndex = 207
        Me.lblCodeCheck_16.Text = "16"
        '
        'lblCodeCheck_15
        '
        Me.lblCodeCheck_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_15.Location = New System.Drawing.Point(9, 268)
        Me.lblCodeCheck_15.Name = "lblCodeCheck_15"
        Me.lblCodeCheck_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_15.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_15.TabIndex = 206
        Me.lblCodeCheck_15.Text = "15"
        '
        'lblPass_Fail_0
        '
        Me.lblPass_Fail_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_0.Location = New System.Drawing.Point(204, 39)
        Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
        Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_0.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_0.TabIndex = 205
        Me.lblPass_Fail_0.Text = " "
        Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fraMessages
        '
        Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
        Me.fraMessages.Controls.Add(Me.lstErrors)
        Me.fraMessages.Controls.Add(Me.lstWarnings)
        Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
        Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
        Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMessages.Location = New System.Drawing.Point(6, 345)
        Me.fraMessages.Name = "fraMessages"
        Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMessages.Size = New System.Drawing.Size(211, 165)
        Me.fraMessages.TabIndex = 124
        Me.fraMessages.TabStop = False
        Me.fraMessages.Text = "Messages"
        '
        'lstErrors
        '
        Me.lstErrors.BackColor = System.Drawing.Color.White
        Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstErrors.ForeColor = System.Drawing.Color.White
        Me.lstErrors.Location = New System.Drawing.Point(3, 36)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErrors.Size = New System.Drawing.Size(202, 30)
        Me.lstErrors.TabIndex = 126
        '
        'lstWarnings
        '
        Me.lstWarnings.BackColor = System.Drawing.Color.White
        Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarnings.Location = New System.Drawing.Point(3, 90)
        Me.lstWarnings.Name = "lstWarnings"
        Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarnings.Size = New System.Drawing.Size(202, 69)
        Me.lstWarnings.TabIndex = 125
        '
        'lbl_lstErrors
        '
        Me.lbl_lstErrors.BackColor = System.Drawing.Color.Red
        Me.lbl_lstErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_lstErrors.ForeColor = System.Drawing.Color.White
        Me.lbl_lstErrors.Location = New System.Drawing.Point(3, 21)
        Me.lbl_lstErrors.Name = "lbl_lstErrors"
        Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lstErrors.Size = New System.Drawing.Size(202, 16)
        Me.lbl_lstErrors.TabIndex = 128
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
        Me.Lbl_LstWarnings.Location = New System.Drawing.Point(3, 72)
        Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
        Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_LstWarnings.Size = New System.Drawing.Size(202, 19)
        Me.Lbl_LstWarnings.TabIndex = 127
        Me.Lbl_LstWarnings.Text = "Warnings"
        Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lbl_LstWarnings.Visible = False
        '
        'cmdMoreData
        '
        Me.cmdMoreData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMoreData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMoreData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMoreData.Location = New System.Drawing.Point(9, 522)
        Me.cmdMoreData.Name = "cmdMoreData"
        Me.cmdMoreData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMoreData.Size = New System.Drawing.Size(207, 22)
        Me.cmdMoreData.TabIndex = 65
        Me.cmdMoreData.Text = "View calculation details"
        Me.cmdMoreData.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdShape_reverse)
        Me.Frame3.Controls.Add(Me.cmdShape_All)
        Me.Frame3.Controls.Add(Me.cmdShape_CHS)
        Me.Frame3.Controls.Add(Me.cmdShape_RHS)
        Me.Frame3.Controls.Add(Me.cmdShape_C)
        Me.Frame3.Controls.Add(Me.cmdShape_I)
        Me.Frame3.Controls.Add(Me.lblsection)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_13)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_12)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_15)
        Me.Frame3.Controls.Add(Me.lblGeneral_21)
        Me.Frame3.Controls.Add(Me.lblGeneral_20)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_0)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_10)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_6)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_7)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_8)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_9)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_5)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_1)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_2)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_3)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_4)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_16)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_17)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_11)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_14)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_18)
        Me.Frame3.Controls.Add(Me.cmdViewSection)
        Me.Frame3.Controls.Add(Me.cmdDisplaySectProps)
        Me.Frame3.Controls.Add(Me.fraRolledWelded)
        Me.Frame3.Controls.Add(Me.lstSections)
        Me.Frame3.Controls.Add(Me.cmdUserSection)
        Me.Frame3.Controls.Add(Me.Combo_sect)
        Me.Frame3.Controls.Add(Me._lblLine_5)
        Me.Frame3.Controls.Add(Me._lblLine_4)
        Me.Frame3.Controls.Add(Me.Lbl_sec_data_19)
        Me.Frame3.Controls.Add(Me.Label26)
        Me.Frame3.Controls.Add(Me.Label23)
        Me.Frame3.Controls.Add(Me.lblGrade)
        Me.Frame3.Controls.Add(Me.Label30)
        Me.Frame3.Controls.Add(Me.lbl_Fy)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(219, 27)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(206, 560)
        Me.Frame3.TabIndex = 35
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Section data "
        '
        'cmdShape_reverse
        '
        Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
        Me.cmdShape_reverse.Location = New System.Drawing.Point(161, 39)
        Me.cmdShape_reverse.Name = "cmdShape_reverse"
        Me.cmdShape_reverse.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_reverse.TabIndex = 241
        Me.cmdShape_reverse.UseVisualStyleBackColor = True
        '
        'cmdShape_All
        '
        Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShape_All.Location = New System.Drawing.Point(11, 39)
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
        Me.cmdShape_CHS.Location = New System.Drawing.Point(131, 39)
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
        Me.cmdShape_RHS.Location = New System.Drawing.Point(101, 39)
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
        Me.cmdShape_C.Location = New System.Drawing.Point(71, 39)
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
        Me.cmdShape_I.Location = New System.Drawing.Point(41, 39)
        Me.cmdShape_I.Name = "cmdShape_I"
        Me.cmdShape_I.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_I.TabIndex = 236
        Me.cmdShape_I.UseVisualStyleBackColor = True
        '
        'lblsection
        '
        Me.lblsection.BackColor = System.Drawing.SystemColors.Control
        Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblsection.ForeColor = System.Drawing.Color.Black
        Me.lblsection.Location = New System.Drawing.Point(58, 288)
        Me.lblsection.Name = "lblsection"
        Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblsection.Size = New System.Drawing.Size(143, 16)
        Me.lblsection.TabIndex = 43
        Me.lblsection.Text = " "
        '
        'Lbl_sec_data_13
        '
        Me.Lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_13.Location = New System.Drawing.Point(3, 535)
        Me.Lbl_sec_data_13.Name = "Lbl_sec_data_13"
        Me.Lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_13.Size = New System.Drawing.Size(176, 14)
        Me.Lbl_sec_data_13.TabIndex = 200
        Me.Lbl_sec_data_13.Text = "weight"
        '
        'Lbl_sec_data_12
        '
        Me.Lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_12.Location = New System.Drawing.Point(123, 483)
        Me.Lbl_sec_data_12.Name = "Lbl_sec_data_12"
        Me.Lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_12.Size = New System.Drawing.Size(77, 13)
        Me.Lbl_sec_data_12.TabIndex = 199
        Me.Lbl_sec_data_12.Text = "Zy"
        '
        'Lbl_sec_data_15
        '
        Me.Lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_15.Location = New System.Drawing.Point(126, 513)
        Me.Lbl_sec_data_15.Name = "Lbl_sec_data_15"
        Me.Lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_15.Size = New System.Drawing.Size(74, 14)
        Me.Lbl_sec_data_15.TabIndex = 198
        Me.Lbl_sec_data_15.Text = "Sy"
        '
        'lblGeneral_21
        '
        Me.lblGeneral_21.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_21.Location = New System.Drawing.Point(3, 514)
        Me.lblGeneral_21.Name = "lblGeneral_21"
        Me.lblGeneral_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_21.Size = New System.Drawing.Size(30, 14)
        Me.lblGeneral_21.TabIndex = 197
        Me.lblGeneral_21.Text = "Plast."
        '
        'lblGeneral_20
        '
        Me.lblGeneral_20.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_20.Location = New System.Drawing.Point(3, 483)
        Me.lblGeneral_20.Name = "lblGeneral_20"
        Me.lblGeneral_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_20.Size = New System.Drawing.Size(33, 11)
        Me.lblGeneral_20.TabIndex = 196
        Me.lblGeneral_20.Text = "Elast."
        '
        'Lbl_sec_data_0
        '
        Me.Lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_0.Location = New System.Drawing.Point(3, 468)
        Me.Lbl_sec_data_0.Name = "Lbl_sec_data_0"
        Me.Lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_0.Size = New System.Drawing.Size(174, 14)
        Me.Lbl_sec_data_0.TabIndex = 195
        Me.Lbl_sec_data_0.Text = "Moduli         x-x                        y-y"
        '
        'Lbl_sec_data_10
        '
        Me.Lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_10.Location = New System.Drawing.Point(111, 406)
        Me.Lbl_sec_data_10.Name = "Lbl_sec_data_10"
        Me.Lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_10.Size = New System.Drawing.Size(57, 14)
        Me.Lbl_sec_data_10.TabIndex = 194
        Me.Lbl_sec_data_10.Text = "rt"
        '
        'Lbl_sec_data_6
        '
        Me.Lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_6.Location = New System.Drawing.Point(6, 425)
        Me.Lbl_sec_data_6.Name = "Lbl_sec_data_6"
        Me.Lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_6.Size = New System.Drawing.Size(84, 14)
        Me.Lbl_sec_data_6.TabIndex = 193
        Me.Lbl_sec_data_6.Text = "Ix"
        '
        'Lbl_sec_data_7
        '
        Me.Lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_7.Location = New System.Drawing.Point(111, 425)
        Me.Lbl_sec_data_7.Name = "Lbl_sec_data_7"
        Me.Lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_7.Size = New System.Drawing.Size(86, 14)
        Me.Lbl_sec_data_7.TabIndex = 192
        Me.Lbl_sec_data_7.Text = "Iy"
        '
        'Lbl_sec_data_8
        '
        Me.Lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_8.Location = New System.Drawing.Point(6, 443)
        Me.Lbl_sec_data_8.Name = "Lbl_sec_data_8"
        Me.Lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_8.Size = New System.Drawing.Size(69, 14)
        Me.Lbl_sec_data_8.TabIndex = 191
        Me.Lbl_sec_data_8.Text = "rx"
        '
        'Lbl_sec_data_9
        '
        Me.Lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_9.Location = New System.Drawing.Point(111, 444)
        Me.Lbl_sec_data_9.Name = "Lbl_sec_data_9"
        Me.Lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_9.Size = New System.Drawing.Size(69, 14)
        Me.Lbl_sec_data_9.TabIndex = 190
        Me.Lbl_sec_data_9.Text = "ry"
        '
        'Lbl_sec_data_5
        '
        Me.Lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_5.Location = New System.Drawing.Point(6, 406)
        Me.Lbl_sec_data_5.Name = "Lbl_sec_data_5"
        Me.Lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_5.Size = New System.Drawing.Size(96, 14)
        Me.Lbl_sec_data_5.TabIndex = 189
        Me.Lbl_sec_data_5.Text = "area"
        '
        'Lbl_sec_data_1
        '
        Me.Lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_1.Location = New System.Drawing.Point(6, 357)
        Me.Lbl_sec_data_1.Name = "Lbl_sec_data_1"
        Me.Lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_1.Size = New System.Drawing.Size(90, 14)
        Me.Lbl_sec_data_1.TabIndex = 188
        Me.Lbl_sec_data_1.Text = "D"
        '
        'Lbl_sec_data_2
        '
        Me.Lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_2.Location = New System.Drawing.Point(6, 374)
        Me.Lbl_sec_data_2.Name = "Lbl_sec_data_2"
        Me.Lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_2.Size = New System.Drawing.Size(90, 14)
        Me.Lbl_sec_data_2.TabIndex = 187
        Me.Lbl_sec_data_2.Text = "B1"
        '
        'Lbl_sec_data_3
        '
        Me.Lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_3.Location = New System.Drawing.Point(111, 374)
        Me.Lbl_sec_data_3.Name = "Lbl_sec_data_3"
        Me.Lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_3.Size = New System.Drawing.Size(83, 14)
        Me.Lbl_sec_data_3.TabIndex = 186
        Me.Lbl_sec_data_3.Text = "Tf1"
        '
        'Lbl_sec_data_4
        '
        Me.Lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_4.Location = New System.Drawing.Point(111, 357)
        Me.Lbl_sec_data_4.Name = "Lbl_sec_data_4"
        Me.Lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_4.Size = New System.Drawing.Size(81, 14)
        Me.Lbl_sec_data_4.TabIndex = 185
        Me.Lbl_sec_data_4.Text = "tw"
        '
        'Lbl_sec_data_16
        '
        Me.Lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_16.Location = New System.Drawing.Point(6, 390)
        Me.Lbl_sec_data_16.Name = "Lbl_sec_data_16"
        Me.Lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_16.Size = New System.Drawing.Size(83, 14)
        Me.Lbl_sec_data_16.TabIndex = 184
        Me.Lbl_sec_data_16.Text = "B2"
        '
        'Lbl_sec_data_17
        '
        Me.Lbl_sec_data_17.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_17.Location = New System.Drawing.Point(111, 390)
        Me.Lbl_sec_data_17.Name = "Lbl_sec_data_17"
        Me.Lbl_sec_data_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_17.Size = New System.Drawing.Size(84, 14)
        Me.Lbl_sec_data_17.TabIndex = 183
        Me.Lbl_sec_data_17.Text = "T2"
        '
        'Lbl_sec_data_11
        '
        Me.Lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_11.Location = New System.Drawing.Point(36, 483)
        Me.Lbl_sec_data_11.Name = "Lbl_sec_data_11"
        Me.Lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_11.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_sec_data_11.TabIndex = 182
        Me.Lbl_sec_data_11.Text = "Zx"
        '
        'Lbl_sec_data_14
        '
        Me.Lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_14.Location = New System.Drawing.Point(36, 513)
        Me.Lbl_sec_data_14.Name = "Lbl_sec_data_14"
        Me.Lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_14.Size = New System.Drawing.Size(74, 14)
        Me.Lbl_sec_data_14.TabIndex = 181
        Me.Lbl_sec_data_14.Text = "Sx"
        '
        'Lbl_sec_data_18
        '
        Me.Lbl_sec_data_18.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_18.Location = New System.Drawing.Point(36, 498)
        Me.Lbl_sec_data_18.Name = "Lbl_sec_data_18"
        Me.Lbl_sec_data_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_18.Size = New System.Drawing.Size(74, 13)
        Me.Lbl_sec_data_18.TabIndex = 180
        Me.Lbl_sec_data_18.Text = "Zx"
        '
        'cmdViewSection
        '
        Me.cmdViewSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewSection.Location = New System.Drawing.Point(156, 330)
        Me.cmdViewSection.Name = "cmdViewSection"
        Me.cmdViewSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewSection.Size = New System.Drawing.Size(39, 22)
        Me.cmdViewSection.TabIndex = 179
        Me.cmdViewSection.Text = "View"
        Me.cmdViewSection.UseVisualStyleBackColor = True
        '
        'cmdDisplaySectProps
        '
        Me.cmdDisplaySectProps.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDisplaySectProps.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDisplaySectProps.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDisplaySectProps.Location = New System.Drawing.Point(87, 330)
        Me.cmdDisplaySectProps.Name = "cmdDisplaySectProps"
        Me.cmdDisplaySectProps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDisplaySectProps.Size = New System.Drawing.Size(16, 16)
        Me.cmdDisplaySectProps.TabIndex = 156
        Me.cmdDisplaySectProps.UseVisualStyleBackColor = False
        Me.cmdDisplaySectProps.Visible = False
        '
        'fraRolledWelded
        '
        Me.fraRolledWelded.BackColor = System.Drawing.SystemColors.Control
        Me.fraRolledWelded.Controls.Add(Me.optManufacture_0)
        Me.fraRolledWelded.Controls.Add(Me.optManufacture_1)
        Me.fraRolledWelded.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraRolledWelded.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraRolledWelded.Location = New System.Drawing.Point(20, 234)
        Me.fraRolledWelded.Name = "fraRolledWelded"
        Me.fraRolledWelded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRolledWelded.Size = New System.Drawing.Size(160, 21)
        Me.fraRolledWelded.TabIndex = 129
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
        Me.optManufacture_0.TabIndex = 131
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
        Me.optManufacture_1.Location = New System.Drawing.Point(90, 3)
        Me.optManufacture_1.Name = "optManufacture_1"
        Me.optManufacture_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optManufacture_1.Size = New System.Drawing.Size(68, 16)
        Me.optManufacture_1.TabIndex = 130
        Me.optManufacture_1.TabStop = True
        Me.optManufacture_1.Text = "Welded"
        Me.optManufacture_1.UseVisualStyleBackColor = False
        '
        'lstSections
        '
        Me.lstSections.BackColor = System.Drawing.Color.White
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.Location = New System.Drawing.Point(11, 61)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(180, 173)
        Me.lstSections.TabIndex = 38
        '
        'cmdUserSection
        '
        Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserSection.Location = New System.Drawing.Point(15, 256)
        Me.cmdUserSection.Name = "cmdUserSection"
        Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserSection.Size = New System.Drawing.Size(173, 22)
        Me.cmdUserSection.TabIndex = 37
        Me.cmdUserSection.Text = "Input section data directly"
        Me.cmdUserSection.UseVisualStyleBackColor = True
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(10, 17)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(182, 21)
        Me.Combo_sect.TabIndex = 36
        Me.Combo_sect.Text = "British"
        '
        '_lblLine_5
        '
        Me._lblLine_5.BackColor = System.Drawing.Color.Black
        Me._lblLine_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_5.Location = New System.Drawing.Point(6, 324)
        Me._lblLine_5.Name = "_lblLine_5"
        Me._lblLine_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_5.Size = New System.Drawing.Size(193, 2)
        Me._lblLine_5.TabIndex = 172
        Me._lblLine_5.Text = "Label2"
        '
        '_lblLine_4
        '
        Me._lblLine_4.BackColor = System.Drawing.Color.Black
        Me._lblLine_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_4.Location = New System.Drawing.Point(6, 281)
        Me._lblLine_4.Name = "_lblLine_4"
        Me._lblLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_4.Size = New System.Drawing.Size(193, 2)
        Me._lblLine_4.TabIndex = 171
        Me._lblLine_4.Text = "Label2"
        '
        'Lbl_sec_data_19
        '
        Me.Lbl_sec_data_19.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_19.Location = New System.Drawing.Point(9, 333)
        Me.Lbl_sec_data_19.Name = "Lbl_sec_data_19"
        Me.Lbl_sec_data_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_19.Size = New System.Drawing.Size(81, 14)
        Me.Lbl_sec_data_19.TabIndex = 45
        Me.Lbl_sec_data_19.Text = "Properties"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(7, 288)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(48, 17)
        Me.Label26.TabIndex = 44
        Me.Label26.Text = "Section"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(7, 306)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(48, 17)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "Grade"
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGrade.Location = New System.Drawing.Point(55, 306)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrade.Size = New System.Drawing.Size(55, 15)
        Me.lblGrade.TabIndex = 41
        Me.lblGrade.Text = " "
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(116, 306)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(24, 17)
        Me.Label30.TabIndex = 40
        Me.Label30.Text = "Fy"
        '
        'lbl_Fy
        '
        Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy.Location = New System.Drawing.Point(141, 306)
        Me.lbl_Fy.Name = "lbl_Fy"
        Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy.Size = New System.Drawing.Size(56, 14)
        Me.lbl_Fy.TabIndex = 39
        Me.lbl_Fy.Text = " "
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.cmdContinuousBeam)
        Me.Frame1.Controls.Add(Me.picPhiNonstandard)
        Me.Frame1.Controls.Add(Me.cmdBatchAnalysis)
        Me.Frame1.Controls.Add(Me.lstSteel)
        Me.Frame1.Controls.Add(Me.optUnits_1)
        Me.Frame1.Controls.Add(Me.optUnits_0)
        Me.Frame1.Controls.Add(Me.fraHydrostatic)
        Me.Frame1.Controls.Add(Me.txtInput_0)
        Me.Frame1.Controls.Add(Me.txtInput_1)
        Me.Frame1.Controls.Add(Me.txtInput_2)
        Me.Frame1.Controls.Add(Me.txtInput_3)
        Me.Frame1.Controls.Add(Me.txtInput_4)
        Me.Frame1.Controls.Add(Me.txtInput_5)
        Me.Frame1.Controls.Add(Me.lstSteelGrade)
        Me.Frame1.Controls.Add(Me.txtInput_7)
        Me.Frame1.Controls.Add(Me.txtInput_8)
        Me.Frame1.Controls.Add(Me.txtInput_9)
        Me.Frame1.Controls.Add(Me.txtInput_10)
        Me.Frame1.Controls.Add(Me.txt_Fy)
        Me.Frame1.Controls.Add(Me.cmd_calc_loads)
        Me.Frame1.Controls.Add(Me.cmdReset)
        Me.Frame1.Controls.Add(Me.fraInPlaneMoment)
        Me.Frame1.Controls.Add(Me._lblLine_3)
        Me.Frame1.Controls.Add(Me._lblLine_2)
        Me.Frame1.Controls.Add(Me._lblLine_1)
        Me.Frame1.Controls.Add(Me._lblLine_0)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.imgShape_0)
        Me.Frame1.Controls.Add(Me.imgShape_1)
        Me.Frame1.Controls.Add(Me.imgShape_3)
        Me.Frame1.Controls.Add(Me.imgShape_2)
        Me.Frame1.Controls.Add(Me.lblGeneral_0)
        Me.Frame1.Controls.Add(Me._lblGeneral_3)
        Me.Frame1.Controls.Add(Me._lblGeneral_4)
        Me.Frame1.Controls.Add(Me.lblCmx)
        Me.Frame1.Controls.Add(Me.lblCmy)
        Me.Frame1.Controls.Add(Me.lblGeneral_7)
        Me.Frame1.Controls.Add(Me.lblGeneral_8)
        Me.Frame1.Controls.Add(Me._lblGeneral_9)
        Me.Frame1.Controls.Add(Me._lblGeneral_10)
        Me.Frame1.Controls.Add(Me._lblGeneral_11)
        Me.Frame1.Controls.Add(Me.lblGeneral_12)
        Me.Frame1.Controls.Add(Me.lblGeneral_14)
        Me.Frame1.Controls.Add(Me.lblGeneral_15)
        Me.Frame1.Controls.Add(Me.lblGeneral_13)
        Me.Frame1.Controls.Add(Me.lblGeneral_16)
        Me.Frame1.Controls.Add(Me._lblGeneral_1)
        Me.Frame1.Controls.Add(Me.lbl_Fy_set)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 27)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(217, 560)
        Me.Frame1.TabIndex = 11
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "General data "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 352)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "Beam analysis"
        '
        'cmdContinuousBeam
        '
        Me.cmdContinuousBeam.Location = New System.Drawing.Point(69, 366)
        Me.cmdContinuousBeam.Name = "cmdContinuousBeam"
        Me.cmdContinuousBeam.Size = New System.Drawing.Size(44, 22)
        Me.cmdContinuousBeam.TabIndex = 189
        Me.cmdContinuousBeam.Text = "Multi"
        Me.cmdContinuousBeam.UseVisualStyleBackColor = True
        '
        'cmdBatchAnalysis
        '
        Me.cmdBatchAnalysis.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBatchAnalysis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBatchAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBatchAnalysis.Location = New System.Drawing.Point(125, 366)
        Me.cmdBatchAnalysis.Name = "cmdBatchAnalysis"
        Me.cmdBatchAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBatchAnalysis.Size = New System.Drawing.Size(79, 22)
        Me.cmdBatchAnalysis.TabIndex = 180
        Me.cmdBatchAnalysis.Text = "Combinations"
        Me.cmdBatchAnalysis.UseVisualStyleBackColor = True
        '
        'lstSteel
        '
        Me.lstSteel.BackColor = System.Drawing.SystemColors.Window
        Me.lstSteel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSteel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteel.Location = New System.Drawing.Point(66, 68)
        Me.lstSteel.Name = "lstSteel"
        Me.lstSteel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteel.Size = New System.Drawing.Size(70, 43)
        Me.lstSteel.TabIndex = 166
        '
        'optUnits_1
        '
        Me.optUnits_1.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_1.Location = New System.Drawing.Point(51, 38)
        Me.optUnits_1.Name = "optUnits_1"
        Me.optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_1.Size = New System.Drawing.Size(151, 16)
        Me.optUnits_1.TabIndex = 159
        Me.optUnits_1.TabStop = True
        Me.optUnits_1.Text = "SI (mm, MPa, kN, kNm)"
        Me.optUnits_1.UseVisualStyleBackColor = False
        '
        'optUnits_0
        '
        Me.optUnits_0.BackColor = System.Drawing.SystemColors.Control
        Me.optUnits_0.Checked = True
        Me.optUnits_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnits_0.Location = New System.Drawing.Point(51, 16)
        Me.optUnits_0.Name = "optUnits_0"
        Me.optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnits_0.Size = New System.Drawing.Size(130, 17)
        Me.optUnits_0.TabIndex = 158
        Me.optUnits_0.TabStop = True
        Me.optUnits_0.Text = "US (kips, inches)"
        Me.optUnits_0.UseVisualStyleBackColor = False
        '
        'fraHydrostatic
        '
        Me.fraHydrostatic.BackColor = System.Drawing.SystemColors.Control
        Me.fraHydrostatic.Controls.Add(Me.fraSingleSymBendingC)
        Me.fraHydrostatic.Controls.Add(Me.optHydro_0)
        Me.fraHydrostatic.Controls.Add(Me.optHydro_1)
        Me.fraHydrostatic.Controls.Add(Me.cmdHydroData)
        Me.fraHydrostatic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHydrostatic.Location = New System.Drawing.Point(9, 397)
        Me.fraHydrostatic.Name = "fraHydrostatic"
        Me.fraHydrostatic.Padding = New System.Windows.Forms.Padding(0)
        Me.fraHydrostatic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHydrostatic.Size = New System.Drawing.Size(196, 34)
        Me.fraHydrostatic.TabIndex = 114
        Me.fraHydrostatic.TabStop = False
        Me.fraHydrostatic.Text = " Apply hydrostatic (API)"
        '
        'optHydro_0
        '
        Me.optHydro_0.BackColor = System.Drawing.SystemColors.Control
        Me.optHydro_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optHydro_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHydro_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHydro_0.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optHydro_0.Location = New System.Drawing.Point(9, 15)
        Me.optHydro_0.Name = "optHydro_0"
        Me.optHydro_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHydro_0.Size = New System.Drawing.Size(43, 19)
        Me.optHydro_0.TabIndex = 117
        Me.optHydro_0.TabStop = True
        Me.optHydro_0.Text = "Yes"
        Me.optHydro_0.UseVisualStyleBackColor = False
        '
        'optHydro_1
        '
        Me.optHydro_1.BackColor = System.Drawing.SystemColors.Control
        Me.optHydro_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optHydro_1.Checked = True
        Me.optHydro_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHydro_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHydro_1.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optHydro_1.Location = New System.Drawing.Point(66, 15)
        Me.optHydro_1.Name = "optHydro_1"
        Me.optHydro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHydro_1.Size = New System.Drawing.Size(44, 19)
        Me.optHydro_1.TabIndex = 116
        Me.optHydro_1.TabStop = True
        Me.optHydro_1.Text = "No"
        Me.optHydro_1.UseVisualStyleBackColor = False
        '
        'cmdHydroData
        '
        Me.cmdHydroData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHydroData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHydroData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHydroData.Location = New System.Drawing.Point(120, 12)
        Me.cmdHydroData.Name = "cmdHydroData"
        Me.cmdHydroData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHydroData.Size = New System.Drawing.Size(67, 22)
        Me.cmdHydroData.TabIndex = 115
        Me.cmdHydroData.Text = "Hydro data"
        Me.cmdHydroData.UseVisualStyleBackColor = False
        '
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.Color.White
        Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(27, 170)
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
        Me.txtInput_1.Location = New System.Drawing.Point(99, 170)
        Me.txtInput_1.MaxLength = 0
        Me.txtInput_1.Name = "txtInput_1"
        Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_1.Size = New System.Drawing.Size(33, 20)
        Me.txtInput_1.TabIndex = 2
        Me.txtInput_1.Text = "mmx"
        '
        'txtInput_2
        '
        Me.txtInput_2.AcceptsReturn = True
        Me.txtInput_2.BackColor = System.Drawing.Color.White
        Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_2.Location = New System.Drawing.Point(171, 170)
        Me.txtInput_2.MaxLength = 0
        Me.txtInput_2.Name = "txtInput_2"
        Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_2.Size = New System.Drawing.Size(33, 20)
        Me.txtInput_2.TabIndex = 3
        Me.txtInput_2.Text = "mmy"
        '
        'txtInput_3
        '
        Me.txtInput_3.AcceptsReturn = True
        Me.txtInput_3.BackColor = System.Drawing.Color.White
        Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_3.Location = New System.Drawing.Point(139, 241)
        Me.txtInput_3.MaxLength = 0
        Me.txtInput_3.Name = "txtInput_3"
        Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_3.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_3.TabIndex = 4
        Me.txtInput_3.Text = " "
        '
        'lstSteelGrade
        '
        Me.lstSteelGrade.BackColor = System.Drawing.Color.White
        Me.lstSteelGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteelGrade.Location = New System.Drawing.Point(138, 68)
        Me.lstSteelGrade.Name = "lstSteelGrade"
        Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteelGrade.Size = New System.Drawing.Size(67, 43)
        Me.lstSteelGrade.TabIndex = 0
        '
        'txtInput_7
        '
        Me.txtInput_7.AcceptsReturn = True
        Me.txtInput_7.BackColor = System.Drawing.Color.White
        Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_7.Location = New System.Drawing.Point(138, 442)
        Me.txtInput_7.MaxLength = 0
        Me.txtInput_7.Name = "txtInput_7"
        Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_7.Size = New System.Drawing.Size(63, 20)
        Me.txtInput_7.TabIndex = 7
        Me.txtInput_7.Text = " "
        '
        'txtInput_8
        '
        Me.txtInput_8.AcceptsReturn = True
        Me.txtInput_8.BackColor = System.Drawing.Color.White
        Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_8.Location = New System.Drawing.Point(138, 475)
        Me.txtInput_8.MaxLength = 0
        Me.txtInput_8.Name = "txtInput_8"
        Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_8.Size = New System.Drawing.Size(63, 20)
        Me.txtInput_8.TabIndex = 8
        Me.txtInput_8.Text = " "
        '
        'txtInput_9
        '
        Me.txtInput_9.AcceptsReturn = True
        Me.txtInput_9.BackColor = System.Drawing.Color.White
        Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_9.Location = New System.Drawing.Point(138, 499)
        Me.txtInput_9.MaxLength = 0
        Me.txtInput_9.Name = "txtInput_9"
        Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_9.Size = New System.Drawing.Size(63, 20)
        Me.txtInput_9.TabIndex = 9
        Me.txtInput_9.Text = " "
        '
        'txtInput_10
        '
        Me.txtInput_10.AcceptsReturn = True
        Me.txtInput_10.BackColor = System.Drawing.Color.White
        Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_10.Location = New System.Drawing.Point(138, 529)
        Me.txtInput_10.MaxLength = 0
        Me.txtInput_10.Name = "txtInput_10"
        Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_10.Size = New System.Drawing.Size(63, 20)
        Me.txtInput_10.TabIndex = 10
        Me.txtInput_10.Text = " "
        '
        'cmd_calc_loads
        '
        Me.cmd_calc_loads.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_calc_loads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_calc_loads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_calc_loads.Location = New System.Drawing.Point(9, 366)
        Me.cmd_calc_loads.Name = "cmd_calc_loads"
        Me.cmd_calc_loads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_calc_loads.Size = New System.Drawing.Size(51, 22)
        Me.cmd_calc_loads.TabIndex = 16
        Me.cmd_calc_loads.Text = "Single"
        Me.cmd_calc_loads.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(167, 216)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(39, 20)
        Me.cmdReset.TabIndex = 15
        Me.cmdReset.Text = "Clear"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        'fraInPlaneMoment
        '
        Me.fraInPlaneMoment.BackColor = System.Drawing.SystemColors.Control
        Me.fraInPlaneMoment.Controls.Add(Me.optIPmoment_0)
        Me.fraInPlaneMoment.Controls.Add(Me.optIPmoment_1)
        Me.fraInPlaneMoment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraInPlaneMoment.Location = New System.Drawing.Point(193, 16)
        Me.fraInPlaneMoment.Name = "fraInPlaneMoment"
        Me.fraInPlaneMoment.Padding = New System.Windows.Forms.Padding(0)
        Me.fraInPlaneMoment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInPlaneMoment.Size = New System.Drawing.Size(17, 34)
        Me.fraInPlaneMoment.TabIndex = 12
        Me.fraInPlaneMoment.TabStop = False
        Me.fraInPlaneMoment.Text = "Moment in plane of frame (Chapt. C)"
        Me.fraInPlaneMoment.Visible = False
        '
        'optIPmoment_0
        '
        Me.optIPmoment_0.BackColor = System.Drawing.SystemColors.Control
        Me.optIPmoment_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optIPmoment_0.Checked = True
        Me.optIPmoment_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIPmoment_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIPmoment_0.Location = New System.Drawing.Point(48, 15)
        Me.optIPmoment_0.Name = "optIPmoment_0"
        Me.optIPmoment_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optIPmoment_0.Size = New System.Drawing.Size(44, 15)
        Me.optIPmoment_0.TabIndex = 14
        Me.optIPmoment_0.TabStop = True
        Me.optIPmoment_0.Text = "Mx"
        Me.optIPmoment_0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optIPmoment_0.UseVisualStyleBackColor = False
        '
        'optIPmoment_1
        '
        Me.optIPmoment_1.BackColor = System.Drawing.SystemColors.Control
        Me.optIPmoment_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optIPmoment_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIPmoment_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIPmoment_1.Location = New System.Drawing.Point(142, 14)
        Me.optIPmoment_1.Name = "optIPmoment_1"
        Me.optIPmoment_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optIPmoment_1.Size = New System.Drawing.Size(41, 18)
        Me.optIPmoment_1.TabIndex = 13
        Me.optIPmoment_1.TabStop = True
        Me.optIPmoment_1.Text = "My"
        Me.optIPmoment_1.UseVisualStyleBackColor = False
        '
        '_lblLine_3
        '
        Me._lblLine_3.BackColor = System.Drawing.Color.Black
        Me._lblLine_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_3.Location = New System.Drawing.Point(6, 317)
        Me._lblLine_3.Name = "_lblLine_3"
        Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_3.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_3.TabIndex = 170
        Me._lblLine_3.Text = "Label2"
        '
        '_lblLine_2
        '
        Me._lblLine_2.BackColor = System.Drawing.Color.Black
        Me._lblLine_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_2.Location = New System.Drawing.Point(6, 201)
        Me._lblLine_2.Name = "_lblLine_2"
        Me._lblLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_2.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_2.TabIndex = 169
        Me._lblLine_2.Text = "Label2"
        '
        '_lblLine_1
        '
        Me._lblLine_1.BackColor = System.Drawing.Color.Black
        Me._lblLine_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_1.Location = New System.Drawing.Point(6, 144)
        Me._lblLine_1.Name = "_lblLine_1"
        Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_1.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_1.TabIndex = 168
        Me._lblLine_1.Text = "Label2"
        '
        '_lblLine_0
        '
        Me._lblLine_0.BackColor = System.Drawing.Color.Black
        Me._lblLine_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_0.Location = New System.Drawing.Point(6, 62)
        Me._lblLine_0.Name = "_lblLine_0"
        Me._lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_0.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_0.TabIndex = 167
        Me._lblLine_0.Text = "Label2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(55, 16)
        Me.Label1.TabIndex = 157
        Me.Label1.Text = "Units"
        '
        'imgShape_0
        '
        Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
        Me.imgShape_0.Location = New System.Drawing.Point(131, 214)
        Me.imgShape_0.Name = "imgShape_0"
        Me.imgShape_0.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_0.TabIndex = 182
        Me.imgShape_0.TabStop = False
        '
        'imgShape_1
        '
        Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
        Me.imgShape_1.Location = New System.Drawing.Point(131, 214)
        Me.imgShape_1.Name = "imgShape_1"
        Me.imgShape_1.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_1.TabIndex = 183
        Me.imgShape_1.TabStop = False
        '
        'imgShape_3
        '
        Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
        Me.imgShape_3.Location = New System.Drawing.Point(131, 214)
        Me.imgShape_3.Name = "imgShape_3"
        Me.imgShape_3.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_3.TabIndex = 184
        Me.imgShape_3.TabStop = False
        '
        'imgShape_2
        '
        Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
        Me.imgShape_2.Location = New System.Drawing.Point(131, 214)
        Me.imgShape_2.Name = "imgShape_2"
        Me.imgShape_2.Size = New System.Drawing.Size(32, 24)
        Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_2.TabIndex = 185
        Me.imgShape_2.TabStop = False
        '
        'lblGeneral_0
        '
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(6, 77)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(66, 17)
        Me.lblGeneral_0.TabIndex = 34
        Me.lblGeneral_0.Text = "Steel grade  "
        '
        '_lblGeneral_3
        '
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_3.Location = New System.Drawing.Point(6, 153)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(113, 14)
        Me._lblGeneral_3.TabIndex = 33
        Me._lblGeneral_3.Text = "Moment modifiers :"
        '
        '_lblGeneral_4
        '
        Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_4.Location = New System.Drawing.Point(10, 174)
        Me._lblGeneral_4.Name = "_lblGeneral_4"
        Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_4.Size = New System.Drawing.Size(21, 14)
        Me._lblGeneral_4.TabIndex = 32
        Me._lblGeneral_4.Text = "Cb"
        '
        'lblCmx
        '
        Me.lblCmx.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCmx.Location = New System.Drawing.Point(75, 173)
        Me.lblCmx.Name = "lblCmx"
        Me.lblCmx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmx.Size = New System.Drawing.Size(28, 14)
        Me.lblCmx.TabIndex = 31
        Me.lblCmx.Text = "Cmx"
        '
        'lblCmy
        '
        Me.lblCmy.BackColor = System.Drawing.SystemColors.Control
        Me.lblCmy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCmy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCmy.Location = New System.Drawing.Point(148, 173)
        Me.lblCmy.Name = "lblCmy"
        Me.lblCmy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCmy.Size = New System.Drawing.Size(29, 13)
        Me.lblCmy.TabIndex = 30
        Me.lblCmy.Text = "Cmy"
        '
        'lblGeneral_7
        '
        Me.lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_7.Location = New System.Drawing.Point(8, 221)
        Me.lblGeneral_7.Name = "lblGeneral_7"
        Me.lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_7.Size = New System.Drawing.Size(120, 17)
        Me.lblGeneral_7.TabIndex = 29
        Me.lblGeneral_7.Text = "Effective lengths (mm)"
        '
        'lblGeneral_8
        '
        Me.lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_8.Location = New System.Drawing.Point(11, 241)
        Me.lblGeneral_8.Name = "lblGeneral_8"
        Me.lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_8.Size = New System.Drawing.Size(113, 17)
        Me.lblGeneral_8.TabIndex = 28
        Me.lblGeneral_8.Text = "Lb  beam comp. flange"
        '
        '_lblGeneral_9
        '
        Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_9.Location = New System.Drawing.Point(11, 264)
        Me._lblGeneral_9.Name = "_lblGeneral_9"
        Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_9.Size = New System.Drawing.Size(121, 17)
        Me._lblGeneral_9.TabIndex = 27
        Me._lblGeneral_9.Text = "Kx.L  col x-x buckling"
        '
        '_lblGeneral_10
        '
        Me._lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_10.Location = New System.Drawing.Point(12, 290)
        Me._lblGeneral_10.Name = "_lblGeneral_10"
        Me._lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_10.Size = New System.Drawing.Size(121, 17)
        Me._lblGeneral_10.TabIndex = 26
        Me._lblGeneral_10.Text = "Ky.L  col y-y buckling"
        '
        '_lblGeneral_11
        '
        Me._lblGeneral_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_11.Location = New System.Drawing.Point(3, 332)
        Me._lblGeneral_11.Name = "_lblGeneral_11"
        Me._lblGeneral_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_11.Size = New System.Drawing.Size(132, 16)
        Me._lblGeneral_11.TabIndex = 25
        Me._lblGeneral_11.Text = "Design loads (LRFD)"
        '
        'lblGeneral_12
        '
        Me.lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_12.Location = New System.Drawing.Point(10, 439)
        Me.lblGeneral_12.Name = "lblGeneral_12"
        Me.lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_12.Size = New System.Drawing.Size(103, 17)
        Me.lblGeneral_12.TabIndex = 24
        Me.lblGeneral_12.Text = "Axial load      Pu    kN"
        '
        'lblGeneral_14
        '
        Me.lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_14.Location = New System.Drawing.Point(10, 478)
        Me.lblGeneral_14.Name = "lblGeneral_14"
        Me.lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_14.Size = New System.Drawing.Size(126, 13)
        Me.lblGeneral_14.TabIndex = 23
        Me.lblGeneral_14.Text = "Moment    Mx   kN-m"
        '
        'lblGeneral_15
        '
        Me.lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_15.Location = New System.Drawing.Point(10, 502)
        Me.lblGeneral_15.Name = "lblGeneral_15"
        Me.lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_15.Size = New System.Drawing.Size(126, 17)
        Me.lblGeneral_15.TabIndex = 22
        Me.lblGeneral_15.Text = "Moment    My   kN-m"
        '
        'lblGeneral_13
        '
        Me.lblGeneral_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_13.Location = New System.Drawing.Point(10, 455)
        Me.lblGeneral_13.Name = "lblGeneral_13"
        Me.lblGeneral_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_13.Size = New System.Drawing.Size(103, 16)
        Me.lblGeneral_13.TabIndex = 21
        Me.lblGeneral_13.Text = "(compression is +ve)"
        '
        'lblGeneral_16
        '
        Me.lblGeneral_16.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_16.Location = New System.Drawing.Point(10, 523)
        Me.lblGeneral_16.Name = "lblGeneral_16"
        Me.lblGeneral_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_16.Size = New System.Drawing.Size(126, 27)
        Me.lblGeneral_16.TabIndex = 20
        Me.lblGeneral_16.Text = "Shear (y)   Vu     kN    (vector sum for tubulars)"
        '
        '_lblGeneral_1
        '
        Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_1.Location = New System.Drawing.Point(13, 99)
        Me._lblGeneral_1.Name = "_lblGeneral_1"
        Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_1.Size = New System.Drawing.Size(25, 13)
        Me._lblGeneral_1.TabIndex = 19
        Me._lblGeneral_1.Text = "OR"
        '
        'lbl_Fy_set
        '
        Me.lbl_Fy_set.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy_set.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy_set.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy_set.Location = New System.Drawing.Point(6, 120)
        Me.lbl_Fy_set.Name = "lbl_Fy_set"
        Me.lbl_Fy_set.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy_set.Size = New System.Drawing.Size(137, 17)
        Me.lbl_Fy_set.TabIndex = 18
        Me.lbl_Fy_set.Text = "Specify Fy yourself  (units)"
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
        Me.ClientSize = New System.Drawing.Size(829, 597)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(38, 40)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "API / AISC 2010 LRFD Code check (US)"
        CType(Me.picPhiNonstandard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSingleSymBendingC.ResumeLayout(False)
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
        Me.fraHydrostatic.ResumeLayout(False)
        Me.fraInPlaneMoment.ResumeLayout(False)
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
