Partial Class frmBatchAnalysis
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchAnalysis))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblBasicLoadsApplied = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBarMRU = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFilesM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.picPoint = New System.Windows.Forms.PictureBox()
        Me.picUDL = New System.Windows.Forms.PictureBox()
        Me.picTrap = New System.Windows.Forms.PictureBox()
        Me.picMoment = New System.Windows.Forms.PictureBox()
        Me.tabLoading = New System.Windows.Forms.TabControl()
        Me.tabLoading_Basic = New System.Windows.Forms.TabPage()
        Me.grdLoads = New System.Windows.Forms.DataGridView()
        Me.cmdSaveBasicLoads = New System.Windows.Forms.Button()
        Me.cmdDeleteBasicLoad = New System.Windows.Forms.Button()
        Me.cmdNewLoad = New System.Windows.Forms.Button()
        Me.cmdDeleteAllLoads = New System.Windows.Forms.Button()
        Me.tabLoadingCombs = New System.Windows.Forms.TabPage()
        Me.grdLoadCombs = New System.Windows.Forms.DataGridView()
        Me.cmdDeleteCombLine = New System.Windows.Forms.Button()
        Me.cmdNewCombLine = New System.Windows.Forms.Button()
        Me.cmdRunAnalyses = New System.Windows.Forms.Button()
        Me.cmdDeleteAllCombs = New System.Windows.Forms.Button()
        Me.lstWarningsDataCheck = New System.Windows.Forms.ListBox()
        Me.TabHelp = New System.Windows.Forms.TabControl()
        Me._TabHelp_TabPage0 = New System.Windows.Forms.TabPage()
        Me.lblInstructions1 = New System.Windows.Forms.Label()
        Me._TabHelp_TabPage1 = New System.Windows.Forms.TabPage()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me._TabHelp_TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblInstructionsOut = New System.Windows.Forms.Label()
        Me._TabHelp_TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lstBasicLoads = New System.Windows.Forms.ListBox()
        Me.lstWarnings = New System.Windows.Forms.ListBox()
        Me.Combo_sect = New System.Windows.Forms.ComboBox()
        Me.lstSections = New System.Windows.Forms.ListBox()
        Me.lstErrors = New System.Windows.Forms.ListBox()
        Me.dlgFileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgFileSave = New System.Windows.Forms.SaveFileDialog()
        Me.pic_comb = New System.Windows.Forms.PictureBox()
        Me.frame_ec_end = New System.Windows.Forms.GroupBox()
        Me.Opt_ec_end_S = New System.Windows.Forms.RadioButton()
        Me.Opt_ec_end_N = New System.Windows.Forms.RadioButton()
        Me.Opt_ec_end_F = New System.Windows.Forms.RadioButton()
        Me.Opt_ec_end_P = New System.Windows.Forms.RadioButton()
        Me.frame_ec_start = New System.Windows.Forms.GroupBox()
        Me.Opt_ec_start_S = New System.Windows.Forms.RadioButton()
        Me.Opt_ec_start_N = New System.Windows.Forms.RadioButton()
        Me.Opt_ec_start_F = New System.Windows.Forms.RadioButton()
        Me.Opt_ec_start_P = New System.Windows.Forms.RadioButton()
        Me.txt_span = New System.Windows.Forms.TextBox()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me._lbl_memb_5 = New System.Windows.Forms.Label()
        Me._lbl_memb_4 = New System.Windows.Forms.Label()
        Me._lbl_memb_3 = New System.Windows.Forms.Label()
        Me._lbl_memb_2 = New System.Windows.Forms.Label()
        Me._lbl_memb_1 = New System.Windows.Forms.Label()
        Me.lblLine = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_section = New System.Windows.Forms.Label()
        Me.im_ec_end_s = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_s = New System.Windows.Forms.PictureBox()
        Me.im_ec_end_f = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_f = New System.Windows.Forms.PictureBox()
        Me.im_ec_end_p = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_p = New System.Windows.Forms.PictureBox()
        Me._lbl_gen_3 = New System.Windows.Forms.Label()
        Me.grdResults = New System.Windows.Forms.DataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainMenu1.SuspendLayout()
        CType(Me.picPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUDL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTrap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMoment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLoading.SuspendLayout()
        Me.tabLoading_Basic.SuspendLayout()
        CType(Me.grdLoads, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabLoadingCombs.SuspendLayout()
        CType(Me.grdLoadCombs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabHelp.SuspendLayout()
        Me._TabHelp_TabPage0.SuspendLayout()
        Me._TabHelp_TabPage1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._TabHelp_TabPage2.SuspendLayout()
        Me._TabHelp_TabPage3.SuspendLayout()
        CType(Me.pic_comb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_ec_end.SuspendLayout()
        Me.frame_ec_start.SuspendLayout()
        CType(Me.im_ec_end_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_end_f, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_f, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_end_p, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_p, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBasicLoadsApplied
        '
        Me.lblBasicLoadsApplied.BackColor = System.Drawing.Color.Red
        Me.lblBasicLoadsApplied.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBasicLoadsApplied.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBasicLoadsApplied.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBasicLoadsApplied.Location = New System.Drawing.Point(497, 201)
        Me.lblBasicLoadsApplied.Name = "lblBasicLoadsApplied"
        Me.lblBasicLoadsApplied.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBasicLoadsApplied.Size = New System.Drawing.Size(16, 16)
        Me.lblBasicLoadsApplied.TabIndex = 69
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1130, 24)
        Me.MainMenu1.TabIndex = 61
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.mnuBarMRU, Me.mnuExit, Me.mnu1, Me.mnuRecentFilesM})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(143, 22)
        Me.mnuFileOpen.Text = "Open"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(143, 22)
        Me.mnuFileSave.Text = "Save"
        '
        'mnuBarMRU
        '
        Me.mnuBarMRU.Name = "mnuBarMRU"
        Me.mnuBarMRU.Size = New System.Drawing.Size(140, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(143, 22)
        Me.mnuExit.Text = "Exit"
        '
        'mnu1
        '
        Me.mnu1.Name = "mnu1"
        Me.mnu1.Size = New System.Drawing.Size(140, 6)
        '
        'mnuRecentFilesM
        '
        Me.mnuRecentFilesM.Name = "mnuRecentFilesM"
        Me.mnuRecentFilesM.Size = New System.Drawing.Size(143, 22)
        Me.mnuRecentFilesM.Text = "Recent files..."
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(85, 20)
        Me.mnuPrintM.Text = "Print Output"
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
        'picPoint
        '
        Me.picPoint.BackColor = System.Drawing.Color.White
        Me.picPoint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPoint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPoint.Image = CType(resources.GetObject("picPoint.Image"), System.Drawing.Image)
        Me.picPoint.InitialImage = Nothing
        Me.picPoint.Location = New System.Drawing.Point(66, 51)
        Me.picPoint.Name = "picPoint"
        Me.picPoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPoint.Size = New System.Drawing.Size(79, 54)
        Me.picPoint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPoint.TabIndex = 49
        Me.picPoint.TabStop = False
        '
        'picUDL
        '
        Me.picUDL.BackColor = System.Drawing.Color.White
        Me.picUDL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picUDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.picUDL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picUDL.Image = CType(resources.GetObject("picUDL.Image"), System.Drawing.Image)
        Me.picUDL.InitialImage = Nothing
        Me.picUDL.Location = New System.Drawing.Point(147, 51)
        Me.picUDL.Name = "picUDL"
        Me.picUDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picUDL.Size = New System.Drawing.Size(79, 54)
        Me.picUDL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picUDL.TabIndex = 48
        Me.picUDL.TabStop = False
        '
        'picTrap
        '
        Me.picTrap.BackColor = System.Drawing.Color.White
        Me.picTrap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTrap.Cursor = System.Windows.Forms.Cursors.Default
        Me.picTrap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTrap.Image = CType(resources.GetObject("picTrap.Image"), System.Drawing.Image)
        Me.picTrap.InitialImage = Nothing
        Me.picTrap.Location = New System.Drawing.Point(228, 51)
        Me.picTrap.Name = "picTrap"
        Me.picTrap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picTrap.Size = New System.Drawing.Size(79, 54)
        Me.picTrap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTrap.TabIndex = 47
        Me.picTrap.TabStop = False
        '
        'picMoment
        '
        Me.picMoment.BackColor = System.Drawing.Color.White
        Me.picMoment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMoment.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMoment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picMoment.Image = CType(resources.GetObject("picMoment.Image"), System.Drawing.Image)
        Me.picMoment.InitialImage = Nothing
        Me.picMoment.Location = New System.Drawing.Point(309, 51)
        Me.picMoment.Name = "picMoment"
        Me.picMoment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMoment.Size = New System.Drawing.Size(79, 54)
        Me.picMoment.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMoment.TabIndex = 46
        Me.picMoment.TabStop = False
        '
        'tabLoading
        '
        Me.tabLoading.Controls.Add(Me.tabLoading_Basic)
        Me.tabLoading.Controls.Add(Me.tabLoadingCombs)
        Me.tabLoading.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabLoading.Location = New System.Drawing.Point(6, 129)
        Me.tabLoading.Name = "tabLoading"
        Me.tabLoading.SelectedIndex = 0
        Me.tabLoading.Size = New System.Drawing.Size(539, 252)
        Me.tabLoading.TabIndex = 30
        '
        'tabLoading_Basic
        '
        Me.tabLoading_Basic.Controls.Add(Me.grdLoads)
        Me.tabLoading_Basic.Controls.Add(Me.cmdSaveBasicLoads)
        Me.tabLoading_Basic.Controls.Add(Me.cmdDeleteBasicLoad)
        Me.tabLoading_Basic.Controls.Add(Me.cmdNewLoad)
        Me.tabLoading_Basic.Controls.Add(Me.cmdDeleteAllLoads)
        Me.tabLoading_Basic.Controls.Add(Me.lblBasicLoadsApplied)
        Me.tabLoading_Basic.Location = New System.Drawing.Point(4, 22)
        Me.tabLoading_Basic.Name = "tabLoading_Basic"
        Me.tabLoading_Basic.Size = New System.Drawing.Size(531, 226)
        Me.tabLoading_Basic.TabIndex = 0
        Me.tabLoading_Basic.Text = "Basic loads"
        Me.tabLoading_Basic.UseVisualStyleBackColor = True
        '
        'grdLoads
        '
        Me.grdLoads.AllowUserToAddRows = False
        Me.grdLoads.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLoads.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdLoads.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdLoads.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdLoads.Location = New System.Drawing.Point(3, 3)
        Me.grdLoads.Name = "grdLoads"
        Me.grdLoads.RowTemplate.Height = 17
        Me.grdLoads.Size = New System.Drawing.Size(525, 190)
        Me.grdLoads.TabIndex = 70
        '
        'cmdSaveBasicLoads
        '
        Me.cmdSaveBasicLoads.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveBasicLoads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveBasicLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveBasicLoads.Location = New System.Drawing.Point(362, 198)
        Me.cmdSaveBasicLoads.Name = "cmdSaveBasicLoads"
        Me.cmdSaveBasicLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveBasicLoads.Size = New System.Drawing.Size(127, 22)
        Me.cmdSaveBasicLoads.TabIndex = 68
        Me.cmdSaveBasicLoads.Text = "Apply basic loads"
        Me.cmdSaveBasicLoads.UseVisualStyleBackColor = True
        '
        'cmdDeleteBasicLoad
        '
        Me.cmdDeleteBasicLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteBasicLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteBasicLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteBasicLoad.Location = New System.Drawing.Point(89, 198)
        Me.cmdDeleteBasicLoad.Name = "cmdDeleteBasicLoad"
        Me.cmdDeleteBasicLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteBasicLoad.Size = New System.Drawing.Size(88, 22)
        Me.cmdDeleteBasicLoad.TabIndex = 67
        Me.cmdDeleteBasicLoad.Text = "Delete load(s)"
        Me.ToolTip1.SetToolTip(Me.cmdDeleteBasicLoad, " Select row(s) for deletion")
        Me.cmdDeleteBasicLoad.UseVisualStyleBackColor = True
        '
        'cmdNewLoad
        '
        Me.cmdNewLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewLoad.Location = New System.Drawing.Point(203, 198)
        Me.cmdNewLoad.Name = "cmdNewLoad"
        Me.cmdNewLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewLoad.Size = New System.Drawing.Size(82, 22)
        Me.cmdNewLoad.TabIndex = 66
        Me.cmdNewLoad.Text = "New load"
        Me.cmdNewLoad.UseVisualStyleBackColor = True
        '
        'cmdDeleteAllLoads
        '
        Me.cmdDeleteAllLoads.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteAllLoads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteAllLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteAllLoads.Location = New System.Drawing.Point(5, 198)
        Me.cmdDeleteAllLoads.Name = "cmdDeleteAllLoads"
        Me.cmdDeleteAllLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteAllLoads.Size = New System.Drawing.Size(70, 22)
        Me.cmdDeleteAllLoads.TabIndex = 65
        Me.cmdDeleteAllLoads.Text = "Delete all"
        Me.cmdDeleteAllLoads.UseVisualStyleBackColor = True
        '
        'tabLoadingCombs
        '
        Me.tabLoadingCombs.Controls.Add(Me.grdLoadCombs)
        Me.tabLoadingCombs.Controls.Add(Me.cmdDeleteCombLine)
        Me.tabLoadingCombs.Controls.Add(Me.cmdNewCombLine)
        Me.tabLoadingCombs.Controls.Add(Me.cmdRunAnalyses)
        Me.tabLoadingCombs.Controls.Add(Me.cmdDeleteAllCombs)
        Me.tabLoadingCombs.Location = New System.Drawing.Point(4, 22)
        Me.tabLoadingCombs.Name = "tabLoadingCombs"
        Me.tabLoadingCombs.Size = New System.Drawing.Size(531, 226)
        Me.tabLoadingCombs.TabIndex = 1
        Me.tabLoadingCombs.Text = "Load combinations"
        Me.tabLoadingCombs.UseVisualStyleBackColor = True
        '
        'grdLoadCombs
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLoadCombs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdLoadCombs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdLoadCombs.DefaultCellStyle = DataGridViewCellStyle4
        Me.grdLoadCombs.Location = New System.Drawing.Point(3, 3)
        Me.grdLoadCombs.Name = "grdLoadCombs"
        Me.grdLoadCombs.RowTemplate.Height = 17
        Me.grdLoadCombs.Size = New System.Drawing.Size(518, 190)
        Me.grdLoadCombs.TabIndex = 70
        '
        'cmdDeleteCombLine
        '
        Me.cmdDeleteCombLine.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteCombLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteCombLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteCombLine.Location = New System.Drawing.Point(121, 198)
        Me.cmdDeleteCombLine.Name = "cmdDeleteCombLine"
        Me.cmdDeleteCombLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteCombLine.Size = New System.Drawing.Size(109, 22)
        Me.cmdDeleteCombLine.TabIndex = 69
        Me.cmdDeleteCombLine.Text = "Delete Combination"
        Me.cmdDeleteCombLine.UseVisualStyleBackColor = True
        '
        'cmdNewCombLine
        '
        Me.cmdNewCombLine.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNewCombLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNewCombLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNewCombLine.Location = New System.Drawing.Point(259, 198)
        Me.cmdNewCombLine.Name = "cmdNewCombLine"
        Me.cmdNewCombLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNewCombLine.Size = New System.Drawing.Size(100, 22)
        Me.cmdNewCombLine.TabIndex = 68
        Me.cmdNewCombLine.Text = "New line"
        Me.cmdNewCombLine.UseVisualStyleBackColor = True
        Me.cmdNewCombLine.Visible = False
        '
        'cmdRunAnalyses
        '
        Me.cmdRunAnalyses.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRunAnalyses.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRunAnalyses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRunAnalyses.Location = New System.Drawing.Point(403, 198)
        Me.cmdRunAnalyses.Name = "cmdRunAnalyses"
        Me.cmdRunAnalyses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRunAnalyses.Size = New System.Drawing.Size(79, 22)
        Me.cmdRunAnalyses.TabIndex = 67
        Me.cmdRunAnalyses.Text = "Run "
        Me.cmdRunAnalyses.UseVisualStyleBackColor = True
        '
        'cmdDeleteAllCombs
        '
        Me.cmdDeleteAllCombs.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteAllCombs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteAllCombs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteAllCombs.Location = New System.Drawing.Point(13, 198)
        Me.cmdDeleteAllCombs.Name = "cmdDeleteAllCombs"
        Me.cmdDeleteAllCombs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteAllCombs.Size = New System.Drawing.Size(72, 22)
        Me.cmdDeleteAllCombs.TabIndex = 66
        Me.cmdDeleteAllCombs.Text = "Delete All"
        Me.cmdDeleteAllCombs.UseVisualStyleBackColor = True
        '
        'lstWarningsDataCheck
        '
        Me.lstWarningsDataCheck.BackColor = System.Drawing.SystemColors.Window
        Me.lstWarningsDataCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWarningsDataCheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarningsDataCheck.Location = New System.Drawing.Point(762, 306)
        Me.lstWarningsDataCheck.Name = "lstWarningsDataCheck"
        Me.lstWarningsDataCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarningsDataCheck.Size = New System.Drawing.Size(178, 43)
        Me.lstWarningsDataCheck.TabIndex = 29
        Me.lstWarningsDataCheck.Visible = False
        '
        'TabHelp
        '
        Me.TabHelp.Controls.Add(Me._TabHelp_TabPage0)
        Me.TabHelp.Controls.Add(Me._TabHelp_TabPage1)
        Me.TabHelp.Controls.Add(Me._TabHelp_TabPage2)
        Me.TabHelp.Controls.Add(Me._TabHelp_TabPage3)
        Me.TabHelp.ItemSize = New System.Drawing.Size(42, 18)
        Me.TabHelp.Location = New System.Drawing.Point(546, 355)
        Me.TabHelp.Name = "TabHelp"
        Me.TabHelp.SelectedIndex = 0
        Me.TabHelp.Size = New System.Drawing.Size(568, 214)
        Me.TabHelp.TabIndex = 27
        '
        '_TabHelp_TabPage0
        '
        Me._TabHelp_TabPage0.Controls.Add(Me.lblInstructions1)
        Me._TabHelp_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._TabHelp_TabPage0.Name = "_TabHelp_TabPage0"
        Me._TabHelp_TabPage0.Size = New System.Drawing.Size(560, 188)
        Me._TabHelp_TabPage0.TabIndex = 0
        Me._TabHelp_TabPage0.Text = "Input "
        '
        'lblInstructions1
        '
        Me.lblInstructions1.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstructions1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstructions1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstructions1.Location = New System.Drawing.Point(6, 7)
        Me.lblInstructions1.Name = "lblInstructions1"
        Me.lblInstructions1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstructions1.Size = New System.Drawing.Size(547, 176)
        Me.lblInstructions1.TabIndex = 28
        Me.lblInstructions1.Text = "Label2"
        '
        '_TabHelp_TabPage1
        '
        Me._TabHelp_TabPage1.Controls.Add(Me.SSTab1)
        Me._TabHelp_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._TabHelp_TabPage1.Name = "_TabHelp_TabPage1"
        Me._TabHelp_TabPage1.Size = New System.Drawing.Size(560, 188)
        Me._TabHelp_TabPage1.TabIndex = 1
        Me._TabHelp_TabPage1.Text = "Typical input"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(11, 8)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(544, 177)
        Me.SSTab1.TabIndex = 50
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Picture1)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(536, 151)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Basic loads"
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Control
        Me.Picture1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.Location = New System.Drawing.Point(14, 21)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture1.Size = New System.Drawing.Size(509, 91)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture1.TabIndex = 52
        Me.Picture1.TabStop = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.Image1)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(536, 151)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Load combinations"
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(129, 8)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(287, 134)
        Me.Image1.TabIndex = 0
        Me.Image1.TabStop = False
        '
        '_TabHelp_TabPage2
        '
        Me._TabHelp_TabPage2.Controls.Add(Me.lblInstructionsOut)
        Me._TabHelp_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._TabHelp_TabPage2.Name = "_TabHelp_TabPage2"
        Me._TabHelp_TabPage2.Size = New System.Drawing.Size(560, 188)
        Me._TabHelp_TabPage2.TabIndex = 2
        Me._TabHelp_TabPage2.Text = "Output"
        '
        'lblInstructionsOut
        '
        Me.lblInstructionsOut.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstructionsOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstructionsOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstructionsOut.Location = New System.Drawing.Point(10, 11)
        Me.lblInstructionsOut.Name = "lblInstructionsOut"
        Me.lblInstructionsOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstructionsOut.Size = New System.Drawing.Size(547, 149)
        Me.lblInstructionsOut.TabIndex = 51
        Me.lblInstructionsOut.Text = "Label3"
        '
        '_TabHelp_TabPage3
        '
        Me._TabHelp_TabPage3.Controls.Add(Me.Label2)
        Me._TabHelp_TabPage3.Controls.Add(Me.lstBasicLoads)
        Me._TabHelp_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._TabHelp_TabPage3.Name = "_TabHelp_TabPage3"
        Me._TabHelp_TabPage3.Size = New System.Drawing.Size(560, 188)
        Me._TabHelp_TabPage3.TabIndex = 3
        Me._TabHelp_TabPage3.Text = "Basic load cases list"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(51, 88)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Current basic load cases (aide memoire)"
        '
        'lstBasicLoads
        '
        Me.lstBasicLoads.BackColor = System.Drawing.SystemColors.Window
        Me.lstBasicLoads.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstBasicLoads.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstBasicLoads.Location = New System.Drawing.Point(64, 12)
        Me.lstBasicLoads.Name = "lstBasicLoads"
        Me.lstBasicLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstBasicLoads.Size = New System.Drawing.Size(394, 160)
        Me.lstBasicLoads.TabIndex = 44
        '
        'lstWarnings
        '
        Me.lstWarnings.BackColor = System.Drawing.SystemColors.Window
        Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstWarnings.Location = New System.Drawing.Point(942, 306)
        Me.lstWarnings.Name = "lstWarnings"
        Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWarnings.Size = New System.Drawing.Size(172, 43)
        Me.lstWarnings.TabIndex = 26
        Me.lstWarnings.Visible = False
        '
        'Combo_sect
        '
        Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
        Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo_sect.Location = New System.Drawing.Point(294, 402)
        Me.Combo_sect.Name = "Combo_sect"
        Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo_sect.Size = New System.Drawing.Size(161, 21)
        Me.Combo_sect.TabIndex = 25
        Me.Combo_sect.Text = "British"
        '
        'lstSections
        '
        Me.lstSections.BackColor = System.Drawing.SystemColors.Window
        Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstSections.Location = New System.Drawing.Point(294, 421)
        Me.lstSections.Name = "lstSections"
        Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSections.Size = New System.Drawing.Size(161, 147)
        Me.lstSections.TabIndex = 24
        '
        'lstErrors
        '
        Me.lstErrors.BackColor = System.Drawing.SystemColors.Window
        Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstErrors.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstErrors.Location = New System.Drawing.Point(549, 306)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErrors.Size = New System.Drawing.Size(208, 43)
        Me.lstErrors.TabIndex = 22
        Me.lstErrors.Visible = False
        '
        'pic_comb
        '
        Me.pic_comb.BackColor = System.Drawing.SystemColors.Control
        Me.pic_comb.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_comb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_comb.Location = New System.Drawing.Point(636, 90)
        Me.pic_comb.Name = "pic_comb"
        Me.pic_comb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_comb.Size = New System.Drawing.Size(209, 16)
        Me.pic_comb.TabIndex = 10
        Me.pic_comb.TabStop = False
        '
        'frame_ec_end
        '
        Me.frame_ec_end.BackColor = System.Drawing.SystemColors.Control
        Me.frame_ec_end.Controls.Add(Me.Opt_ec_end_S)
        Me.frame_ec_end.Controls.Add(Me.Opt_ec_end_N)
        Me.frame_ec_end.Controls.Add(Me.Opt_ec_end_F)
        Me.frame_ec_end.Controls.Add(Me.Opt_ec_end_P)
        Me.frame_ec_end.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_ec_end.Location = New System.Drawing.Point(858, 42)
        Me.frame_ec_end.Name = "frame_ec_end"
        Me.frame_ec_end.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_end.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_end.Size = New System.Drawing.Size(70, 87)
        Me.frame_ec_end.TabIndex = 6
        Me.frame_ec_end.TabStop = False
        Me.frame_ec_end.Text = "End"
        '
        'Opt_ec_end_S
        '
        Me.Opt_ec_end_S.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_end_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_end_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_end_S.Location = New System.Drawing.Point(8, 45)
        Me.Opt_ec_end_S.Name = "Opt_ec_end_S"
        Me.Opt_ec_end_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_end_S.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_end_S.TabIndex = 12
        Me.Opt_ec_end_S.TabStop = True
        Me.Opt_ec_end_S.Text = "Slide"
        Me.Opt_ec_end_S.UseVisualStyleBackColor = False
        '
        'Opt_ec_end_N
        '
        Me.Opt_ec_end_N.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_end_N.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_end_N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_end_N.Location = New System.Drawing.Point(8, 60)
        Me.Opt_ec_end_N.Name = "Opt_ec_end_N"
        Me.Opt_ec_end_N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_end_N.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_end_N.TabIndex = 9
        Me.Opt_ec_end_N.TabStop = True
        Me.Opt_ec_end_N.Text = "Free"
        Me.Opt_ec_end_N.UseVisualStyleBackColor = False
        '
        'Opt_ec_end_F
        '
        Me.Opt_ec_end_F.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_end_F.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_end_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_end_F.Location = New System.Drawing.Point(8, 30)
        Me.Opt_ec_end_F.Name = "Opt_ec_end_F"
        Me.Opt_ec_end_F.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_end_F.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_end_F.TabIndex = 8
        Me.Opt_ec_end_F.TabStop = True
        Me.Opt_ec_end_F.Text = "Fix"
        Me.Opt_ec_end_F.UseVisualStyleBackColor = False
        '
        'Opt_ec_end_P
        '
        Me.Opt_ec_end_P.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_end_P.Checked = True
        Me.Opt_ec_end_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_end_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_end_P.Location = New System.Drawing.Point(8, 15)
        Me.Opt_ec_end_P.Name = "Opt_ec_end_P"
        Me.Opt_ec_end_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_end_P.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_end_P.TabIndex = 7
        Me.Opt_ec_end_P.TabStop = True
        Me.Opt_ec_end_P.Text = "Pin"
        Me.Opt_ec_end_P.UseVisualStyleBackColor = False
        '
        'frame_ec_start
        '
        Me.frame_ec_start.BackColor = System.Drawing.SystemColors.Control
        Me.frame_ec_start.Controls.Add(Me.Opt_ec_start_S)
        Me.frame_ec_start.Controls.Add(Me.Opt_ec_start_N)
        Me.frame_ec_start.Controls.Add(Me.Opt_ec_start_F)
        Me.frame_ec_start.Controls.Add(Me.Opt_ec_start_P)
        Me.frame_ec_start.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_ec_start.Location = New System.Drawing.Point(551, 45)
        Me.frame_ec_start.Name = "frame_ec_start"
        Me.frame_ec_start.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_start.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_start.Size = New System.Drawing.Size(70, 84)
        Me.frame_ec_start.TabIndex = 2
        Me.frame_ec_start.TabStop = False
        Me.frame_ec_start.Text = "Start"
        '
        'Opt_ec_start_S
        '
        Me.Opt_ec_start_S.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_start_S.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_ec_start_S.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_start_S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_start_S.Location = New System.Drawing.Point(8, 45)
        Me.Opt_ec_start_S.Name = "Opt_ec_start_S"
        Me.Opt_ec_start_S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_start_S.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_start_S.TabIndex = 11
        Me.Opt_ec_start_S.TabStop = True
        Me.Opt_ec_start_S.Text = "Slide"
        Me.Opt_ec_start_S.UseVisualStyleBackColor = False
        '
        'Opt_ec_start_N
        '
        Me.Opt_ec_start_N.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_start_N.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_ec_start_N.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_start_N.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_start_N.Location = New System.Drawing.Point(8, 60)
        Me.Opt_ec_start_N.Name = "Opt_ec_start_N"
        Me.Opt_ec_start_N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_start_N.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_start_N.TabIndex = 5
        Me.Opt_ec_start_N.TabStop = True
        Me.Opt_ec_start_N.Text = "Free"
        Me.Opt_ec_start_N.UseVisualStyleBackColor = False
        '
        'Opt_ec_start_F
        '
        Me.Opt_ec_start_F.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_start_F.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_ec_start_F.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_start_F.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_start_F.Location = New System.Drawing.Point(8, 30)
        Me.Opt_ec_start_F.Name = "Opt_ec_start_F"
        Me.Opt_ec_start_F.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_start_F.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_start_F.TabIndex = 4
        Me.Opt_ec_start_F.TabStop = True
        Me.Opt_ec_start_F.Text = "Fix"
        Me.Opt_ec_start_F.UseVisualStyleBackColor = False
        '
        'Opt_ec_start_P
        '
        Me.Opt_ec_start_P.BackColor = System.Drawing.SystemColors.Control
        Me.Opt_ec_start_P.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Opt_ec_start_P.Checked = True
        Me.Opt_ec_start_P.Cursor = System.Windows.Forms.Cursors.Default
        Me.Opt_ec_start_P.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt_ec_start_P.Location = New System.Drawing.Point(8, 15)
        Me.Opt_ec_start_P.Name = "Opt_ec_start_P"
        Me.Opt_ec_start_P.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Opt_ec_start_P.Size = New System.Drawing.Size(49, 17)
        Me.Opt_ec_start_P.TabIndex = 3
        Me.Opt_ec_start_P.TabStop = True
        Me.Opt_ec_start_P.Text = "Pin"
        Me.Opt_ec_start_P.UseVisualStyleBackColor = False
        '
        'txt_span
        '
        Me.txt_span.AcceptsReturn = True
        Me.txt_span.BackColor = System.Drawing.SystemColors.Window
        Me.txt_span.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_span.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_span.Location = New System.Drawing.Point(753, 57)
        Me.txt_span.MaxLength = 0
        Me.txt_span.Name = "txt_span"
        Me.txt_span.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_span.Size = New System.Drawing.Size(61, 20)
        Me.txt_span.TabIndex = 0
        Me.txt_span.Text = " "
        Me.txt_span.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnits
        '
        Me.lblUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits.Location = New System.Drawing.Point(393, 51)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits.Size = New System.Drawing.Size(130, 34)
        Me.lblUnits.TabIndex = 54
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.SystemColors.Control
        Me.lblInstructions.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInstructions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstructions.Location = New System.Drawing.Point(9, 402)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInstructions.Size = New System.Drawing.Size(268, 166)
        Me.lblInstructions.TabIndex = 23
        Me.lblInstructions.Text = "Label2"
        '
        '_lbl_memb_5
        '
        Me._lbl_memb_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_memb_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lbl_memb_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_memb_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_memb_5.Location = New System.Drawing.Point(228, 105)
        Me._lbl_memb_5.Name = "_lbl_memb_5"
        Me._lbl_memb_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_memb_5.Size = New System.Drawing.Size(79, 16)
        Me._lbl_memb_5.TabIndex = 20
        Me._lbl_memb_5.Text = "T"
        Me._lbl_memb_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_memb_4
        '
        Me._lbl_memb_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_memb_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lbl_memb_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_memb_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_memb_4.Location = New System.Drawing.Point(309, 105)
        Me._lbl_memb_4.Name = "_lbl_memb_4"
        Me._lbl_memb_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_memb_4.Size = New System.Drawing.Size(79, 16)
        Me._lbl_memb_4.TabIndex = 19
        Me._lbl_memb_4.Text = "M"
        Me._lbl_memb_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_memb_3
        '
        Me._lbl_memb_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_memb_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lbl_memb_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_memb_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_memb_3.Location = New System.Drawing.Point(147, 105)
        Me._lbl_memb_3.Name = "_lbl_memb_3"
        Me._lbl_memb_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_memb_3.Size = New System.Drawing.Size(79, 16)
        Me._lbl_memb_3.TabIndex = 18
        Me._lbl_memb_3.Text = "U"
        Me._lbl_memb_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_memb_2
        '
        Me._lbl_memb_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_memb_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._lbl_memb_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_memb_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_memb_2.Location = New System.Drawing.Point(66, 105)
        Me._lbl_memb_2.Name = "_lbl_memb_2"
        Me._lbl_memb_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_memb_2.Size = New System.Drawing.Size(79, 16)
        Me._lbl_memb_2.TabIndex = 17
        Me._lbl_memb_2.Text = "P"
        Me._lbl_memb_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_memb_1
        '
        Me._lbl_memb_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_memb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_memb_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_memb_1.Location = New System.Drawing.Point(9, 90)
        Me._lbl_memb_1.Name = "_lbl_memb_1"
        Me._lbl_memb_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_memb_1.Size = New System.Drawing.Size(52, 31)
        Me._lbl_memb_1.TabIndex = 16
        Me._lbl_memb_1.Text = "load type. . ."
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.Black
        Me.lblLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLine.Location = New System.Drawing.Point(633, 78)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine.Size = New System.Drawing.Size(211, 4)
        Me.lblLine.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(6, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Section"
        '
        'lbl_section
        '
        Me.lbl_section.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_section.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_section.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_section.Location = New System.Drawing.Point(72, 30)
        Me.lbl_section.Name = "lbl_section"
        Me.lbl_section.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_section.Size = New System.Drawing.Size(229, 18)
        Me.lbl_section.TabIndex = 13
        Me.lbl_section.Text = " "
        '
        'im_ec_end_s
        '
        Me.im_ec_end_s.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_s.Image = CType(resources.GetObject("im_ec_end_s.Image"), System.Drawing.Image)
        Me.im_ec_end_s.Location = New System.Drawing.Point(842, 67)
        Me.im_ec_end_s.Name = "im_ec_end_s"
        Me.im_ec_end_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_end_s.TabIndex = 55
        Me.im_ec_end_s.TabStop = False
        '
        'im_ec_st_s
        '
        Me.im_ec_st_s.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_s.Image = CType(resources.GetObject("im_ec_st_s.Image"), System.Drawing.Image)
        Me.im_ec_st_s.Location = New System.Drawing.Point(623, 67)
        Me.im_ec_st_s.Name = "im_ec_st_s"
        Me.im_ec_st_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_st_s.TabIndex = 56
        Me.im_ec_st_s.TabStop = False
        '
        'im_ec_end_f
        '
        Me.im_ec_end_f.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_f.Image = CType(resources.GetObject("im_ec_end_f.Image"), System.Drawing.Image)
        Me.im_ec_end_f.Location = New System.Drawing.Point(842, 67)
        Me.im_ec_end_f.Name = "im_ec_end_f"
        Me.im_ec_end_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_f.TabIndex = 57
        Me.im_ec_end_f.TabStop = False
        '
        'im_ec_st_f
        '
        Me.im_ec_st_f.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_f.Image = CType(resources.GetObject("im_ec_st_f.Image"), System.Drawing.Image)
        Me.im_ec_st_f.Location = New System.Drawing.Point(623, 67)
        Me.im_ec_st_f.Name = "im_ec_st_f"
        Me.im_ec_st_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_f.TabIndex = 58
        Me.im_ec_st_f.TabStop = False
        '
        'im_ec_end_p
        '
        Me.im_ec_end_p.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_p.Image = CType(resources.GetObject("im_ec_end_p.Image"), System.Drawing.Image)
        Me.im_ec_end_p.Location = New System.Drawing.Point(842, 67)
        Me.im_ec_end_p.Name = "im_ec_end_p"
        Me.im_ec_end_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_p.TabIndex = 59
        Me.im_ec_end_p.TabStop = False
        '
        'im_ec_st_p
        '
        Me.im_ec_st_p.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_p.Image = CType(resources.GetObject("im_ec_st_p.Image"), System.Drawing.Image)
        Me.im_ec_st_p.Location = New System.Drawing.Point(623, 67)
        Me.im_ec_st_p.Name = "im_ec_st_p"
        Me.im_ec_st_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_p.TabIndex = 60
        Me.im_ec_st_p.TabStop = False
        '
        '_lbl_gen_3
        '
        Me._lbl_gen_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_3.Location = New System.Drawing.Point(651, 57)
        Me._lbl_gen_3.Name = "_lbl_gen_3"
        Me._lbl_gen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_3.Size = New System.Drawing.Size(97, 17)
        Me._lbl_gen_3.TabIndex = 1
        Me._lbl_gen_3.Text = "Beam span   (m)"
        '
        'grdResults
        '
        Me.grdResults.AllowUserToAddRows = False
        Me.grdResults.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdResults.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdResults.DefaultCellStyle = DataGridViewCellStyle6
        Me.grdResults.Location = New System.Drawing.Point(550, 153)
        Me.grdResults.Name = "grdResults"
        Me.grdResults.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdResults.RowTemplate.Height = 17
        Me.grdResults.Size = New System.Drawing.Size(577, 150)
        Me.grdResults.TabIndex = 62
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
        'frmBatchAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1130, 574)
        Me.Controls.Add(Me.grdResults)
        Me.Controls.Add(Me.picPoint)
        Me.Controls.Add(Me.picUDL)
        Me.Controls.Add(Me.picTrap)
        Me.Controls.Add(Me.picMoment)
        Me.Controls.Add(Me.tabLoading)
        Me.Controls.Add(Me.lstWarningsDataCheck)
        Me.Controls.Add(Me.TabHelp)
        Me.Controls.Add(Me.lstWarnings)
        Me.Controls.Add(Me.Combo_sect)
        Me.Controls.Add(Me.lstSections)
        Me.Controls.Add(Me.lstErrors)
        Me.Controls.Add(Me.pic_comb)
        Me.Controls.Add(Me.frame_ec_end)
        Me.Controls.Add(Me.frame_ec_start)
        Me.Controls.Add(Me.txt_span)
        Me.Controls.Add(Me.lblUnits)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me._lbl_memb_5)
        Me.Controls.Add(Me._lbl_memb_4)
        Me.Controls.Add(Me._lbl_memb_3)
        Me.Controls.Add(Me._lbl_memb_2)
        Me.Controls.Add(Me._lbl_memb_1)
        Me.Controls.Add(Me.lblLine)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_section)
        Me.Controls.Add(Me.im_ec_end_s)
        Me.Controls.Add(Me.im_ec_st_s)
        Me.Controls.Add(Me.im_ec_end_f)
        Me.Controls.Add(Me.im_ec_st_f)
        Me.Controls.Add(Me.im_ec_end_p)
        Me.Controls.Add(Me.im_ec_st_p)
        Me.Controls.Add(Me._lbl_gen_3)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(38, 114)
        Me.MaximizeBox = False
        Me.Name = "frmBatchAnalysis"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Batch analysis"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.picPoint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUDL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTrap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMoment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLoading.ResumeLayout(False)
        Me.tabLoading_Basic.ResumeLayout(False)
        CType(Me.grdLoads, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabLoadingCombs.ResumeLayout(False)
        CType(Me.grdLoadCombs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabHelp.ResumeLayout(False)
        Me._TabHelp_TabPage0.ResumeLayout(False)
        Me._TabHelp_TabPage1.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._TabHelp_TabPage2.ResumeLayout(False)
        Me._TabHelp_TabPage3.ResumeLayout(False)
        CType(Me.pic_comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_ec_end.ResumeLayout(False)
        Me.frame_ec_start.ResumeLayout(False)
        CType(Me.im_ec_end_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_end_f, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_f, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_end_p, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_p, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Private components As System.ComponentModel.IContainer
    Public WithEvents Combo_sect As System.Windows.Forms.ComboBox
    Public WithEvents Image1 As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents Picture1 As System.Windows.Forms.PictureBox
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents TabHelp As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _TabHelp_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _TabHelp_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _TabHelp_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents _TabHelp_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents lblInstructions1 As System.Windows.Forms.Label
    Public WithEvents lblInstructionsOut As System.Windows.Forms.Label
    Public WithEvents lstBasicLoads As System.Windows.Forms.ListBox
    Public WithEvents mnu1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuBarMRU As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents pic_comb As System.Windows.Forms.PictureBox
    Public WithEvents tabLoading As System.Windows.Forms.TabControl
    Public WithEvents tabLoadingCombs As System.Windows.Forms.TabPage
    Public WithEvents tabLoading_Basic As System.Windows.Forms.TabPage
End Class
