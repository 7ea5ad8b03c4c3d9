Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtInput_12 = New System.Windows.Forms.TextBox()
        Me.txtInput_11 = New System.Windows.Forms.TextBox()
        Me.txtInput_0 = New System.Windows.Forms.TextBox()
        Me.txtInput_1 = New System.Windows.Forms.TextBox()
        Me.txtInput_2 = New System.Windows.Forms.TextBox()
        Me.txtInput_3 = New System.Windows.Forms.TextBox()
        Me.txtInput_4 = New System.Windows.Forms.TextBox()
        Me.txtInput_5 = New System.Windows.Forms.TextBox()
        Me.txt_Fy = New System.Windows.Forms.TextBox()
        Me.lbl_Fy_set = New System.Windows.Forms.Label()
        Me.txtInput_13 = New System.Windows.Forms.TextBox()
        Me.txtLcrT = New System.Windows.Forms.TextBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnufile_6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintMSWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResistanceFactors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTubularJoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAppxK = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebTransverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me._Frame1_2 = New System.Windows.Forms.GroupBox()
        Me.lblPass_Fail_Vy = New System.Windows.Forms.Label()
        Me.cmdViewCalcData = New System.Windows.Forms.Button()
        Me.lbl_res_25 = New System.Windows.Forms.Label()
        Me.lbl_res_21 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_4 = New System.Windows.Forms.Label()
        Me.lbl_res_22 = New System.Windows.Forms.Label()
        Me.lbl_res_23 = New System.Windows.Forms.Label()
        Me.lbl_res_24 = New System.Windows.Forms.Label()
        Me.lbl_res_20 = New System.Windows.Forms.Label()
        Me.lbl_res_19 = New System.Windows.Forms.Label()
        Me.lbl_res_14 = New System.Windows.Forms.Label()
        Me.lbl_res_12 = New System.Windows.Forms.Label()
        Me.lbl_res_13 = New System.Windows.Forms.Label()
        Me.lbl_res_11 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_3 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_2 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_1 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_0 = New System.Windows.Forms.Label()
        Me.lbl_res_6 = New System.Windows.Forms.Label()
        Me.lbl_res_3 = New System.Windows.Forms.Label()
        Me.lbl_res_2 = New System.Windows.Forms.Label()
        Me.lbl_res_1 = New System.Windows.Forms.Label()
        Me.lbl_res_10 = New System.Windows.Forms.Label()
        Me.lbl_res_9 = New System.Windows.Forms.Label()
        Me.lbl_res_8 = New System.Windows.Forms.Label()
        Me.lbl_res_7 = New System.Windows.Forms.Label()
        Me.lbl_res_5 = New System.Windows.Forms.Label()
        Me.lbl_res_4 = New System.Windows.Forms.Label()
        Me.lbl_res_0 = New System.Windows.Forms.Label()
        Me.lbl_res_18 = New System.Windows.Forms.Label()
        Me.lbl_res_17 = New System.Windows.Forms.Label()
        Me.lbl_res_16 = New System.Windows.Forms.Label()
        Me.lbl_res_15 = New System.Windows.Forms.Label()
        Me.fraMessages = New System.Windows.Forms.GroupBox()
        Me.lstWarnings = New System.Windows.Forms.ListBox()
        Me.lstErrors = New System.Windows.Forms.ListBox()
        Me.Lbl_LstWarnings = New System.Windows.Forms.Label()
        Me.lbl_lstErrors = New System.Windows.Forms.Label()
        Me.lbl_res_36 = New System.Windows.Forms.Label()
        Me.lbl_res_35 = New System.Windows.Forms.Label()
        Me.lbl_res_34 = New System.Windows.Forms.Label()
        Me.lbl_res_33 = New System.Windows.Forms.Label()
        Me.lbl_res_32 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_6 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_5 = New System.Windows.Forms.Label()
        Me.lbl_res_31 = New System.Windows.Forms.Label()
        Me.lbl_res_30 = New System.Windows.Forms.Label()
        Me.lbl_res_27 = New System.Windows.Forms.Label()
        Me.lbl_res_28 = New System.Windows.Forms.Label()
        Me.lbl_res_29 = New System.Windows.Forms.Label()
        Me.lblVy_IR = New System.Windows.Forms.Label()
        Me._Frame1_3 = New System.Windows.Forms.GroupBox()
        Me.lblSecRd_9 = New System.Windows.Forms.Label()
        Me.lbl_add_data_10 = New System.Windows.Forms.Label()
        Me.lbl_add_data_0 = New System.Windows.Forms.Label()
        Me.lbl_add_data_9 = New System.Windows.Forms.Label()
        Me.lblCapacities_1 = New System.Windows.Forms.Label()
        Me.lblCapacities = New System.Windows.Forms.Label()
        Me.lblSecRd_8 = New System.Windows.Forms.Label()
        Me.lblSecRd_7 = New System.Windows.Forms.Label()
        Me.lblSecRd_6 = New System.Windows.Forms.Label()
        Me.lblSecRd_5 = New System.Windows.Forms.Label()
        Me.lblSecRd_4 = New System.Windows.Forms.Label()
        Me.lblSecRd_3 = New System.Windows.Forms.Label()
        Me.lblSecRd_2 = New System.Windows.Forms.Label()
        Me.lblSecRd_1 = New System.Windows.Forms.Label()
        Me.lbl_add_data_8 = New System.Windows.Forms.Label()
        Me.lbl_add_data_1 = New System.Windows.Forms.Label()
        Me.lbl_add_data_2 = New System.Windows.Forms.Label()
        Me.lbl_add_data_3 = New System.Windows.Forms.Label()
        Me.lbl_add_data_4 = New System.Windows.Forms.Label()
        Me.lbl_add_data_5 = New System.Windows.Forms.Label()
        Me.lbl_add_data_6 = New System.Windows.Forms.Label()
        Me.lbl_add_data_7 = New System.Windows.Forms.Label()
        Me.lblSecRd_0 = New System.Windows.Forms.Label()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me.cmdShape_reverse = New System.Windows.Forms.Button()
        Me.cmdShape_All = New System.Windows.Forms.Button()
        Me.cmdShape_CHS = New System.Windows.Forms.Button()
        Me.cmdShape_RHS = New System.Windows.Forms.Button()
        Me.cmdShape_C = New System.Windows.Forms.Button()
        Me.cmdShape_I = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdViewSection = New System.Windows.Forms.Button()
        Me.lblsection = New System.Windows.Forms.Label()
        Me.lbl_sec_data_17 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_16 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_4 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_3 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_2 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_1 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_5 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_9 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_8 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_7 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_6 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_10 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_0 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_15 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_14 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_12 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_11 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_13 = New System.Windows.Forms.Label()
        Me._Frame2_1 = New System.Windows.Forms.Panel()
        Me.optManufacture_0 = New System.Windows.Forms.RadioButton()
        Me.optManufacture_1 = New System.Windows.Forms.RadioButton()
        Me.lstSections = New System.Windows.Forms.ListBox()
        Me.cmdUserSection = New System.Windows.Forms.Button()
        Me.cmd_test_sec = New System.Windows.Forms.Button()
        Me.Combo_sect = New System.Windows.Forms.ComboBox()
        Me._lblLine_6 = New System.Windows.Forms.Label()
        Me._lblLine_5 = New System.Windows.Forms.Label()
        Me._lblGeneral_19 = New System.Windows.Forms.Label()
        Me._lblGeneral_18 = New System.Windows.Forms.Label()
        Me.lblGrade = New System.Windows.Forms.Label()
        Me._lblGeneral_22 = New System.Windows.Forms.Label()
        Me.lbl_Fy = New System.Windows.Forms.Label()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me.txtVyEd = New System.Windows.Forms.TextBox()
        Me.lblVyEd = New System.Windows.Forms.Label()
        Me.lblLcrT = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdContinuousBeam = New System.Windows.Forms.Button()
        Me.fraCHSdata = New System.Windows.Forms.Panel()
        Me.txtCHSinput_1 = New System.Windows.Forms.TextBox()
        Me.txtCHSinput_0 = New System.Windows.Forms.TextBox()
        Me.cmdCalcCm = New System.Windows.Forms.Button()
        Me._lblLine_4 = New System.Windows.Forms.Label()
        Me._lblLine_3 = New System.Windows.Forms.Label()
        Me._lblCHS_2 = New System.Windows.Forms.Label()
        Me._lblCHS_1 = New System.Windows.Forms.Label()
        Me._lblCHS_0 = New System.Windows.Forms.Label()
        Me._lblGeneral_26 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdSN003 = New System.Windows.Forms.Button()
        Me.lstSteelGrade = New System.Windows.Forms.ListBox()
        Me.txtInput_6 = New System.Windows.Forms.TextBox()
        Me.fraHydrostatic = New System.Windows.Forms.GroupBox()
        Me.optHydro_0 = New System.Windows.Forms.RadioButton()
        Me.optHydro_1 = New System.Windows.Forms.RadioButton()
        Me.cmdHydroData = New System.Windows.Forms.Button()
        Me.cmdBetaFactors = New System.Windows.Forms.Button()
        Me.txtInput_7 = New System.Windows.Forms.TextBox()
        Me.txtInput_8 = New System.Windows.Forms.TextBox()
        Me.txtInput_9 = New System.Windows.Forms.TextBox()
        Me.txtInput_10 = New System.Windows.Forms.TextBox()
        Me.cmdBeamAnalysis = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me._lblLine_2 = New System.Windows.Forms.Label()
        Me._lblLine_1 = New System.Windows.Forms.Label()
        Me._lblLine_0 = New System.Windows.Forms.Label()
        Me.lblGeneral_25 = New System.Windows.Forms.Label()
        Me._lblGeneral_17 = New System.Windows.Forms.Label()
        Me._lblGeneral_16 = New System.Windows.Forms.Label()
        Me.imgShape_2 = New System.Windows.Forms.PictureBox()
        Me.imgShape_3 = New System.Windows.Forms.PictureBox()
        Me.imgShape_1 = New System.Windows.Forms.PictureBox()
        Me.lblGeneral_0 = New System.Windows.Forms.Label()
        Me._lblGeneral_3 = New System.Windows.Forms.Label()
        Me._lblGeneral_4 = New System.Windows.Forms.Label()
        Me._lblGeneral_5 = New System.Windows.Forms.Label()
        Me._lblGeneral_6 = New System.Windows.Forms.Label()
        Me._lblGeneral_7 = New System.Windows.Forms.Label()
        Me.lblGeneral_8 = New System.Windows.Forms.Label()
        Me._lblGeneral_9 = New System.Windows.Forms.Label()
        Me._lblGeneral_10 = New System.Windows.Forms.Label()
        Me._lblGeneral_11 = New System.Windows.Forms.Label()
        Me.lblGeneral_12 = New System.Windows.Forms.Label()
        Me.lblGeneral_14 = New System.Windows.Forms.Label()
        Me.lblGeneral_15 = New System.Windows.Forms.Label()
        Me.lblGeneral_13 = New System.Windows.Forms.Label()
        Me.lblGeneral_2 = New System.Windows.Forms.Label()
        Me._lblGeneral_1 = New System.Windows.Forms.Label()
        Me.imgShape_0 = New System.Windows.Forms.PictureBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainMenu1.SuspendLayout()
        Me._Frame1_2.SuspendLayout()
        Me.fraMessages.SuspendLayout()
        Me._Frame1_3.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me._Frame2_1.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.fraCHSdata.SuspendLayout()
        Me.fraHydrostatic.SuspendLayout()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtInput_12
        '
        Me.txtInput_12.AcceptsReturn = True
        Me.txtInput_12.BackColor = System.Drawing.Color.White
        Me.txtInput_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_12.Location = New System.Drawing.Point(141, 177)
        Me.txtInput_12.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_12.MaxLength = 0
        Me.txtInput_12.Name = "txtInput_12"
        Me.txtInput_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_12.Size = New System.Drawing.Size(44, 22)
        Me.txtInput_12.TabIndex = 12
        Me.txtInput_12.Text = "C2"
        Me.ToolTip1.SetToolTip(Me.txtInput_12, "C2 for Mcr. C2=0 for neutral, -ve for stabilising, +ve for destabilising")
        '
        'txtInput_11
        '
        Me.txtInput_11.AcceptsReturn = True
        Me.txtInput_11.BackColor = System.Drawing.Color.White
        Me.txtInput_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_11.Location = New System.Drawing.Point(52, 177)
        Me.txtInput_11.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_11.MaxLength = 0
        Me.txtInput_11.Name = "txtInput_11"
        Me.txtInput_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_11.Size = New System.Drawing.Size(44, 22)
        Me.txtInput_11.TabIndex = 11
        Me.txtInput_11.Text = "C1"
        Me.ToolTip1.SetToolTip(Me.txtInput_11, " EN 1993-1-1:1992, Annex F.1, C1 for Mcr, tables F.1.1,2 ")
        '
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.Color.White
        Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(52, 148)
        Me.txtInput_0.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_0.MaxLength = 0
        Me.txtInput_0.Name = "txtInput_0"
        Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_0.Size = New System.Drawing.Size(44, 22)
        Me.txtInput_0.TabIndex = 8
        Me.txtInput_0.Text = "CmLT"
        Me.ToolTip1.SetToolTip(Me.txtInput_0, " Equivalent uniform moment factor LTB, for kzy")
        '
        'txtInput_1
        '
        Me.txtInput_1.AcceptsReturn = True
        Me.txtInput_1.BackColor = System.Drawing.Color.White
        Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_1.Location = New System.Drawing.Point(140, 148)
        Me.txtInput_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_1.MaxLength = 0
        Me.txtInput_1.Name = "txtInput_1"
        Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_1.Size = New System.Drawing.Size(44, 22)
        Me.txtInput_1.TabIndex = 9
        Me.txtInput_1.Text = "Cmy"
        Me.ToolTip1.SetToolTip(Me.txtInput_1, " Equivalent uniform moment factor My-y, for kyy")
        '
        'txtInput_2
        '
        Me.txtInput_2.AcceptsReturn = True
        Me.txtInput_2.BackColor = System.Drawing.Color.White
        Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_2.Location = New System.Drawing.Point(232, 148)
        Me.txtInput_2.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_2.MaxLength = 0
        Me.txtInput_2.Name = "txtInput_2"
        Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_2.Size = New System.Drawing.Size(44, 22)
        Me.txtInput_2.TabIndex = 10
        Me.txtInput_2.Text = "Cmz"
        Me.ToolTip1.SetToolTip(Me.txtInput_2, " Equivalent uniform moment factor Mz-z, for kzz")
        '
        'txtInput_3
        '
        Me.txtInput_3.AcceptsReturn = True
        Me.txtInput_3.BackColor = System.Drawing.Color.White
        Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_3.Location = New System.Drawing.Point(184, 255)
        Me.txtInput_3.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_3.MaxLength = 0
        Me.txtInput_3.Name = "txtInput_3"
        Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_3.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_3.TabIndex = 0
        Me.txtInput_3.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtInput_3, " Effective buckling length of compression flange =k(Table 6.6) * distance betw" &
        "een points of lateral restraint ")
        '
        'txtInput_4
        '
        Me.txtInput_4.AcceptsReturn = True
        Me.txtInput_4.BackColor = System.Drawing.Color.White
        Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_4.Location = New System.Drawing.Point(184, 289)
        Me.txtInput_4.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_4.MaxLength = 0
        Me.txtInput_4.Name = "txtInput_4"
        Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_4.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_4.TabIndex = 0
        Me.txtInput_4.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtInput_4, " The column buckling length, Lcr=K*column L ")
        '
        'txtInput_5
        '
        Me.txtInput_5.AcceptsReturn = True
        Me.txtInput_5.BackColor = System.Drawing.Color.White
        Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_5.Location = New System.Drawing.Point(184, 315)
        Me.txtInput_5.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_5.MaxLength = 0
        Me.txtInput_5.Name = "txtInput_5"
        Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_5.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_5.TabIndex = 1
        Me.txtInput_5.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtInput_5, " The column buckling length, Lcr=K*column L ")
        '
        'txt_Fy
        '
        Me.txt_Fy.AcceptsReturn = True
        Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Fy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Fy.Location = New System.Drawing.Point(188, 74)
        Me.txt_Fy.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Fy.MaxLength = 0
        Me.txt_Fy.Name = "txt_Fy"
        Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Fy.Size = New System.Drawing.Size(84, 22)
        Me.txt_Fy.TabIndex = 13
        Me.txt_Fy.Text = " "
        Me.ToolTip1.SetToolTip(Me.txt_Fy, " Enter a specific value of Fy to use in code check ")
        '
        'lbl_Fy_set
        '
        Me.lbl_Fy_set.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy_set.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy_set.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy_set.Location = New System.Drawing.Point(12, 78)
        Me.lbl_Fy_set.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Fy_set.Name = "lbl_Fy_set"
        Me.lbl_Fy_set.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy_set.Size = New System.Drawing.Size(185, 23)
        Me.lbl_Fy_set.TabIndex = 17
        Me.lbl_Fy_set.Text = "Specify Fy yourself  (MPa)"
        Me.ToolTip1.SetToolTip(Me.lbl_Fy_set, "To use a specific value of Fy, click on the input box then enter Fy ")
        '
        'txtInput_13
        '
        Me.txtInput_13.AcceptsReturn = True
        Me.txtInput_13.BackColor = System.Drawing.Color.White
        Me.txtInput_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_13.Location = New System.Drawing.Point(232, 178)
        Me.txtInput_13.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_13.MaxLength = 0
        Me.txtInput_13.Name = "txtInput_13"
        Me.txtInput_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_13.Size = New System.Drawing.Size(44, 22)
        Me.txtInput_13.TabIndex = 165
        Me.txtInput_13.Text = "C2"
        Me.ToolTip1.SetToolTip(Me.txtInput_13, "C2 for Mcr. C2=0 for neutral, -ve for stabilising, +ve for destabilising")
        '
        'txtLcrT
        '
        Me.txtLcrT.AcceptsReturn = True
        Me.txtLcrT.BackColor = System.Drawing.Color.White
        Me.txtLcrT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLcrT.Location = New System.Drawing.Point(182, 341)
        Me.txtLcrT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLcrT.MaxLength = 0
        Me.txtLcrT.Name = "txtLcrT"
        Me.txtLcrT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLcrT.Size = New System.Drawing.Size(88, 22)
        Me.txtLcrT.TabIndex = 2
        Me.txtLcrT.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtLcrT, " The column buckling length, Lcr=K*column L ")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuprintM, Me.mnuSettings, Me.mnuResistanceFactors, Me.mnuTubularJoints, Me.mnu_calc, Me.mnuAppxK, Me.mnuWebTransverse, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(1117, 28)
        Me.MainMenu1.TabIndex = 71
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me._mnufile_6, Me.mnufileExit, Me.ToolStripMenuItem1, Me.mnuMRU})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(44, 24)
        Me.mnuFileM.Text = "&File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(181, 24)
        Me.mnuOpen.Text = "Open data file"
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(181, 24)
        Me.mnuSave.Text = "Save input data"
        '
        '_mnufile_6
        '
        Me._mnufile_6.Name = "_mnufile_6"
        Me._mnufile_6.Size = New System.Drawing.Size(178, 6)
        '
        'mnufileExit
        '
        Me.mnufileExit.Name = "mnufileExit"
        Me.mnufileExit.Size = New System.Drawing.Size(181, 24)
        Me.mnufileExit.Text = "Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(178, 6)
        '
        'mnuMRU
        '
        Me.mnuMRU.Name = "mnuMRU"
        Me.mnuMRU.Size = New System.Drawing.Size(181, 24)
        Me.mnuMRU.Text = "Recent files..."
        '
        'mnuprintM
        '
        Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrintMSWord})
        Me.mnuprintM.Name = "mnuprintM"
        Me.mnuprintM.Size = New System.Drawing.Size(111, 24)
        Me.mnuprintM.Text = "&Print output   "
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(164, 24)
        Me.mnuPrint.Text = "Print"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(164, 24)
        Me.mnuPrintPreview.Text = "Print preview"
        '
        'mnuPrintMSWord
        '
        Me.mnuPrintMSWord.Image = CType(resources.GetObject("mnuPrintMSWord.Image"), System.Drawing.Image)
        Me.mnuPrintMSWord.Name = "mnuPrintMSWord"
        Me.mnuPrintMSWord.Size = New System.Drawing.Size(164, 24)
        Me.mnuPrintMSWord.Text = "To MS Word"
        '
        'mnuSettings
        '
        Me.mnuSettings.Name = "mnuSettings"
        Me.mnuSettings.Size = New System.Drawing.Size(108, 24)
        Me.mnuSettings.Text = "NAD settings"
        '
        'mnuResistanceFactors
        '
        Me.mnuResistanceFactors.Name = "mnuResistanceFactors"
        Me.mnuResistanceFactors.Size = New System.Drawing.Size(139, 24)
        Me.mnuResistanceFactors.Text = "Resistance factors"
        '
        'mnuTubularJoints
        '
        Me.mnuTubularJoints.Name = "mnuTubularJoints"
        Me.mnuTubularJoints.Size = New System.Drawing.Size(111, 24)
        Me.mnuTubularJoints.Text = "Tubular joints"
        '
        'mnu_calc
        '
        Me.mnu_calc.Name = "mnu_calc"
        Me.mnu_calc.Size = New System.Drawing.Size(100, 24)
        Me.mnu_calc.Text = "Calculator   "
        '
        'mnuAppxK
        '
        Me.mnuAppxK.Name = "mnuAppxK"
        Me.mnuAppxK.Size = New System.Drawing.Size(113, 24)
        Me.mnuAppxK.Text = "Appendix K.7 "
        Me.mnuAppxK.Visible = False
        '
        'mnuWebTransverse
        '
        Me.mnuWebTransverse.Name = "mnuWebTransverse"
        Me.mnuWebTransverse.Size = New System.Drawing.Size(92, 24)
        Me.mnuWebTransverse.Text = "Web check"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(53, 24)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(136, 24)
        Me.mnuHelp.Text = "Contents"
        '
        '_mnuHelp_2
        '
        Me._mnuHelp_2.Name = "_mnuHelp_2"
        Me._mnuHelp_2.Size = New System.Drawing.Size(133, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(136, 24)
        Me.mnuHelpAbout.Text = "About"
        '
        '_Frame1_2
        '
        Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_Vy)
        Me._Frame1_2.Controls.Add(Me.cmdViewCalcData)
        Me._Frame1_2.Controls.Add(Me.lbl_res_25)
        Me._Frame1_2.Controls.Add(Me.lbl_res_21)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_4)
        Me._Frame1_2.Controls.Add(Me.lbl_res_22)
        Me._Frame1_2.Controls.Add(Me.lbl_res_23)
        Me._Frame1_2.Controls.Add(Me.lbl_res_24)
        Me._Frame1_2.Controls.Add(Me.lbl_res_20)
        Me._Frame1_2.Controls.Add(Me.lbl_res_19)
        Me._Frame1_2.Controls.Add(Me.lbl_res_14)
        Me._Frame1_2.Controls.Add(Me.lbl_res_12)
        Me._Frame1_2.Controls.Add(Me.lbl_res_13)
        Me._Frame1_2.Controls.Add(Me.lbl_res_11)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_3)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_2)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_1)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_0)
        Me._Frame1_2.Controls.Add(Me.lbl_res_6)
        Me._Frame1_2.Controls.Add(Me.lbl_res_3)
        Me._Frame1_2.Controls.Add(Me.lbl_res_2)
        Me._Frame1_2.Controls.Add(Me.lbl_res_1)
        Me._Frame1_2.Controls.Add(Me.lbl_res_10)
        Me._Frame1_2.Controls.Add(Me.lbl_res_9)
        Me._Frame1_2.Controls.Add(Me.lbl_res_8)
        Me._Frame1_2.Controls.Add(Me.lbl_res_7)
        Me._Frame1_2.Controls.Add(Me.lbl_res_5)
        Me._Frame1_2.Controls.Add(Me.lbl_res_4)
        Me._Frame1_2.Controls.Add(Me.lbl_res_0)
        Me._Frame1_2.Controls.Add(Me.lbl_res_18)
        Me._Frame1_2.Controls.Add(Me.lbl_res_17)
        Me._Frame1_2.Controls.Add(Me.lbl_res_16)
        Me._Frame1_2.Controls.Add(Me.lbl_res_15)
        Me._Frame1_2.Controls.Add(Me.fraMessages)
        Me._Frame1_2.Controls.Add(Me.lbl_res_36)
        Me._Frame1_2.Controls.Add(Me.lbl_res_35)
        Me._Frame1_2.Controls.Add(Me.lbl_res_34)
        Me._Frame1_2.Controls.Add(Me.lbl_res_33)
        Me._Frame1_2.Controls.Add(Me.lbl_res_32)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_6)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_5)
        Me._Frame1_2.Controls.Add(Me.lbl_res_31)
        Me._Frame1_2.Controls.Add(Me.lbl_res_30)
        Me._Frame1_2.Controls.Add(Me.lbl_res_27)
        Me._Frame1_2.Controls.Add(Me.lbl_res_28)
        Me._Frame1_2.Controls.Add(Me.lbl_res_29)
        Me._Frame1_2.Controls.Add(Me.lblVy_IR)
        Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_2.Location = New System.Drawing.Point(565, 33)
        Me._Frame1_2.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_2.Name = "_Frame1_2"
        Me._Frame1_2.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_2.Size = New System.Drawing.Size(297, 687)
        Me._Frame1_2.TabIndex = 69
        Me._Frame1_2.TabStop = False
        Me._Frame1_2.Text = "Code check results "
        '
        'lblPass_Fail_Vy
        '
        Me.lblPass_Fail_Vy.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_Vy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_Vy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_Vy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_Vy.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_Vy.Location = New System.Drawing.Point(264, 66)
        Me.lblPass_Fail_Vy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_Vy.Name = "lblPass_Fail_Vy"
        Me.lblPass_Fail_Vy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_Vy.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_Vy.TabIndex = 179
        Me.lblPass_Fail_Vy.Text = " "
        Me.lblPass_Fail_Vy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdViewCalcData
        '
        Me.cmdViewCalcData.Location = New System.Drawing.Point(16, 641)
        Me.cmdViewCalcData.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdViewCalcData.Name = "cmdViewCalcData"
        Me.cmdViewCalcData.Size = New System.Drawing.Size(257, 27)
        Me.cmdViewCalcData.TabIndex = 178
        Me.cmdViewCalcData.Text = "View calculation details"
        Me.cmdViewCalcData.UseVisualStyleBackColor = True
        '
        'lbl_res_25
        '
        Me.lbl_res_25.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_25.Location = New System.Drawing.Point(200, 310)
        Me.lbl_res_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_25.Name = "lbl_res_25"
        Me.lbl_res_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_25.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_25.TabIndex = 176
        Me.lbl_res_25.Text = "25"
        '
        'lbl_res_21
        '
        Me.lbl_res_21.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_21.Location = New System.Drawing.Point(8, 292)
        Me.lbl_res_21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_21.Name = "lbl_res_21"
        Me.lbl_res_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_21.Size = New System.Drawing.Size(253, 20)
        Me.lbl_res_21.TabIndex = 175
        Me.lbl_res_21.Text = "21"
        '
        'lblPass_Fail_4
        '
        Me.lblPass_Fail_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_4.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_4.Location = New System.Drawing.Point(264, 308)
        Me.lblPass_Fail_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_4.Name = "lblPass_Fail_4"
        Me.lblPass_Fail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_4.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_4.TabIndex = 174
        Me.lblPass_Fail_4.Text = " "
        Me.lblPass_Fail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_res_22
        '
        Me.lbl_res_22.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_22.Location = New System.Drawing.Point(12, 310)
        Me.lbl_res_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_22.Name = "lbl_res_22"
        Me.lbl_res_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_22.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_22.TabIndex = 173
        Me.lbl_res_22.Text = "22"
        '
        'lbl_res_23
        '
        Me.lbl_res_23.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_23.Location = New System.Drawing.Point(72, 310)
        Me.lbl_res_23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_23.Name = "lbl_res_23"
        Me.lbl_res_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_23.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_23.TabIndex = 172
        Me.lbl_res_23.Text = "23"
        '
        'lbl_res_24
        '
        Me.lbl_res_24.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_24.Location = New System.Drawing.Point(132, 310)
        Me.lbl_res_24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_24.Name = "lbl_res_24"
        Me.lbl_res_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_24.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_24.TabIndex = 171
        Me.lbl_res_24.Text = "24"
        '
        'lbl_res_20
        '
        Me.lbl_res_20.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_20.Location = New System.Drawing.Point(200, 258)
        Me.lbl_res_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_20.Name = "lbl_res_20"
        Me.lbl_res_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_20.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_20.TabIndex = 170
        Me.lbl_res_20.Text = "20"
        '
        'lbl_res_19
        '
        Me.lbl_res_19.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_19.Location = New System.Drawing.Point(132, 258)
        Me.lbl_res_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_19.Name = "lbl_res_19"
        Me.lbl_res_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_19.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_19.TabIndex = 169
        Me.lbl_res_19.Text = "19"
        '
        'lbl_res_14
        '
        Me.lbl_res_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_14.Location = New System.Drawing.Point(132, 207)
        Me.lbl_res_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_14.Name = "lbl_res_14"
        Me.lbl_res_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_14.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_14.TabIndex = 168
        Me.lbl_res_14.Text = "14"
        '
        'lbl_res_12
        '
        Me.lbl_res_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_12.Location = New System.Drawing.Point(12, 207)
        Me.lbl_res_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_12.Name = "lbl_res_12"
        Me.lbl_res_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_12.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_12.TabIndex = 167
        Me.lbl_res_12.Text = "12"
        '
        'lbl_res_13
        '
        Me.lbl_res_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_13.Location = New System.Drawing.Point(72, 207)
        Me.lbl_res_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_13.Name = "lbl_res_13"
        Me.lbl_res_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_13.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_13.TabIndex = 166
        Me.lbl_res_13.Text = "13"
        '
        'lbl_res_11
        '
        Me.lbl_res_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_11.Location = New System.Drawing.Point(12, 188)
        Me.lbl_res_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_11.Name = "lbl_res_11"
        Me.lbl_res_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_11.Size = New System.Drawing.Size(249, 20)
        Me.lbl_res_11.TabIndex = 165
        Me.lbl_res_11.Text = "11"
        '
        'lblPass_Fail_3
        '
        Me.lblPass_Fail_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_3.Location = New System.Drawing.Point(264, 257)
        Me.lblPass_Fail_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
        Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_3.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_3.TabIndex = 164
        Me.lblPass_Fail_3.Text = " "
        Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_2
        '
        Me.lblPass_Fail_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(264, 206)
        Me.lblPass_Fail_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_2.TabIndex = 163
        Me.lblPass_Fail_2.Text = " "
        Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_1
        '
        Me.lblPass_Fail_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(264, 137)
        Me.lblPass_Fail_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_1.TabIndex = 162
        Me.lblPass_Fail_1.Text = " "
        Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_0
        '
        Me.lblPass_Fail_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_0.Location = New System.Drawing.Point(264, 43)
        Me.lblPass_Fail_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
        Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_0.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_0.TabIndex = 161
        Me.lblPass_Fail_0.Text = " "
        Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_res_6
        '
        Me.lbl_res_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_6.Location = New System.Drawing.Point(12, 137)
        Me.lbl_res_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_6.Name = "lbl_res_6"
        Me.lbl_res_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_6.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_6.TabIndex = 160
        Me.lbl_res_6.Text = "6"
        '
        'lbl_res_3
        '
        Me.lbl_res_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_3.Location = New System.Drawing.Point(12, 66)
        Me.lbl_res_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_3.Name = "lbl_res_3"
        Me.lbl_res_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_3.Size = New System.Drawing.Size(179, 17)
        Me.lbl_res_3.TabIndex = 159
        Me.lbl_res_3.Text = "3"
        '
        'lbl_res_2
        '
        Me.lbl_res_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_2.Location = New System.Drawing.Point(196, 45)
        Me.lbl_res_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_2.Name = "lbl_res_2"
        Me.lbl_res_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_2.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_2.TabIndex = 158
        Me.lbl_res_2.Text = "2"
        '
        'lbl_res_1
        '
        Me.lbl_res_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_1.Location = New System.Drawing.Point(12, 44)
        Me.lbl_res_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_1.Name = "lbl_res_1"
        Me.lbl_res_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_1.Size = New System.Drawing.Size(169, 20)
        Me.lbl_res_1.TabIndex = 157
        Me.lbl_res_1.Text = "1"
        '
        'lbl_res_10
        '
        Me.lbl_res_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_10.Location = New System.Drawing.Point(12, 170)
        Me.lbl_res_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_10.Name = "lbl_res_10"
        Me.lbl_res_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_10.Size = New System.Drawing.Size(257, 20)
        Me.lbl_res_10.TabIndex = 156
        Me.lbl_res_10.Text = "10"
        '
        'lbl_res_9
        '
        Me.lbl_res_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_9.Location = New System.Drawing.Point(200, 137)
        Me.lbl_res_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_9.Name = "lbl_res_9"
        Me.lbl_res_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_9.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_9.TabIndex = 155
        Me.lbl_res_9.Text = "9"
        '
        'lbl_res_8
        '
        Me.lbl_res_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_8.Location = New System.Drawing.Point(132, 137)
        Me.lbl_res_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_8.Name = "lbl_res_8"
        Me.lbl_res_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_8.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_8.TabIndex = 154
        Me.lbl_res_8.Text = "8"
        '
        'lbl_res_7
        '
        Me.lbl_res_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_7.Location = New System.Drawing.Point(72, 137)
        Me.lbl_res_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_7.Name = "lbl_res_7"
        Me.lbl_res_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_7.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_7.TabIndex = 153
        Me.lbl_res_7.Text = "7"
        '
        'lbl_res_5
        '
        Me.lbl_res_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_5.Location = New System.Drawing.Point(12, 118)
        Me.lbl_res_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_5.Name = "lbl_res_5"
        Me.lbl_res_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_5.Size = New System.Drawing.Size(249, 20)
        Me.lbl_res_5.TabIndex = 152
        Me.lbl_res_5.Text = "5"
        '
        'lbl_res_4
        '
        Me.lbl_res_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_4.Location = New System.Drawing.Point(12, 100)
        Me.lbl_res_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_4.Name = "lbl_res_4"
        Me.lbl_res_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_4.Size = New System.Drawing.Size(270, 20)
        Me.lbl_res_4.TabIndex = 151
        Me.lbl_res_4.Text = "4"
        '
        'lbl_res_0
        '
        Me.lbl_res_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_0.Location = New System.Drawing.Point(12, 22)
        Me.lbl_res_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_0.Name = "lbl_res_0"
        Me.lbl_res_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_0.Size = New System.Drawing.Size(129, 20)
        Me.lbl_res_0.TabIndex = 150
        Me.lbl_res_0.Text = "0"
        '
        'lbl_res_18
        '
        Me.lbl_res_18.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_18.Location = New System.Drawing.Point(72, 258)
        Me.lbl_res_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_18.Name = "lbl_res_18"
        Me.lbl_res_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_18.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_18.TabIndex = 149
        Me.lbl_res_18.Text = "18"
        '
        'lbl_res_17
        '
        Me.lbl_res_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_17.Location = New System.Drawing.Point(12, 258)
        Me.lbl_res_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_17.Name = "lbl_res_17"
        Me.lbl_res_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_17.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_17.TabIndex = 148
        Me.lbl_res_17.Text = "17"
        '
        'lbl_res_16
        '
        Me.lbl_res_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_16.Location = New System.Drawing.Point(8, 240)
        Me.lbl_res_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_16.Name = "lbl_res_16"
        Me.lbl_res_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_16.Size = New System.Drawing.Size(257, 20)
        Me.lbl_res_16.TabIndex = 147
        Me.lbl_res_16.Text = "16"
        '
        'lbl_res_15
        '
        Me.lbl_res_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_15.Location = New System.Drawing.Point(200, 207)
        Me.lbl_res_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_15.Name = "lbl_res_15"
        Me.lbl_res_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_15.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_15.TabIndex = 146
        Me.lbl_res_15.Text = "15"
        '
        'fraMessages
        '
        Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
        Me.fraMessages.Controls.Add(Me.lstWarnings)
        Me.fraMessages.Controls.Add(Me.lstErrors)
        Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
        Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
        Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMessages.Location = New System.Drawing.Point(9, 433)
        Me.fraMessages.Margin = New System.Windows.Forms.Padding(4)
        Me.fraMessages.Name = "fraMessages"
        Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMessages.Size = New System.Drawing.Size(281, 182)
        Me.fraMessages.TabIndex = 117
        Me.fraMessages.TabStop = False
        Me.fraMessages.Text = "Messages"
        '
        'lstWarnings
        '
        Me.lstWarnings.BackColor = System.Drawing.Color.White
        Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarnings.ItemHeight = 16
        Me.lstWarnings.Location = New System.Drawing.Point(4, 126)
        Me.lstWarnings.Margin = New System.Windows.Forms.Padding(4)
        Me.lstWarnings.Name = "lstWarnings"
        Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarnings.Size = New System.Drawing.Size(268, 52)
        Me.lstWarnings.TabIndex = 119
        '
        'lstErrors
        '
        Me.lstErrors.BackColor = System.Drawing.Color.White
        Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstErrors.ForeColor = System.Drawing.Color.White
        Me.lstErrors.ItemHeight = 16
        Me.lstErrors.Location = New System.Drawing.Point(4, 44)
        Me.lstErrors.Margin = New System.Windows.Forms.Padding(4)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErrors.Size = New System.Drawing.Size(268, 52)
        Me.lstErrors.TabIndex = 118
        '
        'Lbl_LstWarnings
        '
        Me.Lbl_LstWarnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_LstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_LstWarnings.Location = New System.Drawing.Point(4, 103)
        Me.Lbl_LstWarnings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
        Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_LstWarnings.Size = New System.Drawing.Size(269, 23)
        Me.Lbl_LstWarnings.TabIndex = 121
        Me.Lbl_LstWarnings.Text = "Warnings"
        Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lbl_LstWarnings.Visible = False
        '
        'lbl_lstErrors
        '
        Me.lbl_lstErrors.BackColor = System.Drawing.Color.Red
        Me.lbl_lstErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_lstErrors.ForeColor = System.Drawing.Color.White
        Me.lbl_lstErrors.Location = New System.Drawing.Point(4, 22)
        Me.lbl_lstErrors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_lstErrors.Name = "lbl_lstErrors"
        Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lstErrors.Size = New System.Drawing.Size(269, 23)
        Me.lbl_lstErrors.TabIndex = 120
        Me.lbl_lstErrors.Text = "Errors"
        Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_lstErrors.Visible = False
        '
        'lbl_res_36
        '
        Me.lbl_res_36.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_36.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_36.Location = New System.Drawing.Point(199, 400)
        Me.lbl_res_36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_36.Name = "lbl_res_36"
        Me.lbl_res_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_36.Size = New System.Drawing.Size(45, 16)
        Me.lbl_res_36.TabIndex = 144
        Me.lbl_res_36.Text = "36"
        '
        'lbl_res_35
        '
        Me.lbl_res_35.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_35.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_35.Location = New System.Drawing.Point(135, 400)
        Me.lbl_res_35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_35.Name = "lbl_res_35"
        Me.lbl_res_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_35.Size = New System.Drawing.Size(57, 16)
        Me.lbl_res_35.TabIndex = 143
        Me.lbl_res_35.Text = "35"
        '
        'lbl_res_34
        '
        Me.lbl_res_34.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_34.Location = New System.Drawing.Point(71, 400)
        Me.lbl_res_34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_34.Name = "lbl_res_34"
        Me.lbl_res_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_34.Size = New System.Drawing.Size(57, 16)
        Me.lbl_res_34.TabIndex = 142
        Me.lbl_res_34.Text = "34"
        '
        'lbl_res_33
        '
        Me.lbl_res_33.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_33.Location = New System.Drawing.Point(7, 400)
        Me.lbl_res_33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_33.Name = "lbl_res_33"
        Me.lbl_res_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_33.Size = New System.Drawing.Size(61, 16)
        Me.lbl_res_33.TabIndex = 141
        Me.lbl_res_33.Text = "33"
        '
        'lbl_res_32
        '
        Me.lbl_res_32.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_32.Location = New System.Drawing.Point(7, 382)
        Me.lbl_res_32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_32.Name = "lbl_res_32"
        Me.lbl_res_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_32.Size = New System.Drawing.Size(267, 17)
        Me.lbl_res_32.TabIndex = 140
        Me.lbl_res_32.Text = "32"
        '
        'lblPass_Fail_6
        '
        Me.lblPass_Fail_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_6.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_6.Location = New System.Drawing.Point(264, 401)
        Me.lblPass_Fail_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_6.Name = "lblPass_Fail_6"
        Me.lblPass_Fail_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_6.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_6.TabIndex = 177
        Me.lblPass_Fail_6.Text = " "
        Me.lblPass_Fail_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_5
        '
        Me.lblPass_Fail_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_5.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_5.Location = New System.Drawing.Point(264, 357)
        Me.lblPass_Fail_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_5.Name = "lblPass_Fail_5"
        Me.lblPass_Fail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_5.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_5.TabIndex = 138
        Me.lblPass_Fail_5.Text = " "
        Me.lblPass_Fail_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_res_31
        '
        Me.lbl_res_31.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_31.Location = New System.Drawing.Point(199, 359)
        Me.lbl_res_31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_31.Name = "lbl_res_31"
        Me.lbl_res_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_31.Size = New System.Drawing.Size(39, 17)
        Me.lbl_res_31.TabIndex = 137
        Me.lbl_res_31.Text = "31"
        '
        'lbl_res_30
        '
        Me.lbl_res_30.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_30.Location = New System.Drawing.Point(135, 359)
        Me.lbl_res_30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_30.Name = "lbl_res_30"
        Me.lbl_res_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_30.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_30.TabIndex = 136
        Me.lbl_res_30.Text = "30"
        '
        'lbl_res_27
        '
        Me.lbl_res_27.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_27.Location = New System.Drawing.Point(9, 337)
        Me.lbl_res_27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_27.Name = "lbl_res_27"
        Me.lbl_res_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_27.Size = New System.Drawing.Size(273, 20)
        Me.lbl_res_27.TabIndex = 135
        Me.lbl_res_27.Text = "27"
        '
        'lbl_res_28
        '
        Me.lbl_res_28.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_28.Location = New System.Drawing.Point(7, 358)
        Me.lbl_res_28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_28.Name = "lbl_res_28"
        Me.lbl_res_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_28.Size = New System.Drawing.Size(61, 20)
        Me.lbl_res_28.TabIndex = 134
        Me.lbl_res_28.Text = "28"
        '
        'lbl_res_29
        '
        Me.lbl_res_29.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_29.Location = New System.Drawing.Point(71, 359)
        Me.lbl_res_29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_29.Name = "lbl_res_29"
        Me.lbl_res_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_29.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_29.TabIndex = 133
        Me.lbl_res_29.Text = "29"
        '
        'lblVy_IR
        '
        Me.lblVy_IR.BackColor = System.Drawing.SystemColors.Control
        Me.lblVy_IR.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVy_IR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVy_IR.Location = New System.Drawing.Point(196, 68)
        Me.lblVy_IR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVy_IR.Name = "lblVy_IR"
        Me.lblVy_IR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVy_IR.Size = New System.Drawing.Size(57, 20)
        Me.lblVy_IR.TabIndex = 132
        Me.lblVy_IR.Text = "26"
        '
        '_Frame1_3
        '
        Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_3.Controls.Add(Me.lblSecRd_9)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_10)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_0)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_9)
        Me._Frame1_3.Controls.Add(Me.lblCapacities_1)
        Me._Frame1_3.Controls.Add(Me.lblCapacities)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_8)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_7)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_6)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_5)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_4)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_3)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_2)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_1)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_8)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_1)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_2)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_3)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_4)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_5)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_6)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_7)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_0)
        Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_3.Location = New System.Drawing.Point(860, 33)
        Me._Frame1_3.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_3.Name = "_Frame1_3"
        Me._Frame1_3.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_3.Size = New System.Drawing.Size(241, 687)
        Me._Frame1_3.TabIndex = 61
        Me._Frame1_3.TabStop = False
        Me._Frame1_3.Text = "Additional results"
        '
        'lblSecRd_9
        '
        Me.lblSecRd_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_9.Location = New System.Drawing.Point(12, 566)
        Me.lblSecRd_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_9.Name = "lblSecRd_9"
        Me.lblSecRd_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_9.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_9.TabIndex = 152
        Me.lblSecRd_9.Text = "Label1"
        '
        'lbl_add_data_10
        '
        Me.lbl_add_data_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_10.Location = New System.Drawing.Point(12, 245)
        Me.lbl_add_data_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_10.Name = "lbl_add_data_10"
        Me.lbl_add_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_10.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_10.TabIndex = 151
        Me.lbl_add_data_10.Text = "Additional data"
        '
        'lbl_add_data_0
        '
        Me.lbl_add_data_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_0.Location = New System.Drawing.Point(12, 594)
        Me.lbl_add_data_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_0.Name = "lbl_add_data_0"
        Me.lbl_add_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_0.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_0.TabIndex = 150
        Me.lbl_add_data_0.Text = "Additional data"
        '
        'lbl_add_data_9
        '
        Me.lbl_add_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_9.Location = New System.Drawing.Point(12, 222)
        Me.lbl_add_data_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_9.Name = "lbl_add_data_9"
        Me.lbl_add_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_9.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_9.TabIndex = 149
        Me.lbl_add_data_9.Text = "Additional data"
        '
        'lblCapacities_1
        '
        Me.lblCapacities_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCapacities_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCapacities_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCapacities_1.Location = New System.Drawing.Point(12, 364)
        Me.lblCapacities_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCapacities_1.Name = "lblCapacities_1"
        Me.lblCapacities_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCapacities_1.Size = New System.Drawing.Size(151, 18)
        Me.lblCapacities_1.TabIndex = 148
        Me.lblCapacities_1.Text = " ( Taken individually )"
        '
        'lblCapacities
        '
        Me.lblCapacities.BackColor = System.Drawing.SystemColors.Control
        Me.lblCapacities.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCapacities.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCapacities.Location = New System.Drawing.Point(12, 345)
        Me.lblCapacities.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCapacities.Name = "lblCapacities"
        Me.lblCapacities.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCapacities.Size = New System.Drawing.Size(151, 21)
        Me.lblCapacities.TabIndex = 147
        Me.lblCapacities.Text = "Member capacities"
        '
        'lblSecRd_8
        '
        Me.lblSecRd_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_8.Location = New System.Drawing.Point(12, 544)
        Me.lblSecRd_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_8.Name = "lblSecRd_8"
        Me.lblSecRd_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_8.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_8.TabIndex = 146
        Me.lblSecRd_8.Text = "Label1"
        '
        'lblSecRd_7
        '
        Me.lblSecRd_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_7.Location = New System.Drawing.Point(12, 522)
        Me.lblSecRd_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_7.Name = "lblSecRd_7"
        Me.lblSecRd_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_7.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_7.TabIndex = 145
        Me.lblSecRd_7.Text = "Label1"
        '
        'lblSecRd_6
        '
        Me.lblSecRd_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_6.Location = New System.Drawing.Point(12, 500)
        Me.lblSecRd_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_6.Name = "lblSecRd_6"
        Me.lblSecRd_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_6.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_6.TabIndex = 144
        Me.lblSecRd_6.Text = "Label1"
        '
        'lblSecRd_5
        '
        Me.lblSecRd_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_5.Location = New System.Drawing.Point(12, 478)
        Me.lblSecRd_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_5.Name = "lblSecRd_5"
        Me.lblSecRd_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_5.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_5.TabIndex = 143
        Me.lblSecRd_5.Text = "Label1"
        '
        'lblSecRd_4
        '
        Me.lblSecRd_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_4.Location = New System.Drawing.Point(12, 455)
        Me.lblSecRd_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_4.Name = "lblSecRd_4"
        Me.lblSecRd_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_4.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_4.TabIndex = 142
        Me.lblSecRd_4.Text = "Label1"
        '
        'lblSecRd_3
        '
        Me.lblSecRd_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_3.Location = New System.Drawing.Point(12, 433)
        Me.lblSecRd_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_3.Name = "lblSecRd_3"
        Me.lblSecRd_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_3.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_3.TabIndex = 141
        Me.lblSecRd_3.Text = "Label1"
        '
        'lblSecRd_2
        '
        Me.lblSecRd_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_2.Location = New System.Drawing.Point(12, 411)
        Me.lblSecRd_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_2.Name = "lblSecRd_2"
        Me.lblSecRd_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_2.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_2.TabIndex = 140
        Me.lblSecRd_2.Text = "Label1"
        '
        'lblSecRd_1
        '
        Me.lblSecRd_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_1.Location = New System.Drawing.Point(12, 389)
        Me.lblSecRd_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_1.Name = "lblSecRd_1"
        Me.lblSecRd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_1.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_1.TabIndex = 139
        Me.lblSecRd_1.Text = "Label1"
        '
        'lbl_add_data_8
        '
        Me.lbl_add_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_8.Location = New System.Drawing.Point(12, 203)
        Me.lbl_add_data_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_8.Name = "lbl_add_data_8"
        Me.lbl_add_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_8.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_8.TabIndex = 137
        Me.lbl_add_data_8.Text = "Additional data"
        '
        'lbl_add_data_1
        '
        Me.lbl_add_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_1.Location = New System.Drawing.Point(12, 33)
        Me.lbl_add_data_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_1.Name = "lbl_add_data_1"
        Me.lbl_add_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_1.Size = New System.Drawing.Size(212, 20)
        Me.lbl_add_data_1.TabIndex = 136
        Me.lbl_add_data_1.Text = "Additional data"
        '
        'lbl_add_data_2
        '
        Me.lbl_add_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_2.Location = New System.Drawing.Point(12, 55)
        Me.lbl_add_data_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_2.Name = "lbl_add_data_2"
        Me.lbl_add_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_2.Size = New System.Drawing.Size(212, 23)
        Me.lbl_add_data_2.TabIndex = 135
        Me.lbl_add_data_2.Text = "Additional data"
        '
        'lbl_add_data_3
        '
        Me.lbl_add_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_3.Location = New System.Drawing.Point(12, 78)
        Me.lbl_add_data_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_3.Name = "lbl_add_data_3"
        Me.lbl_add_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_3.Size = New System.Drawing.Size(212, 23)
        Me.lbl_add_data_3.TabIndex = 134
        Me.lbl_add_data_3.Text = "Additional data"
        '
        'lbl_add_data_4
        '
        Me.lbl_add_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_4.Location = New System.Drawing.Point(12, 114)
        Me.lbl_add_data_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_4.Name = "lbl_add_data_4"
        Me.lbl_add_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_4.Size = New System.Drawing.Size(185, 20)
        Me.lbl_add_data_4.TabIndex = 133
        Me.lbl_add_data_4.Text = "Additional data"
        '
        'lbl_add_data_5
        '
        Me.lbl_add_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_5.Location = New System.Drawing.Point(12, 137)
        Me.lbl_add_data_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_5.Name = "lbl_add_data_5"
        Me.lbl_add_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_5.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_5.TabIndex = 132
        Me.lbl_add_data_5.Text = "Additional data"
        '
        'lbl_add_data_6
        '
        Me.lbl_add_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_6.Location = New System.Drawing.Point(12, 159)
        Me.lbl_add_data_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_6.Name = "lbl_add_data_6"
        Me.lbl_add_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_6.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_6.TabIndex = 131
        Me.lbl_add_data_6.Text = "Additional data"
        '
        'lbl_add_data_7
        '
        Me.lbl_add_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_7.Location = New System.Drawing.Point(12, 181)
        Me.lbl_add_data_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_7.Name = "lbl_add_data_7"
        Me.lbl_add_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_7.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_7.TabIndex = 130
        Me.lbl_add_data_7.Text = "Additional data"
        '
        'lblSecRd_0
        '
        Me.lblSecRd_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_0.Location = New System.Drawing.Point(13, 610)
        Me.lblSecRd_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_0.Name = "lblSecRd_0"
        Me.lblSecRd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_0.Size = New System.Drawing.Size(184, 23)
        Me.lblSecRd_0.TabIndex = 105
        Me.lblSecRd_0.Text = "Label1"
        '
        '_Frame1_1
        '
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me.cmdShape_reverse)
        Me._Frame1_1.Controls.Add(Me.cmdShape_All)
        Me._Frame1_1.Controls.Add(Me.cmdShape_CHS)
        Me._Frame1_1.Controls.Add(Me.cmdShape_RHS)
        Me._Frame1_1.Controls.Add(Me.cmdShape_C)
        Me._Frame1_1.Controls.Add(Me.cmdShape_I)
        Me._Frame1_1.Controls.Add(Me.Label2)
        Me._Frame1_1.Controls.Add(Me.cmdViewSection)
        Me._Frame1_1.Controls.Add(Me.lblsection)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_17)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_16)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_4)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_3)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_2)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_1)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_5)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_9)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_8)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_7)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_6)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_10)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_0)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_15)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_14)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_12)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_11)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_13)
        Me._Frame1_1.Controls.Add(Me._Frame2_1)
        Me._Frame1_1.Controls.Add(Me.lstSections)
        Me._Frame1_1.Controls.Add(Me.cmdUserSection)
        Me._Frame1_1.Controls.Add(Me.cmd_test_sec)
        Me._Frame1_1.Controls.Add(Me.Combo_sect)
        Me._Frame1_1.Controls.Add(Me._lblLine_6)
        Me._Frame1_1.Controls.Add(Me._lblLine_5)
        Me._Frame1_1.Controls.Add(Me._lblGeneral_19)
        Me._Frame1_1.Controls.Add(Me._lblGeneral_18)
        Me._Frame1_1.Controls.Add(Me.lblGrade)
        Me._Frame1_1.Controls.Add(Me._lblGeneral_22)
        Me._Frame1_1.Controls.Add(Me.lbl_Fy)
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(301, 33)
        Me._Frame1_1.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(264, 687)
        Me._Frame1_1.TabIndex = 34
        Me._Frame1_1.TabStop = False
        Me._Frame1_1.Text = "Section data "
        '
        'cmdShape_reverse
        '
        Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
        Me.cmdShape_reverse.Location = New System.Drawing.Point(213, 49)
        Me.cmdShape_reverse.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShape_reverse.Name = "cmdShape_reverse"
        Me.cmdShape_reverse.Size = New System.Drawing.Size(40, 27)
        Me.cmdShape_reverse.TabIndex = 241
        Me.cmdShape_reverse.UseVisualStyleBackColor = True
        '
        'cmdShape_All
        '
        Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShape_All.Location = New System.Drawing.Point(13, 49)
        Me.cmdShape_All.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShape_All.Name = "cmdShape_All"
        Me.cmdShape_All.Size = New System.Drawing.Size(40, 27)
        Me.cmdShape_All.TabIndex = 240
        Me.cmdShape_All.Text = "All"
        Me.cmdShape_All.UseVisualStyleBackColor = True
        '
        'cmdShape_CHS
        '
        Me.cmdShape_CHS.AutoSize = True
        Me.cmdShape_CHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_CHS.Image = CType(resources.GetObject("cmdShape_CHS.Image"), System.Drawing.Image)
        Me.cmdShape_CHS.Location = New System.Drawing.Point(173, 49)
        Me.cmdShape_CHS.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShape_CHS.Name = "cmdShape_CHS"
        Me.cmdShape_CHS.Size = New System.Drawing.Size(40, 27)
        Me.cmdShape_CHS.TabIndex = 239
        Me.cmdShape_CHS.UseVisualStyleBackColor = True
        '
        'cmdShape_RHS
        '
        Me.cmdShape_RHS.AutoSize = True
        Me.cmdShape_RHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_RHS.Image = CType(resources.GetObject("cmdShape_RHS.Image"), System.Drawing.Image)
        Me.cmdShape_RHS.Location = New System.Drawing.Point(133, 49)
        Me.cmdShape_RHS.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShape_RHS.Name = "cmdShape_RHS"
        Me.cmdShape_RHS.Size = New System.Drawing.Size(40, 27)
        Me.cmdShape_RHS.TabIndex = 238
        Me.cmdShape_RHS.UseVisualStyleBackColor = True
        '
        'cmdShape_C
        '
        Me.cmdShape_C.AutoSize = True
        Me.cmdShape_C.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_C.Image = CType(resources.GetObject("cmdShape_C.Image"), System.Drawing.Image)
        Me.cmdShape_C.Location = New System.Drawing.Point(93, 49)
        Me.cmdShape_C.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShape_C.Name = "cmdShape_C"
        Me.cmdShape_C.Size = New System.Drawing.Size(40, 27)
        Me.cmdShape_C.TabIndex = 237
        Me.cmdShape_C.UseVisualStyleBackColor = True
        '
        'cmdShape_I
        '
        Me.cmdShape_I.AutoSize = True
        Me.cmdShape_I.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_I.Image = CType(resources.GetObject("cmdShape_I.Image"), System.Drawing.Image)
        Me.cmdShape_I.Location = New System.Drawing.Point(53, 49)
        Me.cmdShape_I.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShape_I.Name = "cmdShape_I"
        Me.cmdShape_I.Size = New System.Drawing.Size(40, 27)
        Me.cmdShape_I.TabIndex = 236
        Me.cmdShape_I.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(9, 441)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "Properties"
        '
        'cmdViewSection
        '
        Me.cmdViewSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewSection.Location = New System.Drawing.Point(200, 436)
        Me.cmdViewSection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdViewSection.Name = "cmdViewSection"
        Me.cmdViewSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewSection.Size = New System.Drawing.Size(52, 25)
        Me.cmdViewSection.TabIndex = 183
        Me.cmdViewSection.Text = "View"
        Me.cmdViewSection.UseVisualStyleBackColor = True
        '
        'lblsection
        '
        Me.lblsection.BackColor = System.Drawing.SystemColors.Control
        Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblsection.ForeColor = System.Drawing.Color.Black
        Me.lblsection.Location = New System.Drawing.Point(68, 384)
        Me.lblsection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblsection.Name = "lblsection"
        Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblsection.Size = New System.Drawing.Size(175, 18)
        Me.lblsection.TabIndex = 43
        Me.lblsection.Text = " "
        '
        'lbl_sec_data_17
        '
        Me.lbl_sec_data_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_17.Location = New System.Drawing.Point(12, 622)
        Me.lbl_sec_data_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_17.Name = "lbl_sec_data_17"
        Me.lbl_sec_data_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_17.Size = New System.Drawing.Size(36, 17)
        Me.lbl_sec_data_17.TabIndex = 182
        Me.lbl_sec_data_17.Text = "Sy"
        '
        'lbl_sec_data_16
        '
        Me.lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_16.Location = New System.Drawing.Point(12, 596)
        Me.lbl_sec_data_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_16.Name = "lbl_sec_data_16"
        Me.lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_16.Size = New System.Drawing.Size(33, 17)
        Me.lbl_sec_data_16.TabIndex = 181
        Me.lbl_sec_data_16.Text = "Sy"
        '
        'lbl_sec_data_4
        '
        Me.lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_4.Location = New System.Drawing.Point(147, 487)
        Me.lbl_sec_data_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_4.Name = "lbl_sec_data_4"
        Me.lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_4.Size = New System.Drawing.Size(83, 17)
        Me.lbl_sec_data_4.TabIndex = 180
        Me.lbl_sec_data_4.Text = "tw"
        '
        'lbl_sec_data_3
        '
        Me.lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_3.Location = New System.Drawing.Point(9, 487)
        Me.lbl_sec_data_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_3.Name = "lbl_sec_data_3"
        Me.lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_3.Size = New System.Drawing.Size(99, 17)
        Me.lbl_sec_data_3.TabIndex = 179
        Me.lbl_sec_data_3.Text = "Tf"
        '
        'lbl_sec_data_2
        '
        Me.lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_2.Location = New System.Drawing.Point(147, 466)
        Me.lbl_sec_data_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_2.Name = "lbl_sec_data_2"
        Me.lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_2.Size = New System.Drawing.Size(85, 17)
        Me.lbl_sec_data_2.TabIndex = 178
        Me.lbl_sec_data_2.Text = "B"
        '
        'lbl_sec_data_1
        '
        Me.lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_1.Location = New System.Drawing.Point(9, 466)
        Me.lbl_sec_data_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_1.Name = "lbl_sec_data_1"
        Me.lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_1.Size = New System.Drawing.Size(88, 17)
        Me.lbl_sec_data_1.TabIndex = 177
        Me.lbl_sec_data_1.Text = "D"
        '
        'lbl_sec_data_5
        '
        Me.lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_5.Location = New System.Drawing.Point(9, 510)
        Me.lbl_sec_data_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_5.Name = "lbl_sec_data_5"
        Me.lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_5.Size = New System.Drawing.Size(129, 17)
        Me.lbl_sec_data_5.TabIndex = 176
        Me.lbl_sec_data_5.Text = "area"
        '
        'lbl_sec_data_9
        '
        Me.lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_9.Location = New System.Drawing.Point(147, 553)
        Me.lbl_sec_data_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_9.Name = "lbl_sec_data_9"
        Me.lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_9.Size = New System.Drawing.Size(92, 17)
        Me.lbl_sec_data_9.TabIndex = 175
        Me.lbl_sec_data_9.Text = "ry"
        '
        'lbl_sec_data_8
        '
        Me.lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_8.Location = New System.Drawing.Point(9, 553)
        Me.lbl_sec_data_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_8.Name = "lbl_sec_data_8"
        Me.lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_8.Size = New System.Drawing.Size(92, 17)
        Me.lbl_sec_data_8.TabIndex = 174
        Me.lbl_sec_data_8.Text = "rx"
        '
        'lbl_sec_data_7
        '
        Me.lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_7.Location = New System.Drawing.Point(148, 530)
        Me.lbl_sec_data_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_7.Name = "lbl_sec_data_7"
        Me.lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_7.Size = New System.Drawing.Size(107, 17)
        Me.lbl_sec_data_7.TabIndex = 173
        Me.lbl_sec_data_7.Text = "Iy"
        '
        'lbl_sec_data_6
        '
        Me.lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_6.Location = New System.Drawing.Point(9, 530)
        Me.lbl_sec_data_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_6.Name = "lbl_sec_data_6"
        Me.lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_6.Size = New System.Drawing.Size(112, 17)
        Me.lbl_sec_data_6.TabIndex = 172
        Me.lbl_sec_data_6.Text = "Ix"
        '
        'lbl_sec_data_10
        '
        Me.lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_10.Location = New System.Drawing.Point(147, 508)
        Me.lbl_sec_data_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_10.Name = "lbl_sec_data_10"
        Me.lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_10.Size = New System.Drawing.Size(83, 17)
        Me.lbl_sec_data_10.TabIndex = 171
        Me.lbl_sec_data_10.Text = "rt"
        '
        'lbl_sec_data_0
        '
        Me.lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_0.Location = New System.Drawing.Point(9, 578)
        Me.lbl_sec_data_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_0.Name = "lbl_sec_data_0"
        Me.lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_0.Size = New System.Drawing.Size(216, 17)
        Me.lbl_sec_data_0.TabIndex = 170
        Me.lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
        '
        'lbl_sec_data_15
        '
        Me.lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_15.Location = New System.Drawing.Point(147, 622)
        Me.lbl_sec_data_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_15.Name = "lbl_sec_data_15"
        Me.lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_15.Size = New System.Drawing.Size(97, 17)
        Me.lbl_sec_data_15.TabIndex = 169
        Me.lbl_sec_data_15.Text = "Sy"
        '
        'lbl_sec_data_14
        '
        Me.lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_14.Location = New System.Drawing.Point(55, 622)
        Me.lbl_sec_data_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_14.Name = "lbl_sec_data_14"
        Me.lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_14.Size = New System.Drawing.Size(84, 17)
        Me.lbl_sec_data_14.TabIndex = 168
        Me.lbl_sec_data_14.Text = "Sx"
        '
        'lbl_sec_data_12
        '
        Me.lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_12.Location = New System.Drawing.Point(147, 599)
        Me.lbl_sec_data_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_12.Name = "lbl_sec_data_12"
        Me.lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_12.Size = New System.Drawing.Size(99, 17)
        Me.lbl_sec_data_12.TabIndex = 167
        Me.lbl_sec_data_12.Text = "Zy"
        '
        'lbl_sec_data_11
        '
        Me.lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_11.Location = New System.Drawing.Point(53, 599)
        Me.lbl_sec_data_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_11.Name = "lbl_sec_data_11"
        Me.lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_11.Size = New System.Drawing.Size(85, 17)
        Me.lbl_sec_data_11.TabIndex = 166
        Me.lbl_sec_data_11.Text = "Zx"
        '
        'lbl_sec_data_13
        '
        Me.lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_13.Location = New System.Drawing.Point(9, 646)
        Me.lbl_sec_data_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_13.Name = "lbl_sec_data_13"
        Me.lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_13.Size = New System.Drawing.Size(233, 17)
        Me.lbl_sec_data_13.TabIndex = 165
        Me.lbl_sec_data_13.Text = "weight"
        '
        '_Frame2_1
        '
        Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_1.Controls.Add(Me.optManufacture_0)
        Me._Frame2_1.Controls.Add(Me.optManufacture_1)
        Me._Frame2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_1.Location = New System.Drawing.Point(20, 320)
        Me._Frame2_1.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame2_1.Name = "_Frame2_1"
        Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_1.Size = New System.Drawing.Size(205, 22)
        Me._Frame2_1.TabIndex = 114
        Me._Frame2_1.Text = " "
        '
        'optManufacture_0
        '
        Me.optManufacture_0.BackColor = System.Drawing.SystemColors.Control
        Me.optManufacture_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optManufacture_0.Checked = True
        Me.optManufacture_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optManufacture_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optManufacture_0.Location = New System.Drawing.Point(13, 1)
        Me.optManufacture_0.Margin = New System.Windows.Forms.Padding(4)
        Me.optManufacture_0.Name = "optManufacture_0"
        Me.optManufacture_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optManufacture_0.Size = New System.Drawing.Size(71, 18)
        Me.optManufacture_0.TabIndex = 116
        Me.optManufacture_0.TabStop = True
        Me.optManufacture_0.Text = "rolled"
        Me.optManufacture_0.UseVisualStyleBackColor = False
        '
        'optManufacture_1
        '
        Me.optManufacture_1.BackColor = System.Drawing.SystemColors.Control
        Me.optManufacture_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optManufacture_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optManufacture_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optManufacture_1.Location = New System.Drawing.Point(108, 1)
        Me.optManufacture_1.Margin = New System.Windows.Forms.Padding(4)
        Me.optManufacture_1.Name = "optManufacture_1"
        Me.optManufacture_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optManufacture_1.Size = New System.Drawing.Size(88, 18)
        Me.optManufacture_1.TabIndex = 115
        Me.optManufacture_1.TabStop = True
        Me.optManufacture_1.Text = "welded"
        Me.optManufacture_1.UseVisualStyleBackColor = False
        '
        'lstSections
        '
        Me.lstSections.BackColor = System.Drawing.SystemColors.Window
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.ItemHeight = 16
        Me.lstSections.Location = New System.Drawing.Point(15, 76)
        Me.lstSections.Margin = New System.Windows.Forms.Padding(4)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(239, 228)
        Me.lstSections.TabIndex = 38
        '
        'cmdUserSection
        '
        Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserSection.Location = New System.Drawing.Point(16, 343)
        Me.cmdUserSection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUserSection.Name = "cmdUserSection"
        Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserSection.Size = New System.Drawing.Size(228, 27)
        Me.cmdUserSection.TabIndex = 37
        Me.cmdUserSection.Text = "Input section data directly"
        Me.cmdUserSection.UseVisualStyleBackColor = True
        '
        'cmd_test_sec
        '
        Me.cmd_test_sec.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_test_sec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_test_sec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_test_sec.Location = New System.Drawing.Point(216, 81)
        Me.cmd_test_sec.Margin = New System.Windows.Forms.Padding(4)
        Me.cmd_test_sec.Name = "cmd_test_sec"
        Me.cmd_test_sec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_test_sec.Size = New System.Drawing.Size(44, 20)
        Me.cmd_test_sec.TabIndex = 36
        Me.cmd_test_sec.Text = "Test"
        Me.cmd_test_sec.UseVisualStyleBackColor = False
        Me.cmd_test_sec.Visible = False
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(13, 25)
        Me.Combo_sect.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(237, 24)
        Me.Combo_sect.TabIndex = 35
        Me.Combo_sect.Text = "British"
        '
        '_lblLine_6
        '
        Me._lblLine_6.BackColor = System.Drawing.Color.Black
        Me._lblLine_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_6.Location = New System.Drawing.Point(13, 430)
        Me._lblLine_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_6.Name = "_lblLine_6"
        Me._lblLine_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_6.Size = New System.Drawing.Size(243, 2)
        Me._lblLine_6.TabIndex = 164
        Me._lblLine_6.Text = "Label1"
        '
        '_lblLine_5
        '
        Me._lblLine_5.BackColor = System.Drawing.Color.Black
        Me._lblLine_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_5.Location = New System.Drawing.Point(13, 374)
        Me._lblLine_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_5.Name = "_lblLine_5"
        Me._lblLine_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_5.Size = New System.Drawing.Size(243, 2)
        Me._lblLine_5.TabIndex = 163
        Me._lblLine_5.Text = "Label1"
        '
        '_lblGeneral_19
        '
        Me._lblGeneral_19.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_19.Location = New System.Drawing.Point(9, 384)
        Me._lblGeneral_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_19.Name = "_lblGeneral_19"
        Me._lblGeneral_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_19.Size = New System.Drawing.Size(59, 17)
        Me._lblGeneral_19.TabIndex = 44
        Me._lblGeneral_19.Text = "Section"
        '
        '_lblGeneral_18
        '
        Me._lblGeneral_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_18.Location = New System.Drawing.Point(9, 407)
        Me._lblGeneral_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_18.Name = "_lblGeneral_18"
        Me._lblGeneral_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_18.Size = New System.Drawing.Size(52, 17)
        Me._lblGeneral_18.TabIndex = 42
        Me._lblGeneral_18.Text = "Grade"
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGrade.Location = New System.Drawing.Point(63, 407)
        Me.lblGrade.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrade.Size = New System.Drawing.Size(57, 16)
        Me.lblGrade.TabIndex = 41
        Me.lblGrade.Text = " "
        '
        '_lblGeneral_22
        '
        Me._lblGeneral_22.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_22.Location = New System.Drawing.Point(147, 407)
        Me._lblGeneral_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_22.Name = "_lblGeneral_22"
        Me._lblGeneral_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_22.Size = New System.Drawing.Size(28, 17)
        Me._lblGeneral_22.TabIndex = 40
        Me._lblGeneral_22.Text = "Fy"
        '
        'lbl_Fy
        '
        Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy.Location = New System.Drawing.Point(181, 407)
        Me.lbl_Fy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Fy.Name = "lbl_Fy"
        Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy.Size = New System.Drawing.Size(57, 16)
        Me.lbl_Fy.TabIndex = 39
        Me.lbl_Fy.Text = " "
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.txtVyEd)
        Me._Frame1_0.Controls.Add(Me.lblVyEd)
        Me._Frame1_0.Controls.Add(Me.txtLcrT)
        Me._Frame1_0.Controls.Add(Me.lblLcrT)
        Me._Frame1_0.Controls.Add(Me.Label3)
        Me._Frame1_0.Controls.Add(Me.cmdContinuousBeam)
        Me._Frame1_0.Controls.Add(Me.fraCHSdata)
        Me._Frame1_0.Controls.Add(Me.Label1)
        Me._Frame1_0.Controls.Add(Me.txtInput_13)
        Me._Frame1_0.Controls.Add(Me.cmdSN003)
        Me._Frame1_0.Controls.Add(Me.lstSteelGrade)
        Me._Frame1_0.Controls.Add(Me.txtInput_6)
        Me._Frame1_0.Controls.Add(Me.fraHydrostatic)
        Me._Frame1_0.Controls.Add(Me.txtInput_12)
        Me._Frame1_0.Controls.Add(Me.txtInput_11)
        Me._Frame1_0.Controls.Add(Me.cmdBetaFactors)
        Me._Frame1_0.Controls.Add(Me.txtInput_0)
        Me._Frame1_0.Controls.Add(Me.txtInput_1)
        Me._Frame1_0.Controls.Add(Me.txtInput_2)
        Me._Frame1_0.Controls.Add(Me.txtInput_3)
        Me._Frame1_0.Controls.Add(Me.txtInput_4)
        Me._Frame1_0.Controls.Add(Me.txtInput_5)
        Me._Frame1_0.Controls.Add(Me.txtInput_7)
        Me._Frame1_0.Controls.Add(Me.txtInput_8)
        Me._Frame1_0.Controls.Add(Me.txtInput_9)
        Me._Frame1_0.Controls.Add(Me.txtInput_10)
        Me._Frame1_0.Controls.Add(Me.txt_Fy)
        Me._Frame1_0.Controls.Add(Me.cmdBeamAnalysis)
        Me._Frame1_0.Controls.Add(Me.cmdReset)
        Me._Frame1_0.Controls.Add(Me._lblLine_2)
        Me._Frame1_0.Controls.Add(Me._lblLine_1)
        Me._Frame1_0.Controls.Add(Me._lblLine_0)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_25)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_17)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_16)
        Me._Frame1_0.Controls.Add(Me.imgShape_2)
        Me._Frame1_0.Controls.Add(Me.imgShape_3)
        Me._Frame1_0.Controls.Add(Me.imgShape_1)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_0)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_3)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_4)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_5)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_6)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_7)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_8)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_9)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_10)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_11)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_12)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_14)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_15)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_13)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_2)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_1)
        Me._Frame1_0.Controls.Add(Me.lbl_Fy_set)
        Me._Frame1_0.Controls.Add(Me.imgShape_0)
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(4, 33)
        Me._Frame1_0.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(297, 687)
        Me._Frame1_0.TabIndex = 14
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "General data "
        '
        'txtVyEd
        '
        Me.txtVyEd.AcceptsReturn = True
        Me.txtVyEd.BackColor = System.Drawing.Color.White
        Me.txtVyEd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVyEd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVyEd.Location = New System.Drawing.Point(184, 656)
        Me.txtVyEd.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVyEd.MaxLength = 0
        Me.txtVyEd.Name = "txtVyEd"
        Me.txtVyEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVyEd.Size = New System.Drawing.Size(88, 22)
        Me.txtVyEd.TabIndex = 8
        '
        'lblVyEd
        '
        Me.lblVyEd.BackColor = System.Drawing.SystemColors.Control
        Me.lblVyEd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVyEd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVyEd.Location = New System.Drawing.Point(14, 659)
        Me.lblVyEd.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVyEd.Name = "lblVyEd"
        Me.lblVyEd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVyEd.Size = New System.Drawing.Size(173, 21)
        Me.lblVyEd.TabIndex = 197
        Me.lblVyEd.Text = "Shear (y)   Vy.Ed     kN "
        '
        'lblLcrT
        '
        Me.lblLcrT.BackColor = System.Drawing.SystemColors.Control
        Me.lblLcrT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLcrT.Location = New System.Drawing.Point(17, 345)
        Me.lblLcrT.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLcrT.Name = "lblLcrT"
        Me.lblLcrT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLcrT.Size = New System.Drawing.Size(160, 21)
        Me.lblLcrT.TabIndex = 195
        Me.lblLcrT.Text = "Column Tor - flex Lcr.T"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(144, 386)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 17)
        Me.Label3.TabIndex = 192
        Me.Label3.Text = "Beam analysis"
        '
        'cmdContinuousBeam
        '
        Me.cmdContinuousBeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinuousBeam.Location = New System.Drawing.Point(213, 409)
        Me.cmdContinuousBeam.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdContinuousBeam.Name = "cmdContinuousBeam"
        Me.cmdContinuousBeam.Size = New System.Drawing.Size(59, 27)
        Me.cmdContinuousBeam.TabIndex = 191
        Me.cmdContinuousBeam.Text = "Multi"
        Me.cmdContinuousBeam.UseVisualStyleBackColor = True
        '
        'fraCHSdata
        '
        Me.fraCHSdata.BackColor = System.Drawing.SystemColors.Control
        Me.fraCHSdata.Controls.Add(Me.txtCHSinput_1)
        Me.fraCHSdata.Controls.Add(Me.txtCHSinput_0)
        Me.fraCHSdata.Controls.Add(Me.cmdCalcCm)
        Me.fraCHSdata.Controls.Add(Me._lblLine_4)
        Me.fraCHSdata.Controls.Add(Me._lblLine_3)
        Me.fraCHSdata.Controls.Add(Me._lblCHS_2)
        Me.fraCHSdata.Controls.Add(Me._lblCHS_1)
        Me.fraCHSdata.Controls.Add(Me._lblCHS_0)
        Me.fraCHSdata.Controls.Add(Me._lblGeneral_26)
        Me.fraCHSdata.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraCHSdata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCHSdata.Location = New System.Drawing.Point(5, 111)
        Me.fraCHSdata.Margin = New System.Windows.Forms.Padding(4)
        Me.fraCHSdata.Name = "fraCHSdata"
        Me.fraCHSdata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCHSdata.Size = New System.Drawing.Size(284, 172)
        Me.fraCHSdata.TabIndex = 145
        Me.fraCHSdata.Visible = False
        '
        'txtCHSinput_1
        '
        Me.txtCHSinput_1.AcceptsReturn = True
        Me.txtCHSinput_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtCHSinput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCHSinput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCHSinput_1.Location = New System.Drawing.Point(148, 113)
        Me.txtCHSinput_1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCHSinput_1.MaxLength = 0
        Me.txtCHSinput_1.Name = "txtCHSinput_1"
        Me.txtCHSinput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCHSinput_1.Size = New System.Drawing.Size(52, 22)
        Me.txtCHSinput_1.TabIndex = 148
        Me.txtCHSinput_1.Text = "0.85"
        '
        'txtCHSinput_0
        '
        Me.txtCHSinput_0.AcceptsReturn = True
        Me.txtCHSinput_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtCHSinput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCHSinput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCHSinput_0.Location = New System.Drawing.Point(48, 113)
        Me.txtCHSinput_0.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCHSinput_0.MaxLength = 0
        Me.txtCHSinput_0.Name = "txtCHSinput_0"
        Me.txtCHSinput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCHSinput_0.Size = New System.Drawing.Size(52, 22)
        Me.txtCHSinput_0.TabIndex = 147
        Me.txtCHSinput_0.Text = "0.85"
        '
        'cmdCalcCm
        '
        Me.cmdCalcCm.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalcCm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalcCm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalcCm.Location = New System.Drawing.Point(208, 113)
        Me.cmdCalcCm.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCalcCm.Name = "cmdCalcCm"
        Me.cmdCalcCm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalcCm.Size = New System.Drawing.Size(57, 27)
        Me.cmdCalcCm.TabIndex = 146
        Me.cmdCalcCm.Text = "Cm..."
        Me.cmdCalcCm.UseVisualStyleBackColor = True
        '
        '_lblLine_4
        '
        Me._lblLine_4.BackColor = System.Drawing.Color.Black
        Me._lblLine_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_4.Location = New System.Drawing.Point(4, 146)
        Me._lblLine_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_4.Name = "_lblLine_4"
        Me._lblLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_4.Size = New System.Drawing.Size(265, 2)
        Me._lblLine_4.TabIndex = 162
        Me._lblLine_4.Text = "Label1"
        '
        '_lblLine_3
        '
        Me._lblLine_3.BackColor = System.Drawing.Color.Black
        Me._lblLine_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_3.Location = New System.Drawing.Point(4, 80)
        Me._lblLine_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_3.Name = "_lblLine_3"
        Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_3.Size = New System.Drawing.Size(265, 2)
        Me._lblLine_3.TabIndex = 161
        Me._lblLine_3.Text = "Label1"
        '
        '_lblCHS_2
        '
        Me._lblCHS_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblCHS_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCHS_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblCHS_2.Location = New System.Drawing.Point(113, 117)
        Me._lblCHS_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblCHS_2.Name = "_lblCHS_2"
        Me._lblCHS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCHS_2.Size = New System.Drawing.Size(37, 20)
        Me._lblCHS_2.TabIndex = 152
        Me._lblCHS_2.Text = "Cmz"
        '
        '_lblCHS_1
        '
        Me._lblCHS_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblCHS_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCHS_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblCHS_1.Location = New System.Drawing.Point(9, 117)
        Me._lblCHS_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblCHS_1.Name = "_lblCHS_1"
        Me._lblCHS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCHS_1.Size = New System.Drawing.Size(37, 20)
        Me._lblCHS_1.TabIndex = 151
        Me._lblCHS_1.Text = "Cmy"
        '
        '_lblCHS_0
        '
        Me._lblCHS_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblCHS_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblCHS_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblCHS_0.Location = New System.Drawing.Point(8, 91)
        Me._lblCHS_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblCHS_0.Name = "_lblCHS_0"
        Me._lblCHS_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblCHS_0.Size = New System.Drawing.Size(217, 20)
        Me._lblCHS_0.TabIndex = 150
        Me._lblCHS_0.Text = "Reduction factors (13.3.3)"
        '
        '_lblGeneral_26
        '
        Me._lblGeneral_26.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_26.Location = New System.Drawing.Point(8, 154)
        Me._lblGeneral_26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_26.Name = "_lblGeneral_26"
        Me._lblGeneral_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_26.Size = New System.Drawing.Size(181, 17)
        Me._lblGeneral_26.TabIndex = 149
        Me._lblGeneral_26.Text = "Effective lengths (mm)"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(197, 181)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(28, 16)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "kc"
        '
        'cmdSN003
        '
        Me.cmdSN003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSN003.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSN003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSN003.Location = New System.Drawing.Point(188, 114)
        Me.cmdSN003.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSN003.Name = "cmdSN003"
        Me.cmdSN003.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSN003.Size = New System.Drawing.Size(89, 25)
        Me.cmdSN003.TabIndex = 157
        Me.cmdSN003.Text = "C1, C2, kc"
        Me.cmdSN003.UseVisualStyleBackColor = True
        '
        'lstSteelGrade
        '
        Me.lstSteelGrade.BackColor = System.Drawing.Color.White
        Me.lstSteelGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteelGrade.ItemHeight = 16
        Me.lstSteelGrade.Location = New System.Drawing.Point(188, 15)
        Me.lstSteelGrade.Margin = New System.Windows.Forms.Padding(4)
        Me.lstSteelGrade.Name = "lstSteelGrade"
        Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteelGrade.Size = New System.Drawing.Size(84, 52)
        Me.lstSteelGrade.TabIndex = 153
        '
        'txtInput_6
        '
        Me.txtInput_6.AcceptsReturn = True
        Me.txtInput_6.BackColor = System.Drawing.Color.White
        Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_6.Location = New System.Drawing.Point(184, 596)
        Me.txtInput_6.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_6.MaxLength = 0
        Me.txtInput_6.Name = "txtInput_6"
        Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_6.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_6.TabIndex = 6
        Me.txtInput_6.Text = " "
        '
        'fraHydrostatic
        '
        Me.fraHydrostatic.BackColor = System.Drawing.SystemColors.Control
        Me.fraHydrostatic.Controls.Add(Me.optHydro_0)
        Me.fraHydrostatic.Controls.Add(Me.optHydro_1)
        Me.fraHydrostatic.Controls.Add(Me.cmdHydroData)
        Me.fraHydrostatic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHydrostatic.Location = New System.Drawing.Point(12, 444)
        Me.fraHydrostatic.Margin = New System.Windows.Forms.Padding(4)
        Me.fraHydrostatic.Name = "fraHydrostatic"
        Me.fraHydrostatic.Padding = New System.Windows.Forms.Padding(0)
        Me.fraHydrostatic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHydrostatic.Size = New System.Drawing.Size(261, 46)
        Me.fraHydrostatic.TabIndex = 126
        Me.fraHydrostatic.TabStop = False
        Me.fraHydrostatic.Text = " Apply hydrostatic load "
        '
        'optHydro_0
        '
        Me.optHydro_0.BackColor = System.Drawing.SystemColors.Control
        Me.optHydro_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optHydro_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHydro_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHydro_0.Location = New System.Drawing.Point(12, 18)
        Me.optHydro_0.Margin = New System.Windows.Forms.Padding(4)
        Me.optHydro_0.Name = "optHydro_0"
        Me.optHydro_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHydro_0.Size = New System.Drawing.Size(57, 21)
        Me.optHydro_0.TabIndex = 129
        Me.optHydro_0.TabStop = True
        Me.optHydro_0.Text = "yes"
        Me.optHydro_0.UseVisualStyleBackColor = False
        '
        'optHydro_1
        '
        Me.optHydro_1.BackColor = System.Drawing.SystemColors.Control
        Me.optHydro_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optHydro_1.Checked = True
        Me.optHydro_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optHydro_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optHydro_1.Location = New System.Drawing.Point(88, 18)
        Me.optHydro_1.Margin = New System.Windows.Forms.Padding(4)
        Me.optHydro_1.Name = "optHydro_1"
        Me.optHydro_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optHydro_1.Size = New System.Drawing.Size(49, 21)
        Me.optHydro_1.TabIndex = 128
        Me.optHydro_1.TabStop = True
        Me.optHydro_1.Text = "no"
        Me.optHydro_1.UseVisualStyleBackColor = False
        '
        'cmdHydroData
        '
        Me.cmdHydroData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHydroData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHydroData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHydroData.Location = New System.Drawing.Point(164, 14)
        Me.cmdHydroData.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHydroData.Name = "cmdHydroData"
        Me.cmdHydroData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHydroData.Size = New System.Drawing.Size(89, 27)
        Me.cmdHydroData.TabIndex = 127
        Me.cmdHydroData.Text = "Hydro data"
        Me.cmdHydroData.UseVisualStyleBackColor = True
        '
        'cmdBetaFactors
        '
        Me.cmdBetaFactors.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBetaFactors.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBetaFactors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBetaFactors.Location = New System.Drawing.Point(139, 114)
        Me.cmdBetaFactors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBetaFactors.Name = "cmdBetaFactors"
        Me.cmdBetaFactors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBetaFactors.Size = New System.Drawing.Size(45, 25)
        Me.cmdBetaFactors.TabIndex = 97
        Me.cmdBetaFactors.Text = "Cm"
        Me.cmdBetaFactors.UseVisualStyleBackColor = True
        '
        'txtInput_7
        '
        Me.txtInput_7.AcceptsReturn = True
        Me.txtInput_7.BackColor = System.Drawing.Color.White
        Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_7.Location = New System.Drawing.Point(184, 506)
        Me.txtInput_7.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_7.MaxLength = 0
        Me.txtInput_7.Name = "txtInput_7"
        Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_7.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_7.TabIndex = 3
        Me.txtInput_7.Text = " "
        '
        'txtInput_8
        '
        Me.txtInput_8.AcceptsReturn = True
        Me.txtInput_8.BackColor = System.Drawing.Color.White
        Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_8.Location = New System.Drawing.Point(184, 536)
        Me.txtInput_8.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_8.MaxLength = 0
        Me.txtInput_8.Name = "txtInput_8"
        Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_8.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_8.TabIndex = 4
        Me.txtInput_8.Text = " "
        '
        'txtInput_9
        '
        Me.txtInput_9.AcceptsReturn = True
        Me.txtInput_9.BackColor = System.Drawing.Color.White
        Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_9.Location = New System.Drawing.Point(184, 566)
        Me.txtInput_9.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_9.MaxLength = 0
        Me.txtInput_9.Name = "txtInput_9"
        Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_9.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_9.TabIndex = 5
        Me.txtInput_9.Text = " "
        '
        'txtInput_10
        '
        Me.txtInput_10.AcceptsReturn = True
        Me.txtInput_10.BackColor = System.Drawing.Color.White
        Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_10.Location = New System.Drawing.Point(184, 626)
        Me.txtInput_10.Margin = New System.Windows.Forms.Padding(4)
        Me.txtInput_10.MaxLength = 0
        Me.txtInput_10.Name = "txtInput_10"
        Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_10.Size = New System.Drawing.Size(88, 22)
        Me.txtInput_10.TabIndex = 7
        Me.txtInput_10.Text = " "
        '
        'cmdBeamAnalysis
        '
        Me.cmdBeamAnalysis.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBeamAnalysis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBeamAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBeamAnalysis.Location = New System.Drawing.Point(147, 409)
        Me.cmdBeamAnalysis.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBeamAnalysis.Name = "cmdBeamAnalysis"
        Me.cmdBeamAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBeamAnalysis.Size = New System.Drawing.Size(60, 27)
        Me.cmdBeamAnalysis.TabIndex = 16
        Me.cmdBeamAnalysis.Text = "Single"
        Me.cmdBeamAnalysis.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(220, 222)
        Me.cmdReset.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(52, 27)
        Me.cmdReset.TabIndex = 15
        Me.cmdReset.Text = "clear"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        '_lblLine_2
        '
        Me._lblLine_2.BackColor = System.Drawing.Color.Black
        Me._lblLine_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_2.Location = New System.Drawing.Point(12, 372)
        Me._lblLine_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_2.Name = "_lblLine_2"
        Me._lblLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_2.Size = New System.Drawing.Size(265, 2)
        Me._lblLine_2.TabIndex = 160
        Me._lblLine_2.Text = "Label1"
        '
        '_lblLine_1
        '
        Me._lblLine_1.BackColor = System.Drawing.Color.Black
        Me._lblLine_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_1.Location = New System.Drawing.Point(8, 207)
        Me._lblLine_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_1.Name = "_lblLine_1"
        Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_1.Size = New System.Drawing.Size(265, 2)
        Me._lblLine_1.TabIndex = 159
        Me._lblLine_1.Text = "Label1"
        '
        '_lblLine_0
        '
        Me._lblLine_0.BackColor = System.Drawing.Color.Black
        Me._lblLine_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_0.Location = New System.Drawing.Point(8, 103)
        Me._lblLine_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_0.Name = "_lblLine_0"
        Me._lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_0.Size = New System.Drawing.Size(265, 2)
        Me._lblLine_0.TabIndex = 158
        Me._lblLine_0.Text = "Label1"
        '
        'lblGeneral_25
        '
        Me.lblGeneral_25.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_25.Location = New System.Drawing.Point(16, 599)
        Me.lblGeneral_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_25.Name = "lblGeneral_25"
        Me.lblGeneral_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_25.Size = New System.Drawing.Size(157, 23)
        Me.lblGeneral_25.TabIndex = 130
        Me.lblGeneral_25.Text = "Torsion                  kN-m"
        '
        '_lblGeneral_17
        '
        Me._lblGeneral_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_17.Location = New System.Drawing.Point(105, 182)
        Me._lblGeneral_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_17.Name = "_lblGeneral_17"
        Me._lblGeneral_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_17.Size = New System.Drawing.Size(33, 17)
        Me._lblGeneral_17.TabIndex = 99
        Me._lblGeneral_17.Text = "C2"
        '
        '_lblGeneral_16
        '
        Me._lblGeneral_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_16.Location = New System.Drawing.Point(8, 182)
        Me._lblGeneral_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_16.Name = "_lblGeneral_16"
        Me._lblGeneral_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_16.Size = New System.Drawing.Size(35, 21)
        Me._lblGeneral_16.TabIndex = 98
        Me._lblGeneral_16.Text = "C1"
        '
        'imgShape_2
        '
        Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
        Me.imgShape_2.Location = New System.Drawing.Point(177, 218)
        Me.imgShape_2.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_2.Name = "imgShape_2"
        Me.imgShape_2.Size = New System.Drawing.Size(35, 32)
        Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_2.TabIndex = 161
        Me.imgShape_2.TabStop = False
        '
        'imgShape_3
        '
        Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
        Me.imgShape_3.Location = New System.Drawing.Point(177, 218)
        Me.imgShape_3.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_3.Name = "imgShape_3"
        Me.imgShape_3.Size = New System.Drawing.Size(35, 32)
        Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_3.TabIndex = 162
        Me.imgShape_3.TabStop = False
        '
        'imgShape_1
        '
        Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
        Me.imgShape_1.Location = New System.Drawing.Point(177, 218)
        Me.imgShape_1.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_1.Name = "imgShape_1"
        Me.imgShape_1.Size = New System.Drawing.Size(35, 32)
        Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_1.TabIndex = 163
        Me.imgShape_1.TabStop = False
        '
        'lblGeneral_0
        '
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(12, 30)
        Me.lblGeneral_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(77, 23)
        Me.lblGeneral_0.TabIndex = 33
        Me.lblGeneral_0.Text = "Steel grade"
        '
        '_lblGeneral_3
        '
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_3.Location = New System.Drawing.Point(8, 118)
        Me._lblGeneral_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(135, 17)
        Me._lblGeneral_3.TabIndex = 32
        Me._lblGeneral_3.Text = "Moment modifiers :"
        '
        '_lblGeneral_4
        '
        Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_4.Location = New System.Drawing.Point(7, 153)
        Me._lblGeneral_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_4.Name = "_lblGeneral_4"
        Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_4.Size = New System.Drawing.Size(55, 17)
        Me._lblGeneral_4.TabIndex = 31
        Me._lblGeneral_4.Text = "CmLT"
        '
        '_lblGeneral_5
        '
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_5.Location = New System.Drawing.Point(108, 153)
        Me._lblGeneral_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(39, 17)
        Me._lblGeneral_5.TabIndex = 30
        Me._lblGeneral_5.Text = "Cmy"
        '
        '_lblGeneral_6
        '
        Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_6.Location = New System.Drawing.Point(199, 153)
        Me._lblGeneral_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_6.Name = "_lblGeneral_6"
        Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_6.Size = New System.Drawing.Size(43, 16)
        Me._lblGeneral_6.TabIndex = 29
        Me._lblGeneral_6.Text = "Cmz"
        '
        '_lblGeneral_7
        '
        Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_7.Location = New System.Drawing.Point(8, 225)
        Me._lblGeneral_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_7.Name = "_lblGeneral_7"
        Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_7.Size = New System.Drawing.Size(175, 21)
        Me._lblGeneral_7.TabIndex = 28
        Me._lblGeneral_7.Text = "Effective lengths  (mm)"
        '
        'lblGeneral_8
        '
        Me.lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_8.Location = New System.Drawing.Point(16, 254)
        Me.lblGeneral_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_8.Name = "lblGeneral_8"
        Me.lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_8.Size = New System.Drawing.Size(169, 36)
        Me.lblGeneral_8.TabIndex = 27
        Me.lblGeneral_8.Text = "Lateral torsional buckling                             Lcr.LTB"
        '
        '_lblGeneral_9
        '
        Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_9.Location = New System.Drawing.Point(16, 292)
        Me._lblGeneral_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_9.Name = "_lblGeneral_9"
        Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_9.Size = New System.Drawing.Size(161, 21)
        Me._lblGeneral_9.TabIndex = 26
        Me._lblGeneral_9.Text = "Column buckling Lcr.y"
        '
        '_lblGeneral_10
        '
        Me._lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_10.Location = New System.Drawing.Point(17, 318)
        Me._lblGeneral_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_10.Name = "_lblGeneral_10"
        Me._lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_10.Size = New System.Drawing.Size(161, 21)
        Me._lblGeneral_10.TabIndex = 25
        Me._lblGeneral_10.Text = "Column buckling Lcr.z"
        '
        '_lblGeneral_11
        '
        Me._lblGeneral_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_11.Location = New System.Drawing.Point(12, 375)
        Me._lblGeneral_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_11.Name = "_lblGeneral_11"
        Me._lblGeneral_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_11.Size = New System.Drawing.Size(107, 36)
        Me._lblGeneral_11.TabIndex = 24
        Me._lblGeneral_11.Text = "Design loads   (limit state)"
        '
        'lblGeneral_12
        '
        Me.lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_12.Location = New System.Drawing.Point(16, 506)
        Me.lblGeneral_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_12.Name = "lblGeneral_12"
        Me.lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_12.Size = New System.Drawing.Size(157, 16)
        Me.lblGeneral_12.TabIndex = 23
        Me.lblGeneral_12.Text = "Axial load  N.Ed    kN"
        '
        'lblGeneral_14
        '
        Me.lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_14.Location = New System.Drawing.Point(16, 543)
        Me.lblGeneral_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_14.Name = "lblGeneral_14"
        Me.lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_14.Size = New System.Drawing.Size(161, 16)
        Me.lblGeneral_14.TabIndex = 22
        Me.lblGeneral_14.Text = "Major axis My.Ed    kN-m"
        '
        'lblGeneral_15
        '
        Me.lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_15.Location = New System.Drawing.Point(16, 570)
        Me.lblGeneral_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_15.Name = "lblGeneral_15"
        Me.lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_15.Size = New System.Drawing.Size(157, 23)
        Me.lblGeneral_15.TabIndex = 21
        Me.lblGeneral_15.Text = "Minor axis Mz.Ed    kN-m"
        '
        'lblGeneral_13
        '
        Me.lblGeneral_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_13.Location = New System.Drawing.Point(16, 521)
        Me.lblGeneral_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_13.Name = "lblGeneral_13"
        Me.lblGeneral_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_13.Size = New System.Drawing.Size(141, 20)
        Me.lblGeneral_13.TabIndex = 20
        Me.lblGeneral_13.Text = "compression is +ve"
        '
        'lblGeneral_2
        '
        Me.lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_2.Location = New System.Drawing.Point(16, 629)
        Me.lblGeneral_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_2.Name = "lblGeneral_2"
        Me.lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_2.Size = New System.Drawing.Size(173, 21)
        Me.lblGeneral_2.TabIndex = 19
        Me.lblGeneral_2.Text = "Shear (z)   Vz.Ed     kN "
        '
        '_lblGeneral_1
        '
        Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_1.Location = New System.Drawing.Point(12, 52)
        Me._lblGeneral_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_1.Name = "_lblGeneral_1"
        Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_1.Size = New System.Drawing.Size(33, 16)
        Me._lblGeneral_1.TabIndex = 18
        Me._lblGeneral_1.Text = "OR"
        '
        'imgShape_0
        '
        Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
        Me.imgShape_0.Location = New System.Drawing.Point(177, 218)
        Me.imgShape_0.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_0.Name = "imgShape_0"
        Me.imgShape_0.Size = New System.Drawing.Size(35, 32)
        Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_0.TabIndex = 164
        Me.imgShape_0.TabStop = False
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
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1117, 740)
        Me.Controls.Add(Me._Frame1_2)
        Me.Controls.Add(Me._Frame1_3)
        Me.Controls.Add(Me._Frame1_1)
        Me.Controls.Add(Me._Frame1_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(38, 88)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "BS EN ISO 19902:2007 and BS EN 1993-1-1:2005"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me._Frame1_2.ResumeLayout(False)
        Me.fraMessages.ResumeLayout(False)
        Me._Frame1_3.ResumeLayout(False)
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame1_1.PerformLayout()
        Me._Frame2_1.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me._Frame1_0.PerformLayout()
        Me.fraCHSdata.ResumeLayout(False)
        Me.fraCHSdata.PerformLayout()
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
