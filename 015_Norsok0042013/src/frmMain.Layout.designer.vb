Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._lblGeneral_14 = New System.Windows.Forms.Label()
        Me.lbl_Fy_set = New System.Windows.Forms.Label()
        Me.LcolMajorInput = New System.Windows.Forms.TextBox()
        Me.LcolMinorInput = New System.Windows.Forms.TextBox()
        Me.txtLcrT = New System.Windows.Forms.TextBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnufileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintMSWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNADSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCHSjoints = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWebTransverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppendixKMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRingStiffenerDesign = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me._Frame1_2 = New System.Windows.Forms.GroupBox()
        Me.lblPass_Fail_Vy = New System.Windows.Forms.Label()
        Me.lblVy_IR = New System.Windows.Forms.Label()
        Me.lbl_res_34 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_6 = New System.Windows.Forms.Label()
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
        Me.lbl_res_33 = New System.Windows.Forms.Label()
        Me.lbl_res_32 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_5 = New System.Windows.Forms.Label()
        Me.lbl_res_31 = New System.Windows.Forms.Label()
        Me.lbl_res_30 = New System.Windows.Forms.Label()
        Me.lbl_res_27 = New System.Windows.Forms.Label()
        Me.lbl_res_28 = New System.Windows.Forms.Label()
        Me.lbl_res_29 = New System.Windows.Forms.Label()
        Me.lbl_res_26 = New System.Windows.Forms.Label()
        Me.fraMessages = New System.Windows.Forms.GroupBox()
        Me.lstWarnings = New System.Windows.Forms.ListBox()
        Me.lstErrors = New System.Windows.Forms.ListBox()
        Me.Lbl_LstWarnings = New System.Windows.Forms.Label()
        Me.lbl_lstErrors = New System.Windows.Forms.Label()
        Me.cmdViewCalcData = New System.Windows.Forms.Button()
        Me._Frame1_3 = New System.Windows.Forms.GroupBox()
        Me.GroupClause6322 = New System.Windows.Forms.GroupBox()
        Me.opt6322_4_off = New System.Windows.Forms.RadioButton()
        Me.opt6322_4_on = New System.Windows.Forms.RadioButton()
        Me.GroupClause6312 = New System.Windows.Forms.GroupBox()
        Me.opt6312_4_off = New System.Windows.Forms.RadioButton()
        Me.opt6312_4_on = New System.Windows.Forms.RadioButton()
        Me.lblSecRd_9 = New System.Windows.Forms.Label()
        Me.lblSecRd_8 = New System.Windows.Forms.Label()
        Me.lblSecRd_7 = New System.Windows.Forms.Label()
        Me.lblSecRd_6 = New System.Windows.Forms.Label()
        Me.lblSecRd_5 = New System.Windows.Forms.Label()
        Me.lblSecRd_4 = New System.Windows.Forms.Label()
        Me.lblSecRd_3 = New System.Windows.Forms.Label()
        Me.lblSecRd_2 = New System.Windows.Forms.Label()
        Me.lblSecRd_1 = New System.Windows.Forms.Label()
        Me.lbl_add_data_10 = New System.Windows.Forms.Label()
        Me.lbl_add_data_9 = New System.Windows.Forms.Label()
        Me.lbl_add_data_8 = New System.Windows.Forms.Label()
        Me.lbl_add_data_1 = New System.Windows.Forms.Label()
        Me.lbl_add_data_2 = New System.Windows.Forms.Label()
        Me.lbl_add_data_3 = New System.Windows.Forms.Label()
        Me.lbl_add_data_4 = New System.Windows.Forms.Label()
        Me.lbl_add_data_5 = New System.Windows.Forms.Label()
        Me.lbl_add_data_6 = New System.Windows.Forms.Label()
        Me.lbl_add_data_7 = New System.Windows.Forms.Label()
        Me.CapacitiesSecondLabel = New System.Windows.Forms.Label()
        Me.lblCapacities = New System.Windows.Forms.Label()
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
        Me.lbl_sec_data_17 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_16 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_15 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_14 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_12 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_11 = New System.Windows.Forms.Label()
        Me.lbl_sec_data_13 = New System.Windows.Forms.Label()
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
        Me.fraManufacture = New System.Windows.Forms.Panel()
        Me.ManufactureOptionFirst = New System.Windows.Forms.RadioButton()
        Me.ManufactureOptionSecond = New System.Windows.Forms.RadioButton()
        Me.lstSections = New System.Windows.Forms.ListBox()
        Me.cmdUserSection = New System.Windows.Forms.Button()
        Me.Combo_sect = New System.Windows.Forms.ComboBox()
        Me._lblLine_5 = New System.Windows.Forms.Label()
        Me._lblGeneral_19 = New System.Windows.Forms.Label()
        Me.lblsection = New System.Windows.Forms.Label()
        Me._lblGeneral_18 = New System.Windows.Forms.Label()
        Me.lblGrade = New System.Windows.Forms.Label()
        Me._lblGeneral_22 = New System.Windows.Forms.Label()
        Me.lbl_Fy = New System.Windows.Forms.Label()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtShearVy = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBoxLoads = New System.Windows.Forms.GroupBox()
        Me.cmdHelpGammaFactors = New System.Windows.Forms.Button()
        Me.optALS_SLS = New System.Windows.Forms.RadioButton()
        Me.optULS = New System.Windows.Forms.RadioButton()
        Me.cmdContinuousBeam = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.fraCHSdata = New System.Windows.Forms.Panel()
        Me.cmdCalcCm = New System.Windows.Forms.Button()
        Me.ChsCmyInput = New System.Windows.Forms.TextBox()
        Me.ChsCmzInput = New System.Windows.Forms.TextBox()
        Me._lblLine_4 = New System.Windows.Forms.Label()
        Me._lblLine_3 = New System.Windows.Forms.Label()
        Me._lblGeneral_26 = New System.Windows.Forms.Label()
        Me.ChsFirstLabel = New System.Windows.Forms.Label()
        Me.ChsSecondLabel = New System.Windows.Forms.Label()
        Me.ChsThirdLabel = New System.Windows.Forms.Label()
        Me.cmdSN003 = New System.Windows.Forms.Button()
        Me.lstSteel = New System.Windows.Forms.ListBox()
        Me.fraHydrostatic = New System.Windows.Forms.GroupBox()
        Me.HydroOptionFirst = New System.Windows.Forms.RadioButton()
        Me.HydroNoOption = New System.Windows.Forms.RadioButton()
        Me.cmdHydroData = New System.Windows.Forms.Button()
        Me.InputSixTextBox = New System.Windows.Forms.TextBox()
        Me.CmzInput = New System.Windows.Forms.TextBox()
        Me.CmyInput = New System.Windows.Forms.TextBox()
        Me.CmLtInput = New System.Windows.Forms.TextBox()
        Me.cmdBetaFactors = New System.Windows.Forms.Button()
        Me.C1LtbInput = New System.Windows.Forms.TextBox()
        Me.C2LtbInput = New System.Windows.Forms.TextBox()
        Me.KcLtbInput = New System.Windows.Forms.TextBox()
        Me._txtInput_14 = New System.Windows.Forms.TextBox()
        Me.LbInput = New System.Windows.Forms.TextBox()
        Me.lstSteelGrade = New System.Windows.Forms.ListBox()
        Me.NsdInput = New System.Windows.Forms.TextBox()
        Me.MysdInput = New System.Windows.Forms.TextBox()
        Me.MzsdInput = New System.Windows.Forms.TextBox()
        Me.VsdInput = New System.Windows.Forms.TextBox()
        Me.txt_Fy = New System.Windows.Forms.TextBox()
        Me.cmdBeamAnalysis = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me._lblLine_2 = New System.Windows.Forms.Label()
        Me._lblLine_1 = New System.Windows.Forms.Label()
        Me._lblLine_0 = New System.Windows.Forms.Label()
        Me.imgShape_2 = New System.Windows.Forms.PictureBox()
        Me.imgShape_3 = New System.Windows.Forms.PictureBox()
        Me.imgShape_1 = New System.Windows.Forms.PictureBox()
        Me.imgShape_0 = New System.Windows.Forms.PictureBox()
        Me.lblGeneral_25 = New System.Windows.Forms.Label()
        Me._lblGeneral_6 = New System.Windows.Forms.Label()
        Me._lblGeneral_5 = New System.Windows.Forms.Label()
        Me._lblGeneral_4 = New System.Windows.Forms.Label()
        Me._lblGeneral_3 = New System.Windows.Forms.Label()
        Me._lblGeneral_16 = New System.Windows.Forms.Label()
        Me._lblGeneral_17 = New System.Windows.Forms.Label()
        Me._lblGeneral_23 = New System.Windows.Forms.Label()
        Me._lblGeneral_24 = New System.Windows.Forms.Label()
        Me.GeneralLabel = New System.Windows.Forms.Label()
        Me._lblGeneral_7 = New System.Windows.Forms.Label()
        Me._lblGeneral_8 = New System.Windows.Forms.Label()
        Me._lblGeneral_9 = New System.Windows.Forms.Label()
        Me._lblGeneral_10 = New System.Windows.Forms.Label()
        Me._lblGeneral_12 = New System.Windows.Forms.Label()
        Me._lblGeneral_15 = New System.Windows.Forms.Label()
        Me._lblGeneral_2 = New System.Windows.Forms.Label()
        Me._lblGeneral_1 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainMenu1.SuspendLayout()
        Me._Frame1_2.SuspendLayout()
        Me.fraMessages.SuspendLayout()
        Me._Frame1_3.SuspendLayout()
        Me.GroupClause6322.SuspendLayout()
        Me.GroupClause6312.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me.fraManufacture.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me.GroupBoxLoads.SuspendLayout()
        Me.fraCHSdata.SuspendLayout()
        Me.fraHydrostatic.SuspendLayout()
        CType(Me.imgShape_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShape_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_lblGeneral_14
        '
        Me._lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_14.Location = New System.Drawing.Point(15, 591)
        Me._lblGeneral_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_14.Name = "_lblGeneral_14"
        Me._lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_14.Size = New System.Drawing.Size(160, 16)
        Me._lblGeneral_14.TabIndex = 26
        Me._lblGeneral_14.Text = "Major axis My.Sd    kN-m"
        Me.ToolTip1.SetToolTip(Me._lblGeneral_14, " y-I-y,  y-[-y ")
        '
        'lbl_Fy_set
        '
        Me.lbl_Fy_set.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy_set.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy_set.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy_set.Location = New System.Drawing.Point(8, 81)
        Me.lbl_Fy_set.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Fy_set.Name = "lbl_Fy_set"
        Me.lbl_Fy_set.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy_set.Size = New System.Drawing.Size(185, 20)
        Me.lbl_Fy_set.TabIndex = 22
        Me.lbl_Fy_set.Text = "Specify Fy yourself  (MPa)"
        Me.ToolTip1.SetToolTip(Me.lbl_Fy_set, " To use a specific value of Fy, click on the input box then enter Fy ")
        '
        'LcolMajorInput
        '
        Me.LcolMajorInput.AcceptsReturn = True
        Me.LcolMajorInput.BackColor = System.Drawing.Color.White
        Me.LcolMajorInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcolMajorInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcolMajorInput.Location = New System.Drawing.Point(200, 292)
        Me.LcolMajorInput.Margin = New System.Windows.Forms.Padding(4)
        Me.LcolMajorInput.MaxLength = 0
        Me.LcolMajorInput.Name = "LcolMajorInput"
        Me.LcolMajorInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcolMajorInput.Size = New System.Drawing.Size(85, 22)
        Me.LcolMajorInput.TabIndex = 3
        Me.LcolMajorInput.Text = " "
        Me.ToolTip1.SetToolTip(Me.LcolMajorInput, " The buckling length about y-y")
        '
        'LcolMinorInput
        '
        Me.LcolMinorInput.AcceptsReturn = True
        Me.LcolMinorInput.BackColor = System.Drawing.Color.White
        Me.LcolMinorInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcolMinorInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcolMinorInput.Location = New System.Drawing.Point(200, 318)
        Me.LcolMinorInput.Margin = New System.Windows.Forms.Padding(4)
        Me.LcolMinorInput.MaxLength = 0
        Me.LcolMinorInput.Name = "LcolMinorInput"
        Me.LcolMinorInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcolMinorInput.Size = New System.Drawing.Size(85, 22)
        Me.LcolMinorInput.TabIndex = 4
        Me.LcolMinorInput.Text = " "
        Me.ToolTip1.SetToolTip(Me.LcolMinorInput, " The buckling length about z-z")
        '
        'txtLcrT
        '
        Me.txtLcrT.AcceptsReturn = True
        Me.txtLcrT.BackColor = System.Drawing.Color.White
        Me.txtLcrT.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLcrT.Location = New System.Drawing.Point(199, 346)
        Me.txtLcrT.Margin = New System.Windows.Forms.Padding(4)
        Me.txtLcrT.MaxLength = 0
        Me.txtLcrT.Name = "txtLcrT"
        Me.txtLcrT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLcrT.Size = New System.Drawing.Size(88, 22)
        Me.txtLcrT.TabIndex = 199
        Me.txtLcrT.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtLcrT, " The column buckling length, Lcr=K*column L ")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuprintM, Me.mnuNADSettings, Me.mnuCHSjoints, Me.mnu_calc, Me.mnuWebTransverse, Me.AppendixKMenuItem, Me.mnuRingStiffenerDesign, Me.HelpMenu})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(1151, 28)
        Me.MainMenu1.TabIndex = 70
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripMenuItem3, Me.mnufileExit, Me.ToolStripMenuItem1, Me.mnuMRU})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(44, 24)
        Me.mnuFileM.Text = "&File"
        '
        'mnuOpen
        '
        Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(173, 24)
        Me.mnuOpen.Text = "Open data file"
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(173, 24)
        Me.mnuSave.Text = "Save data"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(170, 6)
        '
        'mnufileExit
        '
        Me.mnufileExit.Name = "mnufileExit"
        Me.mnufileExit.Size = New System.Drawing.Size(173, 24)
        Me.mnufileExit.Text = "Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(170, 6)
        '
        'mnuMRU
        '
        Me.mnuMRU.Name = "mnuMRU"
        Me.mnuMRU.Size = New System.Drawing.Size(173, 24)
        Me.mnuMRU.Text = "Recent files..."
        '
        'mnuprintM
        '
        Me.mnuprintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrintMSWord})
        Me.mnuprintM.Name = "mnuprintM"
        Me.mnuprintM.Size = New System.Drawing.Size(115, 24)
        Me.mnuprintM.Text = "&Print output    "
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
        'mnuNADSettings
        '
        Me.mnuNADSettings.Name = "mnuNADSettings"
        Me.mnuNADSettings.Size = New System.Drawing.Size(108, 24)
        Me.mnuNADSettings.Text = "NAD settings"
        Me.mnuNADSettings.Visible = False
        '
        'mnuCHSjoints
        '
        Me.mnuCHSjoints.Name = "mnuCHSjoints"
        Me.mnuCHSjoints.Size = New System.Drawing.Size(134, 24)
        Me.mnuCHSjoints.Text = "6.4 Tubular joints"
        '
        'mnu_calc
        '
        Me.mnu_calc.Name = "mnu_calc"
        Me.mnu_calc.Size = New System.Drawing.Size(100, 24)
        Me.mnu_calc.Text = "Calculator   "
        '
        'mnuWebTransverse
        '
        Me.mnuWebTransverse.Name = "mnuWebTransverse"
        Me.mnuWebTransverse.Size = New System.Drawing.Size(92, 24)
        Me.mnuWebTransverse.Text = "Web check"
        Me.mnuWebTransverse.Visible = False
        '
        'AppendixKMenuItem
        '
        Me.AppendixKMenuItem.Name = "AppendixKMenuItem"
        Me.AppendixKMenuItem.Size = New System.Drawing.Size(113, 24)
        Me.AppendixKMenuItem.Text = "Appendix K.7 "
        Me.AppendixKMenuItem.Visible = False
        '
        'mnuRingStiffenerDesign
        '
        Me.mnuRingStiffenerDesign.Name = "mnuRingStiffenerDesign"
        Me.mnuRingStiffenerDesign.Size = New System.Drawing.Size(161, 24)
        Me.mnuRingStiffenerDesign.Text = "Ring stiffener design "
        Me.mnuRingStiffenerDesign.Visible = False
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.HelpSeparator, Me.mnuHelpAbout})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(53, 24)
        Me.HelpMenu.Text = "Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(136, 24)
        Me.mnuHelp.Text = "Contents"
        '
        'HelpSeparator
        '
        Me.HelpSeparator.Name = "HelpSeparator"
        Me.HelpSeparator.Size = New System.Drawing.Size(133, 6)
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
        Me._Frame1_2.Controls.Add(Me.lblVy_IR)
        Me._Frame1_2.Controls.Add(Me.lbl_res_34)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_6)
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
        Me._Frame1_2.Controls.Add(Me.lbl_res_33)
        Me._Frame1_2.Controls.Add(Me.lbl_res_32)
        Me._Frame1_2.Controls.Add(Me.lblPass_Fail_5)
        Me._Frame1_2.Controls.Add(Me.lbl_res_31)
        Me._Frame1_2.Controls.Add(Me.lbl_res_30)
        Me._Frame1_2.Controls.Add(Me.lbl_res_27)
        Me._Frame1_2.Controls.Add(Me.lbl_res_28)
        Me._Frame1_2.Controls.Add(Me.lbl_res_29)
        Me._Frame1_2.Controls.Add(Me.lbl_res_26)
        Me._Frame1_2.Controls.Add(Me.fraMessages)
        Me._Frame1_2.Controls.Add(Me.cmdViewCalcData)
        Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_2.Location = New System.Drawing.Point(577, 33)
        Me._Frame1_2.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_2.Name = "_Frame1_2"
        Me._Frame1_2.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_2.Size = New System.Drawing.Size(301, 759)
        Me._Frame1_2.TabIndex = 68
        Me._Frame1_2.TabStop = False
        Me._Frame1_2.Text = "Code check results "
        '
        'lblPass_Fail_Vy
        '
        Me.lblPass_Fail_Vy.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_Vy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_Vy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_Vy.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_Vy.Location = New System.Drawing.Point(261, 66)
        Me.lblPass_Fail_Vy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_Vy.Name = "lblPass_Fail_Vy"
        Me.lblPass_Fail_Vy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_Vy.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_Vy.TabIndex = 224
        Me.lblPass_Fail_Vy.Text = " "
        Me.lblPass_Fail_Vy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVy_IR
        '
        Me.lblVy_IR.BackColor = System.Drawing.SystemColors.Control
        Me.lblVy_IR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblVy_IR.Location = New System.Drawing.Point(193, 68)
        Me.lblVy_IR.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVy_IR.Name = "lblVy_IR"
        Me.lblVy_IR.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVy_IR.Size = New System.Drawing.Size(57, 20)
        Me.lblVy_IR.TabIndex = 223
        Me.lblVy_IR.Text = "2"
        '
        'lbl_res_34
        '
        Me.lbl_res_34.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_34.Location = New System.Drawing.Point(9, 330)
        Me.lbl_res_34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_34.Name = "lbl_res_34"
        Me.lbl_res_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_34.Size = New System.Drawing.Size(256, 20)
        Me.lbl_res_34.TabIndex = 222
        Me.lbl_res_34.Text = "34"
        '
        'lblPass_Fail_6
        '
        Me.lblPass_Fail_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_6.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_6.Location = New System.Drawing.Point(261, 383)
        Me.lblPass_Fail_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_6.Name = "lblPass_Fail_6"
        Me.lblPass_Fail_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_6.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_6.TabIndex = 221
        Me.lblPass_Fail_6.Text = " "
        Me.lblPass_Fail_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_res_25
        '
        Me.lbl_res_25.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_25.Location = New System.Drawing.Point(193, 304)
        Me.lbl_res_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_25.Name = "lbl_res_25"
        Me.lbl_res_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_25.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_25.TabIndex = 220
        Me.lbl_res_25.Text = "25"
        '
        'lbl_res_21
        '
        Me.lbl_res_21.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_21.Location = New System.Drawing.Point(9, 284)
        Me.lbl_res_21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_21.Name = "lbl_res_21"
        Me.lbl_res_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_21.Size = New System.Drawing.Size(253, 20)
        Me.lbl_res_21.TabIndex = 219
        Me.lbl_res_21.Text = "21"
        '
        'lblPass_Fail_4
        '
        Me.lblPass_Fail_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_4.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_4.Location = New System.Drawing.Point(261, 302)
        Me.lblPass_Fail_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_4.Name = "lblPass_Fail_4"
        Me.lblPass_Fail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_4.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_4.TabIndex = 218
        Me.lblPass_Fail_4.Text = " "
        Me.lblPass_Fail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_res_22
        '
        Me.lbl_res_22.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_22.Location = New System.Drawing.Point(9, 303)
        Me.lbl_res_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_22.Name = "lbl_res_22"
        Me.lbl_res_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_22.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_22.TabIndex = 217
        Me.lbl_res_22.Text = "22"
        '
        'lbl_res_23
        '
        Me.lbl_res_23.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_23.Location = New System.Drawing.Point(69, 303)
        Me.lbl_res_23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_23.Name = "lbl_res_23"
        Me.lbl_res_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_23.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_23.TabIndex = 216
        Me.lbl_res_23.Text = "23"
        '
        'lbl_res_24
        '
        Me.lbl_res_24.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_24.Location = New System.Drawing.Point(129, 303)
        Me.lbl_res_24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_24.Name = "lbl_res_24"
        Me.lbl_res_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_24.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_24.TabIndex = 215
        Me.lbl_res_24.Text = "24"
        '
        'lbl_res_20
        '
        Me.lbl_res_20.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_20.Location = New System.Drawing.Point(197, 252)
        Me.lbl_res_20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_20.Name = "lbl_res_20"
        Me.lbl_res_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_20.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_20.TabIndex = 214
        Me.lbl_res_20.Text = "20"
        '
        'lbl_res_19
        '
        Me.lbl_res_19.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_19.Location = New System.Drawing.Point(129, 252)
        Me.lbl_res_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_19.Name = "lbl_res_19"
        Me.lbl_res_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_19.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_19.TabIndex = 213
        Me.lbl_res_19.Text = "19"
        '
        'lbl_res_14
        '
        Me.lbl_res_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_14.Location = New System.Drawing.Point(129, 201)
        Me.lbl_res_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_14.Name = "lbl_res_14"
        Me.lbl_res_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_14.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_14.TabIndex = 212
        Me.lbl_res_14.Text = "14"
        '
        'lbl_res_12
        '
        Me.lbl_res_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_12.Location = New System.Drawing.Point(9, 201)
        Me.lbl_res_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_12.Name = "lbl_res_12"
        Me.lbl_res_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_12.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_12.TabIndex = 211
        Me.lbl_res_12.Text = "12"
        '
        'lbl_res_13
        '
        Me.lbl_res_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_13.Location = New System.Drawing.Point(69, 201)
        Me.lbl_res_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_13.Name = "lbl_res_13"
        Me.lbl_res_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_13.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_13.TabIndex = 210
        Me.lbl_res_13.Text = "13"
        '
        'lbl_res_11
        '
        Me.lbl_res_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_11.Location = New System.Drawing.Point(9, 182)
        Me.lbl_res_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_11.Name = "lbl_res_11"
        Me.lbl_res_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_11.Size = New System.Drawing.Size(249, 20)
        Me.lbl_res_11.TabIndex = 209
        Me.lbl_res_11.Text = "11"
        '
        'lblPass_Fail_3
        '
        Me.lblPass_Fail_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_3.Location = New System.Drawing.Point(261, 251)
        Me.lblPass_Fail_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
        Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_3.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_3.TabIndex = 208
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
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(261, 197)
        Me.lblPass_Fail_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_2.TabIndex = 207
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
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(261, 130)
        Me.lblPass_Fail_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_1.TabIndex = 206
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
        Me.lblPass_Fail_0.Location = New System.Drawing.Point(261, 37)
        Me.lblPass_Fail_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
        Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_0.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_0.TabIndex = 205
        Me.lblPass_Fail_0.Text = " "
        Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_res_6
        '
        Me.lbl_res_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_6.Location = New System.Drawing.Point(9, 130)
        Me.lbl_res_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_6.Name = "lbl_res_6"
        Me.lbl_res_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_6.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_6.TabIndex = 204
        Me.lbl_res_6.Text = "6"
        '
        'lbl_res_3
        '
        Me.lbl_res_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_3.Location = New System.Drawing.Point(9, 66)
        Me.lbl_res_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_3.Name = "lbl_res_3"
        Me.lbl_res_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_3.Size = New System.Drawing.Size(156, 16)
        Me.lbl_res_3.TabIndex = 203
        Me.lbl_res_3.Text = "3"
        '
        'lbl_res_2
        '
        Me.lbl_res_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_2.Location = New System.Drawing.Point(193, 39)
        Me.lbl_res_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_2.Name = "lbl_res_2"
        Me.lbl_res_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_2.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_2.TabIndex = 202
        Me.lbl_res_2.Text = "2"
        '
        'lbl_res_1
        '
        Me.lbl_res_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_1.Location = New System.Drawing.Point(9, 38)
        Me.lbl_res_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_1.Name = "lbl_res_1"
        Me.lbl_res_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_1.Size = New System.Drawing.Size(169, 20)
        Me.lbl_res_1.TabIndex = 201
        Me.lbl_res_1.Text = "1"
        '
        'lbl_res_10
        '
        Me.lbl_res_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_10.Location = New System.Drawing.Point(9, 164)
        Me.lbl_res_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_10.Name = "lbl_res_10"
        Me.lbl_res_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_10.Size = New System.Drawing.Size(257, 20)
        Me.lbl_res_10.TabIndex = 200
        Me.lbl_res_10.Text = "10"
        '
        'lbl_res_9
        '
        Me.lbl_res_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_9.Location = New System.Drawing.Point(197, 130)
        Me.lbl_res_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_9.Name = "lbl_res_9"
        Me.lbl_res_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_9.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_9.TabIndex = 199
        Me.lbl_res_9.Text = "9"
        '
        'lbl_res_8
        '
        Me.lbl_res_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_8.Location = New System.Drawing.Point(129, 130)
        Me.lbl_res_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_8.Name = "lbl_res_8"
        Me.lbl_res_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_8.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_8.TabIndex = 198
        Me.lbl_res_8.Text = "8"
        '
        'lbl_res_7
        '
        Me.lbl_res_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_7.Location = New System.Drawing.Point(69, 130)
        Me.lbl_res_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_7.Name = "lbl_res_7"
        Me.lbl_res_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_7.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_7.TabIndex = 197
        Me.lbl_res_7.Text = "7"
        '
        'lbl_res_5
        '
        Me.lbl_res_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_5.Location = New System.Drawing.Point(9, 112)
        Me.lbl_res_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_5.Name = "lbl_res_5"
        Me.lbl_res_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_5.Size = New System.Drawing.Size(249, 20)
        Me.lbl_res_5.TabIndex = 196
        Me.lbl_res_5.Text = "5"
        '
        'lbl_res_4
        '
        Me.lbl_res_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_4.Location = New System.Drawing.Point(9, 94)
        Me.lbl_res_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_4.Name = "lbl_res_4"
        Me.lbl_res_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_4.Size = New System.Drawing.Size(245, 20)
        Me.lbl_res_4.TabIndex = 195
        Me.lbl_res_4.Text = "4"
        '
        'lbl_res_0
        '
        Me.lbl_res_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_0.Location = New System.Drawing.Point(9, 16)
        Me.lbl_res_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_0.Name = "lbl_res_0"
        Me.lbl_res_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_0.Size = New System.Drawing.Size(129, 20)
        Me.lbl_res_0.TabIndex = 194
        Me.lbl_res_0.Text = "0"
        '
        'lbl_res_18
        '
        Me.lbl_res_18.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_18.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_18.Location = New System.Drawing.Point(69, 252)
        Me.lbl_res_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_18.Name = "lbl_res_18"
        Me.lbl_res_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_18.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_18.TabIndex = 193
        Me.lbl_res_18.Text = "18"
        '
        'lbl_res_17
        '
        Me.lbl_res_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_17.Location = New System.Drawing.Point(9, 252)
        Me.lbl_res_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_17.Name = "lbl_res_17"
        Me.lbl_res_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_17.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_17.TabIndex = 192
        Me.lbl_res_17.Text = "17"
        '
        'lbl_res_16
        '
        Me.lbl_res_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_16.Location = New System.Drawing.Point(9, 234)
        Me.lbl_res_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_16.Name = "lbl_res_16"
        Me.lbl_res_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_16.Size = New System.Drawing.Size(257, 20)
        Me.lbl_res_16.TabIndex = 191
        Me.lbl_res_16.Text = "16"
        '
        'lbl_res_15
        '
        Me.lbl_res_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_15.Location = New System.Drawing.Point(197, 201)
        Me.lbl_res_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_15.Name = "lbl_res_15"
        Me.lbl_res_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_15.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_15.TabIndex = 190
        Me.lbl_res_15.Text = "15"
        '
        'lbl_res_33
        '
        Me.lbl_res_33.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_33.Location = New System.Drawing.Point(201, 384)
        Me.lbl_res_33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_33.Name = "lbl_res_33"
        Me.lbl_res_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_33.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_33.TabIndex = 186
        Me.lbl_res_33.Text = "33"
        '
        'lbl_res_32
        '
        Me.lbl_res_32.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_32.Location = New System.Drawing.Point(168, 384)
        Me.lbl_res_32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_32.Name = "lbl_res_32"
        Me.lbl_res_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_32.Size = New System.Drawing.Size(20, 20)
        Me.lbl_res_32.TabIndex = 185
        Me.lbl_res_32.Text = "32"
        '
        'lblPass_Fail_5
        '
        Me.lblPass_Fail_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblPass_Fail_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_5.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_5.Location = New System.Drawing.Point(261, 350)
        Me.lblPass_Fail_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPass_Fail_5.Name = "lblPass_Fail_5"
        Me.lblPass_Fail_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_5.Size = New System.Drawing.Size(21, 20)
        Me.lblPass_Fail_5.TabIndex = 184
        Me.lblPass_Fail_5.Text = " "
        Me.lblPass_Fail_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_res_31
        '
        Me.lbl_res_31.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_31.Location = New System.Drawing.Point(81, 384)
        Me.lbl_res_31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_31.Name = "lbl_res_31"
        Me.lbl_res_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_31.Size = New System.Drawing.Size(84, 20)
        Me.lbl_res_31.TabIndex = 183
        Me.lbl_res_31.Text = "31"
        '
        'lbl_res_30
        '
        Me.lbl_res_30.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_30.Location = New System.Drawing.Point(9, 384)
        Me.lbl_res_30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_30.Name = "lbl_res_30"
        Me.lbl_res_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_30.Size = New System.Drawing.Size(68, 20)
        Me.lbl_res_30.TabIndex = 182
        Me.lbl_res_30.Text = "30"
        '
        'lbl_res_27
        '
        Me.lbl_res_27.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_27.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_27.Location = New System.Drawing.Point(69, 350)
        Me.lbl_res_27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_27.Name = "lbl_res_27"
        Me.lbl_res_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_27.Size = New System.Drawing.Size(59, 20)
        Me.lbl_res_27.TabIndex = 181
        Me.lbl_res_27.Text = "27"
        '
        'lbl_res_28
        '
        Me.lbl_res_28.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_28.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_28.Location = New System.Drawing.Point(127, 350)
        Me.lbl_res_28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_28.Name = "lbl_res_28"
        Me.lbl_res_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_28.Size = New System.Drawing.Size(61, 20)
        Me.lbl_res_28.TabIndex = 180
        Me.lbl_res_28.Text = "28"
        '
        'lbl_res_29
        '
        Me.lbl_res_29.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_29.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_29.Location = New System.Drawing.Point(197, 351)
        Me.lbl_res_29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_29.Name = "lbl_res_29"
        Me.lbl_res_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_29.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_29.TabIndex = 179
        Me.lbl_res_29.Text = "29"
        '
        'lbl_res_26
        '
        Me.lbl_res_26.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_res_26.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_res_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_res_26.Location = New System.Drawing.Point(9, 350)
        Me.lbl_res_26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_res_26.Name = "lbl_res_26"
        Me.lbl_res_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_res_26.Size = New System.Drawing.Size(57, 20)
        Me.lbl_res_26.TabIndex = 178
        Me.lbl_res_26.Text = "26"
        '
        'fraMessages
        '
        Me.fraMessages.BackColor = System.Drawing.SystemColors.Control
        Me.fraMessages.Controls.Add(Me.lstWarnings)
        Me.fraMessages.Controls.Add(Me.lstErrors)
        Me.fraMessages.Controls.Add(Me.Lbl_LstWarnings)
        Me.fraMessages.Controls.Add(Me.lbl_lstErrors)
        Me.fraMessages.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMessages.Location = New System.Drawing.Point(7, 415)
        Me.fraMessages.Margin = New System.Windows.Forms.Padding(4)
        Me.fraMessages.Name = "fraMessages"
        Me.fraMessages.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMessages.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMessages.Size = New System.Drawing.Size(289, 283)
        Me.fraMessages.TabIndex = 136
        Me.fraMessages.TabStop = False
        Me.fraMessages.Text = "Messages"
        '
        'lstWarnings
        '
        Me.lstWarnings.BackColor = System.Drawing.Color.White
        Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarnings.ItemHeight = 16
        Me.lstWarnings.Location = New System.Drawing.Point(9, 201)
        Me.lstWarnings.Margin = New System.Windows.Forms.Padding(4)
        Me.lstWarnings.Name = "lstWarnings"
        Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarnings.Size = New System.Drawing.Size(280, 68)
        Me.lstWarnings.TabIndex = 138
        '
        'lstErrors
        '
        Me.lstErrors.BackColor = System.Drawing.Color.White
        Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstErrors.ForeColor = System.Drawing.Color.White
        Me.lstErrors.ItemHeight = 16
        Me.lstErrors.Location = New System.Drawing.Point(1, 86)
        Me.lstErrors.Margin = New System.Windows.Forms.Padding(4)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErrors.Size = New System.Drawing.Size(280, 68)
        Me.lstErrors.TabIndex = 137
        '
        'Lbl_LstWarnings
        '
        Me.Lbl_LstWarnings.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_LstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl_LstWarnings.Location = New System.Drawing.Point(13, 175)
        Me.Lbl_LstWarnings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
        Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_LstWarnings.Size = New System.Drawing.Size(281, 23)
        Me.Lbl_LstWarnings.TabIndex = 140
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
        Me.lbl_lstErrors.Location = New System.Drawing.Point(4, 42)
        Me.lbl_lstErrors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_lstErrors.Name = "lbl_lstErrors"
        Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_lstErrors.Size = New System.Drawing.Size(281, 44)
        Me.lbl_lstErrors.TabIndex = 139
        Me.lbl_lstErrors.Text = "Errors"
        Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_lstErrors.Visible = False
        '
        'cmdViewCalcData
        '
        Me.cmdViewCalcData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewCalcData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewCalcData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewCalcData.Location = New System.Drawing.Point(27, 710)
        Me.cmdViewCalcData.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdViewCalcData.Name = "cmdViewCalcData"
        Me.cmdViewCalcData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewCalcData.Size = New System.Drawing.Size(253, 27)
        Me.cmdViewCalcData.TabIndex = 69
        Me.cmdViewCalcData.Text = "View calculation details"
        Me.cmdViewCalcData.UseVisualStyleBackColor = True
        '
        '_Frame1_3
        '
        Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_3.Controls.Add(Me.GroupClause6322)
        Me._Frame1_3.Controls.Add(Me.GroupClause6312)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_9)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_8)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_7)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_6)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_5)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_4)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_3)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_2)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_1)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_10)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_9)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_8)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_1)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_2)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_3)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_4)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_5)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_6)
        Me._Frame1_3.Controls.Add(Me.lbl_add_data_7)
        Me._Frame1_3.Controls.Add(Me.CapacitiesSecondLabel)
        Me._Frame1_3.Controls.Add(Me.lblCapacities)
        Me._Frame1_3.Controls.Add(Me.lblSecRd_0)
        Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_3.Location = New System.Drawing.Point(877, 33)
        Me._Frame1_3.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_3.Name = "_Frame1_3"
        Me._Frame1_3.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_3.Size = New System.Drawing.Size(260, 759)
        Me._Frame1_3.TabIndex = 60
        Me._Frame1_3.TabStop = False
        Me._Frame1_3.Text = "Additional results"
        '
        'GroupClause6322
        '
        Me.GroupClause6322.Controls.Add(Me.opt6322_4_off)
        Me.GroupClause6322.Controls.Add(Me.opt6322_4_on)
        Me.GroupClause6322.Location = New System.Drawing.Point(20, 695)
        Me.GroupClause6322.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupClause6322.Name = "GroupClause6322"
        Me.GroupClause6322.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupClause6322.Size = New System.Drawing.Size(155, 47)
        Me.GroupClause6322.TabIndex = 186
        Me.GroupClause6322.TabStop = False
        Me.GroupClause6322.Text = "6.3.2.2(4) LTB"
        Me.GroupClause6322.Visible = False
        '
        'opt6322_4_off
        '
        Me.opt6322_4_off.AutoSize = True
        Me.opt6322_4_off.Checked = True
        Me.opt6322_4_off.Location = New System.Drawing.Point(83, 18)
        Me.opt6322_4_off.Margin = New System.Windows.Forms.Padding(4)
        Me.opt6322_4_off.Name = "opt6322_4_off"
        Me.opt6322_4_off.Size = New System.Drawing.Size(45, 21)
        Me.opt6322_4_off.TabIndex = 1
        Me.opt6322_4_off.TabStop = True
        Me.opt6322_4_off.Text = "off"
        Me.opt6322_4_off.UseVisualStyleBackColor = True
        '
        'opt6322_4_on
        '
        Me.opt6322_4_on.AutoSize = True
        Me.opt6322_4_on.Location = New System.Drawing.Point(15, 18)
        Me.opt6322_4_on.Margin = New System.Windows.Forms.Padding(4)
        Me.opt6322_4_on.Name = "opt6322_4_on"
        Me.opt6322_4_on.Size = New System.Drawing.Size(45, 21)
        Me.opt6322_4_on.TabIndex = 0
        Me.opt6322_4_on.Text = "on"
        Me.opt6322_4_on.UseVisualStyleBackColor = True
        '
        'GroupClause6312
        '
        Me.GroupClause6312.Controls.Add(Me.opt6312_4_off)
        Me.GroupClause6312.Controls.Add(Me.opt6312_4_on)
        Me.GroupClause6312.Location = New System.Drawing.Point(20, 640)
        Me.GroupClause6312.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupClause6312.Name = "GroupClause6312"
        Me.GroupClause6312.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupClause6312.Size = New System.Drawing.Size(155, 47)
        Me.GroupClause6312.TabIndex = 185
        Me.GroupClause6312.TabStop = False
        Me.GroupClause6312.Text = "6.3.1.2(4) Col buckl"
        Me.GroupClause6312.Visible = False
        '
        'opt6312_4_off
        '
        Me.opt6312_4_off.AutoSize = True
        Me.opt6312_4_off.Checked = True
        Me.opt6312_4_off.Location = New System.Drawing.Point(83, 18)
        Me.opt6312_4_off.Margin = New System.Windows.Forms.Padding(4)
        Me.opt6312_4_off.Name = "opt6312_4_off"
        Me.opt6312_4_off.Size = New System.Drawing.Size(45, 21)
        Me.opt6312_4_off.TabIndex = 1
        Me.opt6312_4_off.TabStop = True
        Me.opt6312_4_off.Text = "off"
        Me.opt6312_4_off.UseVisualStyleBackColor = True
        '
        'opt6312_4_on
        '
        Me.opt6312_4_on.AutoSize = True
        Me.opt6312_4_on.Location = New System.Drawing.Point(15, 18)
        Me.opt6312_4_on.Margin = New System.Windows.Forms.Padding(4)
        Me.opt6312_4_on.Name = "opt6312_4_on"
        Me.opt6312_4_on.Size = New System.Drawing.Size(45, 21)
        Me.opt6312_4_on.TabIndex = 0
        Me.opt6312_4_on.Text = "on"
        Me.opt6312_4_on.UseVisualStyleBackColor = True
        '
        'lblSecRd_9
        '
        Me.lblSecRd_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_9.Location = New System.Drawing.Point(16, 615)
        Me.lblSecRd_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_9.Name = "lblSecRd_9"
        Me.lblSecRd_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_9.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_9.TabIndex = 184
        Me.lblSecRd_9.Text = "Label1"
        '
        'lblSecRd_8
        '
        Me.lblSecRd_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_8.Location = New System.Drawing.Point(16, 592)
        Me.lblSecRd_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_8.Name = "lblSecRd_8"
        Me.lblSecRd_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_8.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_8.TabIndex = 183
        Me.lblSecRd_8.Text = "Label1"
        '
        'lblSecRd_7
        '
        Me.lblSecRd_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_7.Location = New System.Drawing.Point(16, 570)
        Me.lblSecRd_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_7.Name = "lblSecRd_7"
        Me.lblSecRd_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_7.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_7.TabIndex = 182
        Me.lblSecRd_7.Text = "Label1"
        '
        'lblSecRd_6
        '
        Me.lblSecRd_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_6.Location = New System.Drawing.Point(16, 548)
        Me.lblSecRd_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_6.Name = "lblSecRd_6"
        Me.lblSecRd_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_6.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_6.TabIndex = 181
        Me.lblSecRd_6.Text = "Label1"
        '
        'lblSecRd_5
        '
        Me.lblSecRd_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_5.Location = New System.Drawing.Point(16, 526)
        Me.lblSecRd_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_5.Name = "lblSecRd_5"
        Me.lblSecRd_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_5.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_5.TabIndex = 180
        Me.lblSecRd_5.Text = "Label1"
        '
        'lblSecRd_4
        '
        Me.lblSecRd_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_4.Location = New System.Drawing.Point(16, 503)
        Me.lblSecRd_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_4.Name = "lblSecRd_4"
        Me.lblSecRd_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_4.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_4.TabIndex = 179
        Me.lblSecRd_4.Text = "Label1"
        '
        'lblSecRd_3
        '
        Me.lblSecRd_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_3.Location = New System.Drawing.Point(16, 481)
        Me.lblSecRd_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_3.Name = "lblSecRd_3"
        Me.lblSecRd_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_3.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_3.TabIndex = 178
        Me.lblSecRd_3.Text = "Label1"
        '
        'lblSecRd_2
        '
        Me.lblSecRd_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_2.Location = New System.Drawing.Point(16, 459)
        Me.lblSecRd_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_2.Name = "lblSecRd_2"
        Me.lblSecRd_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_2.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_2.TabIndex = 177
        Me.lblSecRd_2.Text = "Label1"
        '
        'lblSecRd_1
        '
        Me.lblSecRd_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_1.Location = New System.Drawing.Point(16, 437)
        Me.lblSecRd_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_1.Name = "lblSecRd_1"
        Me.lblSecRd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_1.Size = New System.Drawing.Size(159, 20)
        Me.lblSecRd_1.TabIndex = 176
        Me.lblSecRd_1.Text = "Label1"
        '
        'lbl_add_data_10
        '
        Me.lbl_add_data_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_10.Location = New System.Drawing.Point(16, 218)
        Me.lbl_add_data_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_10.Name = "lbl_add_data_10"
        Me.lbl_add_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_10.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_10.TabIndex = 174
        '
        'lbl_add_data_9
        '
        Me.lbl_add_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_9.Location = New System.Drawing.Point(16, 194)
        Me.lbl_add_data_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_9.Name = "lbl_add_data_9"
        Me.lbl_add_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_9.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_9.TabIndex = 173
        Me.lbl_add_data_9.Text = "Additional data"
        '
        'lbl_add_data_8
        '
        Me.lbl_add_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_8.Location = New System.Drawing.Point(16, 176)
        Me.lbl_add_data_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_8.Name = "lbl_add_data_8"
        Me.lbl_add_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_8.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_8.TabIndex = 172
        Me.lbl_add_data_8.Text = "Additional data"
        '
        'lbl_add_data_1
        '
        Me.lbl_add_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_1.Location = New System.Drawing.Point(16, 18)
        Me.lbl_add_data_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_1.Name = "lbl_add_data_1"
        Me.lbl_add_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_1.Size = New System.Drawing.Size(240, 20)
        Me.lbl_add_data_1.TabIndex = 171
        Me.lbl_add_data_1.Text = "Additional data"
        '
        'lbl_add_data_2
        '
        Me.lbl_add_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_2.Location = New System.Drawing.Point(16, 41)
        Me.lbl_add_data_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_2.Name = "lbl_add_data_2"
        Me.lbl_add_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_2.Size = New System.Drawing.Size(240, 23)
        Me.lbl_add_data_2.TabIndex = 170
        Me.lbl_add_data_2.Text = "Additional data"
        '
        'lbl_add_data_3
        '
        Me.lbl_add_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_3.Location = New System.Drawing.Point(16, 63)
        Me.lbl_add_data_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_3.Name = "lbl_add_data_3"
        Me.lbl_add_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_3.Size = New System.Drawing.Size(240, 23)
        Me.lbl_add_data_3.TabIndex = 169
        Me.lbl_add_data_3.Text = "Additional data"
        '
        'lbl_add_data_4
        '
        Me.lbl_add_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_4.Location = New System.Drawing.Point(12, 90)
        Me.lbl_add_data_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_4.Name = "lbl_add_data_4"
        Me.lbl_add_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_4.Size = New System.Drawing.Size(140, 20)
        Me.lbl_add_data_4.TabIndex = 168
        Me.lbl_add_data_4.Text = "Additional data"
        '
        'lbl_add_data_5
        '
        Me.lbl_add_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_5.Location = New System.Drawing.Point(16, 110)
        Me.lbl_add_data_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_5.Name = "lbl_add_data_5"
        Me.lbl_add_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_5.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_5.TabIndex = 167
        Me.lbl_add_data_5.Text = "Additional data"
        '
        'lbl_add_data_6
        '
        Me.lbl_add_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_6.Location = New System.Drawing.Point(16, 132)
        Me.lbl_add_data_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_6.Name = "lbl_add_data_6"
        Me.lbl_add_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_6.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_6.TabIndex = 166
        Me.lbl_add_data_6.Text = "Additional data"
        '
        'lbl_add_data_7
        '
        Me.lbl_add_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_add_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_add_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_add_data_7.Location = New System.Drawing.Point(16, 154)
        Me.lbl_add_data_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_add_data_7.Name = "lbl_add_data_7"
        Me.lbl_add_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_add_data_7.Size = New System.Drawing.Size(173, 23)
        Me.lbl_add_data_7.TabIndex = 165
        Me.lbl_add_data_7.Text = "Additional data"
        '
        'CapacitiesSecondLabel
        '
        Me.CapacitiesSecondLabel.BackColor = System.Drawing.SystemColors.Control
        Me.CapacitiesSecondLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CapacitiesSecondLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CapacitiesSecondLabel.Location = New System.Drawing.Point(16, 377)
        Me.CapacitiesSecondLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CapacitiesSecondLabel.Name = "CapacitiesSecondLabel"
        Me.CapacitiesSecondLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CapacitiesSecondLabel.Size = New System.Drawing.Size(159, 21)
        Me.CapacitiesSecondLabel.TabIndex = 164
        Me.CapacitiesSecondLabel.Text = " ( Taken individually )"
        '
        'lblCapacities
        '
        Me.lblCapacities.BackColor = System.Drawing.SystemColors.Control
        Me.lblCapacities.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCapacities.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCapacities.Location = New System.Drawing.Point(16, 354)
        Me.lblCapacities.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCapacities.Name = "lblCapacities"
        Me.lblCapacities.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCapacities.Size = New System.Drawing.Size(177, 20)
        Me.lblCapacities.TabIndex = 163
        Me.lblCapacities.Text = "Member capacities"
        '
        'lblSecRd_0
        '
        Me.lblSecRd_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecRd_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecRd_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecRd_0.Location = New System.Drawing.Point(16, 411)
        Me.lblSecRd_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSecRd_0.Name = "lblSecRd_0"
        Me.lblSecRd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecRd_0.Size = New System.Drawing.Size(184, 23)
        Me.lblSecRd_0.TabIndex = 175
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
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_17)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_16)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_15)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_14)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_12)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_11)
        Me._Frame1_1.Controls.Add(Me.lbl_sec_data_13)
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
        Me._Frame1_1.Controls.Add(Me.fraManufacture)
        Me._Frame1_1.Controls.Add(Me.lstSections)
        Me._Frame1_1.Controls.Add(Me.cmdUserSection)
        Me._Frame1_1.Controls.Add(Me.Combo_sect)
        Me._Frame1_1.Controls.Add(Me._lblLine_5)
        Me._Frame1_1.Controls.Add(Me._lblGeneral_19)
        Me._Frame1_1.Controls.Add(Me.lblsection)
        Me._Frame1_1.Controls.Add(Me._lblGeneral_18)
        Me._Frame1_1.Controls.Add(Me.lblGrade)
        Me._Frame1_1.Controls.Add(Me._lblGeneral_22)
        Me._Frame1_1.Controls.Add(Me.lbl_Fy)
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(307, 33)
        Me._Frame1_1.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(271, 759)
        Me._Frame1_1.TabIndex = 34
        Me._Frame1_1.TabStop = False
        Me._Frame1_1.Text = "Section data "
        '
        'cmdShape_reverse
        '
        Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
        Me.cmdShape_reverse.Location = New System.Drawing.Point(208, 49)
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
        Me.cmdShape_All.Location = New System.Drawing.Point(8, 49)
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
        Me.cmdShape_CHS.Location = New System.Drawing.Point(168, 49)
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
        Me.cmdShape_RHS.Location = New System.Drawing.Point(128, 49)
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
        Me.cmdShape_C.Location = New System.Drawing.Point(88, 49)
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
        Me.cmdShape_I.Location = New System.Drawing.Point(48, 49)
        Me.cmdShape_I.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdShape_I.Name = "cmdShape_I"
        Me.cmdShape_I.Size = New System.Drawing.Size(40, 27)
        Me.cmdShape_I.TabIndex = 236
        Me.cmdShape_I.UseVisualStyleBackColor = True
        '
        'lbl_sec_data_17
        '
        Me.lbl_sec_data_17.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_17.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_17.Location = New System.Drawing.Point(8, 623)
        Me.lbl_sec_data_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_17.Name = "lbl_sec_data_17"
        Me.lbl_sec_data_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_17.Size = New System.Drawing.Size(36, 17)
        Me.lbl_sec_data_17.TabIndex = 203
        Me.lbl_sec_data_17.Text = "Sy"
        '
        'lbl_sec_data_16
        '
        Me.lbl_sec_data_16.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_16.Location = New System.Drawing.Point(8, 601)
        Me.lbl_sec_data_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_16.Name = "lbl_sec_data_16"
        Me.lbl_sec_data_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_16.Size = New System.Drawing.Size(44, 17)
        Me.lbl_sec_data_16.TabIndex = 202
        Me.lbl_sec_data_16.Text = "Sy"
        '
        'lbl_sec_data_15
        '
        Me.lbl_sec_data_15.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_15.Location = New System.Drawing.Point(151, 623)
        Me.lbl_sec_data_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_15.Name = "lbl_sec_data_15"
        Me.lbl_sec_data_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_15.Size = New System.Drawing.Size(92, 17)
        Me.lbl_sec_data_15.TabIndex = 201
        Me.lbl_sec_data_15.Text = "Sy"
        '
        'lbl_sec_data_14
        '
        Me.lbl_sec_data_14.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_14.Location = New System.Drawing.Point(56, 623)
        Me.lbl_sec_data_14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_14.Name = "lbl_sec_data_14"
        Me.lbl_sec_data_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_14.Size = New System.Drawing.Size(88, 17)
        Me.lbl_sec_data_14.TabIndex = 200
        Me.lbl_sec_data_14.Text = "Sx"
        '
        'lbl_sec_data_12
        '
        Me.lbl_sec_data_12.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_12.Location = New System.Drawing.Point(151, 599)
        Me.lbl_sec_data_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_12.Name = "lbl_sec_data_12"
        Me.lbl_sec_data_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_12.Size = New System.Drawing.Size(92, 17)
        Me.lbl_sec_data_12.TabIndex = 199
        Me.lbl_sec_data_12.Text = "Zy"
        '
        'lbl_sec_data_11
        '
        Me.lbl_sec_data_11.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_11.Location = New System.Drawing.Point(56, 601)
        Me.lbl_sec_data_11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_11.Name = "lbl_sec_data_11"
        Me.lbl_sec_data_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_11.Size = New System.Drawing.Size(89, 17)
        Me.lbl_sec_data_11.TabIndex = 198
        Me.lbl_sec_data_11.Text = "Zx"
        '
        'lbl_sec_data_13
        '
        Me.lbl_sec_data_13.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_13.Location = New System.Drawing.Point(8, 647)
        Me.lbl_sec_data_13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_13.Name = "lbl_sec_data_13"
        Me.lbl_sec_data_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_13.Size = New System.Drawing.Size(183, 17)
        Me.lbl_sec_data_13.TabIndex = 197
        Me.lbl_sec_data_13.Text = "weight"
        '
        'lbl_sec_data_4
        '
        Me.lbl_sec_data_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_4.Location = New System.Drawing.Point(151, 485)
        Me.lbl_sec_data_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_4.Name = "lbl_sec_data_4"
        Me.lbl_sec_data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_4.Size = New System.Drawing.Size(83, 17)
        Me.lbl_sec_data_4.TabIndex = 196
        Me.lbl_sec_data_4.Text = "tw"
        '
        'lbl_sec_data_3
        '
        Me.lbl_sec_data_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_3.Location = New System.Drawing.Point(8, 485)
        Me.lbl_sec_data_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_3.Name = "lbl_sec_data_3"
        Me.lbl_sec_data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_3.Size = New System.Drawing.Size(99, 17)
        Me.lbl_sec_data_3.TabIndex = 195
        Me.lbl_sec_data_3.Text = "Tf"
        '
        'lbl_sec_data_2
        '
        Me.lbl_sec_data_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_2.Location = New System.Drawing.Point(151, 463)
        Me.lbl_sec_data_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_2.Name = "lbl_sec_data_2"
        Me.lbl_sec_data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_2.Size = New System.Drawing.Size(85, 17)
        Me.lbl_sec_data_2.TabIndex = 194
        Me.lbl_sec_data_2.Text = "B"
        '
        'lbl_sec_data_1
        '
        Me.lbl_sec_data_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_1.Location = New System.Drawing.Point(8, 463)
        Me.lbl_sec_data_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_1.Name = "lbl_sec_data_1"
        Me.lbl_sec_data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_1.Size = New System.Drawing.Size(88, 17)
        Me.lbl_sec_data_1.TabIndex = 193
        Me.lbl_sec_data_1.Text = "D"
        '
        'lbl_sec_data_5
        '
        Me.lbl_sec_data_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_5.Location = New System.Drawing.Point(4, 507)
        Me.lbl_sec_data_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_5.Name = "lbl_sec_data_5"
        Me.lbl_sec_data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_5.Size = New System.Drawing.Size(131, 17)
        Me.lbl_sec_data_5.TabIndex = 192
        Me.lbl_sec_data_5.Text = "area"
        '
        'lbl_sec_data_9
        '
        Me.lbl_sec_data_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_9.Location = New System.Drawing.Point(151, 551)
        Me.lbl_sec_data_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_9.Name = "lbl_sec_data_9"
        Me.lbl_sec_data_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_9.Size = New System.Drawing.Size(92, 17)
        Me.lbl_sec_data_9.TabIndex = 191
        Me.lbl_sec_data_9.Text = "ry"
        '
        'lbl_sec_data_8
        '
        Me.lbl_sec_data_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_8.Location = New System.Drawing.Point(8, 551)
        Me.lbl_sec_data_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_8.Name = "lbl_sec_data_8"
        Me.lbl_sec_data_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_8.Size = New System.Drawing.Size(92, 17)
        Me.lbl_sec_data_8.TabIndex = 190
        Me.lbl_sec_data_8.Text = "rx"
        '
        'lbl_sec_data_7
        '
        Me.lbl_sec_data_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_7.Location = New System.Drawing.Point(151, 529)
        Me.lbl_sec_data_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_7.Name = "lbl_sec_data_7"
        Me.lbl_sec_data_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_7.Size = New System.Drawing.Size(112, 17)
        Me.lbl_sec_data_7.TabIndex = 189
        Me.lbl_sec_data_7.Text = "Iy"
        '
        'lbl_sec_data_6
        '
        Me.lbl_sec_data_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_6.Location = New System.Drawing.Point(8, 529)
        Me.lbl_sec_data_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_6.Name = "lbl_sec_data_6"
        Me.lbl_sec_data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_6.Size = New System.Drawing.Size(112, 17)
        Me.lbl_sec_data_6.TabIndex = 188
        Me.lbl_sec_data_6.Text = "Ix"
        '
        'lbl_sec_data_10
        '
        Me.lbl_sec_data_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_10.Location = New System.Drawing.Point(151, 507)
        Me.lbl_sec_data_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_10.Name = "lbl_sec_data_10"
        Me.lbl_sec_data_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_10.Size = New System.Drawing.Size(83, 17)
        Me.lbl_sec_data_10.TabIndex = 187
        Me.lbl_sec_data_10.Text = "rt"
        '
        'lbl_sec_data_0
        '
        Me.lbl_sec_data_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sec_data_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sec_data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sec_data_0.Location = New System.Drawing.Point(4, 577)
        Me.lbl_sec_data_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_sec_data_0.Name = "lbl_sec_data_0"
        Me.lbl_sec_data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sec_data_0.Size = New System.Drawing.Size(216, 17)
        Me.lbl_sec_data_0.TabIndex = 186
        Me.lbl_sec_data_0.Text = "Moduli         y-y                  z-z"
        '
        'fraManufacture
        '
        Me.fraManufacture.BackColor = System.Drawing.SystemColors.Control
        Me.fraManufacture.Controls.Add(Me.ManufactureOptionFirst)
        Me.fraManufacture.Controls.Add(Me.ManufactureOptionSecond)
        Me.fraManufacture.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraManufacture.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraManufacture.Location = New System.Drawing.Point(19, 327)
        Me.fraManufacture.Margin = New System.Windows.Forms.Padding(4)
        Me.fraManufacture.Name = "fraManufacture"
        Me.fraManufacture.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraManufacture.Size = New System.Drawing.Size(213, 21)
        Me.fraManufacture.TabIndex = 152
        '
        'ManufactureOptionFirst
        '
        Me.ManufactureOptionFirst.BackColor = System.Drawing.SystemColors.Control
        Me.ManufactureOptionFirst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ManufactureOptionFirst.Checked = True
        Me.ManufactureOptionFirst.Cursor = System.Windows.Forms.Cursors.Default
        Me.ManufactureOptionFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ManufactureOptionFirst.Location = New System.Drawing.Point(4, 1)
        Me.ManufactureOptionFirst.Margin = New System.Windows.Forms.Padding(4)
        Me.ManufactureOptionFirst.Name = "ManufactureOptionFirst"
        Me.ManufactureOptionFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ManufactureOptionFirst.Size = New System.Drawing.Size(89, 18)
        Me.ManufactureOptionFirst.TabIndex = 154
        Me.ManufactureOptionFirst.TabStop = True
        Me.ManufactureOptionFirst.Text = "Rolled"
        Me.ManufactureOptionFirst.UseVisualStyleBackColor = False
        '
        'ManufactureOptionSecond
        '
        Me.ManufactureOptionSecond.BackColor = System.Drawing.SystemColors.Control
        Me.ManufactureOptionSecond.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ManufactureOptionSecond.Cursor = System.Windows.Forms.Cursors.Default
        Me.ManufactureOptionSecond.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ManufactureOptionSecond.Location = New System.Drawing.Point(124, 1)
        Me.ManufactureOptionSecond.Margin = New System.Windows.Forms.Padding(4)
        Me.ManufactureOptionSecond.Name = "ManufactureOptionSecond"
        Me.ManufactureOptionSecond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ManufactureOptionSecond.Size = New System.Drawing.Size(83, 18)
        Me.ManufactureOptionSecond.TabIndex = 153
        Me.ManufactureOptionSecond.TabStop = True
        Me.ManufactureOptionSecond.Text = "Welded"
        Me.ManufactureOptionSecond.UseVisualStyleBackColor = False
        '
        'lstSections
        '
        Me.lstSections.BackColor = System.Drawing.SystemColors.Window
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.ItemHeight = 16
        Me.lstSections.Location = New System.Drawing.Point(8, 76)
        Me.lstSections.Margin = New System.Windows.Forms.Padding(4)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(239, 244)
        Me.lstSections.TabIndex = 37
        '
        'cmdUserSection
        '
        Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUserSection.Location = New System.Drawing.Point(8, 356)
        Me.cmdUserSection.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdUserSection.Name = "cmdUserSection"
        Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUserSection.Size = New System.Drawing.Size(245, 28)
        Me.cmdUserSection.TabIndex = 36
        Me.cmdUserSection.Text = "Input section data directly"
        Me.cmdUserSection.UseVisualStyleBackColor = True
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(8, 23)
        Me.Combo_sect.Margin = New System.Windows.Forms.Padding(4)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(237, 24)
        Me.Combo_sect.TabIndex = 35
        Me.Combo_sect.Text = "British"
        '
        '_lblLine_5
        '
        Me._lblLine_5.BackColor = System.Drawing.Color.Black
        Me._lblLine_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_5.Location = New System.Drawing.Point(16, 449)
        Me._lblLine_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_5.Name = "_lblLine_5"
        Me._lblLine_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_5.Size = New System.Drawing.Size(237, 2)
        Me._lblLine_5.TabIndex = 161
        Me._lblLine_5.Text = "Label1"
        '
        '_lblGeneral_19
        '
        Me._lblGeneral_19.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_19.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_19.Location = New System.Drawing.Point(9, 398)
        Me._lblGeneral_19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_19.Name = "_lblGeneral_19"
        Me._lblGeneral_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_19.Size = New System.Drawing.Size(59, 17)
        Me._lblGeneral_19.TabIndex = 43
        Me._lblGeneral_19.Text = "Section"
        '
        'lblsection
        '
        Me.lblsection.BackColor = System.Drawing.SystemColors.Control
        Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblsection.ForeColor = System.Drawing.Color.Black
        Me.lblsection.Location = New System.Drawing.Point(68, 398)
        Me.lblsection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblsection.Name = "lblsection"
        Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblsection.Size = New System.Drawing.Size(185, 18)
        Me.lblsection.TabIndex = 42
        Me.lblsection.Text = " "
        '
        '_lblGeneral_18
        '
        Me._lblGeneral_18.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_18.Location = New System.Drawing.Point(9, 423)
        Me._lblGeneral_18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_18.Name = "_lblGeneral_18"
        Me._lblGeneral_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_18.Size = New System.Drawing.Size(49, 17)
        Me._lblGeneral_18.TabIndex = 41
        Me._lblGeneral_18.Text = "Grade"
        '
        'lblGrade
        '
        Me.lblGrade.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGrade.Location = New System.Drawing.Point(63, 423)
        Me.lblGrade.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGrade.Name = "lblGrade"
        Me.lblGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrade.Size = New System.Drawing.Size(61, 17)
        Me.lblGrade.TabIndex = 40
        Me.lblGrade.Text = " "
        '
        '_lblGeneral_22
        '
        Me._lblGeneral_22.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_22.Location = New System.Drawing.Point(145, 423)
        Me._lblGeneral_22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_22.Name = "_lblGeneral_22"
        Me._lblGeneral_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_22.Size = New System.Drawing.Size(25, 17)
        Me._lblGeneral_22.TabIndex = 39
        Me._lblGeneral_22.Text = "Fy"
        '
        'lbl_Fy
        '
        Me.lbl_Fy.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_Fy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_Fy.Location = New System.Drawing.Point(175, 423)
        Me.lbl_Fy.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Fy.Name = "lbl_Fy"
        Me.lbl_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Fy.Size = New System.Drawing.Size(67, 18)
        Me.lbl_Fy.TabIndex = 38
        Me.lbl_Fy.Text = " "
        '
        '_Frame1_0
        '
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me.txtLcrT)
        Me._Frame1_0.Controls.Add(Me.Label3)
        Me._Frame1_0.Controls.Add(Me.txtShearVy)
        Me._Frame1_0.Controls.Add(Me.Label4)
        Me._Frame1_0.Controls.Add(Me.GroupBoxLoads)
        Me._Frame1_0.Controls.Add(Me.cmdContinuousBeam)
        Me._Frame1_0.Controls.Add(Me.Label1)
        Me._Frame1_0.Controls.Add(Me.fraCHSdata)
        Me._Frame1_0.Controls.Add(Me.cmdSN003)
        Me._Frame1_0.Controls.Add(Me.lstSteel)
        Me._Frame1_0.Controls.Add(Me.fraHydrostatic)
        Me._Frame1_0.Controls.Add(Me.InputSixTextBox)
        Me._Frame1_0.Controls.Add(Me.CmzInput)
        Me._Frame1_0.Controls.Add(Me.CmyInput)
        Me._Frame1_0.Controls.Add(Me.CmLtInput)
        Me._Frame1_0.Controls.Add(Me.cmdBetaFactors)
        Me._Frame1_0.Controls.Add(Me.C1LtbInput)
        Me._Frame1_0.Controls.Add(Me.C2LtbInput)
        Me._Frame1_0.Controls.Add(Me.KcLtbInput)
        Me._Frame1_0.Controls.Add(Me._txtInput_14)
        Me._Frame1_0.Controls.Add(Me.LbInput)
        Me._Frame1_0.Controls.Add(Me.LcolMajorInput)
        Me._Frame1_0.Controls.Add(Me.LcolMinorInput)
        Me._Frame1_0.Controls.Add(Me.lstSteelGrade)
        Me._Frame1_0.Controls.Add(Me.NsdInput)
        Me._Frame1_0.Controls.Add(Me.MysdInput)
        Me._Frame1_0.Controls.Add(Me.MzsdInput)
        Me._Frame1_0.Controls.Add(Me.VsdInput)
        Me._Frame1_0.Controls.Add(Me.txt_Fy)
        Me._Frame1_0.Controls.Add(Me.cmdBeamAnalysis)
        Me._Frame1_0.Controls.Add(Me.cmdReset)
        Me._Frame1_0.Controls.Add(Me._lblLine_2)
        Me._Frame1_0.Controls.Add(Me._lblLine_1)
        Me._Frame1_0.Controls.Add(Me._lblLine_0)
        Me._Frame1_0.Controls.Add(Me.imgShape_2)
        Me._Frame1_0.Controls.Add(Me.imgShape_3)
        Me._Frame1_0.Controls.Add(Me.imgShape_1)
        Me._Frame1_0.Controls.Add(Me.imgShape_0)
        Me._Frame1_0.Controls.Add(Me.lblGeneral_25)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_6)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_5)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_4)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_3)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_16)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_17)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_23)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_24)
        Me._Frame1_0.Controls.Add(Me.GeneralLabel)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_7)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_8)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_9)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_10)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_12)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_14)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_15)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_2)
        Me._Frame1_0.Controls.Add(Me._lblGeneral_1)
        Me._Frame1_0.Controls.Add(Me.lbl_Fy_set)
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(4, 33)
        Me._Frame1_0.Margin = New System.Windows.Forms.Padding(4)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.Padding = New System.Windows.Forms.Padding(0)
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(303, 759)
        Me._Frame1_0.TabIndex = 19
        Me._Frame1_0.TabStop = False
        Me._Frame1_0.Text = "General data "
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(17, 350)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(167, 21)
        Me.Label3.TabIndex = 198
        Me.Label3.Text = "Column Tor - flex Lcr.T"
        '
        'txtShearVy
        '
        Me.txtShearVy.AcceptsReturn = True
        Me.txtShearVy.BackColor = System.Drawing.Color.White
        Me.txtShearVy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtShearVy.Location = New System.Drawing.Point(200, 710)
        Me.txtShearVy.Margin = New System.Windows.Forms.Padding(4)
        Me.txtShearVy.MaxLength = 0
        Me.txtShearVy.Name = "txtShearVy"
        Me.txtShearVy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtShearVy.Size = New System.Drawing.Size(85, 22)
        Me.txtShearVy.TabIndex = 197
        Me.txtShearVy.Text = " "
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(16, 716)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(175, 27)
        Me.Label4.TabIndex = 196
        Me.Label4.Text = "Shear (y)   Vy.Ed     kN    "
        '
        'GroupBoxLoads
        '
        Me.GroupBoxLoads.Controls.Add(Me.cmdHelpGammaFactors)
        Me.GroupBoxLoads.Controls.Add(Me.optALS_SLS)
        Me.GroupBoxLoads.Controls.Add(Me.optULS)
        Me.GroupBoxLoads.Location = New System.Drawing.Point(9, 394)
        Me.GroupBoxLoads.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxLoads.Name = "GroupBoxLoads"
        Me.GroupBoxLoads.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxLoads.Size = New System.Drawing.Size(148, 82)
        Me.GroupBoxLoads.TabIndex = 192
        Me.GroupBoxLoads.TabStop = False
        Me.GroupBoxLoads.Text = "Design loading"
        '
        'cmdHelpGammaFactors
        '
        Me.cmdHelpGammaFactors.Location = New System.Drawing.Point(119, 21)
        Me.cmdHelpGammaFactors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHelpGammaFactors.Name = "cmdHelpGammaFactors"
        Me.cmdHelpGammaFactors.Size = New System.Drawing.Size(24, 23)
        Me.cmdHelpGammaFactors.TabIndex = 2
        Me.cmdHelpGammaFactors.Text = "?"
        Me.cmdHelpGammaFactors.UseVisualStyleBackColor = True
        '
        'optALS_SLS
        '
        Me.optALS_SLS.AutoSize = True
        Me.optALS_SLS.Location = New System.Drawing.Point(15, 53)
        Me.optALS_SLS.Margin = New System.Windows.Forms.Padding(4)
        Me.optALS_SLS.Name = "optALS_SLS"
        Me.optALS_SLS.Size = New System.Drawing.Size(85, 21)
        Me.optALS_SLS.TabIndex = 1
        Me.optALS_SLS.Text = "ALS/SLS"
        Me.optALS_SLS.UseVisualStyleBackColor = True
        '
        'optULS
        '
        Me.optULS.AutoSize = True
        Me.optULS.Checked = True
        Me.optULS.Location = New System.Drawing.Point(15, 22)
        Me.optULS.Margin = New System.Windows.Forms.Padding(4)
        Me.optULS.Name = "optULS"
        Me.optULS.Size = New System.Drawing.Size(56, 21)
        Me.optULS.TabIndex = 0
        Me.optULS.TabStop = True
        Me.optULS.Text = "ULS"
        Me.optULS.UseVisualStyleBackColor = True
        '
        'cmdContinuousBeam
        '
        Me.cmdContinuousBeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdContinuousBeam.Location = New System.Drawing.Point(200, 447)
        Me.cmdContinuousBeam.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdContinuousBeam.Name = "cmdContinuousBeam"
        Me.cmdContinuousBeam.Size = New System.Drawing.Size(59, 27)
        Me.cmdContinuousBeam.TabIndex = 191
        Me.cmdContinuousBeam.Text = "Multi"
        Me.cmdContinuousBeam.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(188, 394)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 17)
        Me.Label1.TabIndex = 167
        Me.Label1.Text = "Beam analysis"
        '
        'fraCHSdata
        '
        Me.fraCHSdata.BackColor = System.Drawing.SystemColors.Control
        Me.fraCHSdata.Controls.Add(Me.cmdCalcCm)
        Me.fraCHSdata.Controls.Add(Me.ChsCmyInput)
        Me.fraCHSdata.Controls.Add(Me.ChsCmzInput)
        Me.fraCHSdata.Controls.Add(Me._lblLine_4)
        Me.fraCHSdata.Controls.Add(Me._lblLine_3)
        Me.fraCHSdata.Controls.Add(Me._lblGeneral_26)
        Me.fraCHSdata.Controls.Add(Me.ChsFirstLabel)
        Me.fraCHSdata.Controls.Add(Me.ChsSecondLabel)
        Me.fraCHSdata.Controls.Add(Me.ChsThirdLabel)
        Me.fraCHSdata.Cursor = System.Windows.Forms.Cursors.Default
        Me.fraCHSdata.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCHSdata.Location = New System.Drawing.Point(8, 121)
        Me.fraCHSdata.Margin = New System.Windows.Forms.Padding(4)
        Me.fraCHSdata.Name = "fraCHSdata"
        Me.fraCHSdata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCHSdata.Size = New System.Drawing.Size(281, 170)
        Me.fraCHSdata.TabIndex = 105
        Me.fraCHSdata.Visible = False
        '
        'cmdCalcCm
        '
        Me.cmdCalcCm.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalcCm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalcCm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalcCm.Location = New System.Drawing.Point(208, 110)
        Me.cmdCalcCm.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCalcCm.Name = "cmdCalcCm"
        Me.cmdCalcCm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalcCm.Size = New System.Drawing.Size(57, 27)
        Me.cmdCalcCm.TabIndex = 109
        Me.cmdCalcCm.Text = "Cm..."
        Me.cmdCalcCm.UseVisualStyleBackColor = True
        '
        'ChsCmyInput
        '
        Me.ChsCmyInput.AcceptsReturn = True
        Me.ChsCmyInput.BackColor = System.Drawing.SystemColors.Window
        Me.ChsCmyInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ChsCmyInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChsCmyInput.Location = New System.Drawing.Point(48, 111)
        Me.ChsCmyInput.Margin = New System.Windows.Forms.Padding(4)
        Me.ChsCmyInput.MaxLength = 0
        Me.ChsCmyInput.Name = "ChsCmyInput"
        Me.ChsCmyInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChsCmyInput.Size = New System.Drawing.Size(52, 22)
        Me.ChsCmyInput.TabIndex = 17
        '
        'ChsCmzInput
        '
        Me.ChsCmzInput.AcceptsReturn = True
        Me.ChsCmzInput.BackColor = System.Drawing.SystemColors.Window
        Me.ChsCmzInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ChsCmzInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChsCmzInput.Location = New System.Drawing.Point(148, 111)
        Me.ChsCmzInput.Margin = New System.Windows.Forms.Padding(4)
        Me.ChsCmzInput.MaxLength = 0
        Me.ChsCmzInput.Name = "ChsCmzInput"
        Me.ChsCmzInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChsCmzInput.Size = New System.Drawing.Size(52, 22)
        Me.ChsCmzInput.TabIndex = 18
        '
        '_lblLine_4
        '
        Me._lblLine_4.BackColor = System.Drawing.Color.Black
        Me._lblLine_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_4.Location = New System.Drawing.Point(4, 74)
        Me._lblLine_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_4.Name = "_lblLine_4"
        Me._lblLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_4.Size = New System.Drawing.Size(273, 2)
        Me._lblLine_4.TabIndex = 160
        Me._lblLine_4.Text = "Label1"
        '
        '_lblLine_3
        '
        Me._lblLine_3.BackColor = System.Drawing.Color.Black
        Me._lblLine_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_3.Location = New System.Drawing.Point(4, 144)
        Me._lblLine_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_3.Name = "_lblLine_3"
        Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_3.Size = New System.Drawing.Size(273, 2)
        Me._lblLine_3.TabIndex = 159
        Me._lblLine_3.Text = "Label1"
        '
        '_lblGeneral_26
        '
        Me._lblGeneral_26.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_26.Location = New System.Drawing.Point(5, 151)
        Me._lblGeneral_26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_26.Name = "_lblGeneral_26"
        Me._lblGeneral_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_26.Size = New System.Drawing.Size(181, 17)
        Me._lblGeneral_26.TabIndex = 155
        Me._lblGeneral_26.Text = "Effective lengths (mm)"
        '
        'ChsFirstLabel
        '
        Me.ChsFirstLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ChsFirstLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChsFirstLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChsFirstLabel.Location = New System.Drawing.Point(8, 89)
        Me.ChsFirstLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ChsFirstLabel.Name = "ChsFirstLabel"
        Me.ChsFirstLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChsFirstLabel.Size = New System.Drawing.Size(217, 20)
        Me.ChsFirstLabel.TabIndex = 108
        Me.ChsFirstLabel.Text = "Reduction factors (eq 6.27)"
        '
        'ChsSecondLabel
        '
        Me.ChsSecondLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ChsSecondLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChsSecondLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChsSecondLabel.Location = New System.Drawing.Point(12, 114)
        Me.ChsSecondLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ChsSecondLabel.Name = "ChsSecondLabel"
        Me.ChsSecondLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChsSecondLabel.Size = New System.Drawing.Size(40, 20)
        Me.ChsSecondLabel.TabIndex = 107
        Me.ChsSecondLabel.Text = "Cmy"
        '
        'ChsThirdLabel
        '
        Me.ChsThirdLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ChsThirdLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChsThirdLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChsThirdLabel.Location = New System.Drawing.Point(116, 114)
        Me.ChsThirdLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ChsThirdLabel.Name = "ChsThirdLabel"
        Me.ChsThirdLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChsThirdLabel.Size = New System.Drawing.Size(37, 20)
        Me.ChsThirdLabel.TabIndex = 106
        Me.ChsThirdLabel.Text = "Cmz"
        '
        'cmdSN003
        '
        Me.cmdSN003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSN003.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSN003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSN003.Location = New System.Drawing.Point(197, 122)
        Me.cmdSN003.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSN003.Name = "cmdSN003"
        Me.cmdSN003.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSN003.Size = New System.Drawing.Size(89, 26)
        Me.cmdSN003.TabIndex = 162
        Me.cmdSN003.Text = "Set C1, C2"
        Me.cmdSN003.UseVisualStyleBackColor = True
        '
        'lstSteel
        '
        Me.lstSteel.BackColor = System.Drawing.SystemColors.Window
        Me.lstSteel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSteel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteel.ItemHeight = 16
        Me.lstSteel.Location = New System.Drawing.Point(88, 18)
        Me.lstSteel.Margin = New System.Windows.Forms.Padding(4)
        Me.lstSteel.Name = "lstSteel"
        Me.lstSteel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteel.Size = New System.Drawing.Size(96, 52)
        Me.lstSteel.TabIndex = 145
        '
        'fraHydrostatic
        '
        Me.fraHydrostatic.BackColor = System.Drawing.SystemColors.Control
        Me.fraHydrostatic.Controls.Add(Me.HydroOptionFirst)
        Me.fraHydrostatic.Controls.Add(Me.HydroNoOption)
        Me.fraHydrostatic.Controls.Add(Me.cmdHydroData)
        Me.fraHydrostatic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraHydrostatic.Location = New System.Drawing.Point(8, 492)
        Me.fraHydrostatic.Margin = New System.Windows.Forms.Padding(4)
        Me.fraHydrostatic.Name = "fraHydrostatic"
        Me.fraHydrostatic.Padding = New System.Windows.Forms.Padding(0)
        Me.fraHydrostatic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraHydrostatic.Size = New System.Drawing.Size(273, 48)
        Me.fraHydrostatic.TabIndex = 141
        Me.fraHydrostatic.TabStop = False
        Me.fraHydrostatic.Text = " Apply hydrostatic load"
        '
        'HydroOptionFirst
        '
        Me.HydroOptionFirst.BackColor = System.Drawing.SystemColors.Control
        Me.HydroOptionFirst.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HydroOptionFirst.Cursor = System.Windows.Forms.Cursors.Default
        Me.HydroOptionFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HydroOptionFirst.Location = New System.Drawing.Point(12, 18)
        Me.HydroOptionFirst.Margin = New System.Windows.Forms.Padding(4)
        Me.HydroOptionFirst.Name = "HydroOptionFirst"
        Me.HydroOptionFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HydroOptionFirst.Size = New System.Drawing.Size(57, 21)
        Me.HydroOptionFirst.TabIndex = 144
        Me.HydroOptionFirst.TabStop = True
        Me.HydroOptionFirst.Text = "Yes"
        Me.HydroOptionFirst.UseVisualStyleBackColor = False
        '
        'HydroNoOption
        '
        Me.HydroNoOption.BackColor = System.Drawing.SystemColors.Control
        Me.HydroNoOption.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HydroNoOption.Checked = True
        Me.HydroNoOption.Cursor = System.Windows.Forms.Cursors.Default
        Me.HydroNoOption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HydroNoOption.Location = New System.Drawing.Point(88, 18)
        Me.HydroNoOption.Margin = New System.Windows.Forms.Padding(4)
        Me.HydroNoOption.Name = "HydroNoOption"
        Me.HydroNoOption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HydroNoOption.Size = New System.Drawing.Size(56, 21)
        Me.HydroNoOption.TabIndex = 143
        Me.HydroNoOption.TabStop = True
        Me.HydroNoOption.Text = "No"
        Me.HydroNoOption.UseVisualStyleBackColor = False
        '
        'cmdHydroData
        '
        Me.cmdHydroData.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHydroData.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHydroData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHydroData.Location = New System.Drawing.Point(172, 15)
        Me.cmdHydroData.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdHydroData.Name = "cmdHydroData"
        Me.cmdHydroData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHydroData.Size = New System.Drawing.Size(89, 27)
        Me.cmdHydroData.TabIndex = 142
        Me.cmdHydroData.Text = "Hydro data"
        Me.cmdHydroData.UseVisualStyleBackColor = True
        '
        'InputSixTextBox
        '
        Me.InputSixTextBox.AcceptsReturn = True
        Me.InputSixTextBox.BackColor = System.Drawing.Color.White
        Me.InputSixTextBox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.InputSixTextBox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.InputSixTextBox.Location = New System.Drawing.Point(200, 646)
        Me.InputSixTextBox.Margin = New System.Windows.Forms.Padding(4)
        Me.InputSixTextBox.MaxLength = 0
        Me.InputSixTextBox.Name = "InputSixTextBox"
        Me.InputSixTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.InputSixTextBox.Size = New System.Drawing.Size(85, 22)
        Me.InputSixTextBox.TabIndex = 8
        Me.InputSixTextBox.Text = " "
        '
        'CmzInput
        '
        Me.CmzInput.AcceptsReturn = True
        Me.CmzInput.BackColor = System.Drawing.Color.White
        Me.CmzInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CmzInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmzInput.Location = New System.Drawing.Point(236, 153)
        Me.CmzInput.Margin = New System.Windows.Forms.Padding(4)
        Me.CmzInput.MaxLength = 0
        Me.CmzInput.Name = "CmzInput"
        Me.CmzInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmzInput.Size = New System.Drawing.Size(44, 22)
        Me.CmzInput.TabIndex = 12
        Me.CmzInput.Text = "mmy"
        '
        'CmyInput
        '
        Me.CmyInput.AcceptsReturn = True
        Me.CmyInput.BackColor = System.Drawing.Color.White
        Me.CmyInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CmyInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmyInput.Location = New System.Drawing.Point(144, 153)
        Me.CmyInput.Margin = New System.Windows.Forms.Padding(4)
        Me.CmyInput.MaxLength = 0
        Me.CmyInput.Name = "CmyInput"
        Me.CmyInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmyInput.Size = New System.Drawing.Size(44, 22)
        Me.CmyInput.TabIndex = 11
        Me.CmyInput.Text = "mmx"
        '
        'CmLtInput
        '
        Me.CmLtInput.AcceptsReturn = True
        Me.CmLtInput.BackColor = System.Drawing.Color.White
        Me.CmLtInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CmLtInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CmLtInput.Location = New System.Drawing.Point(56, 154)
        Me.CmLtInput.Margin = New System.Windows.Forms.Padding(4)
        Me.CmLtInput.MaxLength = 0
        Me.CmLtInput.Name = "CmLtInput"
        Me.CmLtInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CmLtInput.Size = New System.Drawing.Size(44, 22)
        Me.CmLtInput.TabIndex = 10
        Me.CmLtInput.Text = "txtn"
        '
        'cmdBetaFactors
        '
        Me.cmdBetaFactors.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBetaFactors.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBetaFactors.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBetaFactors.Location = New System.Drawing.Point(149, 121)
        Me.cmdBetaFactors.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBetaFactors.Name = "cmdBetaFactors"
        Me.cmdBetaFactors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBetaFactors.Size = New System.Drawing.Size(44, 27)
        Me.cmdBetaFactors.TabIndex = 96
        Me.cmdBetaFactors.Text = "Cm"
        Me.cmdBetaFactors.UseVisualStyleBackColor = True
        '
        'C1LtbInput
        '
        Me.C1LtbInput.AcceptsReturn = True
        Me.C1LtbInput.BackColor = System.Drawing.Color.White
        Me.C1LtbInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.C1LtbInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.C1LtbInput.Location = New System.Drawing.Point(56, 181)
        Me.C1LtbInput.Margin = New System.Windows.Forms.Padding(4)
        Me.C1LtbInput.MaxLength = 0
        Me.C1LtbInput.Name = "C1LtbInput"
        Me.C1LtbInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C1LtbInput.Size = New System.Drawing.Size(44, 22)
        Me.C1LtbInput.TabIndex = 13
        Me.C1LtbInput.Text = "txtn"
        '
        'C2LtbInput
        '
        Me.C2LtbInput.AcceptsReturn = True
        Me.C2LtbInput.BackColor = System.Drawing.Color.White
        Me.C2LtbInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.C2LtbInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.C2LtbInput.Location = New System.Drawing.Point(141, 181)
        Me.C2LtbInput.Margin = New System.Windows.Forms.Padding(4)
        Me.C2LtbInput.MaxLength = 0
        Me.C2LtbInput.Name = "C2LtbInput"
        Me.C2LtbInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C2LtbInput.Size = New System.Drawing.Size(44, 22)
        Me.C2LtbInput.TabIndex = 14
        Me.C2LtbInput.Text = "mmx"
        '
        'KcLtbInput
        '
        Me.KcLtbInput.AcceptsReturn = True
        Me.KcLtbInput.BackColor = System.Drawing.Color.White
        Me.KcLtbInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KcLtbInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KcLtbInput.Location = New System.Drawing.Point(236, 181)
        Me.KcLtbInput.Margin = New System.Windows.Forms.Padding(4)
        Me.KcLtbInput.MaxLength = 0
        Me.KcLtbInput.Name = "KcLtbInput"
        Me.KcLtbInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KcLtbInput.Size = New System.Drawing.Size(44, 22)
        Me.KcLtbInput.TabIndex = 15
        Me.KcLtbInput.Text = "mmy"
        '
        '_txtInput_14
        '
        Me._txtInput_14.AcceptsReturn = True
        Me._txtInput_14.BackColor = System.Drawing.Color.White
        Me._txtInput_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtInput_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtInput_14.Location = New System.Drawing.Point(207, 156)
        Me._txtInput_14.Margin = New System.Windows.Forms.Padding(4)
        Me._txtInput_14.MaxLength = 0
        Me._txtInput_14.Name = "_txtInput_14"
        Me._txtInput_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtInput_14.Size = New System.Drawing.Size(44, 22)
        Me._txtInput_14.TabIndex = 16
        Me._txtInput_14.Text = "mmy"
        Me._txtInput_14.Visible = False
        '
        'LbInput
        '
        Me.LbInput.AcceptsReturn = True
        Me.LbInput.BackColor = System.Drawing.Color.White
        Me.LbInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LbInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LbInput.Location = New System.Drawing.Point(200, 261)
        Me.LbInput.Margin = New System.Windows.Forms.Padding(4)
        Me.LbInput.MaxLength = 0
        Me.LbInput.Name = "LbInput"
        Me.LbInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LbInput.Size = New System.Drawing.Size(85, 22)
        Me.LbInput.TabIndex = 2
        Me.LbInput.Text = " "
        '
        'lstSteelGrade
        '
        Me.lstSteelGrade.BackColor = System.Drawing.Color.White
        Me.lstSteelGrade.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSteelGrade.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSteelGrade.ItemHeight = 16
        Me.lstSteelGrade.Location = New System.Drawing.Point(188, 18)
        Me.lstSteelGrade.Margin = New System.Windows.Forms.Padding(4)
        Me.lstSteelGrade.Name = "lstSteelGrade"
        Me.lstSteelGrade.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSteelGrade.Size = New System.Drawing.Size(97, 52)
        Me.lstSteelGrade.TabIndex = 0
        '
        'NsdInput
        '
        Me.NsdInput.AcceptsReturn = True
        Me.NsdInput.BackColor = System.Drawing.Color.White
        Me.NsdInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NsdInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NsdInput.Location = New System.Drawing.Point(200, 554)
        Me.NsdInput.Margin = New System.Windows.Forms.Padding(4)
        Me.NsdInput.MaxLength = 0
        Me.NsdInput.Name = "NsdInput"
        Me.NsdInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NsdInput.Size = New System.Drawing.Size(85, 22)
        Me.NsdInput.TabIndex = 5
        Me.NsdInput.Text = " "
        '
        'MysdInput
        '
        Me.MysdInput.AcceptsReturn = True
        Me.MysdInput.BackColor = System.Drawing.Color.White
        Me.MysdInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MysdInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MysdInput.Location = New System.Drawing.Point(200, 585)
        Me.MysdInput.Margin = New System.Windows.Forms.Padding(4)
        Me.MysdInput.MaxLength = 0
        Me.MysdInput.Name = "MysdInput"
        Me.MysdInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MysdInput.Size = New System.Drawing.Size(85, 22)
        Me.MysdInput.TabIndex = 6
        Me.MysdInput.Text = " "
        '
        'MzsdInput
        '
        Me.MzsdInput.AcceptsReturn = True
        Me.MzsdInput.BackColor = System.Drawing.Color.White
        Me.MzsdInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.MzsdInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.MzsdInput.Location = New System.Drawing.Point(200, 615)
        Me.MzsdInput.Margin = New System.Windows.Forms.Padding(4)
        Me.MzsdInput.MaxLength = 0
        Me.MzsdInput.Name = "MzsdInput"
        Me.MzsdInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MzsdInput.Size = New System.Drawing.Size(85, 22)
        Me.MzsdInput.TabIndex = 7
        Me.MzsdInput.Text = " "
        '
        'VsdInput
        '
        Me.VsdInput.AcceptsReturn = True
        Me.VsdInput.BackColor = System.Drawing.Color.White
        Me.VsdInput.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.VsdInput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.VsdInput.Location = New System.Drawing.Point(200, 678)
        Me.VsdInput.Margin = New System.Windows.Forms.Padding(4)
        Me.VsdInput.MaxLength = 0
        Me.VsdInput.Name = "VsdInput"
        Me.VsdInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VsdInput.Size = New System.Drawing.Size(85, 22)
        Me.VsdInput.TabIndex = 9
        Me.VsdInput.Text = " "
        '
        'txt_Fy
        '
        Me.txt_Fy.AcceptsReturn = True
        Me.txt_Fy.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Fy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_Fy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_Fy.Location = New System.Drawing.Point(189, 74)
        Me.txt_Fy.Margin = New System.Windows.Forms.Padding(4)
        Me.txt_Fy.MaxLength = 0
        Me.txt_Fy.Name = "txt_Fy"
        Me.txt_Fy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_Fy.Size = New System.Drawing.Size(96, 22)
        Me.txt_Fy.TabIndex = 1
        Me.txt_Fy.Text = " "
        '
        'cmdBeamAnalysis
        '
        Me.cmdBeamAnalysis.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBeamAnalysis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBeamAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBeamAnalysis.Location = New System.Drawing.Point(199, 417)
        Me.cmdBeamAnalysis.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdBeamAnalysis.Name = "cmdBeamAnalysis"
        Me.cmdBeamAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBeamAnalysis.Size = New System.Drawing.Size(60, 27)
        Me.cmdBeamAnalysis.TabIndex = 21
        Me.cmdBeamAnalysis.Text = "Single"
        Me.cmdBeamAnalysis.UseVisualStyleBackColor = True
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(231, 228)
        Me.cmdReset.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(52, 26)
        Me.cmdReset.TabIndex = 20
        Me.cmdReset.Text = "clear"
        Me.cmdReset.UseVisualStyleBackColor = True
        '
        '_lblLine_2
        '
        Me._lblLine_2.BackColor = System.Drawing.Color.Black
        Me._lblLine_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_2.Location = New System.Drawing.Point(8, 217)
        Me._lblLine_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_2.Name = "_lblLine_2"
        Me._lblLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_2.Size = New System.Drawing.Size(269, 2)
        Me._lblLine_2.TabIndex = 158
        Me._lblLine_2.Text = "Label1"
        '
        '_lblLine_1
        '
        Me._lblLine_1.BackColor = System.Drawing.Color.Black
        Me._lblLine_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_1.Location = New System.Drawing.Point(8, 380)
        Me._lblLine_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_1.Name = "_lblLine_1"
        Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_1.Size = New System.Drawing.Size(273, 2)
        Me._lblLine_1.TabIndex = 157
        Me._lblLine_1.Text = "Label1"
        '
        '_lblLine_0
        '
        Me._lblLine_0.BackColor = System.Drawing.Color.Black
        Me._lblLine_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLine_0.Location = New System.Drawing.Point(8, 107)
        Me._lblLine_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblLine_0.Name = "_lblLine_0"
        Me._lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLine_0.Size = New System.Drawing.Size(273, 2)
        Me._lblLine_0.TabIndex = 156
        Me._lblLine_0.Text = "Label1"
        '
        'imgShape_2
        '
        Me.imgShape_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_2.Image = CType(resources.GetObject("imgShape_2.Image"), System.Drawing.Image)
        Me.imgShape_2.Location = New System.Drawing.Point(180, 228)
        Me.imgShape_2.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_2.Name = "imgShape_2"
        Me.imgShape_2.Size = New System.Drawing.Size(43, 30)
        Me.imgShape_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_2.TabIndex = 163
        Me.imgShape_2.TabStop = False
        '
        'imgShape_3
        '
        Me.imgShape_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_3.Image = CType(resources.GetObject("imgShape_3.Image"), System.Drawing.Image)
        Me.imgShape_3.Location = New System.Drawing.Point(180, 228)
        Me.imgShape_3.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_3.Name = "imgShape_3"
        Me.imgShape_3.Size = New System.Drawing.Size(40, 30)
        Me.imgShape_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_3.TabIndex = 164
        Me.imgShape_3.TabStop = False
        '
        'imgShape_1
        '
        Me.imgShape_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_1.Image = CType(resources.GetObject("imgShape_1.Image"), System.Drawing.Image)
        Me.imgShape_1.Location = New System.Drawing.Point(180, 228)
        Me.imgShape_1.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_1.Name = "imgShape_1"
        Me.imgShape_1.Size = New System.Drawing.Size(40, 30)
        Me.imgShape_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_1.TabIndex = 165
        Me.imgShape_1.TabStop = False
        '
        'imgShape_0
        '
        Me.imgShape_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgShape_0.Image = CType(resources.GetObject("imgShape_0.Image"), System.Drawing.Image)
        Me.imgShape_0.Location = New System.Drawing.Point(180, 228)
        Me.imgShape_0.Margin = New System.Windows.Forms.Padding(4)
        Me.imgShape_0.Name = "imgShape_0"
        Me.imgShape_0.Size = New System.Drawing.Size(40, 30)
        Me.imgShape_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgShape_0.TabIndex = 166
        Me.imgShape_0.TabStop = False
        '
        'lblGeneral_25
        '
        Me.lblGeneral_25.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_25.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_25.Location = New System.Drawing.Point(16, 650)
        Me.lblGeneral_25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblGeneral_25.Name = "lblGeneral_25"
        Me.lblGeneral_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_25.Size = New System.Drawing.Size(156, 16)
        Me.lblGeneral_25.TabIndex = 112
        Me.lblGeneral_25.Text = "Torsion    Mx.Sd    kN-m"
        '
        '_lblGeneral_6
        '
        Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_6.Location = New System.Drawing.Point(203, 156)
        Me._lblGeneral_6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_6.Name = "_lblGeneral_6"
        Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_6.Size = New System.Drawing.Size(39, 16)
        Me._lblGeneral_6.TabIndex = 104
        Me._lblGeneral_6.Text = "Cmz"
        '
        '_lblGeneral_5
        '
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_5.Location = New System.Drawing.Point(111, 156)
        Me._lblGeneral_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(41, 17)
        Me._lblGeneral_5.TabIndex = 103
        Me._lblGeneral_5.Text = "Cmy"
        '
        '_lblGeneral_4
        '
        Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_4.Location = New System.Drawing.Point(8, 156)
        Me._lblGeneral_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_4.Name = "_lblGeneral_4"
        Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_4.Size = New System.Drawing.Size(49, 17)
        Me._lblGeneral_4.TabIndex = 102
        Me._lblGeneral_4.Text = "CmLT"
        '
        '_lblGeneral_3
        '
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_3.Location = New System.Drawing.Point(5, 127)
        Me._lblGeneral_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(121, 17)
        Me._lblGeneral_3.TabIndex = 101
        Me._lblGeneral_3.Text = "Moment modifiers :"
        '
        '_lblGeneral_16
        '
        Me._lblGeneral_16.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_16.Location = New System.Drawing.Point(17, 186)
        Me._lblGeneral_16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_16.Name = "_lblGeneral_16"
        Me._lblGeneral_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_16.Size = New System.Drawing.Size(35, 17)
        Me._lblGeneral_16.TabIndex = 100
        Me._lblGeneral_16.Text = "C1"
        '
        '_lblGeneral_17
        '
        Me._lblGeneral_17.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_17.Location = New System.Drawing.Point(109, 186)
        Me._lblGeneral_17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_17.Name = "_lblGeneral_17"
        Me._lblGeneral_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_17.Size = New System.Drawing.Size(33, 17)
        Me._lblGeneral_17.TabIndex = 99
        Me._lblGeneral_17.Text = "C2"
        '
        '_lblGeneral_23
        '
        Me._lblGeneral_23.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_23.Location = New System.Drawing.Point(197, 161)
        Me._lblGeneral_23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_23.Name = "_lblGeneral_23"
        Me._lblGeneral_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_23.Size = New System.Drawing.Size(33, 16)
        Me._lblGeneral_23.TabIndex = 98
        Me._lblGeneral_23.Text = "C3"
        Me._lblGeneral_23.Visible = False
        '
        '_lblGeneral_24
        '
        Me._lblGeneral_24.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_24.Location = New System.Drawing.Point(199, 186)
        Me._lblGeneral_24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_24.Name = "_lblGeneral_24"
        Me._lblGeneral_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_24.Size = New System.Drawing.Size(33, 16)
        Me._lblGeneral_24.TabIndex = 97
        Me._lblGeneral_24.Text = "kc"
        '
        'GeneralLabel
        '
        Me.GeneralLabel.BackColor = System.Drawing.SystemColors.Control
        Me.GeneralLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.GeneralLabel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GeneralLabel.Location = New System.Drawing.Point(4, 31)
        Me.GeneralLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.GeneralLabel.Name = "GeneralLabel"
        Me.GeneralLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GeneralLabel.Size = New System.Drawing.Size(84, 21)
        Me.GeneralLabel.TabIndex = 33
        Me.GeneralLabel.Text = "Steel grade"
        '
        '_lblGeneral_7
        '
        Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_7.Location = New System.Drawing.Point(8, 228)
        Me._lblGeneral_7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_7.Name = "_lblGeneral_7"
        Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_7.Size = New System.Drawing.Size(149, 21)
        Me._lblGeneral_7.TabIndex = 32
        Me._lblGeneral_7.Text = "Effective lengths (mm)"
        '
        '_lblGeneral_8
        '
        Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_8.Location = New System.Drawing.Point(15, 261)
        Me._lblGeneral_8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_8.Name = "_lblGeneral_8"
        Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_8.Size = New System.Drawing.Size(175, 32)
        Me._lblGeneral_8.TabIndex = 31
        Me._lblGeneral_8.Text = " Lateral torsional buckling                             Lcr.LTB"
        '
        '_lblGeneral_9
        '
        Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_9.Location = New System.Drawing.Point(15, 297)
        Me._lblGeneral_9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_9.Name = "_lblGeneral_9"
        Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_9.Size = New System.Drawing.Size(161, 21)
        Me._lblGeneral_9.TabIndex = 30
        Me._lblGeneral_9.Text = "Major axis column. Lcr.y"
        '
        '_lblGeneral_10
        '
        Me._lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_10.Location = New System.Drawing.Point(16, 321)
        Me._lblGeneral_10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_10.Name = "_lblGeneral_10"
        Me._lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_10.Size = New System.Drawing.Size(161, 21)
        Me._lblGeneral_10.TabIndex = 29
        Me._lblGeneral_10.Text = "Minor axis column. Lcr.z"
        '
        '_lblGeneral_12
        '
        Me._lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_12.Location = New System.Drawing.Point(15, 553)
        Me._lblGeneral_12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_12.Name = "_lblGeneral_12"
        Me._lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_12.Size = New System.Drawing.Size(160, 33)
        Me._lblGeneral_12.TabIndex = 27
        Me._lblGeneral_12.Text = "Axial load   N.Sd     kN    compression +ve"
        '
        '_lblGeneral_15
        '
        Me._lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_15.Location = New System.Drawing.Point(12, 619)
        Me._lblGeneral_15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_15.Name = "_lblGeneral_15"
        Me._lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_15.Size = New System.Drawing.Size(156, 16)
        Me._lblGeneral_15.TabIndex = 25
        Me._lblGeneral_15.Text = "Minor axis Mz.Sd    kN-m"
        '
        '_lblGeneral_2
        '
        Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_2.Location = New System.Drawing.Point(17, 682)
        Me._lblGeneral_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_2.Name = "_lblGeneral_2"
        Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_2.Size = New System.Drawing.Size(161, 21)
        Me._lblGeneral_2.TabIndex = 24
        Me._lblGeneral_2.Text = "Shear (z)   Vz.Ed     kN  "
        '
        '_lblGeneral_1
        '
        Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_1.Location = New System.Drawing.Point(13, 57)
        Me._lblGeneral_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._lblGeneral_1.Name = "_lblGeneral_1"
        Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_1.Size = New System.Drawing.Size(33, 16)
        Me._lblGeneral_1.TabIndex = 23
        Me._lblGeneral_1.Text = "OR"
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
        Me.ClientSize = New System.Drawing.Size(1151, 815)
        Me.Controls.Add(Me._Frame1_2)
        Me.Controls.Add(Me._Frame1_3)
        Me.Controls.Add(Me._Frame1_1)
        Me.Controls.Add(Me._Frame1_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(38, 87)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Norsok N-004 Rev 3 2013 + BS EN 1993-1-1:2005"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me._Frame1_2.ResumeLayout(False)
        Me.fraMessages.ResumeLayout(False)
        Me._Frame1_3.ResumeLayout(False)
        Me.GroupClause6322.ResumeLayout(False)
        Me.GroupClause6322.PerformLayout()
        Me.GroupClause6312.ResumeLayout(False)
        Me.GroupClause6312.PerformLayout()
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame1_1.PerformLayout()
        Me.fraManufacture.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me._Frame1_0.PerformLayout()
        Me.GroupBoxLoads.ResumeLayout(False)
        Me.GroupBoxLoads.PerformLayout()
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

End Class
