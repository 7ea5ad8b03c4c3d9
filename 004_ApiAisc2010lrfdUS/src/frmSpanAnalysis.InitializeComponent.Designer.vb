Partial Class frmSpanAnalysis
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpanAnalysis))
        Me.picUDL = New System.Windows.Forms.PictureBox()
        Me.picMoment = New System.Windows.Forms.PictureBox()
        Me.picTrap = New System.Windows.Forms.PictureBox()
        Me.picPoint = New System.Windows.Forms.PictureBox()
        Me.frame_load = New System.Windows.Forms.GroupBox()
        Me.lblLine1 = New System.Windows.Forms.Label()
        Me.txt_load_w_0 = New System.Windows.Forms.TextBox()
        Me.txt_dist_l_1 = New System.Windows.Forms.TextBox()
        Me.txt_dist_l_0 = New System.Windows.Forms.TextBox()
        Me.txt_load_w_1 = New System.Windows.Forms.TextBox()
        Me.lbl_load_units_2 = New System.Windows.Forms.Label()
        Me.lbl_load_units_3 = New System.Windows.Forms.Label()
        Me.lbl_load_units_1 = New System.Windows.Forms.Label()
        Me.lbl_load_units_0 = New System.Windows.Forms.Label()
        Me.lbl_load_l_1 = New System.Windows.Forms.Label()
        Me.lbl_load_l_0 = New System.Windows.Forms.Label()
        Me.lbl_load_w_1 = New System.Windows.Forms.Label()
        Me.lbl_load_w_0 = New System.Windows.Forms.Label()
        Me.cmdAddLoad = New System.Windows.Forms.Button()
        Me.tabSpanLoads = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dgvSpan1 = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgvSpan2 = New System.Windows.Forms.DataGridView()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.dgvSpan3 = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.dgvSpan4 = New System.Windows.Forms.DataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.dgvSpan5 = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboSpans = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecentFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintOutput = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrinter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewSections = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblSpanLengths = New System.Windows.Forms.Label()
        Me.txtSpanL1 = New System.Windows.Forms.TextBox()
        Me.txtSpanL2 = New System.Windows.Forms.TextBox()
        Me.txtSpanL3 = New System.Windows.Forms.TextBox()
        Me.txtSpanL4 = New System.Windows.Forms.TextBox()
        Me.txtSpanL5 = New System.Windows.Forms.TextBox()
        Me.lblError = New System.Windows.Forms.Label()
        Me.lblspanL1 = New System.Windows.Forms.Label()
        Me.lblSpanL5 = New System.Windows.Forms.Label()
        Me.lblSpanL4 = New System.Windows.Forms.Label()
        Me.lblSpanL3 = New System.Windows.Forms.Label()
        Me.lblSpanL2 = New System.Windows.Forms.Label()
        Me.cmdShape_reverse = New System.Windows.Forms.Button()
        Me.cmdShape_All = New System.Windows.Forms.Button()
        Me.cmdShape_CHS = New System.Windows.Forms.Button()
        Me.cmdShape_RHS = New System.Windows.Forms.Button()
        Me.cmdShape_C = New System.Windows.Forms.Button()
        Me.cmdShape_I = New System.Windows.Forms.Button()
        Me.cboSectionFile = New System.Windows.Forms.ComboBox()
        Me.cboSections = New System.Windows.Forms.ComboBox()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.chkSectionAll = New System.Windows.Forms.CheckBox()
        Me.chkSection1 = New System.Windows.Forms.CheckBox()
        Me.chkSection2 = New System.Windows.Forms.CheckBox()
        Me.chkSection3 = New System.Windows.Forms.CheckBox()
        Me.chkSection4 = New System.Windows.Forms.CheckBox()
        Me.chkSection5 = New System.Windows.Forms.CheckBox()
        Me.tabSection = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.txtUserArea = New System.Windows.Forms.TextBox()
        Me.txtUserIbend = New System.Windows.Forms.TextBox()
        Me.lbl2D_Ax = New System.Windows.Forms.Label()
        Me.lbl2D_Ibend = New System.Windows.Forms.Label()
        Me.cmdApplySections = New System.Windows.Forms.Button()
        Me.fraSections = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picLoading = New System.Windows.Forms.PictureBox()
        Me.frame_ec_start = New System.Windows.Forms.GroupBox()
        Me.opt_ec_start_3 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_start_2 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_start_1 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_start_0 = New System.Windows.Forms.RadioButton()
        Me.im_ec_st_s = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_f = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_p = New System.Windows.Forms.PictureBox()
        Me.frame_ec_end = New System.Windows.Forms.GroupBox()
        Me.opt_ec_end_3 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_end_2 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_end_1 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_end_0 = New System.Windows.Forms.RadioButton()
        Me.im_ec_end_s = New System.Windows.Forms.PictureBox()
        Me.im_ec_end_f = New System.Windows.Forms.PictureBox()
        Me.im_ec_end_p = New System.Windows.Forms.PictureBox()
        Me.cmdRunAnalysis = New System.Windows.Forms.Button()
        Me.picPlot_SFD = New System.Windows.Forms.PictureBox()
        Me.picPlot_BMD = New System.Windows.Forms.PictureBox()
        Me.cmdDeleteSpanLoad = New System.Windows.Forms.Button()
        Me.cmdDeleteAllSpanLoads = New System.Windows.Forms.Button()
        Me.lblMaxShear = New System.Windows.Forms.Label()
        Me.lblMaxM1 = New System.Windows.Forms.Label()
        Me.lblMaxM2 = New System.Windows.Forms.Label()
        Me.lblSFD = New System.Windows.Forms.Label()
        Me.lblBMD = New System.Windows.Forms.Label()
        Me.hscCursor = New System.Windows.Forms.HScrollBar()
        Me.picCursor = New System.Windows.Forms.PictureBox()
        Me.lblBeam = New System.Windows.Forms.Label()
        Me.lblMomentValue = New System.Windows.Forms.Label()
        Me.lblShearValue = New System.Windows.Forms.Label()
        Me.lblDeflectionMax = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDefn = New System.Windows.Forms.Label()
        Me.lblDistance = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblDeflection = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.cmdUseShearValue = New System.Windows.Forms.Button()
        Me.cmdUseMomentValue = New System.Windows.Forms.Button()
        Me.lblDeflectionDefn = New System.Windows.Forms.Label()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.optUnitsSI = New System.Windows.Forms.RadioButton()
        Me.optUnitsUS = New System.Windows.Forms.RadioButton()
        Me.fraUnits = New System.Windows.Forms.GroupBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyPlotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDelta0 = New System.Windows.Forms.Label()
        Me.lblDelta1 = New System.Windows.Forms.Label()
        Me.lblDelta2 = New System.Windows.Forms.Label()
        Me.lblDelta3 = New System.Windows.Forms.Label()
        Me.lblDelta4 = New System.Windows.Forms.Label()
        Me.lblDelta5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblDefln5 = New System.Windows.Forms.Label()
        Me.lblDefln4 = New System.Windows.Forms.Label()
        Me.lblDefln3 = New System.Windows.Forms.Label()
        Me.lblDefln2 = New System.Windows.Forms.Label()
        Me.lblDefln1 = New System.Windows.Forms.Label()
        Me.lblDefln0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.picUDL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMoment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTrap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_load.SuspendLayout()
        Me.tabSpanLoads.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvSpan1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvSpan2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgvSpan3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.dgvSpan4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.dgvSpan5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.tabSection.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.fraSections.SuspendLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_ec_start.SuspendLayout()
        CType(Me.im_ec_st_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_f, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_p, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_ec_end.SuspendLayout()
        CType(Me.im_ec_end_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_end_f, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_end_p, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlot_SFD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlot_BMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCursor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraUnits.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'picUDL
        '
        Me.picUDL.BackColor = System.Drawing.Color.White
        Me.picUDL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picUDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.picUDL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picUDL.Image = CType(resources.GetObject("picUDL.Image"), System.Drawing.Image)
        Me.picUDL.InitialImage = Nothing
        Me.picUDL.Location = New System.Drawing.Point(168, 21)
        Me.picUDL.Name = "picUDL"
        Me.picUDL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picUDL.Size = New System.Drawing.Size(73, 49)
        Me.picUDL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUDL.TabIndex = 113
        Me.picUDL.TabStop = False
        '
        'picMoment
        '
        Me.picMoment.BackColor = System.Drawing.Color.White
        Me.picMoment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picMoment.Cursor = System.Windows.Forms.Cursors.Default
        Me.picMoment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picMoment.Image = CType(resources.GetObject("picMoment.Image"), System.Drawing.Image)
        Me.picMoment.InitialImage = Nothing
        Me.picMoment.Location = New System.Drawing.Point(89, 21)
        Me.picMoment.Name = "picMoment"
        Me.picMoment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picMoment.Size = New System.Drawing.Size(73, 49)
        Me.picMoment.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMoment.TabIndex = 111
        Me.picMoment.TabStop = False
        '
        'picTrap
        '
        Me.picTrap.BackColor = System.Drawing.Color.White
        Me.picTrap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picTrap.Cursor = System.Windows.Forms.Cursors.Default
        Me.picTrap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTrap.Image = CType(resources.GetObject("picTrap.Image"), System.Drawing.Image)
        Me.picTrap.InitialImage = Nothing
        Me.picTrap.Location = New System.Drawing.Point(247, 21)
        Me.picTrap.Name = "picTrap"
        Me.picTrap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picTrap.Size = New System.Drawing.Size(73, 49)
        Me.picTrap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTrap.TabIndex = 112
        Me.picTrap.TabStop = False
        '
        'picPoint
        '
        Me.picPoint.BackColor = System.Drawing.Color.White
        Me.picPoint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPoint.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPoint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPoint.Image = CType(resources.GetObject("picPoint.Image"), System.Drawing.Image)
        Me.picPoint.InitialImage = Nothing
        Me.picPoint.Location = New System.Drawing.Point(6, 21)
        Me.picPoint.Name = "picPoint"
        Me.picPoint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPoint.Size = New System.Drawing.Size(73, 49)
        Me.picPoint.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPoint.TabIndex = 114
        Me.picPoint.TabStop = False
        '
        'frame_load
        '
        Me.frame_load.BackColor = System.Drawing.SystemColors.Control
        Me.frame_load.Controls.Add(Me.lblLine1)
        Me.frame_load.Controls.Add(Me.txt_load_w_0)
        Me.frame_load.Controls.Add(Me.txt_dist_l_1)
        Me.frame_load.Controls.Add(Me.txt_dist_l_0)
        Me.frame_load.Controls.Add(Me.txt_load_w_1)
        Me.frame_load.Controls.Add(Me.lbl_load_units_2)
        Me.frame_load.Controls.Add(Me.lbl_load_units_3)
        Me.frame_load.Controls.Add(Me.lbl_load_units_1)
        Me.frame_load.Controls.Add(Me.lbl_load_units_0)
        Me.frame_load.Controls.Add(Me.lbl_load_l_1)
        Me.frame_load.Controls.Add(Me.lbl_load_l_0)
        Me.frame_load.Controls.Add(Me.lbl_load_w_1)
        Me.frame_load.Controls.Add(Me.lbl_load_w_0)
        Me.frame_load.Controls.Add(Me.cmdAddLoad)
        Me.frame_load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame_load.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_load.Location = New System.Drawing.Point(6, 74)
        Me.frame_load.Name = "frame_load"
        Me.frame_load.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_load.Size = New System.Drawing.Size(314, 69)
        Me.frame_load.TabIndex = 115
        Me.frame_load.TabStop = False
        Me.frame_load.Text = "Span Loadings"
        '
        'lblLine1
        '
        Me.lblLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine1.Location = New System.Drawing.Point(142, 20)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(2, 40)
        Me.lblLine1.TabIndex = 117
        '
        'txt_load_w_0
        '
        Me.txt_load_w_0.AcceptsReturn = True
        Me.txt_load_w_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_load_w_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_load_w_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_load_w_0.Location = New System.Drawing.Point(39, 20)
        Me.txt_load_w_0.MaxLength = 0
        Me.txt_load_w_0.Name = "txt_load_w_0"
        Me.txt_load_w_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_load_w_0.Size = New System.Drawing.Size(54, 20)
        Me.txt_load_w_0.TabIndex = 1
        Me.txt_load_w_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_load_w_0.Visible = False
        '
        'txt_dist_l_1
        '
        Me.txt_dist_l_1.AcceptsReturn = True
        Me.txt_dist_l_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_dist_l_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dist_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dist_l_1.Location = New System.Drawing.Point(194, 44)
        Me.txt_dist_l_1.MaxLength = 0
        Me.txt_dist_l_1.Name = "txt_dist_l_1"
        Me.txt_dist_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dist_l_1.Size = New System.Drawing.Size(54, 20)
        Me.txt_dist_l_1.TabIndex = 4
        Me.txt_dist_l_1.Text = " "
        Me.txt_dist_l_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_dist_l_1.Visible = False
        '
        'txt_dist_l_0
        '
        Me.txt_dist_l_0.AcceptsReturn = True
        Me.txt_dist_l_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_dist_l_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dist_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dist_l_0.Location = New System.Drawing.Point(194, 20)
        Me.txt_dist_l_0.MaxLength = 0
        Me.txt_dist_l_0.Name = "txt_dist_l_0"
        Me.txt_dist_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dist_l_0.Size = New System.Drawing.Size(54, 20)
        Me.txt_dist_l_0.TabIndex = 3
        Me.txt_dist_l_0.Text = " "
        Me.txt_dist_l_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_dist_l_0.Visible = False
        '
        'txt_load_w_1
        '
        Me.txt_load_w_1.AcceptsReturn = True
        Me.txt_load_w_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_load_w_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_load_w_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_load_w_1.Location = New System.Drawing.Point(39, 44)
        Me.txt_load_w_1.MaxLength = 0
        Me.txt_load_w_1.Name = "txt_load_w_1"
        Me.txt_load_w_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_load_w_1.Size = New System.Drawing.Size(54, 20)
        Me.txt_load_w_1.TabIndex = 2
        Me.txt_load_w_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_load_w_1.Visible = False
        '
        'lbl_load_units_2
        '
        Me.lbl_load_units_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_2.Location = New System.Drawing.Point(253, 23)
        Me.lbl_load_units_2.Name = "lbl_load_units_2"
        Me.lbl_load_units_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_2.Size = New System.Drawing.Size(16, 16)
        Me.lbl_load_units_2.TabIndex = 62
        Me.lbl_load_units_2.Text = "m"
        Me.lbl_load_units_2.Visible = False
        '
        'lbl_load_units_3
        '
        Me.lbl_load_units_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_3.Location = New System.Drawing.Point(253, 47)
        Me.lbl_load_units_3.Name = "lbl_load_units_3"
        Me.lbl_load_units_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_3.Size = New System.Drawing.Size(17, 14)
        Me.lbl_load_units_3.TabIndex = 15
        Me.lbl_load_units_3.Text = "m"
        Me.lbl_load_units_3.Visible = False
        '
        'lbl_load_units_1
        '
        Me.lbl_load_units_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_1.Location = New System.Drawing.Point(97, 44)
        Me.lbl_load_units_1.Name = "lbl_load_units_1"
        Me.lbl_load_units_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_1.Size = New System.Drawing.Size(34, 17)
        Me.lbl_load_units_1.TabIndex = 14
        Me.lbl_load_units_1.Text = " "
        Me.lbl_load_units_1.Visible = False
        '
        'lbl_load_units_0
        '
        Me.lbl_load_units_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_0.Location = New System.Drawing.Point(98, 23)
        Me.lbl_load_units_0.Name = "lbl_load_units_0"
        Me.lbl_load_units_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_0.Size = New System.Drawing.Size(34, 16)
        Me.lbl_load_units_0.TabIndex = 13
        Me.lbl_load_units_0.Text = " "
        Me.lbl_load_units_0.Visible = False
        '
        'lbl_load_l_1
        '
        Me.lbl_load_l_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_l_1.Location = New System.Drawing.Point(156, 47)
        Me.lbl_load_l_1.Name = "lbl_load_l_1"
        Me.lbl_load_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_l_1.Size = New System.Drawing.Size(35, 14)
        Me.lbl_load_l_1.TabIndex = 12
        Me.lbl_load_l_1.Text = " "
        Me.lbl_load_l_1.Visible = False
        '
        'lbl_load_l_0
        '
        Me.lbl_load_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_l_0.Location = New System.Drawing.Point(156, 23)
        Me.lbl_load_l_0.Name = "lbl_load_l_0"
        Me.lbl_load_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_l_0.Size = New System.Drawing.Size(35, 13)
        Me.lbl_load_l_0.TabIndex = 11
        Me.lbl_load_l_0.Text = " "
        Me.lbl_load_l_0.Visible = False
        '
        'lbl_load_w_1
        '
        Me.lbl_load_w_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_w_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_w_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_w_1.Location = New System.Drawing.Point(10, 47)
        Me.lbl_load_w_1.Name = "lbl_load_w_1"
        Me.lbl_load_w_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_w_1.Size = New System.Drawing.Size(26, 14)
        Me.lbl_load_w_1.TabIndex = 10
        Me.lbl_load_w_1.Text = " "
        Me.lbl_load_w_1.Visible = False
        '
        'lbl_load_w_0
        '
        Me.lbl_load_w_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_w_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_w_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_w_0.Location = New System.Drawing.Point(10, 23)
        Me.lbl_load_w_0.Name = "lbl_load_w_0"
        Me.lbl_load_w_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_w_0.Size = New System.Drawing.Size(26, 14)
        Me.lbl_load_w_0.TabIndex = 9
        Me.lbl_load_w_0.Text = " "
        Me.lbl_load_w_0.Visible = False
        '
        'cmdAddLoad
        '
        Me.cmdAddLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddLoad.Location = New System.Drawing.Point(274, 19)
        Me.cmdAddLoad.Name = "cmdAddLoad"
        Me.cmdAddLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddLoad.Size = New System.Drawing.Size(35, 44)
        Me.cmdAddLoad.TabIndex = 116
        Me.cmdAddLoad.Text = "Add load"
        Me.cmdAddLoad.UseVisualStyleBackColor = True
        '
        'tabSpanLoads
        '
        Me.tabSpanLoads.Controls.Add(Me.TabPage1)
        Me.tabSpanLoads.Controls.Add(Me.TabPage2)
        Me.tabSpanLoads.Controls.Add(Me.TabPage3)
        Me.tabSpanLoads.Controls.Add(Me.TabPage4)
        Me.tabSpanLoads.Controls.Add(Me.TabPage5)
        Me.tabSpanLoads.Location = New System.Drawing.Point(8, 148)
        Me.tabSpanLoads.Name = "tabSpanLoads"
        Me.tabSpanLoads.SelectedIndex = 0
        Me.tabSpanLoads.Size = New System.Drawing.Size(314, 136)
        Me.tabSpanLoads.TabIndex = 116
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.dgvSpan1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(306, 110)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Span 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dgvSpan1
        '
        Me.dgvSpan1.AllowUserToAddRows = False
        Me.dgvSpan1.AllowUserToDeleteRows = False
        Me.dgvSpan1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpan1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpan1.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpan1.Name = "dgvSpan1"
        Me.dgvSpan1.Size = New System.Drawing.Size(306, 110)
        Me.dgvSpan1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dgvSpan2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(306, 110)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Span 2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'dgvSpan2
        '
        Me.dgvSpan2.AllowUserToAddRows = False
        Me.dgvSpan2.AllowUserToDeleteRows = False
        Me.dgvSpan2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpan2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpan2.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpan2.Name = "dgvSpan2"
        Me.dgvSpan2.Size = New System.Drawing.Size(306, 110)
        Me.dgvSpan2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgvSpan3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(306, 110)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Span 3"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'dgvSpan3
        '
        Me.dgvSpan3.AllowUserToAddRows = False
        Me.dgvSpan3.AllowUserToDeleteRows = False
        Me.dgvSpan3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpan3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpan3.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpan3.Name = "dgvSpan3"
        Me.dgvSpan3.Size = New System.Drawing.Size(306, 110)
        Me.dgvSpan3.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.dgvSpan4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(306, 110)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Span 4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'dgvSpan4
        '
        Me.dgvSpan4.AllowUserToAddRows = False
        Me.dgvSpan4.AllowUserToDeleteRows = False
        Me.dgvSpan4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpan4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpan4.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpan4.Name = "dgvSpan4"
        Me.dgvSpan4.Size = New System.Drawing.Size(306, 110)
        Me.dgvSpan4.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.dgvSpan5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(306, 110)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Span 5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'dgvSpan5
        '
        Me.dgvSpan5.AllowUserToAddRows = False
        Me.dgvSpan5.AllowUserToDeleteRows = False
        Me.dgvSpan5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSpan5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvSpan5.Location = New System.Drawing.Point(0, 0)
        Me.dgvSpan5.Name = "dgvSpan5"
        Me.dgvSpan5.Size = New System.Drawing.Size(306, 110)
        Me.dgvSpan5.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Number of spans"
        '
        'cboSpans
        '
        Me.cboSpans.FormattingEnabled = True
        Me.cboSpans.Location = New System.Drawing.Point(100, 35)
        Me.cboSpans.Name = "cboSpans"
        Me.cboSpans.Size = New System.Drawing.Size(43, 21)
        Me.cboSpans.TabIndex = 118
        Me.cboSpans.Text = "5"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintOutput, Me.mnuViewSections, Me.mnuHelpM})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1111, 24)
        Me.MenuStrip1.TabIndex = 119
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.ToolStripMenuItem1, Me.mnuExit, Me.ToolStripMenuItem2, Me.RecentFilesToolStripMenuItem})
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
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(143, 22)
        Me.mnuExit.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'RecentFilesToolStripMenuItem
        '
        Me.RecentFilesToolStripMenuItem.Name = "RecentFilesToolStripMenuItem"
        Me.RecentFilesToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.RecentFilesToolStripMenuItem.Text = "Recent files..."
        '
        'mnuPrintOutput
        '
        Me.mnuPrintOutput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrinter, Me.mnuPrintPreview})
        Me.mnuPrintOutput.Name = "mnuPrintOutput"
        Me.mnuPrintOutput.Size = New System.Drawing.Size(83, 20)
        Me.mnuPrintOutput.Text = "Print output"
        '
        'mnuPrinter
        '
        Me.mnuPrinter.Image = CType(resources.GetObject("mnuPrinter.Image"), System.Drawing.Image)
        Me.mnuPrinter.Name = "mnuPrinter"
        Me.mnuPrinter.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrinter.Text = "Printer"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrintPreview.Text = "Print preview"
        '
        'mnuViewSections
        '
        Me.mnuViewSections.Name = "mnuViewSections"
        Me.mnuViewSections.Size = New System.Drawing.Size(90, 20)
        Me.mnuViewSections.Text = "View sections"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.ToolStripMenuItem3, Me.mnuHelpAbout})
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
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'lblSpanLengths
        '
        Me.lblSpanLengths.AutoSize = True
        Me.lblSpanLengths.Location = New System.Drawing.Point(8, 67)
        Me.lblSpanLengths.Name = "lblSpanLengths"
        Me.lblSpanLengths.Size = New System.Drawing.Size(86, 13)
        Me.lblSpanLengths.TabIndex = 120
        Me.lblSpanLengths.Text = "Span lengths (m)"
        '
        'txtSpanL1
        '
        Me.txtSpanL1.Location = New System.Drawing.Point(23, 84)
        Me.txtSpanL1.Name = "txtSpanL1"
        Me.txtSpanL1.Size = New System.Drawing.Size(46, 20)
        Me.txtSpanL1.TabIndex = 121
        '
        'txtSpanL2
        '
        Me.txtSpanL2.Location = New System.Drawing.Point(85, 84)
        Me.txtSpanL2.Name = "txtSpanL2"
        Me.txtSpanL2.Size = New System.Drawing.Size(46, 20)
        Me.txtSpanL2.TabIndex = 122
        '
        'txtSpanL3
        '
        Me.txtSpanL3.Location = New System.Drawing.Point(147, 83)
        Me.txtSpanL3.Name = "txtSpanL3"
        Me.txtSpanL3.Size = New System.Drawing.Size(46, 20)
        Me.txtSpanL3.TabIndex = 123
        '
        'txtSpanL4
        '
        Me.txtSpanL4.Location = New System.Drawing.Point(208, 83)
        Me.txtSpanL4.Name = "txtSpanL4"
        Me.txtSpanL4.Size = New System.Drawing.Size(46, 20)
        Me.txtSpanL4.TabIndex = 124
        '
        'txtSpanL5
        '
        Me.txtSpanL5.Location = New System.Drawing.Point(270, 83)
        Me.txtSpanL5.Name = "txtSpanL5"
        Me.txtSpanL5.Size = New System.Drawing.Size(46, 20)
        Me.txtSpanL5.TabIndex = 125
        '
        'lblError
        '
        Me.lblError.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.Location = New System.Drawing.Point(543, 289)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(372, 23)
        Me.lblError.TabIndex = 126
        Me.lblError.Text = "lblError"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblspanL1
        '
        Me.lblspanL1.AutoSize = True
        Me.lblspanL1.Location = New System.Drawing.Point(10, 87)
        Me.lblspanL1.Name = "lblspanL1"
        Me.lblspanL1.Size = New System.Drawing.Size(13, 13)
        Me.lblspanL1.TabIndex = 127
        Me.lblspanL1.Text = "1"
        '
        'lblSpanL5
        '
        Me.lblSpanL5.AutoSize = True
        Me.lblSpanL5.Location = New System.Drawing.Point(259, 86)
        Me.lblSpanL5.Name = "lblSpanL5"
        Me.lblSpanL5.Size = New System.Drawing.Size(13, 13)
        Me.lblSpanL5.TabIndex = 128
        Me.lblSpanL5.Text = "5"
        '
        'lblSpanL4
        '
        Me.lblSpanL4.AutoSize = True
        Me.lblSpanL4.Location = New System.Drawing.Point(198, 86)
        Me.lblSpanL4.Name = "lblSpanL4"
        Me.lblSpanL4.Size = New System.Drawing.Size(13, 13)
        Me.lblSpanL4.TabIndex = 129
        Me.lblSpanL4.Text = "4"
        '
        'lblSpanL3
        '
        Me.lblSpanL3.AutoSize = True
        Me.lblSpanL3.Location = New System.Drawing.Point(136, 86)
        Me.lblSpanL3.Name = "lblSpanL3"
        Me.lblSpanL3.Size = New System.Drawing.Size(13, 13)
        Me.lblSpanL3.TabIndex = 130
        Me.lblSpanL3.Text = "3"
        '
        'lblSpanL2
        '
        Me.lblSpanL2.AutoSize = True
        Me.lblSpanL2.Location = New System.Drawing.Point(74, 87)
        Me.lblSpanL2.Name = "lblSpanL2"
        Me.lblSpanL2.Size = New System.Drawing.Size(13, 13)
        Me.lblSpanL2.TabIndex = 131
        Me.lblSpanL2.Text = "2"
        '
        'cmdShape_reverse
        '
        Me.cmdShape_reverse.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_reverse.Image = CType(resources.GetObject("cmdShape_reverse.Image"), System.Drawing.Image)
        Me.cmdShape_reverse.Location = New System.Drawing.Point(156, 27)
        Me.cmdShape_reverse.Name = "cmdShape_reverse"
        Me.cmdShape_reverse.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_reverse.TabIndex = 243
        Me.cmdShape_reverse.UseVisualStyleBackColor = True
        '
        'cmdShape_All
        '
        Me.cmdShape_All.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_All.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShape_All.Location = New System.Drawing.Point(6, 27)
        Me.cmdShape_All.Name = "cmdShape_All"
        Me.cmdShape_All.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_All.TabIndex = 242
        Me.cmdShape_All.Text = "All"
        Me.cmdShape_All.UseVisualStyleBackColor = True
        '
        'cmdShape_CHS
        '
        Me.cmdShape_CHS.AutoSize = True
        Me.cmdShape_CHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_CHS.Image = CType(resources.GetObject("cmdShape_CHS.Image"), System.Drawing.Image)
        Me.cmdShape_CHS.Location = New System.Drawing.Point(126, 27)
        Me.cmdShape_CHS.Name = "cmdShape_CHS"
        Me.cmdShape_CHS.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_CHS.TabIndex = 241
        Me.cmdShape_CHS.UseVisualStyleBackColor = True
        '
        'cmdShape_RHS
        '
        Me.cmdShape_RHS.AutoSize = True
        Me.cmdShape_RHS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_RHS.Image = CType(resources.GetObject("cmdShape_RHS.Image"), System.Drawing.Image)
        Me.cmdShape_RHS.Location = New System.Drawing.Point(96, 27)
        Me.cmdShape_RHS.Name = "cmdShape_RHS"
        Me.cmdShape_RHS.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_RHS.TabIndex = 240
        Me.cmdShape_RHS.UseVisualStyleBackColor = True
        '
        'cmdShape_C
        '
        Me.cmdShape_C.AutoSize = True
        Me.cmdShape_C.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_C.Image = CType(resources.GetObject("cmdShape_C.Image"), System.Drawing.Image)
        Me.cmdShape_C.Location = New System.Drawing.Point(66, 27)
        Me.cmdShape_C.Name = "cmdShape_C"
        Me.cmdShape_C.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_C.TabIndex = 239
        Me.cmdShape_C.UseVisualStyleBackColor = True
        '
        'cmdShape_I
        '
        Me.cmdShape_I.AutoSize = True
        Me.cmdShape_I.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdShape_I.Image = CType(resources.GetObject("cmdShape_I.Image"), System.Drawing.Image)
        Me.cmdShape_I.Location = New System.Drawing.Point(36, 27)
        Me.cmdShape_I.Name = "cmdShape_I"
        Me.cmdShape_I.Size = New System.Drawing.Size(30, 22)
        Me.cmdShape_I.TabIndex = 238
        Me.cmdShape_I.UseVisualStyleBackColor = True
        '
        'cboSectionFile
        '
        Me.cboSectionFile.BackColor = System.Drawing.SystemColors.Control
        Me.cboSectionFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSectionFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSectionFile.Location = New System.Drawing.Point(6, 3)
        Me.cboSectionFile.Name = "cboSectionFile"
        Me.cboSectionFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSectionFile.Size = New System.Drawing.Size(182, 21)
        Me.cboSectionFile.TabIndex = 236
        Me.cboSectionFile.Text = "British"
        '
        'cboSections
        '
        Me.cboSections.FormattingEnabled = True
        Me.cboSections.Location = New System.Drawing.Point(5, 68)
        Me.cboSections.Name = "cboSections"
        Me.cboSections.Size = New System.Drawing.Size(182, 21)
        Me.cboSections.TabIndex = 244
        '
        'chkSectionAll
        '
        Me.chkSectionAll.AutoSize = True
        Me.chkSectionAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSectionAll.Checked = True
        Me.chkSectionAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSectionAll.Location = New System.Drawing.Point(219, 50)
        Me.chkSectionAll.Name = "chkSectionAll"
        Me.chkSectionAll.Size = New System.Drawing.Size(37, 17)
        Me.chkSectionAll.TabIndex = 246
        Me.chkSectionAll.Text = "All"
        Me.chkSectionAll.UseVisualStyleBackColor = True
        '
        'chkSection1
        '
        Me.chkSection1.AutoSize = True
        Me.chkSection1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSection1.Location = New System.Drawing.Point(268, 51)
        Me.chkSection1.Name = "chkSection1"
        Me.chkSection1.Size = New System.Drawing.Size(32, 17)
        Me.chkSection1.TabIndex = 247
        Me.chkSection1.Text = "1"
        Me.chkSection1.UseVisualStyleBackColor = True
        '
        'chkSection2
        '
        Me.chkSection2.AutoSize = True
        Me.chkSection2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSection2.Location = New System.Drawing.Point(224, 68)
        Me.chkSection2.Name = "chkSection2"
        Me.chkSection2.Size = New System.Drawing.Size(32, 17)
        Me.chkSection2.TabIndex = 248
        Me.chkSection2.Text = "2"
        Me.chkSection2.UseVisualStyleBackColor = True
        '
        'chkSection3
        '
        Me.chkSection3.AutoSize = True
        Me.chkSection3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSection3.Location = New System.Drawing.Point(268, 68)
        Me.chkSection3.Name = "chkSection3"
        Me.chkSection3.Size = New System.Drawing.Size(32, 17)
        Me.chkSection3.TabIndex = 249
        Me.chkSection3.Text = "3"
        Me.chkSection3.UseVisualStyleBackColor = True
        '
        'chkSection4
        '
        Me.chkSection4.AutoSize = True
        Me.chkSection4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSection4.Location = New System.Drawing.Point(224, 87)
        Me.chkSection4.Name = "chkSection4"
        Me.chkSection4.Size = New System.Drawing.Size(32, 17)
        Me.chkSection4.TabIndex = 250
        Me.chkSection4.Text = "4"
        Me.chkSection4.UseVisualStyleBackColor = True
        '
        'chkSection5
        '
        Me.chkSection5.AutoSize = True
        Me.chkSection5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSection5.Location = New System.Drawing.Point(268, 87)
        Me.chkSection5.Name = "chkSection5"
        Me.chkSection5.Size = New System.Drawing.Size(32, 17)
        Me.chkSection5.TabIndex = 251
        Me.chkSection5.Text = "5"
        Me.chkSection5.UseVisualStyleBackColor = True
        '
        'tabSection
        '
        Me.tabSection.Controls.Add(Me.TabPage6)
        Me.tabSection.Controls.Add(Me.TabPage7)
        Me.tabSection.Location = New System.Drawing.Point(8, 19)
        Me.tabSection.Margin = New System.Windows.Forms.Padding(0)
        Me.tabSection.Name = "tabSection"
        Me.tabSection.SelectedIndex = 0
        Me.tabSection.Size = New System.Drawing.Size(201, 118)
        Me.tabSection.TabIndex = 252
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.cboSectionFile)
        Me.TabPage6.Controls.Add(Me.cmdShape_I)
        Me.TabPage6.Controls.Add(Me.cmdShape_C)
        Me.TabPage6.Controls.Add(Me.cmdShape_RHS)
        Me.TabPage6.Controls.Add(Me.cmdShape_CHS)
        Me.TabPage6.Controls.Add(Me.cmdShape_All)
        Me.TabPage6.Controls.Add(Me.cmdShape_reverse)
        Me.TabPage6.Controls.Add(Me.cboSections)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(193, 92)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Standard sections"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(4, 53)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 13)
        Me.Label17.TabIndex = 245
        Me.Label17.Text = "Select section"
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage7.Controls.Add(Me.txtUserArea)
        Me.TabPage7.Controls.Add(Me.txtUserIbend)
        Me.TabPage7.Controls.Add(Me.lbl2D_Ax)
        Me.TabPage7.Controls.Add(Me.lbl2D_Ibend)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(193, 92)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "User defined"
        '
        'txtUserArea
        '
        Me.txtUserArea.Location = New System.Drawing.Point(106, 44)
        Me.txtUserArea.Name = "txtUserArea"
        Me.txtUserArea.Size = New System.Drawing.Size(84, 20)
        Me.txtUserArea.TabIndex = 3
        '
        'txtUserIbend
        '
        Me.txtUserIbend.Location = New System.Drawing.Point(105, 18)
        Me.txtUserIbend.Name = "txtUserIbend"
        Me.txtUserIbend.Size = New System.Drawing.Size(85, 20)
        Me.txtUserIbend.TabIndex = 2
        '
        'lbl2D_Ax
        '
        Me.lbl2D_Ax.AutoSize = True
        Me.lbl2D_Ax.Location = New System.Drawing.Point(2, 47)
        Me.lbl2D_Ax.Name = "lbl2D_Ax"
        Me.lbl2D_Ax.Size = New System.Drawing.Size(102, 13)
        Me.lbl2D_Ax.TabIndex = 1
        Me.lbl2D_Ax.Text = "Area               (mm2)"
        '
        'lbl2D_Ibend
        '
        Me.lbl2D_Ibend.AutoSize = True
        Me.lbl2D_Ibend.Location = New System.Drawing.Point(2, 21)
        Me.lbl2D_Ibend.Name = "lbl2D_Ibend"
        Me.lbl2D_Ibend.Size = New System.Drawing.Size(103, 13)
        Me.lbl2D_Ibend.TabIndex = 0
        Me.lbl2D_Ibend.Text = "I bending axis (mm4)"
        '
        'cmdApplySections
        '
        Me.cmdApplySections.Location = New System.Drawing.Point(220, 111)
        Me.cmdApplySections.Name = "cmdApplySections"
        Me.cmdApplySections.Size = New System.Drawing.Size(88, 23)
        Me.cmdApplySections.TabIndex = 253
        Me.cmdApplySections.Text = "Apply section"
        Me.cmdApplySections.UseVisualStyleBackColor = True
        '
        'fraSections
        '
        Me.fraSections.Controls.Add(Me.Label3)
        Me.fraSections.Controls.Add(Me.tabSection)
        Me.fraSections.Controls.Add(Me.cmdApplySections)
        Me.fraSections.Controls.Add(Me.chkSectionAll)
        Me.fraSections.Controls.Add(Me.chkSection5)
        Me.fraSections.Controls.Add(Me.chkSection1)
        Me.fraSections.Controls.Add(Me.chkSection4)
        Me.fraSections.Controls.Add(Me.chkSection2)
        Me.fraSections.Controls.Add(Me.chkSection3)
        Me.fraSections.Location = New System.Drawing.Point(8, 111)
        Me.fraSections.Name = "fraSections"
        Me.fraSections.Size = New System.Drawing.Size(318, 143)
        Me.fraSections.TabIndex = 254
        Me.fraSections.TabStop = False
        Me.fraSections.Text = "Beam sections"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(221, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 254
        Me.Label3.Text = "Apply to spans:"
        '
        'picLoading
        '
        Me.picLoading.Location = New System.Drawing.Point(471, 43)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(541, 68)
        Me.picLoading.TabIndex = 255
        Me.picLoading.TabStop = False
        '
        'frame_ec_start
        '
        Me.frame_ec_start.BackColor = System.Drawing.SystemColors.Control
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_3)
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_2)
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_1)
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_0)
        Me.frame_ec_start.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_ec_start.Location = New System.Drawing.Point(389, 28)
        Me.frame_ec_start.Name = "frame_ec_start"
        Me.frame_ec_start.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_start.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_start.Size = New System.Drawing.Size(65, 100)
        Me.frame_ec_start.TabIndex = 256
        Me.frame_ec_start.TabStop = False
        Me.frame_ec_start.Text = "Start"
        '
        'opt_ec_start_3
        '
        Me.opt_ec_start_3.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_start_3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_ec_start_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_start_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_start_3.Location = New System.Drawing.Point(9, 56)
        Me.opt_ec_start_3.Name = "opt_ec_start_3"
        Me.opt_ec_start_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_start_3.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_start_3.TabIndex = 51
        Me.opt_ec_start_3.TabStop = True
        Me.opt_ec_start_3.Text = "Slide"
        Me.opt_ec_start_3.UseVisualStyleBackColor = False
        '
        'opt_ec_start_2
        '
        Me.opt_ec_start_2.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_start_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_ec_start_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_start_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_start_2.Location = New System.Drawing.Point(9, 77)
        Me.opt_ec_start_2.Name = "opt_ec_start_2"
        Me.opt_ec_start_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_start_2.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_start_2.TabIndex = 20
        Me.opt_ec_start_2.TabStop = True
        Me.opt_ec_start_2.Text = "Free"
        Me.opt_ec_start_2.UseVisualStyleBackColor = False
        '
        'opt_ec_start_1
        '
        Me.opt_ec_start_1.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_start_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_ec_start_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_start_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_start_1.Location = New System.Drawing.Point(9, 36)
        Me.opt_ec_start_1.Name = "opt_ec_start_1"
        Me.opt_ec_start_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_start_1.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_start_1.TabIndex = 19
        Me.opt_ec_start_1.TabStop = True
        Me.opt_ec_start_1.Text = "Fix"
        Me.opt_ec_start_1.UseVisualStyleBackColor = False
        '
        'opt_ec_start_0
        '
        Me.opt_ec_start_0.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_start_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_ec_start_0.Checked = True
        Me.opt_ec_start_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_start_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_start_0.Location = New System.Drawing.Point(9, 17)
        Me.opt_ec_start_0.Name = "opt_ec_start_0"
        Me.opt_ec_start_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_start_0.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_start_0.TabIndex = 18
        Me.opt_ec_start_0.TabStop = True
        Me.opt_ec_start_0.Text = "Pin"
        Me.opt_ec_start_0.UseVisualStyleBackColor = False
        '
        'im_ec_st_s
        '
        Me.im_ec_st_s.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_s.Image = CType(resources.GetObject("im_ec_st_s.Image"), System.Drawing.Image)
        Me.im_ec_st_s.Location = New System.Drawing.Point(458, 65)
        Me.im_ec_st_s.Name = "im_ec_st_s"
        Me.im_ec_st_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_st_s.TabIndex = 257
        Me.im_ec_st_s.TabStop = False
        '
        'im_ec_st_f
        '
        Me.im_ec_st_f.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_f.Image = CType(resources.GetObject("im_ec_st_f.Image"), System.Drawing.Image)
        Me.im_ec_st_f.Location = New System.Drawing.Point(458, 65)
        Me.im_ec_st_f.Name = "im_ec_st_f"
        Me.im_ec_st_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_f.TabIndex = 258
        Me.im_ec_st_f.TabStop = False
        '
        'im_ec_st_p
        '
        Me.im_ec_st_p.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_p.Image = CType(resources.GetObject("im_ec_st_p.Image"), System.Drawing.Image)
        Me.im_ec_st_p.Location = New System.Drawing.Point(458, 65)
        Me.im_ec_st_p.Name = "im_ec_st_p"
        Me.im_ec_st_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_p.TabIndex = 259
        Me.im_ec_st_p.TabStop = False
        '
        'frame_ec_end
        '
        Me.frame_ec_end.BackColor = System.Drawing.SystemColors.Control
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_3)
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_2)
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_1)
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_0)
        Me.frame_ec_end.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_ec_end.Location = New System.Drawing.Point(1029, 28)
        Me.frame_ec_end.Name = "frame_ec_end"
        Me.frame_ec_end.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_end.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_end.Size = New System.Drawing.Size(65, 100)
        Me.frame_ec_end.TabIndex = 260
        Me.frame_ec_end.TabStop = False
        Me.frame_ec_end.Text = "End"
        '
        'opt_ec_end_3
        '
        Me.opt_ec_end_3.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_end_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_end_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_end_3.Location = New System.Drawing.Point(8, 56)
        Me.opt_ec_end_3.Name = "opt_ec_end_3"
        Me.opt_ec_end_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_end_3.Size = New System.Drawing.Size(52, 17)
        Me.opt_ec_end_3.TabIndex = 52
        Me.opt_ec_end_3.TabStop = True
        Me.opt_ec_end_3.Text = "Slide"
        Me.opt_ec_end_3.UseVisualStyleBackColor = False
        '
        'opt_ec_end_2
        '
        Me.opt_ec_end_2.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_end_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_end_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_end_2.Location = New System.Drawing.Point(8, 77)
        Me.opt_ec_end_2.Name = "opt_ec_end_2"
        Me.opt_ec_end_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_end_2.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_end_2.TabIndex = 24
        Me.opt_ec_end_2.TabStop = True
        Me.opt_ec_end_2.Text = "Free"
        Me.opt_ec_end_2.UseVisualStyleBackColor = False
        '
        'opt_ec_end_1
        '
        Me.opt_ec_end_1.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_end_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_end_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_end_1.Location = New System.Drawing.Point(8, 36)
        Me.opt_ec_end_1.Name = "opt_ec_end_1"
        Me.opt_ec_end_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_end_1.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_end_1.TabIndex = 23
        Me.opt_ec_end_1.TabStop = True
        Me.opt_ec_end_1.Text = "Fix"
        Me.opt_ec_end_1.UseVisualStyleBackColor = False
        '
        'opt_ec_end_0
        '
        Me.opt_ec_end_0.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_end_0.Checked = True
        Me.opt_ec_end_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.opt_ec_end_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_end_0.Location = New System.Drawing.Point(8, 17)
        Me.opt_ec_end_0.Name = "opt_ec_end_0"
        Me.opt_ec_end_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_end_0.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_end_0.TabIndex = 22
        Me.opt_ec_end_0.TabStop = True
        Me.opt_ec_end_0.Text = "Pin"
        Me.opt_ec_end_0.UseVisualStyleBackColor = False
        '
        'im_ec_end_s
        '
        Me.im_ec_end_s.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_s.Image = CType(resources.GetObject("im_ec_end_s.Image"), System.Drawing.Image)
        Me.im_ec_end_s.Location = New System.Drawing.Point(1013, 65)
        Me.im_ec_end_s.Name = "im_ec_end_s"
        Me.im_ec_end_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_end_s.TabIndex = 263
        Me.im_ec_end_s.TabStop = False
        '
        'im_ec_end_f
        '
        Me.im_ec_end_f.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_f.Image = CType(resources.GetObject("im_ec_end_f.Image"), System.Drawing.Image)
        Me.im_ec_end_f.Location = New System.Drawing.Point(1013, 65)
        Me.im_ec_end_f.Name = "im_ec_end_f"
        Me.im_ec_end_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_f.TabIndex = 264
        Me.im_ec_end_f.TabStop = False
        '
        'im_ec_end_p
        '
        Me.im_ec_end_p.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_p.Image = CType(resources.GetObject("im_ec_end_p.Image"), System.Drawing.Image)
        Me.im_ec_end_p.Location = New System.Drawing.Point(1013, 65)
        Me.im_ec_end_p.Name = "im_ec_end_p"
        Me.im_ec_end_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_p.TabIndex = 265
        Me.im_ec_end_p.TabStop = False
        '
        'cmdRunAnalysis
        '
        Me.cmdRunAnalysis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRunAnalysis.Location = New System.Drawing.Point(471, 507)
        Me.cmdRunAnalysis.Name = "cmdRunAnalysis"
        Me.cmdRunAnalysis.Size = New System.Drawing.Size(129, 67)
        Me.cmdRunAnalysis.TabIndex = 266
        Me.cmdRunAnalysis.Text = "Run analysis"
        Me.cmdRunAnalysis.UseVisualStyleBackColor = True
        '
        'picPlot_SFD
        '
        Me.picPlot_SFD.BackColor = System.Drawing.Color.White
        Me.picPlot_SFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlot_SFD.Location = New System.Drawing.Point(471, 167)
        Me.picPlot_SFD.Name = "picPlot_SFD"
        Me.picPlot_SFD.Size = New System.Drawing.Size(541, 107)
        Me.picPlot_SFD.TabIndex = 267
        Me.picPlot_SFD.TabStop = False
        '
        'picPlot_BMD
        '
        Me.picPlot_BMD.BackColor = System.Drawing.Color.White
        Me.picPlot_BMD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlot_BMD.Location = New System.Drawing.Point(471, 331)
        Me.picPlot_BMD.Name = "picPlot_BMD"
        Me.picPlot_BMD.Size = New System.Drawing.Size(541, 107)
        Me.picPlot_BMD.TabIndex = 268
        Me.picPlot_BMD.TabStop = False
        '
        'cmdDeleteSpanLoad
        '
        Me.cmdDeleteSpanLoad.Location = New System.Drawing.Point(10, 287)
        Me.cmdDeleteSpanLoad.Name = "cmdDeleteSpanLoad"
        Me.cmdDeleteSpanLoad.Size = New System.Drawing.Size(137, 23)
        Me.cmdDeleteSpanLoad.TabIndex = 269
        Me.cmdDeleteSpanLoad.Text = "Delete selected loads"
        Me.cmdDeleteSpanLoad.UseVisualStyleBackColor = True
        '
        'cmdDeleteAllSpanLoads
        '
        Me.cmdDeleteAllSpanLoads.Location = New System.Drawing.Point(180, 287)
        Me.cmdDeleteAllSpanLoads.Name = "cmdDeleteAllSpanLoads"
        Me.cmdDeleteAllSpanLoads.Size = New System.Drawing.Size(137, 23)
        Me.cmdDeleteAllSpanLoads.TabIndex = 270
        Me.cmdDeleteAllSpanLoads.Text = "Delete all loads on span"
        Me.cmdDeleteAllSpanLoads.UseVisualStyleBackColor = True
        '
        'lblMaxShear
        '
        Me.lblMaxShear.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxShear.Location = New System.Drawing.Point(350, 190)
        Me.lblMaxShear.Name = "lblMaxShear"
        Me.lblMaxShear.Size = New System.Drawing.Size(105, 13)
        Me.lblMaxShear.TabIndex = 271
        '
        'lblMaxM1
        '
        Me.lblMaxM1.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxM1.Location = New System.Drawing.Point(350, 348)
        Me.lblMaxM1.Name = "lblMaxM1"
        Me.lblMaxM1.Size = New System.Drawing.Size(94, 13)
        Me.lblMaxM1.TabIndex = 272
        '
        'lblMaxM2
        '
        Me.lblMaxM2.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxM2.Location = New System.Drawing.Point(350, 366)
        Me.lblMaxM2.Name = "lblMaxM2"
        Me.lblMaxM2.Size = New System.Drawing.Size(94, 13)
        Me.lblMaxM2.TabIndex = 273
        '
        'lblSFD
        '
        Me.lblSFD.Location = New System.Drawing.Point(347, 155)
        Me.lblSFD.Name = "lblSFD"
        Me.lblSFD.Size = New System.Drawing.Size(110, 16)
        Me.lblSFD.TabIndex = 274
        Me.lblSFD.Text = "Shear force (kN)"
        '
        'lblBMD
        '
        Me.lblBMD.AutoSize = True
        Me.lblBMD.Location = New System.Drawing.Point(350, 315)
        Me.lblBMD.Name = "lblBMD"
        Me.lblBMD.Size = New System.Drawing.Size(122, 13)
        Me.lblBMD.TabIndex = 275
        Me.lblBMD.Text = "Bending moments (kNm)"
        '
        'hscCursor
        '
        Me.hscCursor.Location = New System.Drawing.Point(458, 479)
        Me.hscCursor.Name = "hscCursor"
        Me.hscCursor.Size = New System.Drawing.Size(565, 19)
        Me.hscCursor.TabIndex = 276
        '
        'picCursor
        '
        Me.picCursor.BackColor = System.Drawing.Color.White
        Me.picCursor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCursor.Location = New System.Drawing.Point(471, 458)
        Me.picCursor.Name = "picCursor"
        Me.picCursor.Size = New System.Drawing.Size(540, 21)
        Me.picCursor.TabIndex = 277
        Me.picCursor.TabStop = False
        '
        'lblBeam
        '
        Me.lblBeam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBeam.Location = New System.Drawing.Point(471, 76)
        Me.lblBeam.Name = "lblBeam"
        Me.lblBeam.Size = New System.Drawing.Size(541, 2)
        Me.lblBeam.TabIndex = 278
        '
        'lblMomentValue
        '
        Me.lblMomentValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblMomentValue.Location = New System.Drawing.Point(350, 401)
        Me.lblMomentValue.Name = "lblMomentValue"
        Me.lblMomentValue.Size = New System.Drawing.Size(95, 14)
        Me.lblMomentValue.TabIndex = 279
        '
        'lblShearValue
        '
        Me.lblShearValue.BackColor = System.Drawing.SystemColors.Control
        Me.lblShearValue.Location = New System.Drawing.Point(350, 227)
        Me.lblShearValue.Name = "lblShearValue"
        Me.lblShearValue.Size = New System.Drawing.Size(90, 16)
        Me.lblShearValue.TabIndex = 280
        '
        'lblDeflectionMax
        '
        Me.lblDeflectionMax.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeflectionMax.Location = New System.Drawing.Point(350, 481)
        Me.lblDeflectionMax.Name = "lblDeflectionMax"
        Me.lblDeflectionMax.Size = New System.Drawing.Size(90, 12)
        Me.lblDeflectionMax.TabIndex = 281
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(347, 211)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 282
        Me.Label9.Text = "Shear (cursor)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(347, 386)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 13)
        Me.Label10.TabIndex = 283
        Me.Label10.Text = "Moment (cursor)"
        '
        'lblDefn
        '
        Me.lblDefn.AutoSize = True
        Me.lblDefn.Location = New System.Drawing.Point(350, 451)
        Me.lblDefn.Name = "lblDefn"
        Me.lblDefn.Size = New System.Drawing.Size(80, 13)
        Me.lblDefn.TabIndex = 284
        Me.lblDefn.Text = "Deflection (mm)"
        '
        'lblDistance
        '
        Me.lblDistance.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblDistance.Location = New System.Drawing.Point(350, 550)
        Me.lblDistance.Name = "lblDistance"
        Me.lblDistance.Size = New System.Drawing.Size(115, 20)
        Me.lblDistance.TabIndex = 285
        Me.lblDistance.Text = "0"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(350, 176)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 12)
        Me.Label12.TabIndex = 286
        Me.Label12.Text = "Maximum"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(350, 334)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 287
        Me.Label13.Text = "Maxima"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(350, 468)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 288
        Me.Label14.Text = "Maximum"
        '
        'lblDeflection
        '
        Me.lblDeflection.BackColor = System.Drawing.SystemColors.Control
        Me.lblDeflection.Location = New System.Drawing.Point(350, 514)
        Me.lblDeflection.Name = "lblDeflection"
        Me.lblDeflection.Size = New System.Drawing.Size(92, 12)
        Me.lblDeflection.TabIndex = 289
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(352, 553)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(0, 13)
        Me.Label16.TabIndex = 290
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(350, 499)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 13)
        Me.Label15.TabIndex = 291
        Me.Label15.Text = "At cursor"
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
        'cmdUseShearValue
        '
        Me.cmdUseShearValue.Location = New System.Drawing.Point(350, 248)
        Me.cmdUseShearValue.Name = "cmdUseShearValue"
        Me.cmdUseShearValue.Size = New System.Drawing.Size(100, 23)
        Me.cmdUseShearValue.TabIndex = 292
        Me.cmdUseShearValue.Text = "Use value"
        Me.cmdUseShearValue.UseVisualStyleBackColor = True
        '
        'cmdUseMomentValue
        '
        Me.cmdUseMomentValue.Location = New System.Drawing.Point(350, 417)
        Me.cmdUseMomentValue.Name = "cmdUseMomentValue"
        Me.cmdUseMomentValue.Size = New System.Drawing.Size(100, 23)
        Me.cmdUseMomentValue.TabIndex = 293
        Me.cmdUseMomentValue.Text = "Use value"
        Me.cmdUseMomentValue.UseVisualStyleBackColor = True
        '
        'lblDeflectionDefn
        '
        Me.lblDeflectionDefn.Location = New System.Drawing.Point(1026, 394)
        Me.lblDeflectionDefn.Name = "lblDeflectionDefn"
        Me.lblDeflectionDefn.Size = New System.Drawing.Size(60, 32)
        Me.lblDeflectionDefn.TabIndex = 294
        Me.lblDeflectionDefn.Text = "Deflected shape"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Units"
        '
        'optUnitsSI
        '
        Me.optUnitsSI.AutoSize = True
        Me.optUnitsSI.Location = New System.Drawing.Point(46, 8)
        Me.optUnitsSI.Name = "optUnitsSI"
        Me.optUnitsSI.Size = New System.Drawing.Size(94, 17)
        Me.optUnitsSI.TabIndex = 1
        Me.optUnitsSI.TabStop = True
        Me.optUnitsSI.Text = "SI (kN, m, mm)"
        Me.optUnitsSI.UseVisualStyleBackColor = True
        '
        'optUnitsUS
        '
        Me.optUnitsUS.AutoSize = True
        Me.optUnitsUS.Location = New System.Drawing.Point(46, 28)
        Me.optUnitsUS.Name = "optUnitsUS"
        Me.optUnitsUS.Size = New System.Drawing.Size(87, 17)
        Me.optUnitsUS.TabIndex = 2
        Me.optUnitsUS.TabStop = True
        Me.optUnitsUS.Text = "US (kip, feet)"
        Me.optUnitsUS.UseVisualStyleBackColor = True
        '
        'fraUnits
        '
        Me.fraUnits.Controls.Add(Me.Label6)
        Me.fraUnits.Controls.Add(Me.optUnitsUS)
        Me.fraUnits.Controls.Add(Me.optUnitsSI)
        Me.fraUnits.Location = New System.Drawing.Point(177, 28)
        Me.fraUnits.Name = "fraUnits"
        Me.fraUnits.Size = New System.Drawing.Size(149, 51)
        Me.fraUnits.TabIndex = 296
        Me.fraUnits.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyPlotToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 26)
        '
        'CopyPlotToolStripMenuItem
        '
        Me.CopyPlotToolStripMenuItem.Name = "CopyPlotToolStripMenuItem"
        Me.CopyPlotToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.CopyPlotToolStripMenuItem.Text = "Copy plot"
        '
        'lblDelta0
        '
        Me.lblDelta0.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelta0.Location = New System.Drawing.Point(625, 541)
        Me.lblDelta0.Name = "lblDelta0"
        Me.lblDelta0.Size = New System.Drawing.Size(148, 13)
        Me.lblDelta0.TabIndex = 297
        Me.lblDelta0.Text = "Span / maximum deflection"
        '
        'lblDelta1
        '
        Me.lblDelta1.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelta1.Location = New System.Drawing.Point(626, 557)
        Me.lblDelta1.Name = "lblDelta1"
        Me.lblDelta1.Size = New System.Drawing.Size(78, 16)
        Me.lblDelta1.TabIndex = 298
        Me.lblDelta1.Text = "Span1 = 0"
        '
        'lblDelta2
        '
        Me.lblDelta2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelta2.Location = New System.Drawing.Point(720, 557)
        Me.lblDelta2.Name = "lblDelta2"
        Me.lblDelta2.Size = New System.Drawing.Size(78, 16)
        Me.lblDelta2.TabIndex = 299
        Me.lblDelta2.Text = "Span2 = 0"
        '
        'lblDelta3
        '
        Me.lblDelta3.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelta3.Location = New System.Drawing.Point(810, 557)
        Me.lblDelta3.Name = "lblDelta3"
        Me.lblDelta3.Size = New System.Drawing.Size(78, 16)
        Me.lblDelta3.TabIndex = 300
        Me.lblDelta3.Text = "Span3 = 0"
        '
        'lblDelta4
        '
        Me.lblDelta4.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelta4.Location = New System.Drawing.Point(899, 557)
        Me.lblDelta4.Name = "lblDelta4"
        Me.lblDelta4.Size = New System.Drawing.Size(78, 16)
        Me.lblDelta4.TabIndex = 301
        Me.lblDelta4.Text = "Span 4 = 0"
        '
        'lblDelta5
        '
        Me.lblDelta5.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelta5.Location = New System.Drawing.Point(988, 557)
        Me.lblDelta5.Name = "lblDelta5"
        Me.lblDelta5.Size = New System.Drawing.Size(78, 16)
        Me.lblDelta5.TabIndex = 302
        Me.lblDelta5.Text = "Span 5 = 0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tabSpanLoads)
        Me.GroupBox1.Controls.Add(Me.picUDL)
        Me.GroupBox1.Controls.Add(Me.frame_load)
        Me.GroupBox1.Controls.Add(Me.picPoint)
        Me.GroupBox1.Controls.Add(Me.picTrap)
        Me.GroupBox1.Controls.Add(Me.picMoment)
        Me.GroupBox1.Controls.Add(Me.cmdDeleteSpanLoad)
        Me.GroupBox1.Controls.Add(Me.cmdDeleteAllSpanLoads)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 260)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 314)
        Me.GroupBox1.TabIndex = 303
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Span loads - select span tab before adding loads"
        '
        'lblDefln5
        '
        Me.lblDefln5.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefln5.Location = New System.Drawing.Point(988, 520)
        Me.lblDefln5.Name = "lblDefln5"
        Me.lblDefln5.Size = New System.Drawing.Size(82, 16)
        Me.lblDefln5.TabIndex = 309
        Me.lblDefln5.Text = "Span 5 = 0"
        '
        'lblDefln4
        '
        Me.lblDefln4.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefln4.Location = New System.Drawing.Point(899, 520)
        Me.lblDefln4.Name = "lblDefln4"
        Me.lblDefln4.Size = New System.Drawing.Size(82, 16)
        Me.lblDefln4.TabIndex = 308
        Me.lblDefln4.Text = "Span 4 = 0"
        '
        'lblDefln3
        '
        Me.lblDefln3.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefln3.Location = New System.Drawing.Point(810, 520)
        Me.lblDefln3.Name = "lblDefln3"
        Me.lblDefln3.Size = New System.Drawing.Size(82, 16)
        Me.lblDefln3.TabIndex = 307
        Me.lblDefln3.Text = "Span3 = 0"
        '
        'lblDefln2
        '
        Me.lblDefln2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefln2.Location = New System.Drawing.Point(720, 520)
        Me.lblDefln2.Name = "lblDefln2"
        Me.lblDefln2.Size = New System.Drawing.Size(82, 16)
        Me.lblDefln2.TabIndex = 306
        Me.lblDefln2.Text = "Span2 = 0"
        '
        'lblDefln1
        '
        Me.lblDefln1.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefln1.Location = New System.Drawing.Point(626, 520)
        Me.lblDefln1.Name = "lblDefln1"
        Me.lblDefln1.Size = New System.Drawing.Size(82, 16)
        Me.lblDefln1.TabIndex = 305
        Me.lblDefln1.Text = "Span1 = 0"
        '
        'lblDefln0
        '
        Me.lblDefln0.BackColor = System.Drawing.SystemColors.Control
        Me.lblDefln0.Location = New System.Drawing.Point(625, 502)
        Me.lblDefln0.Name = "lblDefln0"
        Me.lblDefln0.Size = New System.Drawing.Size(173, 13)
        Me.lblDefln0.TabIndex = 304
        Me.lblDefln0.Text = "Maximum span deflection"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(350, 536)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 310
        Me.Label2.Text = "Cursor position"
        '
        'frmSpanAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1111, 586)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDefln5)
        Me.Controls.Add(Me.lblDefln4)
        Me.Controls.Add(Me.lblDefln3)
        Me.Controls.Add(Me.lblDefln2)
        Me.Controls.Add(Me.lblDefln1)
        Me.Controls.Add(Me.lblDefln0)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblDelta5)
        Me.Controls.Add(Me.lblDelta4)
        Me.Controls.Add(Me.lblDelta3)
        Me.Controls.Add(Me.lblDelta2)
        Me.Controls.Add(Me.lblDelta1)
        Me.Controls.Add(Me.lblDelta0)
        Me.Controls.Add(Me.fraUnits)
        Me.Controls.Add(Me.lblDeflectionDefn)
        Me.Controls.Add(Me.cmdUseMomentValue)
        Me.Controls.Add(Me.cmdUseShearValue)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblDeflection)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblDistance)
        Me.Controls.Add(Me.lblDefn)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblDeflectionMax)
        Me.Controls.Add(Me.lblShearValue)
        Me.Controls.Add(Me.lblMomentValue)
        Me.Controls.Add(Me.lblBeam)
        Me.Controls.Add(Me.picCursor)
        Me.Controls.Add(Me.hscCursor)
        Me.Controls.Add(Me.lblBMD)
        Me.Controls.Add(Me.lblSFD)
        Me.Controls.Add(Me.lblMaxM2)
        Me.Controls.Add(Me.lblMaxM1)
        Me.Controls.Add(Me.lblMaxShear)
        Me.Controls.Add(Me.picPlot_BMD)
        Me.Controls.Add(Me.picPlot_SFD)
        Me.Controls.Add(Me.cmdRunAnalysis)
        Me.Controls.Add(Me.frame_ec_end)
        Me.Controls.Add(Me.im_ec_end_s)
        Me.Controls.Add(Me.im_ec_end_f)
        Me.Controls.Add(Me.im_ec_end_p)
        Me.Controls.Add(Me.frame_ec_start)
        Me.Controls.Add(Me.im_ec_st_s)
        Me.Controls.Add(Me.im_ec_st_f)
        Me.Controls.Add(Me.im_ec_st_p)
        Me.Controls.Add(Me.picLoading)
        Me.Controls.Add(Me.fraSections)
        Me.Controls.Add(Me.txtSpanL5)
        Me.Controls.Add(Me.txtSpanL4)
        Me.Controls.Add(Me.txtSpanL3)
        Me.Controls.Add(Me.txtSpanL2)
        Me.Controls.Add(Me.lblSpanL2)
        Me.Controls.Add(Me.lblSpanL3)
        Me.Controls.Add(Me.lblSpanL4)
        Me.Controls.Add(Me.lblSpanL5)
        Me.Controls.Add(Me.txtSpanL1)
        Me.Controls.Add(Me.lblspanL1)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.lblSpanLengths)
        Me.Controls.Add(Me.cboSpans)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmSpanAnalysis"
        Me.Text = "Continuous beam analysis"
        CType(Me.picUDL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMoment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTrap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_load.ResumeLayout(False)
        Me.frame_load.PerformLayout()
        Me.tabSpanLoads.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvSpan1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvSpan2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.dgvSpan3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.dgvSpan4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.dgvSpan5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.tabSection.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.fraSections.ResumeLayout(False)
        Me.fraSections.PerformLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_ec_start.ResumeLayout(False)
        CType(Me.im_ec_st_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_f, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_p, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_ec_end.ResumeLayout(False)
        CType(Me.im_ec_end_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_end_f, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_end_p, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlot_SFD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlot_BMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCursor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraUnits.ResumeLayout(False)
        Me.fraUnits.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
