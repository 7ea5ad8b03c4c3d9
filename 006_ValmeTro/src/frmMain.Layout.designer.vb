Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFile_5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDent = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBoltPrying = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeflection = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWebLoads = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAngleSection = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAPIpunch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJoint1989 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJoint2000 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuJoint2007 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cmdMoreData = New System.Windows.Forms.Button
        Me.fraMessages = New System.Windows.Forms.GroupBox
        Me.lstErrors = New System.Windows.Forms.ListBox
        Me.lstWarnings = New System.Windows.Forms.ListBox
        Me.lbl_lstErrors = New System.Windows.Forms.Label
        Me.Lbl_LstWarnings = New System.Windows.Forms.Label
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
        Me.lblCodeCheck_4 = New System.Windows.Forms.Label
        Me.lblCodeCheck_3 = New System.Windows.Forms.Label
        Me.lblCodeCheck_2 = New System.Windows.Forms.Label
        Me.lblCodeCheck_1 = New System.Windows.Forms.Label
        Me.lblCodeCheck_0 = New System.Windows.Forms.Label
        Me.lblPass_Fail_4 = New System.Windows.Forms.Label
        Me.lblPass_Fail_3 = New System.Windows.Forms.Label
        Me.lblShear_3 = New System.Windows.Forms.Label
        Me.lblShear_4 = New System.Windows.Forms.Label
        Me.lblPass_Fail_0 = New System.Windows.Forms.Label
        Me.lblPass_Fail_1 = New System.Windows.Forms.Label
        Me.lblPass_Fail_2 = New System.Windows.Forms.Label
        Me.lblShear_0 = New System.Windows.Forms.Label
        Me.lblShear_2 = New System.Windows.Forms.Label
        Me.lblShear_1 = New System.Windows.Forms.Label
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
        Me.lblCodeCheck_20 = New System.Windows.Forms.Label
        Me.lblCodeCheck_21 = New System.Windows.Forms.Label
        Me.lblCodeCheck_22 = New System.Windows.Forms.Label
        Me.lblCodeCheck_23 = New System.Windows.Forms.Label
        Me.lblCodeCheck_24 = New System.Windows.Forms.Label
        Me.lblPass_Fail_5 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.cmdShape_reverse = New System.Windows.Forms.Button
        Me.cmdShape_All = New System.Windows.Forms.Button
        Me.cmdShape_CHS = New System.Windows.Forms.Button
        Me.cmdShape_RHS = New System.Windows.Forms.Button
        Me.cmdShape_C = New System.Windows.Forms.Button
        Me.cmdShape_I = New System.Windows.Forms.Button
        Me.cmdViewSection = New System.Windows.Forms.Button
        Me.fraRolledWelded = New System.Windows.Forms.Panel
        Me.optIsWelded = New System.Windows.Forms.RadioButton
        Me.optIsRolled = New System.Windows.Forms.RadioButton
        Me.lstSections = New System.Windows.Forms.ListBox
        Me.cmdUserSection = New System.Windows.Forms.Button
        Me.cmd_test_sec = New System.Windows.Forms.Button
        Me.Combo_sect = New System.Windows.Forms.ComboBox
        Me._lblLine_5 = New System.Windows.Forms.Label
        Me._lblLine_4 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_16 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_13 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_11 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_12 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_14 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_15 = New System.Windows.Forms.Label
        Me._lblGeneral_21 = New System.Windows.Forms.Label
        Me._lblGeneral_20 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_0 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_10 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_6 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_7 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_8 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_9 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_5 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_1 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_2 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_3 = New System.Windows.Forms.Label
        Me.Lbl_sec_data_4 = New System.Windows.Forms.Label
        Me._lblGen_18 = New System.Windows.Forms.Label
        Me.lblsection = New System.Windows.Forms.Label
        Me._lblGen_19 = New System.Windows.Forms.Label
        Me.lblGrade = New System.Windows.Forms.Label
        Me.lblGen_20 = New System.Windows.Forms.Label
        Me.lbl_Fy = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.lblMemberStresses_5 = New System.Windows.Forms.Label
        Me._lblGen_29 = New System.Windows.Forms.Label
        Me._lblGen_30 = New System.Windows.Forms.Label
        Me._lblGen_31 = New System.Windows.Forms.Label
        Me._lblGen_32 = New System.Windows.Forms.Label
        Me._lblGen_33 = New System.Windows.Forms.Label
        Me._lblGen_34 = New System.Windows.Forms.Label
        Me.lblGen_21 = New System.Windows.Forms.Label
        Me.lblGen_23 = New System.Windows.Forms.Label
        Me.lblGen_24 = New System.Windows.Forms.Label
        Me._lblGen_26 = New System.Windows.Forms.Label
        Me._lblGen_27 = New System.Windows.Forms.Label
        Me._lblGen_28 = New System.Windows.Forms.Label
        Me.lblPcxsafe = New System.Windows.Forms.Label
        Me.lblPcysafe = New System.Windows.Forms.Label
        Me.lblMbx = New System.Windows.Forms.Label
        Me.lblMby = New System.Windows.Forms.Label
        Me.lblPv = New System.Windows.Forms.Label
        Me._lblGen_25 = New System.Windows.Forms.Label
        Me.lblPat = New System.Windows.Forms.Label
        Me.lblGen_22 = New System.Windows.Forms.Label
        Me.lbl_add_data_1 = New System.Windows.Forms.Label
        Me.lbl_add_data_2 = New System.Windows.Forms.Label
        Me.lbl_add_data_3 = New System.Windows.Forms.Label
        Me.lbl_add_data_4 = New System.Windows.Forms.Label
        Me.lbl_add_data_5 = New System.Windows.Forms.Label
        Me.lbl_add_data_6 = New System.Windows.Forms.Label
        Me.lbl_add_data_7 = New System.Windows.Forms.Label
        Me.lbl_add_data_8 = New System.Windows.Forms.Label
        Me.lblMemberStresses_0 = New System.Windows.Forms.Label
        Me.lblMemberStresses_1 = New System.Windows.Forms.Label
        Me.lblMemberStresses_2 = New System.Windows.Forms.Label
        Me.lblMemberStresses_3 = New System.Windows.Forms.Label
        Me.lblMemberStresses_4 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdContinuousBeam = New System.Windows.Forms.Button
        Me.cmdBatchAnalysis = New System.Windows.Forms.Button
        Me.fraRT = New System.Windows.Forms.GroupBox
        Me.optRT_F1_3 = New System.Windows.Forms.RadioButton
        Me.optRT_C_F1_1 = New System.Windows.Forms.RadioButton
        Me.fraHydrostatic = New System.Windows.Forms.GroupBox
        Me.cmdHydroData = New System.Windows.Forms.Button
        Me.optHydro_1 = New System.Windows.Forms.RadioButton
        Me.optHydro_0 = New System.Windows.Forms.RadioButton
        Me.txtInput_0 = New System.Windows.Forms.TextBox
        Me.txtInput_1 = New System.Windows.Forms.TextBox
        Me.txtInput_2 = New System.Windows.Forms.TextBox
        Me.txtInput_3 = New System.Windows.Forms.TextBox
        Me.txtInput_4 = New System.Windows.Forms.TextBox
        Me.txtInput_5 = New System.Windows.Forms.TextBox
        Me.lstSteelGrade = New System.Windows.Forms.ListBox
        Me.txtInput_7 = New System.Windows.Forms.TextBox
        Me.txtInput_8 = New System.Windows.Forms.TextBox
        Me.txtInput_9 = New System.Windows.Forms.TextBox
        Me.txtInput_10 = New System.Windows.Forms.TextBox
        Me.txtInput_6 = New System.Windows.Forms.TextBox
        Me.txt_Fy = New System.Windows.Forms.TextBox
        Me.cmd_calc_loads = New System.Windows.Forms.Button
        Me.cmdReset = New System.Windows.Forms.Button
        Me._lblLine_3 = New System.Windows.Forms.Label
        Me._lblLine_2 = New System.Windows.Forms.Label
        Me._lblLine_1 = New System.Windows.Forms.Label
        Me.lblLine_0 = New System.Windows.Forms.Label
        Me.imgShape_2 = New System.Windows.Forms.PictureBox
        Me.imgShape_3 = New System.Windows.Forms.PictureBox
        Me.imgShape_1 = New System.Windows.Forms.PictureBox
        Me.imgShape_0 = New System.Windows.Forms.PictureBox
        Me.lblGen_1 = New System.Windows.Forms.Label
        Me._lblGen_3 = New System.Windows.Forms.Label
        Me._lblGen_4 = New System.Windows.Forms.Label
        Me._lblGen_5 = New System.Windows.Forms.Label
        Me._lblGen_6 = New System.Windows.Forms.Label
        Me._lblGen_7 = New System.Windows.Forms.Label
        Me._lblGen_8 = New System.Windows.Forms.Label
        Me._lblGen_9 = New System.Windows.Forms.Label
        Me._lblGen_10 = New System.Windows.Forms.Label
        Me._lblGen_12 = New System.Windows.Forms.Label
        Me._lblGen_13 = New System.Windows.Forms.Label
        Me._lblGen_15 = New System.Windows.Forms.Label
        Me._lblGen_16 = New System.Windows.Forms.Label
        Me._lblGen_14 = New System.Windows.Forms.Label
        Me._lblGen_17 = New System.Windows.Forms.Label
        Me._lblGen_11 = New System.Windows.Forms.Label
        Me.lbl_set_Fy = New System.Windows.Forms.Label
        Me._lblGen_2 = New System.Windows.Forms.Label
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.dlgPrint = New System.Windows.Forms.PrintDialog
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.MainMenu1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.fraMessages.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fraRolledWelded.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.fraRT.SuspendLayout()
        Me.fraHydrostatic.SuspendLayout()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuprintM, Me.mnu_calc, Me.mnuDent, Me.mnuBoltPrying, Me.mnuDeflection, Me.mnuWebLoads, Me.mnuAngleSection, Me.mnuAPIpunch, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(831, 24)
        Me.MainMenu1.TabIndex = 107
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me._mnuFile_5, Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(40, 20)
        Me.mnuFileM.Text = "File "
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(185, 22)
        Me.mnuOpen.Text = "Open input data file.."
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(185, 22)
        Me.mnuSave.Text = "Save input data.."
        '
        '_mnuFile_5
        '
        Me._mnuFile_5.Name = "_mnuFile_5"
        Me._mnuFile_5.Size = New System.Drawing.Size(182, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(185, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuprintM
        '
        Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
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
        'mnu_calc
        '
        Me.mnu_calc.Name = "mnu_calc"
        Me.mnu_calc.Size = New System.Drawing.Size(82, 20)
        Me.mnu_calc.Text = "Calculator   "
        '
        'mnuDent
        '
        Me.mnuDent.Name = "mnuDent"
        Me.mnuDent.Size = New System.Drawing.Size(112, 20)
        Me.mnuDent.Text = "Dented tubulars   "
        Me.mnuDent.Visible = False
        '
        'mnuBoltPrying
        '
        Me.mnuBoltPrying.Name = "mnuBoltPrying"
        Me.mnuBoltPrying.Size = New System.Drawing.Size(118, 20)
        Me.mnuBoltPrying.Text = "Bolt prying forces  "
        Me.mnuBoltPrying.Visible = False
        '
        'mnuDeflection
        '
        Me.mnuDeflection.Name = "mnuDeflection"
        Me.mnuDeflection.Size = New System.Drawing.Size(73, 20)
        Me.mnuDeflection.Text = "Deflection"
        Me.mnuDeflection.Visible = False
        '
        'mnuWebLoads
        '
        Me.mnuWebLoads.Name = "mnuWebLoads"
        Me.mnuWebLoads.Size = New System.Drawing.Size(101, 20)
        Me.mnuWebLoads.Text = "Web loads (K1.)"
        '
        'mnuAngleSection
        '
        Me.mnuAngleSection.Name = "mnuAngleSection"
        Me.mnuAngleSection.Size = New System.Drawing.Size(91, 20)
        Me.mnuAngleSection.Text = "Angle section"
        '
        'mnuAPIpunch
        '
        Me.mnuAPIpunch.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuJoint1989, Me.mnuJoint2000, Me.mnuJoint2007})
        Me.mnuAPIpunch.Name = "mnuAPIpunch"
        Me.mnuAPIpunch.Size = New System.Drawing.Size(64, 20)
        Me.mnuAPIpunch.Text = "API joint"
        '
        'mnuJoint1989
        '
        Me.mnuJoint1989.Name = "mnuJoint1989"
        Me.mnuJoint1989.Size = New System.Drawing.Size(152, 22)
        Me.mnuJoint1989.Text = "1989"
        Me.mnuJoint1989.Visible = False
        '
        'mnuJoint2000
        '
        Me.mnuJoint2000.Name = "mnuJoint2000"
        Me.mnuJoint2000.Size = New System.Drawing.Size(152, 22)
        Me.mnuJoint2000.Text = "2000"
        Me.mnuJoint2000.Visible = False
        '
        'mnuJoint2007
        '
        Me.mnuJoint2007.Name = "mnuJoint2007"
        Me.mnuJoint2007.Size = New System.Drawing.Size(152, 22)
        Me.mnuJoint2007.Text = "22Ed 2014"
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
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Frame2.Controls.Add(Me.cmdMoreData)
        Me.Frame2.Controls.Add(Me.fraMessages)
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
        Me.Frame2.Controls.Add(Me.lblCodeCheck_4)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_3)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_2)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_1)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_0)
        Me.Frame2.Controls.Add(Me.lblPass_Fail_4)
        Me.Frame2.Controls.Add(Me.lblPass_Fail_3)
        Me.Frame2.Controls.Add(Me.lblShear_3)
        Me.Frame2.Controls.Add(Me.lblShear_4)
        Me.Frame2.Controls.Add(Me.lblPass_Fail_0)
        Me.Frame2.Controls.Add(Me.lblPass_Fail_1)
        Me.Frame2.Controls.Add(Me.lblPass_Fail_2)
        Me.Frame2.Controls.Add(Me.lblShear_0)
        Me.Frame2.Controls.Add(Me.lblShear_2)
        Me.Frame2.Controls.Add(Me.lblShear_1)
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
        Me.Frame2.Controls.Add(Me.lblCodeCheck_20)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_21)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_22)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_23)
        Me.Frame2.Controls.Add(Me.lblCodeCheck_24)
        Me.Frame2.Controls.Add(Me.lblPass_Fail_5)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(423, 27)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(232, 522)
        Me.Frame2.TabIndex = 106
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Code check results "
        '
        'cmdMoreData
        '
        Me.cmdMoreData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMoreData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMoreData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMoreData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMoreData.Location = New System.Drawing.Point(12, 477)
        Me.cmdMoreData.Name = "cmdMoreData"
        Me.cmdMoreData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMoreData.Size = New System.Drawing.Size(209, 22)
        Me.cmdMoreData.TabIndex = 112
        Me.cmdMoreData.Text = "View  calculation details"
        Me.cmdMoreData.UseVisualStyleBackColor = True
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
        Me.fraMessages.Location = New System.Drawing.Point(12, 330)
        Me.fraMessages.Name = "fraMessages"
        Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMessages.Size = New System.Drawing.Size(211, 139)
        Me.fraMessages.TabIndex = 107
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
        Me.lstErrors.Size = New System.Drawing.Size(204, 30)
        Me.lstErrors.TabIndex = 109
        '
        'lstWarnings
        '
        Me.lstWarnings.BackColor = System.Drawing.Color.White
        Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarnings.Location = New System.Drawing.Point(3, 90)
        Me.lstWarnings.Name = "lstWarnings"
        Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarnings.Size = New System.Drawing.Size(204, 43)
        Me.lstWarnings.TabIndex = 108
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
        Me.lbl_lstErrors.Size = New System.Drawing.Size(204, 16)
        Me.lbl_lstErrors.TabIndex = 111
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
        Me.Lbl_LstWarnings.Size = New System.Drawing.Size(204, 19)
        Me.Lbl_LstWarnings.TabIndex = 110
        Me.Lbl_LstWarnings.Text = "Warnings"
        Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Lbl_LstWarnings.Visible = False
        '
        'lbl_res_4
        '
        Me.lbl_res_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_4.Location = New System.Drawing.Point(117, 84)
        Me.lbl_res_4.Name = "lbl_res_4"
        Me.lbl_res_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_4.Size = New System.Drawing.Size(37, 17)
        Me.lbl_res_4.TabIndex = 158
        Me.lbl_res_4.Text = "Fb(y-y)"
        '
        'lbl_res_5
        '
        Me.lbl_res_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_5.Location = New System.Drawing.Point(159, 84)
        Me.lbl_res_5.Name = "lbl_res_5"
        Me.lbl_res_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_5.Size = New System.Drawing.Size(49, 17)
        Me.lbl_res_5.TabIndex = 157
        Me.lbl_res_5.Text = "Label50"
        '
        'lbl_res_7
        '
        Me.lbl_res_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_7.Location = New System.Drawing.Point(6, 120)
        Me.lbl_res_7.Name = "lbl_res_7"
        Me.lbl_res_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_7.Size = New System.Drawing.Size(37, 19)
        Me.lbl_res_7.TabIndex = 156
        Me.lbl_res_7.Text = "Facx"
        '
        'lbl_res_8
        '
        Me.lbl_res_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_8.Location = New System.Drawing.Point(48, 120)
        Me.lbl_res_8.Name = "lbl_res_8"
        Me.lbl_res_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_8.Size = New System.Drawing.Size(49, 17)
        Me.lbl_res_8.TabIndex = 155
        Me.lbl_res_8.Text = "Label52"
        '
        'lbl_res_9
        '
        Me.lbl_res_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_9.Location = New System.Drawing.Point(117, 120)
        Me.lbl_res_9.Name = "lbl_res_9"
        Me.lbl_res_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_9.Size = New System.Drawing.Size(34, 17)
        Me.lbl_res_9.TabIndex = 154
        Me.lbl_res_9.Text = "Facy"
        '
        'lbl_res_10
        '
        Me.lbl_res_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_10.Location = New System.Drawing.Point(159, 120)
        Me.lbl_res_10.Name = "lbl_res_10"
        Me.lbl_res_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_10.Size = New System.Drawing.Size(58, 17)
        Me.lbl_res_10.TabIndex = 153
        Me.lbl_res_10.Text = "Label54"
        '
        'lbl_res_1
        '
        Me.lbl_res_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_1.Location = New System.Drawing.Point(6, 69)
        Me.lbl_res_1.Name = "lbl_res_1"
        Me.lbl_res_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_1.Size = New System.Drawing.Size(202, 17)
        Me.lbl_res_1.TabIndex = 152
        Me.lbl_res_1.Text = "Bending  capacity stresses      (MPa)"
        '
        'lbl_res_2
        '
        Me.lbl_res_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_2.Location = New System.Drawing.Point(6, 84)
        Me.lbl_res_2.Name = "lbl_res_2"
        Me.lbl_res_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_2.Size = New System.Drawing.Size(43, 17)
        Me.lbl_res_2.TabIndex = 151
        Me.lbl_res_2.Text = "Fb(x-x) "
        '
        'lbl_res_3
        '
        Me.lbl_res_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_3.Location = New System.Drawing.Point(48, 84)
        Me.lbl_res_3.Name = "lbl_res_3"
        Me.lbl_res_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_3.Size = New System.Drawing.Size(43, 17)
        Me.lbl_res_3.TabIndex = 150
        Me.lbl_res_3.Text = "Label60"
        '
        'lbl_res_6
        '
        Me.lbl_res_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_res_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_6.Location = New System.Drawing.Point(6, 105)
        Me.lbl_res_6.Name = "lbl_res_6"
        Me.lbl_res_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_6.Size = New System.Drawing.Size(169, 17)
        Me.lbl_res_6.TabIndex = 149
        Me.lbl_res_6.Text = "Axial capacities  (MPa,  kN)"
        '
        'lblCodeCheck_4
        '
        Me.lblCodeCheck_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_4.Location = New System.Drawing.Point(162, 156)
        Me.lblCodeCheck_4.Name = "lblCodeCheck_4"
        Me.lblCodeCheck_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_4.Size = New System.Drawing.Size(33, 18)
        Me.lblCodeCheck_4.TabIndex = 148
        Me.lblCodeCheck_4.Text = "4"
        '
        'lblCodeCheck_3
        '
        Me.lblCodeCheck_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_3.Location = New System.Drawing.Point(114, 156)
        Me.lblCodeCheck_3.Name = "lblCodeCheck_3"
        Me.lblCodeCheck_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_3.Size = New System.Drawing.Size(40, 16)
        Me.lblCodeCheck_3.TabIndex = 147
        Me.lblCodeCheck_3.Text = "3"
        '
        'lblCodeCheck_2
        '
        Me.lblCodeCheck_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_2.Location = New System.Drawing.Point(66, 156)
        Me.lblCodeCheck_2.Name = "lblCodeCheck_2"
        Me.lblCodeCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_2.Size = New System.Drawing.Size(40, 16)
        Me.lblCodeCheck_2.TabIndex = 146
        Me.lblCodeCheck_2.Text = "2"
        '
        'lblCodeCheck_1
        '
        Me.lblCodeCheck_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_1.Location = New System.Drawing.Point(12, 156)
        Me.lblCodeCheck_1.Name = "lblCodeCheck_1"
        Me.lblCodeCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_1.Size = New System.Drawing.Size(43, 16)
        Me.lblCodeCheck_1.TabIndex = 145
        Me.lblCodeCheck_1.Text = "1"
        '
        'lblCodeCheck_0
        '
        Me.lblCodeCheck_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_0.Location = New System.Drawing.Point(9, 138)
        Me.lblCodeCheck_0.Name = "lblCodeCheck_0"
        Me.lblCodeCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_0.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_0.TabIndex = 144
        Me.lblCodeCheck_0.Text = "0"
        '
        'lblPass_Fail_4
        '
        Me.lblPass_Fail_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_4.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_4.Location = New System.Drawing.Point(201, 273)
        Me.lblPass_Fail_4.Name = "lblPass_Fail_4"
        Me.lblPass_Fail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_4.Size = New System.Drawing.Size(14, 14)
        Me.lblPass_Fail_4.TabIndex = 143
        Me.lblPass_Fail_4.Text = "4"
        Me.lblPass_Fail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_3
        '
        Me.lblPass_Fail_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_3.Location = New System.Drawing.Point(201, 234)
        Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
        Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_3.Size = New System.Drawing.Size(14, 14)
        Me.lblPass_Fail_3.TabIndex = 142
        Me.lblPass_Fail_3.Text = "3"
        Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblShear_3
        '
        Me.lblShear_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShear_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_3.Location = New System.Drawing.Point(9, 36)
        Me.lblShear_3.Name = "lblShear_3"
        Me.lblShear_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_3.Size = New System.Drawing.Size(49, 17)
        Me.lblShear_3.TabIndex = 141
        Me.lblShear_3.Text = "fv / Fv ="
        '
        'lblShear_4
        '
        Me.lblShear_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShear_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_4.Location = New System.Drawing.Point(73, 36)
        Me.lblShear_4.Name = "lblShear_4"
        Me.lblShear_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_4.Size = New System.Drawing.Size(33, 17)
        Me.lblShear_4.TabIndex = 140
        Me.lblShear_4.Text = "Label47"
        '
        'lblPass_Fail_0
        '
        Me.lblPass_Fail_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_0.Location = New System.Drawing.Point(201, 36)
        Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
        Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_0.Size = New System.Drawing.Size(14, 14)
        Me.lblPass_Fail_0.TabIndex = 139
        Me.lblPass_Fail_0.Text = "0"
        Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_1
        '
        Me.lblPass_Fail_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(201, 156)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(14, 14)
        Me.lblPass_Fail_1.TabIndex = 138
        Me.lblPass_Fail_1.Text = "1"
        Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_2
        '
        Me.lblPass_Fail_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(201, 195)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(14, 14)
        Me.lblPass_Fail_2.TabIndex = 137
        Me.lblPass_Fail_2.Text = "2"
        Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblShear_0
        '
        Me.lblShear_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShear_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_0.Location = New System.Drawing.Point(9, 18)
        Me.lblShear_0.Name = "lblShear_0"
        Me.lblShear_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_0.Size = New System.Drawing.Size(81, 17)
        Me.lblShear_0.TabIndex = 136
        Me.lblShear_0.Text = "Shear.       Fv ="
        '
        'lblShear_2
        '
        Me.lblShear_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShear_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_2.Location = New System.Drawing.Point(185, 18)
        Me.lblShear_2.Name = "lblShear_2"
        Me.lblShear_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_2.Size = New System.Drawing.Size(41, 17)
        Me.lblShear_2.TabIndex = 135
        Me.lblShear_2.Text = " "
        '
        'lblShear_1
        '
        Me.lblShear_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblShear_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblShear_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShear_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblShear_1.Location = New System.Drawing.Point(95, 18)
        Me.lblShear_1.Name = "lblShear_1"
        Me.lblShear_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblShear_1.Size = New System.Drawing.Size(80, 17)
        Me.lblShear_1.TabIndex = 134
        Me.lblShear_1.Text = " "
        '
        'lblCodeCheck_9
        '
        Me.lblCodeCheck_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_9.Location = New System.Drawing.Point(159, 195)
        Me.lblCodeCheck_9.Name = "lblCodeCheck_9"
        Me.lblCodeCheck_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_9.Size = New System.Drawing.Size(36, 22)
        Me.lblCodeCheck_9.TabIndex = 133
        Me.lblCodeCheck_9.Text = "9"
        '
        'lblCodeCheck_8
        '
        Me.lblCodeCheck_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_8.Location = New System.Drawing.Point(114, 195)
        Me.lblCodeCheck_8.Name = "lblCodeCheck_8"
        Me.lblCodeCheck_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_8.Size = New System.Drawing.Size(39, 16)
        Me.lblCodeCheck_8.TabIndex = 132
        Me.lblCodeCheck_8.Text = "8"
        '
        'lblCodeCheck_7
        '
        Me.lblCodeCheck_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_7.Location = New System.Drawing.Point(66, 195)
        Me.lblCodeCheck_7.Name = "lblCodeCheck_7"
        Me.lblCodeCheck_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_7.Size = New System.Drawing.Size(42, 16)
        Me.lblCodeCheck_7.TabIndex = 131
        Me.lblCodeCheck_7.Text = "7"
        '
        'lblCodeCheck_6
        '
        Me.lblCodeCheck_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_6.Location = New System.Drawing.Point(12, 195)
        Me.lblCodeCheck_6.Name = "lblCodeCheck_6"
        Me.lblCodeCheck_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_6.Size = New System.Drawing.Size(43, 16)
        Me.lblCodeCheck_6.TabIndex = 130
        Me.lblCodeCheck_6.Text = "6"
        '
        'lblCodeCheck_5
        '
        Me.lblCodeCheck_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_5.Location = New System.Drawing.Point(9, 177)
        Me.lblCodeCheck_5.Name = "lblCodeCheck_5"
        Me.lblCodeCheck_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_5.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_5.TabIndex = 129
        Me.lblCodeCheck_5.Text = "5"
        '
        'lblCodeCheck_14
        '
        Me.lblCodeCheck_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_14.Location = New System.Drawing.Point(162, 234)
        Me.lblCodeCheck_14.Name = "lblCodeCheck_14"
        Me.lblCodeCheck_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_14.Size = New System.Drawing.Size(33, 16)
        Me.lblCodeCheck_14.TabIndex = 128
        Me.lblCodeCheck_14.Text = "14"
        '
        'lblCodeCheck_13
        '
        Me.lblCodeCheck_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_13.Location = New System.Drawing.Point(114, 234)
        Me.lblCodeCheck_13.Name = "lblCodeCheck_13"
        Me.lblCodeCheck_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_13.Size = New System.Drawing.Size(37, 16)
        Me.lblCodeCheck_13.TabIndex = 127
        Me.lblCodeCheck_13.Text = "13"
        '
        'lblCodeCheck_12
        '
        Me.lblCodeCheck_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_12.Location = New System.Drawing.Point(66, 234)
        Me.lblCodeCheck_12.Name = "lblCodeCheck_12"
        Me.lblCodeCheck_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_12.Size = New System.Drawing.Size(40, 16)
        Me.lblCodeCheck_12.TabIndex = 126
        Me.lblCodeCheck_12.Text = "12"
        '
        'lblCodeCheck_11
        '
        Me.lblCodeCheck_11.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_11.Location = New System.Drawing.Point(12, 234)
        Me.lblCodeCheck_11.Name = "lblCodeCheck_11"
        Me.lblCodeCheck_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_11.Size = New System.Drawing.Size(43, 16)
        Me.lblCodeCheck_11.TabIndex = 125
        Me.lblCodeCheck_11.Text = "11"
        '
        'lblCodeCheck_10
        '
        Me.lblCodeCheck_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_10.Location = New System.Drawing.Point(9, 216)
        Me.lblCodeCheck_10.Name = "lblCodeCheck_10"
        Me.lblCodeCheck_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_10.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_10.TabIndex = 124
        Me.lblCodeCheck_10.Text = "10"
        '
        'lblCodeCheck_19
        '
        Me.lblCodeCheck_19.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_19.Location = New System.Drawing.Point(162, 273)
        Me.lblCodeCheck_19.Name = "lblCodeCheck_19"
        Me.lblCodeCheck_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_19.Size = New System.Drawing.Size(33, 18)
        Me.lblCodeCheck_19.TabIndex = 123
        Me.lblCodeCheck_19.Text = "19"
        '
        'lblCodeCheck_18
        '
        Me.lblCodeCheck_18.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_18.Location = New System.Drawing.Point(114, 273)
        Me.lblCodeCheck_18.Name = "lblCodeCheck_18"
        Me.lblCodeCheck_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_18.Size = New System.Drawing.Size(39, 15)
        Me.lblCodeCheck_18.TabIndex = 122
        Me.lblCodeCheck_18.Text = "18"
        '
        'lblCodeCheck_17
        '
        Me.lblCodeCheck_17.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_17.Location = New System.Drawing.Point(66, 273)
        Me.lblCodeCheck_17.Name = "lblCodeCheck_17"
        Me.lblCodeCheck_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_17.Size = New System.Drawing.Size(40, 15)
        Me.lblCodeCheck_17.TabIndex = 121
        Me.lblCodeCheck_17.Text = "17"
        '
        'lblCodeCheck_16
        '
        Me.lblCodeCheck_16.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_16.Location = New System.Drawing.Point(12, 273)
        Me.lblCodeCheck_16.Name = "lblCodeCheck_16"
        Me.lblCodeCheck_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_16.Size = New System.Drawing.Size(43, 16)
        Me.lblCodeCheck_16.TabIndex = 120
        Me.lblCodeCheck_16.Text = "16"
        '
        'lblCodeCheck_15
        '
        Me.lblCodeCheck_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_15.Location = New System.Drawing.Point(9, 255)
        Me.lblCodeCheck_15.Name = "lblCodeCheck_15"
        Me.lblCodeCheck_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_15.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_15.TabIndex = 119
        Me.lblCodeCheck_15.Text = "15"
        '
        'lblCodeCheck_20
        '
        Me.lblCodeCheck_20.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_20.Location = New System.Drawing.Point(9, 291)
        Me.lblCodeCheck_20.Name = "lblCodeCheck_20"
        Me.lblCodeCheck_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_20.Size = New System.Drawing.Size(196, 16)
        Me.lblCodeCheck_20.TabIndex = 118
        Me.lblCodeCheck_20.Text = "20"
        '
        'lblCodeCheck_21
        '
        Me.lblCodeCheck_21.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_21.Location = New System.Drawing.Point(12, 309)
        Me.lblCodeCheck_21.Name = "lblCodeCheck_21"
        Me.lblCodeCheck_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_21.Size = New System.Drawing.Size(43, 16)
        Me.lblCodeCheck_21.TabIndex = 117
        Me.lblCodeCheck_21.Text = "21"
        Me.lblCodeCheck_21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCodeCheck_22
        '
        Me.lblCodeCheck_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_22.Location = New System.Drawing.Point(66, 309)
        Me.lblCodeCheck_22.Name = "lblCodeCheck_22"
        Me.lblCodeCheck_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_22.Size = New System.Drawing.Size(40, 16)
        Me.lblCodeCheck_22.TabIndex = 116
        Me.lblCodeCheck_22.Text = "22"
        '
        'lblCodeCheck_23
        '
        Me.lblCodeCheck_23.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_23.Location = New System.Drawing.Point(114, 309)
        Me.lblCodeCheck_23.Name = "lblCodeCheck_23"
        Me.lblCodeCheck_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_23.Size = New System.Drawing.Size(39, 16)
        Me.lblCodeCheck_23.TabIndex = 115
        Me.lblCodeCheck_23.Text = "23"
        '
        'lblCodeCheck_24
        '
        Me.lblCodeCheck_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodeCheck_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCodeCheck_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodeCheck_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodeCheck_24.Location = New System.Drawing.Point(162, 309)
        Me.lblCodeCheck_24.Name = "lblCodeCheck_24"
        Me.lblCodeCheck_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCodeCheck_24.Size = New System.Drawing.Size(33, 18)
        Me.lblCodeCheck_24.TabIndex = 114
        Me.lblCodeCheck_24.Text = "24"
        '
        'lblPass_Fail_5
        '
        Me.lblPass_Fail_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_5.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_5.Location = New System.Drawing.Point(201, 309)
        Me.lblPass_Fail_5.Name = "lblPass_Fail_5"
        Me.lblPass_Fail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_5.Size = New System.Drawing.Size(14, 14)
        Me.lblPass_Fail_5.TabIndex = 113
        Me.lblPass_Fail_5.Text = "5"
        Me.lblPass_Fail_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.Frame4.Controls.Add(Me.fraRolledWelded)
        Me.Frame4.Controls.Add(Me.lstSections)
        Me.Frame4.Controls.Add(Me.cmdUserSection)
        Me.Frame4.Controls.Add(Me.cmd_test_sec)
        Me.Frame4.Controls.Add(Me.Combo_sect)
        Me.Frame4.Controls.Add(Me._lblLine_5)
        Me.Frame4.Controls.Add(Me._lblLine_4)
        Me.Frame4.Controls.Add(Me.Lbl_sec_data_16)
        Me.Frame4.Controls.Add(Me.Lbl_sec_data_13)
        Me.Frame4.Controls.Add(Me.Lbl_sec_data_11)
        Me.Frame4.Controls.Add(Me.Lbl_sec_data_12)
        Me.Frame4.Controls.Add(Me.Lbl_sec_data_14)
        Me.Frame4.Controls.Add(Me.Lbl_sec_data_15)
        Me.Frame4.Controls.Add(Me._lblGeneral_21)
        Me.Frame4.Controls.Add(Me._lblGeneral_20)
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
        Me.Frame4.Controls.Add(Me._lblGen_18)
        Me.Frame4.Controls.Add(Me.lblsection)
        Me.Frame4.Controls.Add(Me._lblGen_19)
        Me.Frame4.Controls.Add(Me.lblGrade)
        Me.Frame4.Controls.Add(Me.lblGen_20)
        Me.Frame4.Controls.Add(Me.lbl_Fy)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(223, 27)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(200, 522)
        Me.Frame4.TabIndex = 48
        Me.Frame4.TabStop = False
        Me.Frame4.Text = " Section data "
        '
        'cmdShape_reverse
        '
        Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
        Me.cmdShape_reverse.Location = New System.Drawing.Point(161, 37)
        Me.cmdShape_reverse.Name = "cmdShape_reverse"
        Me.cmdShape_reverse.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_reverse.TabIndex = 241
        Me.cmdShape_reverse.UseVisualStyleBackColor = True
        '
        'cmdShape_All
        '
        Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShape_All.Location = New System.Drawing.Point(11, 37)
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
        Me.cmdShape_CHS.Location = New System.Drawing.Point(131, 37)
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
        Me.cmdShape_RHS.Location = New System.Drawing.Point(101, 37)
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
        Me.cmdShape_C.Location = New System.Drawing.Point(71, 37)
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
        Me.cmdShape_I.Location = New System.Drawing.Point(41, 37)
        Me.cmdShape_I.Name = "cmdShape_I"
        Me.cmdShape_I.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_I.TabIndex = 236
        Me.cmdShape_I.UseVisualStyleBackColor = True
        '
        'cmdViewSection
        '
        Me.cmdViewSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewSection.Location = New System.Drawing.Point(151, 313)
        Me.cmdViewSection.Name = "cmdViewSection"
        Me.cmdViewSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewSection.Size = New System.Drawing.Size(39, 20)
        Me.cmdViewSection.TabIndex = 180
        Me.cmdViewSection.Text = "View"
        Me.cmdViewSection.UseVisualStyleBackColor = True
        '
        'fraRolledWelded
        '
        Me.fraRolledWelded.BackColor = System.Drawing.SystemColors.Control
        Me.fraRolledWelded.Controls.Add(Me.optIsWelded)
        Me.fraRolledWelded.Controls.Add(Me.optIsRolled)
        Me.fraRolledWelded.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraRolledWelded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRolledWelded.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraRolledWelded.Location = New System.Drawing.Point(14, 221)
        Me.fraRolledWelded.Name = "fraRolledWelded"
        Me.fraRolledWelded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRolledWelded.Size = New System.Drawing.Size(166, 19)
        Me.fraRolledWelded.TabIndex = 103
        '
        'optIsWelded
        '
        Me.optIsWelded.BackColor = System.Drawing.SystemColors.Control
        Me.optIsWelded.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optIsWelded.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIsWelded.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIsWelded.Location = New System.Drawing.Point(84, 1)
        Me.optIsWelded.Name = "optIsWelded"
        Me.optIsWelded.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optIsWelded.Size = New System.Drawing.Size(73, 15)
        Me.optIsWelded.TabIndex = 105
        Me.optIsWelded.TabStop = True
        Me.optIsWelded.Text = "Welded"
        Me.optIsWelded.UseVisualStyleBackColor = False
        '
        'optIsRolled
        '
        Me.optIsRolled.BackColor = System.Drawing.SystemColors.Control
        Me.optIsRolled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optIsRolled.Checked = True
        Me.optIsRolled.Cursor = System.Windows.Forms.Cursors.Default
        Me.optIsRolled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optIsRolled.Location = New System.Drawing.Point(9, 1)
        Me.optIsRolled.Name = "optIsRolled"
        Me.optIsRolled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optIsRolled.Size = New System.Drawing.Size(61, 15)
        Me.optIsRolled.TabIndex = 104
        Me.optIsRolled.TabStop = True
        Me.optIsRolled.Text = "Rolled"
        Me.optIsRolled.UseVisualStyleBackColor = False
        '
        'lstSections
        '
        Me.lstSections.BackColor = System.Drawing.SystemColors.Window
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.Location = New System.Drawing.Point(11, 59)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(180, 160)
        Me.lstSections.TabIndex = 52
        '
        'cmdUserSection
        '
        Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserSection.Location = New System.Drawing.Point(12, 242)
        Me.cmdUserSection.Name = "cmdUserSection"
        Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserSection.Size = New System.Drawing.Size(173, 22)
        Me.cmdUserSection.TabIndex = 51
        Me.cmdUserSection.Text = "Input section data directly"
        Me.cmdUserSection.UseVisualStyleBackColor = True
        '
        'cmd_test_sec
        '
        Me.cmd_test_sec.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_test_sec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_test_sec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_test_sec.Location = New System.Drawing.Point(150, 12)
        Me.cmd_test_sec.Name = "cmd_test_sec"
        Me.cmd_test_sec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_test_sec.Size = New System.Drawing.Size(40, 23)
        Me.cmd_test_sec.TabIndex = 50
        Me.cmd_test_sec.TabStop = False
        Me.cmd_test_sec.Text = "Test"
        Me.cmd_test_sec.UseVisualStyleBackColor = False
        Me.cmd_test_sec.Visible = False
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(11, 16)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(178, 21)
        Me.Combo_sect.TabIndex = 49
        Me.Combo_sect.Text = "British"
        '
        '_lblLine_5
        '
        Me._lblLine_5.BackColor = System.Drawing.Color.Black
        Me._lblLine_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLine_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_5.Location = New System.Drawing.Point(6, 307)
        Me._lblLine_5.Name = "_lblLine_5"
        Me._lblLine_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_5.Size = New System.Drawing.Size(182, 2)
        Me._lblLine_5.TabIndex = 164
        Me._lblLine_5.Text = "Label1"
        '
        '_lblLine_4
        '
        Me._lblLine_4.BackColor = System.Drawing.Color.Black
        Me._lblLine_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLine_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_4.Location = New System.Drawing.Point(6, 268)
        Me._lblLine_4.Name = "_lblLine_4"
        Me._lblLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_4.Size = New System.Drawing.Size(182, 2)
        Me._lblLine_4.TabIndex = 163
        Me._lblLine_4.Text = "Label1"
        '
        'Lbl_sec_data_16
        '
        Me.Lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_16.Location = New System.Drawing.Point(9, 316)
        Me.Lbl_sec_data_16.Name = "Lbl_sec_data_16"
        Me.Lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_16.Size = New System.Drawing.Size(81, 14)
        Me.Lbl_sec_data_16.TabIndex = 77
        Me.Lbl_sec_data_16.Text = "Properties"
        '
        'Lbl_sec_data_13
        '
        Me.Lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_13.Location = New System.Drawing.Point(6, 489)
        Me.Lbl_sec_data_13.Name = "Lbl_sec_data_13"
        Me.Lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_13.Size = New System.Drawing.Size(137, 15)
        Me.Lbl_sec_data_13.TabIndex = 76
        Me.Lbl_sec_data_13.Text = "weight"
        '
        'Lbl_sec_data_11
        '
        Me.Lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_11.Location = New System.Drawing.Point(45, 449)
        Me.Lbl_sec_data_11.Name = "Lbl_sec_data_11"
        Me.Lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_11.Size = New System.Drawing.Size(61, 14)
        Me.Lbl_sec_data_11.TabIndex = 75
        Me.Lbl_sec_data_11.Text = "Zx"
        '
        'Lbl_sec_data_12
        '
        Me.Lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_12.Location = New System.Drawing.Point(112, 449)
        Me.Lbl_sec_data_12.Name = "Lbl_sec_data_12"
        Me.Lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_12.Size = New System.Drawing.Size(64, 14)
        Me.Lbl_sec_data_12.TabIndex = 74
        Me.Lbl_sec_data_12.Text = "Zy"
        '
        'Lbl_sec_data_14
        '
        Me.Lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_14.Location = New System.Drawing.Point(45, 467)
        Me.Lbl_sec_data_14.Name = "Lbl_sec_data_14"
        Me.Lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_14.Size = New System.Drawing.Size(61, 14)
        Me.Lbl_sec_data_14.TabIndex = 73
        Me.Lbl_sec_data_14.Text = "Sx"
        '
        'Lbl_sec_data_15
        '
        Me.Lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_15.Location = New System.Drawing.Point(112, 467)
        Me.Lbl_sec_data_15.Name = "Lbl_sec_data_15"
        Me.Lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_15.Size = New System.Drawing.Size(65, 14)
        Me.Lbl_sec_data_15.TabIndex = 72
        Me.Lbl_sec_data_15.Text = "Sy"
        '
        '_lblGeneral_21
        '
        Me._lblGeneral_21.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_21.Location = New System.Drawing.Point(6, 467)
        Me._lblGeneral_21.Name = "_lblGeneral_21"
        Me._lblGeneral_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_21.Size = New System.Drawing.Size(30, 14)
        Me._lblGeneral_21.TabIndex = 71
        Me._lblGeneral_21.Text = "Plast."
        '
        '_lblGeneral_20
        '
        Me._lblGeneral_20.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGeneral_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_20.Location = New System.Drawing.Point(6, 449)
        Me._lblGeneral_20.Name = "_lblGeneral_20"
        Me._lblGeneral_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_20.Size = New System.Drawing.Size(33, 14)
        Me._lblGeneral_20.TabIndex = 70
        Me._lblGeneral_20.Text = "Elast."
        '
        'Lbl_sec_data_0
        '
        Me.Lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_0.Location = New System.Drawing.Point(6, 434)
        Me.Lbl_sec_data_0.Name = "Lbl_sec_data_0"
        Me.Lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_0.Size = New System.Drawing.Size(162, 14)
        Me.Lbl_sec_data_0.TabIndex = 69
        Me.Lbl_sec_data_0.Text = "Modulii         x-x                  y-y"
        '
        'Lbl_sec_data_10
        '
        Me.Lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_10.Location = New System.Drawing.Point(112, 374)
        Me.Lbl_sec_data_10.Name = "Lbl_sec_data_10"
        Me.Lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_10.Size = New System.Drawing.Size(78, 14)
        Me.Lbl_sec_data_10.TabIndex = 68
        Me.Lbl_sec_data_10.Text = "rt"
        '
        'Lbl_sec_data_6
        '
        Me.Lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_6.Location = New System.Drawing.Point(9, 392)
        Me.Lbl_sec_data_6.Name = "Lbl_sec_data_6"
        Me.Lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_6.Size = New System.Drawing.Size(96, 14)
        Me.Lbl_sec_data_6.TabIndex = 67
        Me.Lbl_sec_data_6.Text = "Ix"
        '
        'Lbl_sec_data_7
        '
        Me.Lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_7.Location = New System.Drawing.Point(112, 392)
        Me.Lbl_sec_data_7.Name = "Lbl_sec_data_7"
        Me.Lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_7.Size = New System.Drawing.Size(83, 14)
        Me.Lbl_sec_data_7.TabIndex = 66
        Me.Lbl_sec_data_7.Text = "Iy"
        '
        'Lbl_sec_data_8
        '
        Me.Lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_8.Location = New System.Drawing.Point(9, 410)
        Me.Lbl_sec_data_8.Name = "Lbl_sec_data_8"
        Me.Lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_8.Size = New System.Drawing.Size(87, 14)
        Me.Lbl_sec_data_8.TabIndex = 65
        Me.Lbl_sec_data_8.Text = "rx"
        '
        'Lbl_sec_data_9
        '
        Me.Lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_9.Location = New System.Drawing.Point(112, 410)
        Me.Lbl_sec_data_9.Name = "Lbl_sec_data_9"
        Me.Lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_9.Size = New System.Drawing.Size(73, 14)
        Me.Lbl_sec_data_9.TabIndex = 64
        Me.Lbl_sec_data_9.Text = "ry"
        '
        'Lbl_sec_data_5
        '
        Me.Lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_5.Location = New System.Drawing.Point(9, 374)
        Me.Lbl_sec_data_5.Name = "Lbl_sec_data_5"
        Me.Lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_5.Size = New System.Drawing.Size(101, 14)
        Me.Lbl_sec_data_5.TabIndex = 63
        Me.Lbl_sec_data_5.Text = "area"
        '
        'Lbl_sec_data_1
        '
        Me.Lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_1.Location = New System.Drawing.Point(9, 338)
        Me.Lbl_sec_data_1.Name = "Lbl_sec_data_1"
        Me.Lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_1.Size = New System.Drawing.Size(88, 14)
        Me.Lbl_sec_data_1.TabIndex = 62
        Me.Lbl_sec_data_1.Text = "D"
        '
        'Lbl_sec_data_2
        '
        Me.Lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_2.Location = New System.Drawing.Point(112, 338)
        Me.Lbl_sec_data_2.Name = "Lbl_sec_data_2"
        Me.Lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_2.Size = New System.Drawing.Size(78, 14)
        Me.Lbl_sec_data_2.TabIndex = 61
        Me.Lbl_sec_data_2.Text = "B"
        '
        'Lbl_sec_data_3
        '
        Me.Lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_3.Location = New System.Drawing.Point(9, 356)
        Me.Lbl_sec_data_3.Name = "Lbl_sec_data_3"
        Me.Lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_3.Size = New System.Drawing.Size(83, 14)
        Me.Lbl_sec_data_3.TabIndex = 60
        Me.Lbl_sec_data_3.Text = "Tf"
        '
        'Lbl_sec_data_4
        '
        Me.Lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_sec_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sec_data_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_sec_data_4.Location = New System.Drawing.Point(112, 356)
        Me.Lbl_sec_data_4.Name = "Lbl_sec_data_4"
        Me.Lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_sec_data_4.Size = New System.Drawing.Size(78, 14)
        Me.Lbl_sec_data_4.TabIndex = 59
        Me.Lbl_sec_data_4.Text = "tw"
        '
        '_lblGen_18
        '
        Me._lblGen_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_18.Location = New System.Drawing.Point(10, 272)
        Me._lblGen_18.Name = "_lblGen_18"
        Me._lblGen_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_18.Size = New System.Drawing.Size(46, 14)
        Me._lblGen_18.TabIndex = 58
        Me._lblGen_18.Text = "Section"
        '
        'lblsection
        '
        Me.lblsection.BackColor = System.Drawing.SystemColors.Control
        Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblsection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsection.ForeColor = System.Drawing.Color.Black
        Me.lblsection.Location = New System.Drawing.Point(54, 272)
        Me.lblsection.Name = "lblsection"
        Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblsection.Size = New System.Drawing.Size(123, 14)
        Me.lblsection.TabIndex = 57
        Me.lblsection.Text = " "
        '
        '_lblGen_19
        '
        Me._lblGen_19.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_19.Location = New System.Drawing.Point(10, 289)
        Me._lblGen_19.Name = "_lblGen_19"
        Me._lblGen_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_19.Size = New System.Drawing.Size(39, 17)
        Me._lblGen_19.TabIndex = 56
        Me._lblGen_19.Text = "Grade"
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGrade.Location = New System.Drawing.Point(54, 289)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrade.Size = New System.Drawing.Size(36, 17)
        Me.lblGrade.TabIndex = 55
        Me.lblGrade.Text = " "
        '
        'lblGen_20
        '
        Me.lblGen_20.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_20.Location = New System.Drawing.Point(106, 289)
        Me.lblGen_20.Name = "lblGen_20"
        Me.lblGen_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_20.Size = New System.Drawing.Size(21, 17)
        Me.lblGen_20.TabIndex = 54
        Me.lblGen_20.Text = "Fy"
        '
        'lbl_Fy
        '
        Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy.Location = New System.Drawing.Point(129, 289)
        Me.lbl_Fy.Name = "lbl_Fy"
        Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy.Size = New System.Drawing.Size(41, 17)
        Me.lbl_Fy.TabIndex = 53
        Me.lbl_Fy.Text = " "
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Frame3.Controls.Add(Me.lblMemberStresses_5)
        Me.Frame3.Controls.Add(Me._lblGen_29)
        Me.Frame3.Controls.Add(Me._lblGen_30)
        Me.Frame3.Controls.Add(Me._lblGen_31)
        Me.Frame3.Controls.Add(Me._lblGen_32)
        Me.Frame3.Controls.Add(Me._lblGen_33)
        Me.Frame3.Controls.Add(Me._lblGen_34)
        Me.Frame3.Controls.Add(Me.lblGen_21)
        Me.Frame3.Controls.Add(Me.lblGen_23)
        Me.Frame3.Controls.Add(Me.lblGen_24)
        Me.Frame3.Controls.Add(Me._lblGen_26)
        Me.Frame3.Controls.Add(Me._lblGen_27)
        Me.Frame3.Controls.Add(Me._lblGen_28)
        Me.Frame3.Controls.Add(Me.lblPcxsafe)
        Me.Frame3.Controls.Add(Me.lblPcysafe)
        Me.Frame3.Controls.Add(Me.lblMbx)
        Me.Frame3.Controls.Add(Me.lblMby)
        Me.Frame3.Controls.Add(Me.lblPv)
        Me.Frame3.Controls.Add(Me._lblGen_25)
        Me.Frame3.Controls.Add(Me.lblPat)
        Me.Frame3.Controls.Add(Me.lblGen_22)
        Me.Frame3.Controls.Add(Me.lbl_add_data_1)
        Me.Frame3.Controls.Add(Me.lbl_add_data_2)
        Me.Frame3.Controls.Add(Me.lbl_add_data_3)
        Me.Frame3.Controls.Add(Me.lbl_add_data_4)
        Me.Frame3.Controls.Add(Me.lbl_add_data_5)
        Me.Frame3.Controls.Add(Me.lbl_add_data_6)
        Me.Frame3.Controls.Add(Me.lbl_add_data_7)
        Me.Frame3.Controls.Add(Me.lbl_add_data_8)
        Me.Frame3.Controls.Add(Me.lblMemberStresses_0)
        Me.Frame3.Controls.Add(Me.lblMemberStresses_1)
        Me.Frame3.Controls.Add(Me.lblMemberStresses_2)
        Me.Frame3.Controls.Add(Me.lblMemberStresses_3)
        Me.Frame3.Controls.Add(Me.lblMemberStresses_4)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(655, 27)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(163, 522)
        Me.Frame3.TabIndex = 34
        Me.Frame3.TabStop = False
        Me.Frame3.Text = " Additional results "
        '
        'lblMemberStresses_5
        '
        Me.lblMemberStresses_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemberStresses_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemberStresses_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberStresses_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemberStresses_5.Location = New System.Drawing.Point(6, 246)
        Me.lblMemberStresses_5.Name = "lblMemberStresses_5"
        Me.lblMemberStresses_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemberStresses_5.Size = New System.Drawing.Size(139, 43)
        Me.lblMemberStresses_5.TabIndex = 98
        Me.lblMemberStresses_5.Text = " "
        '
        '_lblGen_29
        '
        Me._lblGen_29.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_29.Location = New System.Drawing.Point(120, 325)
        Me._lblGen_29.Name = "_lblGen_29"
        Me._lblGen_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_29.Size = New System.Drawing.Size(24, 16)
        Me._lblGen_29.TabIndex = 97
        Me._lblGen_29.Text = "kN"
        '
        '_lblGen_30
        '
        Me._lblGen_30.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_30.Location = New System.Drawing.Point(120, 343)
        Me._lblGen_30.Name = "_lblGen_30"
        Me._lblGen_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_30.Size = New System.Drawing.Size(24, 16)
        Me._lblGen_30.TabIndex = 96
        Me._lblGen_30.Text = "kN"
        '
        '_lblGen_31
        '
        Me._lblGen_31.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_31.Location = New System.Drawing.Point(120, 362)
        Me._lblGen_31.Name = "_lblGen_31"
        Me._lblGen_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_31.Size = New System.Drawing.Size(21, 16)
        Me._lblGen_31.TabIndex = 95
        Me._lblGen_31.Text = "kN"
        '
        '_lblGen_32
        '
        Me._lblGen_32.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_32.Location = New System.Drawing.Point(120, 385)
        Me._lblGen_32.Name = "_lblGen_32"
        Me._lblGen_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_32.Size = New System.Drawing.Size(32, 16)
        Me._lblGen_32.TabIndex = 94
        Me._lblGen_32.Text = "kN-m"
        '
        '_lblGen_33
        '
        Me._lblGen_33.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_33.Location = New System.Drawing.Point(120, 403)
        Me._lblGen_33.Name = "_lblGen_33"
        Me._lblGen_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_33.Size = New System.Drawing.Size(33, 16)
        Me._lblGen_33.TabIndex = 93
        Me._lblGen_33.Text = "kN-m"
        '
        '_lblGen_34
        '
        Me._lblGen_34.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_34.Location = New System.Drawing.Point(120, 422)
        Me._lblGen_34.Name = "_lblGen_34"
        Me._lblGen_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_34.Size = New System.Drawing.Size(28, 16)
        Me._lblGen_34.TabIndex = 92
        Me._lblGen_34.Text = "kN"
        '
        'lblGen_21
        '
        Me.lblGen_21.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_21.Location = New System.Drawing.Point(6, 291)
        Me.lblGen_21.Name = "lblGen_21"
        Me.lblGen_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_21.Size = New System.Drawing.Size(113, 17)
        Me.lblGen_21.TabIndex = 91
        Me.lblGen_21.Text = "Member safe loads"
        '
        'lblGen_23
        '
        Me.lblGen_23.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_23.Location = New System.Drawing.Point(8, 325)
        Me.lblGen_23.Name = "lblGen_23"
        Me.lblGen_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_23.Size = New System.Drawing.Size(48, 16)
        Me.lblGen_23.TabIndex = 90
        Me.lblGen_23.Text = "Pc(x)  "
        '
        'lblGen_24
        '
        Me.lblGen_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_24.Location = New System.Drawing.Point(8, 343)
        Me.lblGen_24.Name = "lblGen_24"
        Me.lblGen_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_24.Size = New System.Drawing.Size(48, 16)
        Me.lblGen_24.TabIndex = 89
        Me.lblGen_24.Text = "Pc(y)"
        '
        '_lblGen_26
        '
        Me._lblGen_26.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_26.Location = New System.Drawing.Point(8, 385)
        Me._lblGen_26.Name = "_lblGen_26"
        Me._lblGen_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_26.Size = New System.Drawing.Size(33, 16)
        Me._lblGen_26.TabIndex = 88
        Me._lblGen_26.Text = "Mb(x) "
        '
        '_lblGen_27
        '
        Me._lblGen_27.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_27.Location = New System.Drawing.Point(8, 403)
        Me._lblGen_27.Name = "_lblGen_27"
        Me._lblGen_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_27.Size = New System.Drawing.Size(33, 16)
        Me._lblGen_27.TabIndex = 87
        Me._lblGen_27.Text = "Mb(y) "
        '
        '_lblGen_28
        '
        Me._lblGen_28.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_28.Location = New System.Drawing.Point(8, 421)
        Me._lblGen_28.Name = "_lblGen_28"
        Me._lblGen_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_28.Size = New System.Drawing.Size(40, 16)
        Me._lblGen_28.TabIndex = 86
        Me._lblGen_28.Text = "Pv (y)"
        '
        'lblPcxsafe
        '
        Me.lblPcxsafe.BackColor = System.Drawing.SystemColors.Control
        Me.lblPcxsafe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPcxsafe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcxsafe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPcxsafe.Location = New System.Drawing.Point(55, 325)
        Me.lblPcxsafe.Name = "lblPcxsafe"
        Me.lblPcxsafe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPcxsafe.Size = New System.Drawing.Size(63, 16)
        Me.lblPcxsafe.TabIndex = 85
        Me.lblPcxsafe.Text = " "
        '
        'lblPcysafe
        '
        Me.lblPcysafe.BackColor = System.Drawing.SystemColors.Control
        Me.lblPcysafe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPcysafe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPcysafe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPcysafe.Location = New System.Drawing.Point(55, 343)
        Me.lblPcysafe.Name = "lblPcysafe"
        Me.lblPcysafe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPcysafe.Size = New System.Drawing.Size(63, 16)
        Me.lblPcysafe.TabIndex = 84
        Me.lblPcysafe.Text = " "
        '
        'lblMbx
        '
        Me.lblMbx.BackColor = System.Drawing.SystemColors.Control
        Me.lblMbx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMbx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMbx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMbx.Location = New System.Drawing.Point(55, 385)
        Me.lblMbx.Name = "lblMbx"
        Me.lblMbx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMbx.Size = New System.Drawing.Size(63, 16)
        Me.lblMbx.TabIndex = 83
        Me.lblMbx.Text = " "
        '
        'lblMby
        '
        Me.lblMby.BackColor = System.Drawing.SystemColors.Control
        Me.lblMby.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMby.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMby.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMby.Location = New System.Drawing.Point(55, 403)
        Me.lblMby.Name = "lblMby"
        Me.lblMby.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMby.Size = New System.Drawing.Size(63, 16)
        Me.lblMby.TabIndex = 82
        Me.lblMby.Text = " "
        '
        'lblPv
        '
        Me.lblPv.BackColor = System.Drawing.SystemColors.Control
        Me.lblPv.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPv.Location = New System.Drawing.Point(55, 421)
        Me.lblPv.Name = "lblPv"
        Me.lblPv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPv.Size = New System.Drawing.Size(63, 16)
        Me.lblPv.TabIndex = 81
        Me.lblPv.Text = " "
        '
        '_lblGen_25
        '
        Me._lblGen_25.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_25.Location = New System.Drawing.Point(8, 362)
        Me._lblGen_25.Name = "_lblGen_25"
        Me._lblGen_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_25.Size = New System.Drawing.Size(35, 16)
        Me._lblGen_25.TabIndex = 80
        Me._lblGen_25.Text = "Pten."
        '
        'lblPat
        '
        Me.lblPat.BackColor = System.Drawing.SystemColors.Control
        Me.lblPat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblPat.Location = New System.Drawing.Point(55, 361)
        Me.lblPat.Name = "lblPat"
        Me.lblPat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPat.Size = New System.Drawing.Size(63, 17)
        Me.lblPat.TabIndex = 79
        Me.lblPat.Text = " "
        '
        'lblGen_22
        '
        Me.lblGen_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_22.Location = New System.Drawing.Point(6, 307)
        Me.lblGen_22.Name = "lblGen_22"
        Me.lblGen_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_22.Size = New System.Drawing.Size(136, 17)
        Me.lblGen_22.TabIndex = 78
        Me.lblGen_22.Text = " ( Taken individually )"
        '
        'lbl_add_data_1
        '
        Me.lbl_add_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_1.Location = New System.Drawing.Point(8, 18)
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
        Me.lbl_add_data_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_2.Location = New System.Drawing.Point(8, 36)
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
        Me.lbl_add_data_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_3.Location = New System.Drawing.Point(8, 54)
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
        Me.lbl_add_data_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_4.Location = New System.Drawing.Point(8, 72)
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
        Me.lbl_add_data_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_5.Location = New System.Drawing.Point(8, 90)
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
        Me.lbl_add_data_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_6.Location = New System.Drawing.Point(8, 108)
        Me.lbl_add_data_6.Name = "lbl_add_data_6"
        Me.lbl_add_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_6.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_6.TabIndex = 42
        Me.lbl_add_data_6.Text = "Additional data"
        '
        'lbl_add_data_7
        '
        Me.lbl_add_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_7.Location = New System.Drawing.Point(8, 126)
        Me.lbl_add_data_7.Name = "lbl_add_data_7"
        Me.lbl_add_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_7.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_7.TabIndex = 41
        Me.lbl_add_data_7.Text = "Additional data"
        '
        'lbl_add_data_8
        '
        Me.lbl_add_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_add_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_8.Location = New System.Drawing.Point(8, 144)
        Me.lbl_add_data_8.Name = "lbl_add_data_8"
        Me.lbl_add_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_8.Size = New System.Drawing.Size(129, 17)
        Me.lbl_add_data_8.TabIndex = 40
        Me.lbl_add_data_8.Text = "Additional data"
        '
        'lblMemberStresses_0
        '
        Me.lblMemberStresses_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemberStresses_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemberStresses_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberStresses_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemberStresses_0.Location = New System.Drawing.Point(6, 169)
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
        Me.lblMemberStresses_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberStresses_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemberStresses_1.Location = New System.Drawing.Point(6, 186)
        Me.lblMemberStresses_1.Name = "lblMemberStresses_1"
        Me.lblMemberStresses_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemberStresses_1.Size = New System.Drawing.Size(139, 16)
        Me.lblMemberStresses_1.TabIndex = 38
        Me.lblMemberStresses_1.Text = " "
        '
        'lblMemberStresses_2
        '
        Me.lblMemberStresses_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemberStresses_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemberStresses_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberStresses_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemberStresses_2.Location = New System.Drawing.Point(6, 201)
        Me.lblMemberStresses_2.Name = "lblMemberStresses_2"
        Me.lblMemberStresses_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemberStresses_2.Size = New System.Drawing.Size(139, 16)
        Me.lblMemberStresses_2.TabIndex = 37
        Me.lblMemberStresses_2.Text = " "
        '
        'lblMemberStresses_3
        '
        Me.lblMemberStresses_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemberStresses_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemberStresses_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberStresses_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemberStresses_3.Location = New System.Drawing.Point(6, 216)
        Me.lblMemberStresses_3.Name = "lblMemberStresses_3"
        Me.lblMemberStresses_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemberStresses_3.Size = New System.Drawing.Size(139, 16)
        Me.lblMemberStresses_3.TabIndex = 36
        Me.lblMemberStresses_3.Text = " "
        '
        'lblMemberStresses_4
        '
        Me.lblMemberStresses_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblMemberStresses_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemberStresses_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMemberStresses_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemberStresses_4.Location = New System.Drawing.Point(6, 231)
        Me.lblMemberStresses_4.Name = "lblMemberStresses_4"
        Me.lblMemberStresses_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemberStresses_4.Size = New System.Drawing.Size(139, 16)
        Me.lblMemberStresses_4.TabIndex = 35
        Me.lblMemberStresses_4.Text = " "
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.cmdContinuousBeam)
        Me.Frame1.Controls.Add(Me.cmdBatchAnalysis)
        Me.Frame1.Controls.Add(Me.fraRT)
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
        Me.Frame1.Controls.Add(Me.txtInput_6)
        Me.Frame1.Controls.Add(Me.txt_Fy)
        Me.Frame1.Controls.Add(Me.cmd_calc_loads)
        Me.Frame1.Controls.Add(Me.cmdReset)
        Me.Frame1.Controls.Add(Me._lblLine_3)
        Me.Frame1.Controls.Add(Me._lblLine_2)
        Me.Frame1.Controls.Add(Me._lblLine_1)
        Me.Frame1.Controls.Add(Me.lblLine_0)
        Me.Frame1.Controls.Add(Me.imgShape_2)
        Me.Frame1.Controls.Add(Me.imgShape_3)
        Me.Frame1.Controls.Add(Me.imgShape_1)
        Me.Frame1.Controls.Add(Me.imgShape_0)
        Me.Frame1.Controls.Add(Me.lblGen_1)
        Me.Frame1.Controls.Add(Me._lblGen_3)
        Me.Frame1.Controls.Add(Me._lblGen_4)
        Me.Frame1.Controls.Add(Me._lblGen_5)
        Me.Frame1.Controls.Add(Me._lblGen_6)
        Me.Frame1.Controls.Add(Me._lblGen_7)
        Me.Frame1.Controls.Add(Me._lblGen_8)
        Me.Frame1.Controls.Add(Me._lblGen_9)
        Me.Frame1.Controls.Add(Me._lblGen_10)
        Me.Frame1.Controls.Add(Me._lblGen_12)
        Me.Frame1.Controls.Add(Me._lblGen_13)
        Me.Frame1.Controls.Add(Me._lblGen_15)
        Me.Frame1.Controls.Add(Me._lblGen_16)
        Me.Frame1.Controls.Add(Me._lblGen_14)
        Me.Frame1.Controls.Add(Me._lblGen_17)
        Me.Frame1.Controls.Add(Me._lblGen_11)
        Me.Frame1.Controls.Add(Me.lbl_set_Fy)
        Me.Frame1.Controls.Add(Me._lblGen_2)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(3, 27)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(220, 522)
        Me.Frame1.TabIndex = 12
        Me.Frame1.TabStop = False
        Me.Frame1.Text = " General data "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 325)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 190
        Me.Label4.Text = "Beam analysis"
        '
        'cmdContinuousBeam
        '
        Me.cmdContinuousBeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinuousBeam.Location = New System.Drawing.Point(66, 339)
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
        Me.cmdBatchAnalysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBatchAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBatchAnalysis.Location = New System.Drawing.Point(131, 339)
        Me.cmdBatchAnalysis.Name = "cmdBatchAnalysis"
        Me.cmdBatchAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBatchAnalysis.Size = New System.Drawing.Size(79, 22)
        Me.cmdBatchAnalysis.TabIndex = 168
        Me.cmdBatchAnalysis.Text = "Combinations"
        Me.cmdBatchAnalysis.UseVisualStyleBackColor = True
        '
        'fraRT
        '
        Me.fraRT.BackColor = System.Drawing.SystemColors.Control
        Me.fraRT.Controls.Add(Me.optRT_F1_3)
        Me.fraRT.Controls.Add(Me.optRT_C_F1_1)
        Me.fraRT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraRT.Location = New System.Drawing.Point(14, 369)
        Me.fraRT.Name = "fraRT"
        Me.fraRT.Padding = New System.Windows.Forms.Padding(0)
        Me.fraRT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRT.Size = New System.Drawing.Size(196, 38)
        Me.fraRT.TabIndex = 165
        Me.fraRT.TabStop = False
        Me.fraRT.Text = "Calculate radius of gyration (rT)  using "
        Me.fraRT.Visible = False
        '
        'optRT_F1_3
        '
        Me.optRT_F1_3.BackColor = System.Drawing.SystemColors.Control
        Me.optRT_F1_3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optRT_F1_3.Checked = True
        Me.optRT_F1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRT_F1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRT_F1_3.Location = New System.Drawing.Point(7, 15)
        Me.optRT_F1_3.Name = "optRT_F1_3"
        Me.optRT_F1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRT_F1_3.Size = New System.Drawing.Size(88, 19)
        Me.optRT_F1_3.TabIndex = 167
        Me.optRT_F1_3.TabStop = True
        Me.optRT_F1_3.Text = "Chapter F1.3"
        Me.optRT_F1_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optRT_F1_3.UseVisualStyleBackColor = False
        '
        'optRT_C_F1_1
        '
        Me.optRT_C_F1_1.BackColor = System.Drawing.SystemColors.Control
        Me.optRT_C_F1_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optRT_C_F1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optRT_C_F1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRT_C_F1_1.Location = New System.Drawing.Point(130, 15)
        Me.optRT_C_F1_1.Name = "optRT_C_F1_1"
        Me.optRT_C_F1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optRT_C_F1_1.Size = New System.Drawing.Size(58, 19)
        Me.optRT_C_F1_1.TabIndex = 166
        Me.optRT_C_F1_1.TabStop = True
        Me.optRT_C_F1_1.Text = "C-F1-1"
        Me.optRT_C_F1_1.UseVisualStyleBackColor = False
        '
        'fraHydrostatic
        '
        Me.fraHydrostatic.BackColor = System.Drawing.SystemColors.Control
        Me.fraHydrostatic.Controls.Add(Me.cmdHydroData)
        Me.fraHydrostatic.Controls.Add(Me.optHydro_1)
        Me.fraHydrostatic.Controls.Add(Me.optHydro_0)
        Me.fraHydrostatic.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraHydrostatic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHydrostatic.Location = New System.Drawing.Point(15, 369)
        Me.fraHydrostatic.Name = "fraHydrostatic"
        Me.fraHydrostatic.Padding = New System.Windows.Forms.Padding(0)
        Me.fraHydrostatic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHydrostatic.Size = New System.Drawing.Size(196, 38)
        Me.fraHydrostatic.TabIndex = 99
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
        Me.cmdHydroData.TabIndex = 102
        Me.cmdHydroData.Text = "Hydro data"
        Me.cmdHydroData.UseVisualStyleBackColor = False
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
        Me.optHydro_1.Size = New System.Drawing.Size(37, 19)
        Me.optHydro_1.TabIndex = 101
        Me.optHydro_1.TabStop = True
        Me.optHydro_1.Text = "no"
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
        Me.optHydro_0.Size = New System.Drawing.Size(43, 19)
        Me.optHydro_0.TabIndex = 100
        Me.optHydro_0.TabStop = True
        Me.optHydro_0.Text = "yes"
        Me.optHydro_0.UseVisualStyleBackColor = False
        '
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.Color.White
        Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(35, 108)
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
        Me.txtInput_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_1.Location = New System.Drawing.Point(107, 108)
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
        Me.txtInput_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_2.Location = New System.Drawing.Point(177, 108)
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
        Me.txtInput_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_3.Location = New System.Drawing.Point(145, 180)
        Me.txtInput_3.MaxLength = 0
        Me.txtInput_3.Name = "txtInput_3"
        Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_3.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_3.TabIndex = 4
        Me.txtInput_3.Text = " "
        '
        'txtInput_4
        '
        Me.txtInput_4.AcceptsReturn = True
        Me.txtInput_4.BackColor = System.Drawing.Color.White
        Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_4.Location = New System.Drawing.Point(145, 201)
        Me.txtInput_4.MaxLength = 0
        Me.txtInput_4.Name = "txtInput_4"
        Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_4.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_4.TabIndex = 5
        Me.txtInput_4.Text = " "
        '
        'txtInput_5
        '
        Me.txtInput_5.AcceptsReturn = True
        Me.txtInput_5.BackColor = System.Drawing.Color.White
        Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_5.Location = New System.Drawing.Point(145, 222)
        Me.txtInput_5.MaxLength = 0
        Me.txtInput_5.Name = "txtInput_5"
        Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_5.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_5.TabIndex = 6
        Me.txtInput_5.Text = " "
        '
        'lstSteelGrade
        '
        Me.lstSteelGrade.BackColor = System.Drawing.Color.White
        Me.lstSteelGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSteelGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteelGrade.Location = New System.Drawing.Point(162, 17)
        Me.lstSteelGrade.Name = "lstSteelGrade"
        Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteelGrade.Size = New System.Drawing.Size(50, 30)
        Me.lstSteelGrade.TabIndex = 0
        '
        'txtInput_7
        '
        Me.txtInput_7.AcceptsReturn = True
        Me.txtInput_7.BackColor = System.Drawing.Color.White
        Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_7.Location = New System.Drawing.Point(144, 416)
        Me.txtInput_7.MaxLength = 0
        Me.txtInput_7.Name = "txtInput_7"
        Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_7.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_7.TabIndex = 8
        Me.txtInput_7.Text = " "
        '
        'txtInput_8
        '
        Me.txtInput_8.AcceptsReturn = True
        Me.txtInput_8.BackColor = System.Drawing.Color.White
        Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_8.Location = New System.Drawing.Point(144, 446)
        Me.txtInput_8.MaxLength = 0
        Me.txtInput_8.Name = "txtInput_8"
        Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_8.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_8.TabIndex = 9
        Me.txtInput_8.Text = " "
        '
        'txtInput_9
        '
        Me.txtInput_9.AcceptsReturn = True
        Me.txtInput_9.BackColor = System.Drawing.Color.White
        Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_9.Location = New System.Drawing.Point(144, 467)
        Me.txtInput_9.MaxLength = 0
        Me.txtInput_9.Name = "txtInput_9"
        Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_9.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_9.TabIndex = 10
        Me.txtInput_9.Text = " "
        '
        'txtInput_10
        '
        Me.txtInput_10.AcceptsReturn = True
        Me.txtInput_10.BackColor = System.Drawing.Color.White
        Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_10.Location = New System.Drawing.Point(144, 490)
        Me.txtInput_10.MaxLength = 0
        Me.txtInput_10.Name = "txtInput_10"
        Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_10.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_10.TabIndex = 11
        Me.txtInput_10.Text = " "
        '
        'txtInput_6
        '
        Me.txtInput_6.AcceptsReturn = True
        Me.txtInput_6.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_6.Location = New System.Drawing.Point(145, 268)
        Me.txtInput_6.MaxLength = 0
        Me.txtInput_6.Name = "txtInput_6"
        Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_6.Size = New System.Drawing.Size(68, 20)
        Me.txtInput_6.TabIndex = 7
        Me.txtInput_6.Text = " "
        '
        'txt_Fy
        '
        Me.txt_Fy.AcceptsReturn = True
        Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Fy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Fy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Fy.Location = New System.Drawing.Point(149, 54)
        Me.txt_Fy.MaxLength = 0
        Me.txt_Fy.Name = "txt_Fy"
        Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Fy.Size = New System.Drawing.Size(61, 20)
        Me.txt_Fy.TabIndex = 0
        Me.txt_Fy.TabStop = False
        Me.txt_Fy.Text = " "
        '
        'cmd_calc_loads
        '
        Me.cmd_calc_loads.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_calc_loads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_calc_loads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_calc_loads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_calc_loads.Location = New System.Drawing.Point(9, 339)
        Me.cmd_calc_loads.Name = "cmd_calc_loads"
        Me.cmd_calc_loads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_calc_loads.Size = New System.Drawing.Size(47, 22)
        Me.cmd_calc_loads.TabIndex = 14
        Me.cmd_calc_loads.TabStop = False
        Me.cmd_calc_loads.Text = "Single"
        Me.cmd_calc_loads.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(174, 150)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(39, 22)
        Me.cmdReset.TabIndex = 13
        Me.cmdReset.TabStop = False
        Me.cmdReset.Text = "clear"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        '_lblLine_3
        '
        Me._lblLine_3.BackColor = System.Drawing.Color.Black
        Me._lblLine_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_3.Location = New System.Drawing.Point(9, 297)
        Me._lblLine_3.Name = "_lblLine_3"
        Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_3.Size = New System.Drawing.Size(205, 2)
        Me._lblLine_3.TabIndex = 162
        Me._lblLine_3.Text = "Label1"
        '
        '_lblLine_2
        '
        Me._lblLine_2.BackColor = System.Drawing.Color.Black
        Me._lblLine_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_2.Location = New System.Drawing.Point(9, 250)
        Me._lblLine_2.Name = "_lblLine_2"
        Me._lblLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_2.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_2.TabIndex = 161
        Me._lblLine_2.Text = "Label1"
        '
        '_lblLine_1
        '
        Me._lblLine_1.BackColor = System.Drawing.Color.Black
        Me._lblLine_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_1.Location = New System.Drawing.Point(9, 132)
        Me._lblLine_1.Name = "_lblLine_1"
        Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_1.Size = New System.Drawing.Size(202, 2)
        Me._lblLine_1.TabIndex = 160
        Me._lblLine_1.Text = "Label1"
        '
        'lblLine_0
        '
        Me.lblLine_0.BackColor = System.Drawing.Color.Black
        Me.lblLine_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLine_0.Location = New System.Drawing.Point(9, 81)
        Me.lblLine_0.Name = "lblLine_0"
        Me.lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine_0.Size = New System.Drawing.Size(202, 2)
        Me.lblLine_0.TabIndex = 159
        Me.lblLine_0.Text = "Label1"
        '
        'imgShape_2
        '
        Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
        Me.imgShape_2.Location = New System.Drawing.Point(140, 150)
        Me.imgShape_2.Name = "imgShape_2"
        Me.imgShape_2.Size = New System.Drawing.Size(32, 24)
        Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_2.TabIndex = 169
        Me.imgShape_2.TabStop = False
        '
        'imgShape_3
        '
        Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
        Me.imgShape_3.Location = New System.Drawing.Point(140, 150)
        Me.imgShape_3.Name = "imgShape_3"
        Me.imgShape_3.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_3.TabIndex = 170
        Me.imgShape_3.TabStop = False
        '
        'imgShape_1
        '
        Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
        Me.imgShape_1.Location = New System.Drawing.Point(140, 150)
        Me.imgShape_1.Name = "imgShape_1"
        Me.imgShape_1.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_1.TabIndex = 171
        Me.imgShape_1.TabStop = False
        '
        'imgShape_0
        '
        Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
        Me.imgShape_0.Location = New System.Drawing.Point(139, 150)
        Me.imgShape_0.Name = "imgShape_0"
        Me.imgShape_0.Size = New System.Drawing.Size(30, 24)
        Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_0.TabIndex = 172
        Me.imgShape_0.TabStop = False
        '
        'lblGen_1
        '
        Me.lblGen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_1.Location = New System.Drawing.Point(9, 24)
        Me.lblGen_1.Name = "lblGen_1"
        Me.lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_1.Size = New System.Drawing.Size(129, 17)
        Me.lblGen_1.TabIndex = 33
        Me.lblGen_1.Text = "Steel grade    [ BS 4360 ] "
        '
        '_lblGen_3
        '
        Me._lblGen_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_3.Location = New System.Drawing.Point(9, 90)
        Me._lblGen_3.Name = "_lblGen_3"
        Me._lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_3.Size = New System.Drawing.Size(113, 17)
        Me._lblGen_3.TabIndex = 32
        Me._lblGen_3.Text = "Moment modifiers :"
        '
        '_lblGen_4
        '
        Me._lblGen_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_4.Location = New System.Drawing.Point(12, 111)
        Me._lblGen_4.Name = "_lblGen_4"
        Me._lblGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_4.Size = New System.Drawing.Size(25, 18)
        Me._lblGen_4.TabIndex = 31
        Me._lblGen_4.Text = "Cb"
        '
        '_lblGen_5
        '
        Me._lblGen_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_5.Location = New System.Drawing.Point(79, 111)
        Me._lblGen_5.Name = "_lblGen_5"
        Me._lblGen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_5.Size = New System.Drawing.Size(31, 18)
        Me._lblGen_5.TabIndex = 30
        Me._lblGen_5.Text = "Cmx"
        '
        '_lblGen_6
        '
        Me._lblGen_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_6.Location = New System.Drawing.Point(146, 111)
        Me._lblGen_6.Name = "_lblGen_6"
        Me._lblGen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_6.Size = New System.Drawing.Size(37, 18)
        Me._lblGen_6.TabIndex = 29
        Me._lblGen_6.Text = "Cmy"
        '
        '_lblGen_7
        '
        Me._lblGen_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_7.Location = New System.Drawing.Point(6, 152)
        Me._lblGen_7.Name = "_lblGen_7"
        Me._lblGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_7.Size = New System.Drawing.Size(137, 18)
        Me._lblGen_7.TabIndex = 28
        Me._lblGen_7.Text = "Effective lengths (mm)"
        '
        '_lblGen_8
        '
        Me._lblGen_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_8.Location = New System.Drawing.Point(17, 183)
        Me._lblGen_8.Name = "_lblGen_8"
        Me._lblGen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_8.Size = New System.Drawing.Size(113, 17)
        Me._lblGen_8.TabIndex = 27
        Me._lblGen_8.Text = "Lb  beam comp. flge."
        '
        '_lblGen_9
        '
        Me._lblGen_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_9.Location = New System.Drawing.Point(17, 204)
        Me._lblGen_9.Name = "_lblGen_9"
        Me._lblGen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_9.Size = New System.Drawing.Size(121, 17)
        Me._lblGen_9.TabIndex = 26
        Me._lblGen_9.Text = "Lx  col x-x buckling"
        '
        '_lblGen_10
        '
        Me._lblGen_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_10.Location = New System.Drawing.Point(17, 225)
        Me._lblGen_10.Name = "_lblGen_10"
        Me._lblGen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_10.Size = New System.Drawing.Size(121, 17)
        Me._lblGen_10.TabIndex = 25
        Me._lblGen_10.Text = "Ly  col y-y buckling"
        '
        '_lblGen_12
        '
        Me._lblGen_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_12.Location = New System.Drawing.Point(6, 308)
        Me._lblGen_12.Name = "_lblGen_12"
        Me._lblGen_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_12.Size = New System.Drawing.Size(93, 15)
        Me._lblGen_12.TabIndex = 24
        Me._lblGen_12.Text = "Design loads"
        '
        '_lblGen_13
        '
        Me._lblGen_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_13.Location = New System.Drawing.Point(18, 413)
        Me._lblGen_13.Name = "_lblGen_13"
        Me._lblGen_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_13.Size = New System.Drawing.Size(106, 19)
        Me._lblGen_13.TabIndex = 23
        Me._lblGen_13.Text = "Axial load       kN"
        '
        '_lblGen_15
        '
        Me._lblGen_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_15.Location = New System.Drawing.Point(17, 449)
        Me._lblGen_15.Name = "_lblGen_15"
        Me._lblGen_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_15.Size = New System.Drawing.Size(120, 13)
        Me._lblGen_15.TabIndex = 22
        Me._lblGen_15.Text = "Moment x-x     kN-m"
        '
        '_lblGen_16
        '
        Me._lblGen_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_16.Location = New System.Drawing.Point(17, 470)
        Me._lblGen_16.Name = "_lblGen_16"
        Me._lblGen_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_16.Size = New System.Drawing.Size(105, 17)
        Me._lblGen_16.TabIndex = 21
        Me._lblGen_16.Text = "Moment y-y     kN-m"
        '
        '_lblGen_14
        '
        Me._lblGen_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_14.Location = New System.Drawing.Point(18, 428)
        Me._lblGen_14.Name = "_lblGen_14"
        Me._lblGen_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_14.Size = New System.Drawing.Size(106, 19)
        Me._lblGen_14.TabIndex = 20
        Me._lblGen_14.Text = "compression is +ve"
        '
        '_lblGen_17
        '
        Me._lblGen_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_17.Location = New System.Drawing.Point(17, 490)
        Me._lblGen_17.Name = "_lblGen_17"
        Me._lblGen_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_17.Size = New System.Drawing.Size(121, 27)
        Me._lblGen_17.TabIndex = 19
        Me._lblGen_17.Text = "Shear (y)         kN    (vector sum for tubulars)"
        '
        '_lblGen_11
        '
        Me._lblGen_11.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGen_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_11.Location = New System.Drawing.Point(9, 264)
        Me._lblGen_11.Name = "_lblGen_11"
        Me._lblGen_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_11.Size = New System.Drawing.Size(121, 29)
        Me._lblGen_11.TabIndex = 18
        Me._lblGen_11.Text = "Allow. stress factor [usually 1 or 1.33]"
        '
        'lbl_set_Fy
        '
        Me.lbl_set_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_set_Fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_set_Fy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_set_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_set_Fy.Location = New System.Drawing.Point(9, 60)
        Me.lbl_set_Fy.Name = "lbl_set_Fy"
        Me.lbl_set_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_set_Fy.Size = New System.Drawing.Size(137, 17)
        Me.lbl_set_Fy.TabIndex = 17
        Me.lbl_set_Fy.Text = "Specify Fy yourself   (MPa)"
        '
        '_lblGen_2
        '
        Me._lblGen_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblGen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGen_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGen_2.Location = New System.Drawing.Point(17, 42)
        Me._lblGen_2.Name = "_lblGen_2"
        Me._lblGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGen_2.Size = New System.Drawing.Size(25, 13)
        Me._lblGen_2.TabIndex = 16
        Me._lblGen_2.Text = "OR"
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
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(831, 558)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(33, 30)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " "
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.fraMessages.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.fraRolledWelded.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.fraRT.ResumeLayout(False)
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
