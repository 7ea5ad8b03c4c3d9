Partial Class frmBeamAnalysisUnits
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBeamAnalysisUnits))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDeleteLoadCase = New System.Windows.Forms.Button()
        Me.cmdRefreshSection = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFilesM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFullReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFullPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFullPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSummaryReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSummaryPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSummaryPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMplotM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMplot_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBMplot_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBeamIntegrals = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrinter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.chkSelfWeight = New System.Windows.Forms.CheckBox()
        Me.cmd_moment_x = New System.Windows.Forms.Button()
        Me.cmd_shear = New System.Windows.Forms.Button()
        Me.pic_cursor = New System.Windows.Forms.PictureBox()
        Me.cmd_clear_loads = New System.Windows.Forms.Button()
        Me.cmd_add_load = New System.Windows.Forms.Button()
        Me.pic_BMD = New System.Windows.Forms.PictureBox()
        Me.hsc_cursor = New System.Windows.Forms.HScrollBar()
        Me.pic_SFD = New System.Windows.Forms.PictureBox()
        Me.pic_comb = New System.Windows.Forms.PictureBox()
        Me.frame_ec_end = New System.Windows.Forms.GroupBox()
        Me.opt_ec_end_3 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_end_2 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_end_1 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_end_0 = New System.Windows.Forms.RadioButton()
        Me.frame_ec_start = New System.Windows.Forms.GroupBox()
        Me.opt_ec_start_3 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_start_2 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_start_1 = New System.Windows.Forms.RadioButton()
        Me.opt_ec_start_0 = New System.Windows.Forms.RadioButton()
        Me.txt_span = New System.Windows.Forms.TextBox()
        Me.frame_load = New System.Windows.Forms.GroupBox()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_section = New System.Windows.Forms.Label()
        Me.lbl_period = New System.Windows.Forms.Label()
        Me.im_ec_end_s = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_s = New System.Windows.Forms.PictureBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lbl_rotation = New System.Windows.Forms.Label()
        Me.lbl_gen_8 = New System.Windows.Forms.Label()
        Me.lbl_deflection = New System.Windows.Forms.Label()
        Me.lbl_gen_7 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_max_moment = New System.Windows.Forms.Label()
        Me.lbl_max_shear = New System.Windows.Forms.Label()
        Me.lbl_gen_10 = New System.Windows.Forms.Label()
        Me.lbl_dist = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_moment = New System.Windows.Forms.Label()
        Me.lbl_shear = New System.Windows.Forms.Label()
        Me.lbl_gen_6 = New System.Windows.Forms.Label()
        Me.lbl_gen_5 = New System.Windows.Forms.Label()
        Me.img_moment = New System.Windows.Forms.PictureBox()
        Me.lbl_load_icons = New System.Windows.Forms.Label()
        Me.lbl_error = New System.Windows.Forms.Label()
        Me.img_trap_load = New System.Windows.Forms.PictureBox()
        Me.img_UDL = New System.Windows.Forms.PictureBox()
        Me.img_point_load = New System.Windows.Forms.PictureBox()
        Me.im_ec_end_f = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_f = New System.Windows.Forms.PictureBox()
        Me.im_ec_end_p = New System.Windows.Forms.PictureBox()
        Me.im_ec_st_p = New System.Windows.Forms.PictureBox()
        Me.lbl_gen_3 = New System.Windows.Forms.Label()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optBendingMinor = New System.Windows.Forms.RadioButton()
        Me.optBendingMajor = New System.Windows.Forms.RadioButton()
        Me.cmd_moment_y = New System.Windows.Forms.Button()
        Me.grdloading = New System.Windows.Forms.DataGridView()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.MainMenu1.SuspendLayout()
        CType(Me.pic_cursor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_BMD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_SFD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_comb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_ec_end.SuspendLayout()
        Me.frame_ec_start.SuspendLayout()
        Me.frame_load.SuspendLayout()
        CType(Me.im_ec_end_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_moment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_trap_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_UDL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_point_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_end_f, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_f, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_end_p, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.im_ec_st_p, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdloading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDeleteLoadCase
        '
        Me.cmdDeleteLoadCase.Location = New System.Drawing.Point(8, 487)
        Me.cmdDeleteLoadCase.Name = "cmdDeleteLoadCase"
        Me.cmdDeleteLoadCase.Size = New System.Drawing.Size(170, 23)
        Me.cmdDeleteLoadCase.TabIndex = 81
        Me.cmdDeleteLoadCase.Text = "Delete selected Load"
        Me.ToolTip1.SetToolTip(Me.cmdDeleteLoadCase, "Click load row selector in load table")
        Me.cmdDeleteLoadCase.UseVisualStyleBackColor = True
        '
        'cmdRefreshSection
        '
        Me.cmdRefreshSection.Location = New System.Drawing.Point(199, 31)
        Me.cmdRefreshSection.Name = "cmdRefreshSection"
        Me.cmdRefreshSection.Size = New System.Drawing.Size(20, 19)
        Me.cmdRefreshSection.TabIndex = 86
        Me.ToolTip1.SetToolTip(Me.cmdRefreshSection, " Refresh section to be the current code check screen section ")
        Me.cmdRefreshSection.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuBMplotM, Me.mnuCalculator, Me.mnuBeamIntegrals, Me.mnuPrinter, Me.mnu_exit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(734, 24)
        Me.MainMenu1.TabIndex = 79
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.ToolStripMenuItem1, Me.mnuFileExit, Me.ToolStripMenuItem2, Me.mnuRecentFilesM})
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
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(143, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'mnuRecentFilesM
        '
        Me.mnuRecentFilesM.Name = "mnuRecentFilesM"
        Me.mnuRecentFilesM.Size = New System.Drawing.Size(143, 22)
        Me.mnuRecentFilesM.Text = "Recent files..."
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFullReport, Me.mnuSummaryReport})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(89, 20)
        Me.mnuPrintM.Text = "&Print output  "
        '
        'mnuFullReport
        '
        Me.mnuFullReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFullPrint, Me.mnuFullPrintPreview})
        Me.mnuFullReport.Name = "mnuFullReport"
        Me.mnuFullReport.Size = New System.Drawing.Size(160, 22)
        Me.mnuFullReport.Text = "Full report"
        '
        'mnuFullPrint
        '
        Me.mnuFullPrint.Image = CType(resources.GetObject("mnuFullPrint.Image"), System.Drawing.Image)
        Me.mnuFullPrint.Name = "mnuFullPrint"
        Me.mnuFullPrint.Size = New System.Drawing.Size(143, 22)
        Me.mnuFullPrint.Text = "Print"
        '
        'mnuFullPrintPreview
        '
        Me.mnuFullPrintPreview.Image = CType(resources.GetObject("mnuFullPrintPreview.Image"), System.Drawing.Image)
        Me.mnuFullPrintPreview.Name = "mnuFullPrintPreview"
        Me.mnuFullPrintPreview.Size = New System.Drawing.Size(143, 22)
        Me.mnuFullPrintPreview.Text = "Print preview"
        '
        'mnuSummaryReport
        '
        Me.mnuSummaryReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSummaryPrint, Me.mnuSummaryPrintPreview})
        Me.mnuSummaryReport.Name = "mnuSummaryReport"
        Me.mnuSummaryReport.Size = New System.Drawing.Size(160, 22)
        Me.mnuSummaryReport.Text = "Summary report"
        '
        'mnuSummaryPrint
        '
        Me.mnuSummaryPrint.Image = CType(resources.GetObject("mnuSummaryPrint.Image"), System.Drawing.Image)
        Me.mnuSummaryPrint.Name = "mnuSummaryPrint"
        Me.mnuSummaryPrint.Size = New System.Drawing.Size(143, 22)
        Me.mnuSummaryPrint.Text = "Print"
        '
        'mnuSummaryPrintPreview
        '
        Me.mnuSummaryPrintPreview.Image = CType(resources.GetObject("mnuSummaryPrintPreview.Image"), System.Drawing.Image)
        Me.mnuSummaryPrintPreview.Name = "mnuSummaryPrintPreview"
        Me.mnuSummaryPrintPreview.Size = New System.Drawing.Size(143, 22)
        Me.mnuSummaryPrintPreview.Text = "Print preview"
        '
        'mnuBMplotM
        '
        Me.mnuBMplotM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBMplot_0, Me.mnuBMplot_1})
        Me.mnuBMplotM.Name = "mnuBMplotM"
        Me.mnuBMplotM.Size = New System.Drawing.Size(110, 20)
        Me.mnuBMplotM.Text = "Moment plotting"
        '
        'mnuBMplot_0
        '
        Me.mnuBMplot_0.Checked = True
        Me.mnuBMplot_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuBMplot_0.Name = "mnuBMplot_0"
        Me.mnuBMplot_0.Size = New System.Drawing.Size(245, 22)
        Me.mnuBMplot_0.Text = "on tension side of member"
        '
        'mnuBMplot_1
        '
        Me.mnuBMplot_1.Name = "mnuBMplot_1"
        Me.mnuBMplot_1.Size = New System.Drawing.Size(245, 22)
        Me.mnuBMplot_1.Text = "on compression side of member"
        '
        'mnuCalculator
        '
        Me.mnuCalculator.Name = "mnuCalculator"
        Me.mnuCalculator.Size = New System.Drawing.Size(73, 20)
        Me.mnuCalculator.Text = "Calculator"
        '
        'mnuBeamIntegrals
        '
        Me.mnuBeamIntegrals.Name = "mnuBeamIntegrals"
        Me.mnuBeamIntegrals.Size = New System.Drawing.Size(97, 20)
        Me.mnuBeamIntegrals.Text = "Beam integrals"
        Me.mnuBeamIntegrals.Visible = False
        '
        'mnuPrinter
        '
        Me.mnuPrinter.Enabled = False
        Me.mnuPrinter.Name = "mnuPrinter"
        Me.mnuPrinter.Size = New System.Drawing.Size(54, 20)
        Me.mnuPrinter.Text = "Printer"
        Me.mnuPrinter.Visible = False
        '
        'mnu_exit
        '
        Me.mnu_exit.Name = "mnu_exit"
        Me.mnu_exit.Size = New System.Drawing.Size(38, 20)
        Me.mnu_exit.Text = "&Exit"
        '
        'chkSelfWeight
        '
        Me.chkSelfWeight.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelfWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelfWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelfWeight.Location = New System.Drawing.Point(12, 306)
        Me.chkSelfWeight.Name = "chkSelfWeight"
        Me.chkSelfWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelfWeight.Size = New System.Drawing.Size(160, 18)
        Me.chkSelfWeight.TabIndex = 67
        Me.chkSelfWeight.Text = "Include beam self weight"
        Me.chkSelfWeight.UseVisualStyleBackColor = False
        '
        'cmd_moment_x
        '
        Me.cmd_moment_x.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_moment_x.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_moment_x.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_moment_x.Location = New System.Drawing.Point(276, 277)
        Me.cmd_moment_x.Name = "cmd_moment_x"
        Me.cmd_moment_x.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_moment_x.Size = New System.Drawing.Size(64, 23)
        Me.cmd_moment_x.TabIndex = 66
        Me.cmd_moment_x.Text = "M.major"
        Me.cmd_moment_x.UseVisualStyleBackColor = True
        '
        'cmd_shear
        '
        Me.cmd_shear.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_shear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_shear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_shear.Location = New System.Drawing.Point(276, 173)
        Me.cmd_shear.Name = "cmd_shear"
        Me.cmd_shear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_shear.Size = New System.Drawing.Size(64, 23)
        Me.cmd_shear.TabIndex = 65
        Me.cmd_shear.Text = "Use value"
        Me.cmd_shear.UseVisualStyleBackColor = True
        '
        'pic_cursor
        '
        Me.pic_cursor.BackColor = System.Drawing.SystemColors.Control
        Me.pic_cursor.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_cursor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_cursor.Location = New System.Drawing.Point(366, 320)
        Me.pic_cursor.Name = "pic_cursor"
        Me.pic_cursor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_cursor.Size = New System.Drawing.Size(244, 17)
        Me.pic_cursor.TabIndex = 37
        Me.pic_cursor.TabStop = False
        '
        'cmd_clear_loads
        '
        Me.cmd_clear_loads.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_clear_loads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_clear_loads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_clear_loads.Location = New System.Drawing.Point(105, 456)
        Me.cmd_clear_loads.Name = "cmd_clear_loads"
        Me.cmd_clear_loads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_clear_loads.Size = New System.Drawing.Size(73, 23)
        Me.cmd_clear_loads.TabIndex = 6
        Me.cmd_clear_loads.Text = "Clear loads"
        Me.cmd_clear_loads.UseVisualStyleBackColor = True
        '
        'cmd_add_load
        '
        Me.cmd_add_load.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_add_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_add_load.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_add_load.Location = New System.Drawing.Point(8, 456)
        Me.cmd_add_load.Name = "cmd_add_load"
        Me.cmd_add_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_add_load.Size = New System.Drawing.Size(73, 23)
        Me.cmd_add_load.TabIndex = 5
        Me.cmd_add_load.Text = "Add load"
        Me.cmd_add_load.UseVisualStyleBackColor = True
        '
        'pic_BMD
        '
        Me.pic_BMD.BackColor = System.Drawing.SystemColors.Window
        Me.pic_BMD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_BMD.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_BMD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_BMD.Location = New System.Drawing.Point(366, 227)
        Me.pic_BMD.Name = "pic_BMD"
        Me.pic_BMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_BMD.Size = New System.Drawing.Size(244, 91)
        Me.pic_BMD.TabIndex = 28
        Me.pic_BMD.TabStop = False
        '
        'hsc_cursor
        '
        Me.hsc_cursor.Cursor = System.Windows.Forms.Cursors.Default
        Me.hsc_cursor.LargeChange = 1
        Me.hsc_cursor.Location = New System.Drawing.Point(349, 338)
        Me.hsc_cursor.Name = "hsc_cursor"
        Me.hsc_cursor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.hsc_cursor.Size = New System.Drawing.Size(279, 17)
        Me.hsc_cursor.TabIndex = 27
        Me.hsc_cursor.TabStop = True
        '
        'pic_SFD
        '
        Me.pic_SFD.BackColor = System.Drawing.SystemColors.Window
        Me.pic_SFD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_SFD.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_SFD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_SFD.Location = New System.Drawing.Point(366, 115)
        Me.pic_SFD.Name = "pic_SFD"
        Me.pic_SFD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_SFD.Size = New System.Drawing.Size(244, 88)
        Me.pic_SFD.TabIndex = 26
        Me.pic_SFD.TabStop = False
        '
        'pic_comb
        '
        Me.pic_comb.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.pic_comb.Cursor = System.Windows.Forms.Cursors.Default
        Me.pic_comb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_comb.Location = New System.Drawing.Point(366, 59)
        Me.pic_comb.Name = "pic_comb"
        Me.pic_comb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_comb.Size = New System.Drawing.Size(244, 49)
        Me.pic_comb.TabIndex = 25
        Me.pic_comb.TabStop = False
        '
        'frame_ec_end
        '
        Me.frame_ec_end.BackColor = System.Drawing.SystemColors.Control
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_3)
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_2)
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_1)
        Me.frame_ec_end.Controls.Add(Me.opt_ec_end_0)
        Me.frame_ec_end.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_ec_end.Location = New System.Drawing.Point(624, 27)
        Me.frame_ec_end.Name = "frame_ec_end"
        Me.frame_ec_end.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_end.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_end.Size = New System.Drawing.Size(71, 100)
        Me.frame_ec_end.TabIndex = 21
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
        'frame_ec_start
        '
        Me.frame_ec_start.BackColor = System.Drawing.SystemColors.Control
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_3)
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_2)
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_1)
        Me.frame_ec_start.Controls.Add(Me.opt_ec_start_0)
        Me.frame_ec_start.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_ec_start.Location = New System.Drawing.Point(280, 27)
        Me.frame_ec_start.Name = "frame_ec_start"
        Me.frame_ec_start.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_start.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_start.Size = New System.Drawing.Size(71, 100)
        Me.frame_ec_start.TabIndex = 17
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
        Me.opt_ec_start_2.Location = New System.Drawing.Point(8, 77)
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
        Me.opt_ec_start_1.Location = New System.Drawing.Point(8, 36)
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
        Me.opt_ec_start_0.Location = New System.Drawing.Point(8, 17)
        Me.opt_ec_start_0.Name = "opt_ec_start_0"
        Me.opt_ec_start_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opt_ec_start_0.Size = New System.Drawing.Size(49, 17)
        Me.opt_ec_start_0.TabIndex = 18
        Me.opt_ec_start_0.TabStop = True
        Me.opt_ec_start_0.Text = "Pin"
        Me.opt_ec_start_0.UseVisualStyleBackColor = False
        '
        'txt_span
        '
        Me.txt_span.AcceptsReturn = True
        Me.txt_span.BackColor = System.Drawing.SystemColors.Window
        Me.txt_span.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_span.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_span.Location = New System.Drawing.Point(117, 59)
        Me.txt_span.MaxLength = 0
        Me.txt_span.Name = "txt_span"
        Me.txt_span.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_span.Size = New System.Drawing.Size(61, 20)
        Me.txt_span.TabIndex = 0
        Me.txt_span.Text = " "
        Me.txt_span.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frame_load
        '
        Me.frame_load.BackColor = System.Drawing.SystemColors.Control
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
        Me.frame_load.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_load.Location = New System.Drawing.Point(9, 330)
        Me.frame_load.Name = "frame_load"
        Me.frame_load.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_load.Size = New System.Drawing.Size(169, 118)
        Me.frame_load.TabIndex = 8
        Me.frame_load.TabStop = False
        Me.frame_load.Text = "Loadings"
        '
        'txt_load_w_0
        '
        Me.txt_load_w_0.AcceptsReturn = True
        Me.txt_load_w_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_load_w_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_load_w_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_load_w_0.Location = New System.Drawing.Point(56, 21)
        Me.txt_load_w_0.MaxLength = 0
        Me.txt_load_w_0.Name = "txt_load_w_0"
        Me.txt_load_w_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_load_w_0.Size = New System.Drawing.Size(57, 20)
        Me.txt_load_w_0.TabIndex = 1
        Me.txt_load_w_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_dist_l_1
        '
        Me.txt_dist_l_1.AcceptsReturn = True
        Me.txt_dist_l_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_dist_l_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dist_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dist_l_1.Location = New System.Drawing.Point(56, 90)
        Me.txt_dist_l_1.MaxLength = 0
        Me.txt_dist_l_1.Name = "txt_dist_l_1"
        Me.txt_dist_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dist_l_1.Size = New System.Drawing.Size(57, 20)
        Me.txt_dist_l_1.TabIndex = 4
        Me.txt_dist_l_1.Text = " "
        Me.txt_dist_l_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_dist_l_0
        '
        Me.txt_dist_l_0.AcceptsReturn = True
        Me.txt_dist_l_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_dist_l_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_dist_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dist_l_0.Location = New System.Drawing.Point(56, 66)
        Me.txt_dist_l_0.MaxLength = 0
        Me.txt_dist_l_0.Name = "txt_dist_l_0"
        Me.txt_dist_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_dist_l_0.Size = New System.Drawing.Size(57, 20)
        Me.txt_dist_l_0.TabIndex = 3
        Me.txt_dist_l_0.Text = " "
        Me.txt_dist_l_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_load_w_1
        '
        Me.txt_load_w_1.AcceptsReturn = True
        Me.txt_load_w_1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_load_w_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_load_w_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_load_w_1.Location = New System.Drawing.Point(56, 42)
        Me.txt_load_w_1.MaxLength = 0
        Me.txt_load_w_1.Name = "txt_load_w_1"
        Me.txt_load_w_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_load_w_1.Size = New System.Drawing.Size(57, 20)
        Me.txt_load_w_1.TabIndex = 2
        Me.txt_load_w_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_load_units_2
        '
        Me.lbl_load_units_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_2.Location = New System.Drawing.Point(120, 69)
        Me.lbl_load_units_2.Name = "lbl_load_units_2"
        Me.lbl_load_units_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_2.Size = New System.Drawing.Size(16, 16)
        Me.lbl_load_units_2.TabIndex = 62
        Me.lbl_load_units_2.Text = "m"
        '
        'lbl_load_units_3
        '
        Me.lbl_load_units_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_3.Location = New System.Drawing.Point(120, 93)
        Me.lbl_load_units_3.Name = "lbl_load_units_3"
        Me.lbl_load_units_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_3.Size = New System.Drawing.Size(17, 14)
        Me.lbl_load_units_3.TabIndex = 15
        Me.lbl_load_units_3.Text = "m"
        '
        'lbl_load_units_1
        '
        Me.lbl_load_units_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_1.Location = New System.Drawing.Point(120, 45)
        Me.lbl_load_units_1.Name = "lbl_load_units_1"
        Me.lbl_load_units_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_1.Size = New System.Drawing.Size(40, 17)
        Me.lbl_load_units_1.TabIndex = 14
        Me.lbl_load_units_1.Text = " "
        '
        'lbl_load_units_0
        '
        Me.lbl_load_units_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_units_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_0.Location = New System.Drawing.Point(120, 24)
        Me.lbl_load_units_0.Name = "lbl_load_units_0"
        Me.lbl_load_units_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_0.Size = New System.Drawing.Size(40, 16)
        Me.lbl_load_units_0.TabIndex = 13
        Me.lbl_load_units_0.Text = " "
        '
        'lbl_load_l_1
        '
        Me.lbl_load_l_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_l_1.Location = New System.Drawing.Point(8, 93)
        Me.lbl_load_l_1.Name = "lbl_load_l_1"
        Me.lbl_load_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_l_1.Size = New System.Drawing.Size(41, 14)
        Me.lbl_load_l_1.TabIndex = 12
        Me.lbl_load_l_1.Text = " "
        '
        'lbl_load_l_0
        '
        Me.lbl_load_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_l_0.Location = New System.Drawing.Point(9, 69)
        Me.lbl_load_l_0.Name = "lbl_load_l_0"
        Me.lbl_load_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_l_0.Size = New System.Drawing.Size(41, 13)
        Me.lbl_load_l_0.TabIndex = 11
        Me.lbl_load_l_0.Text = " "
        '
        'lbl_load_w_1
        '
        Me.lbl_load_w_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_w_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_w_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_w_1.Location = New System.Drawing.Point(9, 45)
        Me.lbl_load_w_1.Name = "lbl_load_w_1"
        Me.lbl_load_w_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_w_1.Size = New System.Drawing.Size(41, 14)
        Me.lbl_load_w_1.TabIndex = 10
        Me.lbl_load_w_1.Text = " "
        '
        'lbl_load_w_0
        '
        Me.lbl_load_w_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_w_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_w_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_w_0.Location = New System.Drawing.Point(9, 24)
        Me.lbl_load_w_0.Name = "lbl_load_w_0"
        Me.lbl_load_w_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_w_0.Size = New System.Drawing.Size(41, 14)
        Me.lbl_load_w_0.TabIndex = 9
        Me.lbl_load_w_0.Text = " "
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(11, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(46, 16)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "Section"
        '
        'lbl_section
        '
        Me.lbl_section.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_section.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_section.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_section.Location = New System.Drawing.Point(62, 34)
        Me.lbl_section.Name = "lbl_section"
        Me.lbl_section.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_section.Size = New System.Drawing.Size(131, 16)
        Me.lbl_section.TabIndex = 63
        Me.lbl_section.Text = " "
        '
        'lbl_period
        '
        Me.lbl_period.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_period.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_period.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_period.Location = New System.Drawing.Point(242, 461)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_period.Size = New System.Drawing.Size(85, 55)
        Me.lbl_period.TabIndex = 53
        Me.lbl_period.Text = "Period"
        '
        'im_ec_end_s
        '
        Me.im_ec_end_s.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_s.Image = CType(resources.GetObject("im_ec_end_s.Image"), System.Drawing.Image)
        Me.im_ec_end_s.Location = New System.Drawing.Point(608, 70)
        Me.im_ec_end_s.Name = "im_ec_end_s"
        Me.im_ec_end_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_end_s.TabIndex = 69
        Me.im_ec_end_s.TabStop = False
        '
        'im_ec_st_s
        '
        Me.im_ec_st_s.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_s.Image = CType(resources.GetObject("im_ec_st_s.Image"), System.Drawing.Image)
        Me.im_ec_st_s.Location = New System.Drawing.Point(355, 70)
        Me.im_ec_st_s.Name = "im_ec_st_s"
        Me.im_ec_st_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_st_s.TabIndex = 70
        Me.im_ec_st_s.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(618, 291)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(91, 20)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "deflected shape"
        '
        'lbl_rotation
        '
        Me.lbl_rotation.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_rotation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_rotation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_rotation.Location = New System.Drawing.Point(242, 430)
        Me.lbl_rotation.Name = "lbl_rotation"
        Me.lbl_rotation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_rotation.Size = New System.Drawing.Size(73, 17)
        Me.lbl_rotation.TabIndex = 46
        Me.lbl_rotation.Text = " "
        '
        'lbl_gen_8
        '
        Me.lbl_gen_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_8.Location = New System.Drawing.Point(242, 416)
        Me.lbl_gen_8.Name = "lbl_gen_8"
        Me.lbl_gen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_8.Size = New System.Drawing.Size(97, 17)
        Me.lbl_gen_8.TabIndex = 45
        Me.lbl_gen_8.Text = "Rotation (rad)"
        '
        'lbl_deflection
        '
        Me.lbl_deflection.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_deflection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_deflection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_deflection.Location = New System.Drawing.Point(242, 390)
        Me.lbl_deflection.Name = "lbl_deflection"
        Me.lbl_deflection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_deflection.Size = New System.Drawing.Size(57, 17)
        Me.lbl_deflection.TabIndex = 44
        Me.lbl_deflection.Text = " "
        '
        'lbl_gen_7
        '
        Me.lbl_gen_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_7.Location = New System.Drawing.Point(242, 374)
        Me.lbl_gen_7.Name = "lbl_gen_7"
        Me.lbl_gen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_7.Size = New System.Drawing.Size(89, 17)
        Me.lbl_gen_7.TabIndex = 43
        Me.lbl_gen_7.Text = "Deflection (mm)"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(616, 227)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(81, 17)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Max moment"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(616, 139)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Max shear "
        '
        'lbl_max_moment
        '
        Me.lbl_max_moment.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_max_moment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_max_moment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_max_moment.Location = New System.Drawing.Point(616, 245)
        Me.lbl_max_moment.Name = "lbl_max_moment"
        Me.lbl_max_moment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_max_moment.Size = New System.Drawing.Size(73, 17)
        Me.lbl_max_moment.TabIndex = 40
        Me.lbl_max_moment.Text = " "
        '
        'lbl_max_shear
        '
        Me.lbl_max_shear.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_max_shear.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_max_shear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_max_shear.Location = New System.Drawing.Point(616, 155)
        Me.lbl_max_shear.Name = "lbl_max_shear"
        Me.lbl_max_shear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_max_shear.Size = New System.Drawing.Size(73, 17)
        Me.lbl_max_shear.TabIndex = 39
        Me.lbl_max_shear.Text = " "
        '
        'lbl_gen_10
        '
        Me.lbl_gen_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_10.Location = New System.Drawing.Point(414, 35)
        Me.lbl_gen_10.Name = "lbl_gen_10"
        Me.lbl_gen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_10.Size = New System.Drawing.Size(113, 17)
        Me.lbl_gen_10.TabIndex = 38
        Me.lbl_gen_10.Text = "Beam span"
        Me.lbl_gen_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_dist
        '
        Me.lbl_dist.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_dist.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_dist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_dist.Location = New System.Drawing.Point(632, 338)
        Me.lbl_dist.Name = "lbl_dist"
        Me.lbl_dist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_dist.Size = New System.Drawing.Size(57, 17)
        Me.lbl_dist.TabIndex = 36
        Me.lbl_dist.Text = " "
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(632, 322)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(73, 17)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Distance"
        '
        'lbl_moment
        '
        Me.lbl_moment.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_moment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_moment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_moment.Location = New System.Drawing.Point(273, 243)
        Me.lbl_moment.Name = "lbl_moment"
        Me.lbl_moment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_moment.Size = New System.Drawing.Size(73, 17)
        Me.lbl_moment.TabIndex = 34
        Me.lbl_moment.Text = " "
        '
        'lbl_shear
        '
        Me.lbl_shear.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_shear.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_shear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_shear.Location = New System.Drawing.Point(277, 155)
        Me.lbl_shear.Name = "lbl_shear"
        Me.lbl_shear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_shear.Size = New System.Drawing.Size(65, 17)
        Me.lbl_shear.TabIndex = 33
        Me.lbl_shear.Text = " "
        '
        'lbl_gen_6
        '
        Me.lbl_gen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_6.Location = New System.Drawing.Point(273, 227)
        Me.lbl_gen_6.Name = "lbl_gen_6"
        Me.lbl_gen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_6.Size = New System.Drawing.Size(87, 17)
        Me.lbl_gen_6.TabIndex = 32
        Me.lbl_gen_6.Text = "Moment(kN-m)"
        '
        'lbl_gen_5
        '
        Me.lbl_gen_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_5.Location = New System.Drawing.Point(277, 139)
        Me.lbl_gen_5.Name = "lbl_gen_5"
        Me.lbl_gen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_5.Size = New System.Drawing.Size(73, 17)
        Me.lbl_gen_5.TabIndex = 31
        Me.lbl_gen_5.Text = "Shear  (kN)"
        '
        'img_moment
        '
        Me.img_moment.BackColor = System.Drawing.Color.White
        Me.img_moment.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_moment.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_moment.Image = CType(resources.GetObject("img_moment.Image"), System.Drawing.Image)
        Me.img_moment.Location = New System.Drawing.Point(101, 195)
        Me.img_moment.Name = "img_moment"
        Me.img_moment.Size = New System.Drawing.Size(77, 52)
        Me.img_moment.TabIndex = 71
        Me.img_moment.TabStop = False
        '
        'lbl_load_icons
        '
        Me.lbl_load_icons.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_icons.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_load_icons.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_icons.Location = New System.Drawing.Point(12, 149)
        Me.lbl_load_icons.Name = "lbl_load_icons"
        Me.lbl_load_icons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_icons.Size = New System.Drawing.Size(167, 42)
        Me.lbl_load_icons.TabIndex = 30
        Me.lbl_load_icons.Text = "lbl_load_icons"
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(366, 207)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(244, 17)
        Me.lbl_error.TabIndex = 29
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'img_trap_load
        '
        Me.img_trap_load.BackColor = System.Drawing.Color.White
        Me.img_trap_load.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_trap_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_trap_load.Image = CType(resources.GetObject("img_trap_load.Image"), System.Drawing.Image)
        Me.img_trap_load.Location = New System.Drawing.Point(101, 248)
        Me.img_trap_load.Name = "img_trap_load"
        Me.img_trap_load.Size = New System.Drawing.Size(77, 52)
        Me.img_trap_load.TabIndex = 72
        Me.img_trap_load.TabStop = False
        '
        'img_UDL
        '
        Me.img_UDL.BackColor = System.Drawing.Color.White
        Me.img_UDL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_UDL.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_UDL.Image = CType(resources.GetObject("img_UDL.Image"), System.Drawing.Image)
        Me.img_UDL.Location = New System.Drawing.Point(11, 248)
        Me.img_UDL.Name = "img_UDL"
        Me.img_UDL.Size = New System.Drawing.Size(77, 52)
        Me.img_UDL.TabIndex = 73
        Me.img_UDL.TabStop = False
        '
        'img_point_load
        '
        Me.img_point_load.BackColor = System.Drawing.Color.White
        Me.img_point_load.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_point_load.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_point_load.Image = CType(resources.GetObject("img_point_load.Image"), System.Drawing.Image)
        Me.img_point_load.Location = New System.Drawing.Point(11, 195)
        Me.img_point_load.Name = "img_point_load"
        Me.img_point_load.Size = New System.Drawing.Size(77, 52)
        Me.img_point_load.TabIndex = 74
        Me.img_point_load.TabStop = False
        '
        'im_ec_end_f
        '
        Me.im_ec_end_f.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_f.Image = CType(resources.GetObject("im_ec_end_f.Image"), System.Drawing.Image)
        Me.im_ec_end_f.Location = New System.Drawing.Point(608, 70)
        Me.im_ec_end_f.Name = "im_ec_end_f"
        Me.im_ec_end_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_f.TabIndex = 75
        Me.im_ec_end_f.TabStop = False
        '
        'im_ec_st_f
        '
        Me.im_ec_st_f.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_f.Image = CType(resources.GetObject("im_ec_st_f.Image"), System.Drawing.Image)
        Me.im_ec_st_f.Location = New System.Drawing.Point(355, 70)
        Me.im_ec_st_f.Name = "im_ec_st_f"
        Me.im_ec_st_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_f.TabIndex = 76
        Me.im_ec_st_f.TabStop = False
        '
        'im_ec_end_p
        '
        Me.im_ec_end_p.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_end_p.Image = CType(resources.GetObject("im_ec_end_p.Image"), System.Drawing.Image)
        Me.im_ec_end_p.Location = New System.Drawing.Point(608, 70)
        Me.im_ec_end_p.Name = "im_ec_end_p"
        Me.im_ec_end_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_p.TabIndex = 77
        Me.im_ec_end_p.TabStop = False
        '
        'im_ec_st_p
        '
        Me.im_ec_st_p.Cursor = System.Windows.Forms.Cursors.Default
        Me.im_ec_st_p.Image = CType(resources.GetObject("im_ec_st_p.Image"), System.Drawing.Image)
        Me.im_ec_st_p.Location = New System.Drawing.Point(355, 70)
        Me.im_ec_st_p.Name = "im_ec_st_p"
        Me.im_ec_st_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_p.TabIndex = 78
        Me.im_ec_st_p.TabStop = False
        '
        'lbl_gen_3
        '
        Me.lbl_gen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_3.Location = New System.Drawing.Point(9, 61)
        Me.lbl_gen_3.Name = "lbl_gen_3"
        Me.lbl_gen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_3.Size = New System.Drawing.Size(97, 17)
        Me.lbl_gen_3.TabIndex = 16
        Me.lbl_gen_3.Text = "Beam span   (m)"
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
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optBendingMinor)
        Me.GroupBox1.Controls.Add(Me.optBendingMajor)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 96)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 39)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bending axis"
        '
        'optBendingMinor
        '
        Me.optBendingMinor.AutoSize = True
        Me.optBendingMinor.Location = New System.Drawing.Point(108, 16)
        Me.optBendingMinor.Name = "optBendingMinor"
        Me.optBendingMinor.Size = New System.Drawing.Size(51, 17)
        Me.optBendingMinor.TabIndex = 1
        Me.optBendingMinor.Text = "Minor"
        Me.optBendingMinor.UseVisualStyleBackColor = True
        '
        'optBendingMajor
        '
        Me.optBendingMajor.AutoSize = True
        Me.optBendingMajor.Checked = True
        Me.optBendingMajor.Location = New System.Drawing.Point(12, 16)
        Me.optBendingMajor.Name = "optBendingMajor"
        Me.optBendingMajor.Size = New System.Drawing.Size(51, 17)
        Me.optBendingMajor.TabIndex = 0
        Me.optBendingMajor.TabStop = True
        Me.optBendingMajor.Text = "Major"
        Me.optBendingMajor.UseVisualStyleBackColor = True
        '
        'cmd_moment_y
        '
        Me.cmd_moment_y.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_moment_y.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_moment_y.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_moment_y.Location = New System.Drawing.Point(276, 300)
        Me.cmd_moment_y.Name = "cmd_moment_y"
        Me.cmd_moment_y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_moment_y.Size = New System.Drawing.Size(64, 23)
        Me.cmd_moment_y.TabIndex = 83
        Me.cmd_moment_y.Text = "M.minor"
        Me.cmd_moment_y.UseVisualStyleBackColor = True
        '
        'grdloading
        '
        Me.grdloading.AllowUserToAddRows = False
        Me.grdloading.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ControlDark
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdloading.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdloading.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdloading.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdloading.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.grdloading.Location = New System.Drawing.Point(355, 372)
        Me.grdloading.MultiSelect = False
        Me.grdloading.Name = "grdloading"
        Me.grdloading.Size = New System.Drawing.Size(340, 224)
        Me.grdloading.TabIndex = 84
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(65, 567)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(65, 23)
        Me.cmdExit.TabIndex = 85
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(221, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 27)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Refresh section"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(273, 261)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 88
        Me.Label4.Text = "Use value as:"
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'frmBeamAnalysisUnits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(734, 602)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdRefreshSection)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.grdloading)
        Me.Controls.Add(Me.cmd_moment_y)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdDeleteLoadCase)
        Me.Controls.Add(Me.chkSelfWeight)
        Me.Controls.Add(Me.cmd_moment_x)
        Me.Controls.Add(Me.cmd_shear)
        Me.Controls.Add(Me.pic_cursor)
        Me.Controls.Add(Me.cmd_clear_loads)
        Me.Controls.Add(Me.cmd_add_load)
        Me.Controls.Add(Me.pic_BMD)
        Me.Controls.Add(Me.hsc_cursor)
        Me.Controls.Add(Me.pic_SFD)
        Me.Controls.Add(Me.pic_comb)
        Me.Controls.Add(Me.frame_ec_end)
        Me.Controls.Add(Me.frame_ec_start)
        Me.Controls.Add(Me.txt_span)
        Me.Controls.Add(Me.frame_load)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_section)
        Me.Controls.Add(Me.lbl_period)
        Me.Controls.Add(Me.im_ec_end_s)
        Me.Controls.Add(Me.im_ec_st_s)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lbl_rotation)
        Me.Controls.Add(Me.lbl_gen_8)
        Me.Controls.Add(Me.lbl_deflection)
        Me.Controls.Add(Me.lbl_gen_7)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lbl_max_moment)
        Me.Controls.Add(Me.lbl_max_shear)
        Me.Controls.Add(Me.lbl_gen_10)
        Me.Controls.Add(Me.lbl_dist)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbl_moment)
        Me.Controls.Add(Me.lbl_shear)
        Me.Controls.Add(Me.lbl_gen_6)
        Me.Controls.Add(Me.lbl_gen_5)
        Me.Controls.Add(Me.img_moment)
        Me.Controls.Add(Me.lbl_load_icons)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.img_trap_load)
        Me.Controls.Add(Me.img_UDL)
        Me.Controls.Add(Me.img_point_load)
        Me.Controls.Add(Me.im_ec_end_f)
        Me.Controls.Add(Me.im_ec_st_f)
        Me.Controls.Add(Me.im_ec_end_p)
        Me.Controls.Add(Me.im_ec_st_p)
        Me.Controls.Add(Me.lbl_gen_3)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(39, 114)
        Me.MaximizeBox = False
        Me.Name = "frmBeamAnalysisUnits"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Calculate member forces"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.pic_cursor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_BMD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_SFD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_comb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_ec_end.ResumeLayout(False)
        Me.frame_ec_start.ResumeLayout(False)
        Me.frame_load.ResumeLayout(False)
        Me.frame_load.PerformLayout()
        CType(Me.im_ec_end_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_moment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_trap_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_UDL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_point_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_end_f, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_f, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_end_p, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.im_ec_st_p, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.grdloading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
