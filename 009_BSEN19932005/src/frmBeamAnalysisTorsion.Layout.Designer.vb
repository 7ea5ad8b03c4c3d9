Partial Class frmBeamAnalysisTorsion
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBeamAnalysisTorsion))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDeleteLoadCase = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentFilesM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgPrint = New System.Windows.Forms.PrintDialog()
        Me.chkSelfWeight = New System.Windows.Forms.CheckBox()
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
        Me.grdloading = New System.Windows.Forms.DataGridView()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.lblSpan = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.cmdDeleteLoadCase.Location = New System.Drawing.Point(10, 413)
        Me.cmdDeleteLoadCase.Name = "cmdDeleteLoadCase"
        Me.cmdDeleteLoadCase.Size = New System.Drawing.Size(127, 23)
        Me.cmdDeleteLoadCase.TabIndex = 81
        Me.cmdDeleteLoadCase.Text = "Delete selected Load"
        Me.ToolTip1.SetToolTip(Me.cmdDeleteLoadCase, "Click load row selector in load table")
        Me.cmdDeleteLoadCase.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnu_exit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(808, 24)
        Me.MainMenu1.TabIndex = 79
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.ToolStripMenuItem1, Me.mnuFileExit, Me.ToolStripMenuItem2, Me.mnuRecentFilesM})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        Me.mnuFileM.Visible = False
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
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(89, 20)
        Me.mnuPrintM.Text = "&Print output  "
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(152, 22)
        Me.mnuPrint.Text = "Print"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
        Me.mnuPrintPreview.Name = "mnuPrintPreview"
        Me.mnuPrintPreview.Size = New System.Drawing.Size(152, 22)
        Me.mnuPrintPreview.Text = "Print preview"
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
        Me.chkSelfWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelfWeight.Location = New System.Drawing.Point(10, 159)
        Me.chkSelfWeight.Name = "chkSelfWeight"
        Me.chkSelfWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelfWeight.Size = New System.Drawing.Size(160, 18)
        Me.chkSelfWeight.TabIndex = 67
        Me.chkSelfWeight.Text = "Include beam self weight"
        Me.chkSelfWeight.UseVisualStyleBackColor = False
        '
        'pic_cursor
        '
        Me.pic_cursor.BackColor = System.Drawing.SystemColors.Control
        Me.pic_cursor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_cursor.Location = New System.Drawing.Point(469, 326)
        Me.pic_cursor.Name = "pic_cursor"
        Me.pic_cursor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_cursor.Size = New System.Drawing.Size(244, 17)
        Me.pic_cursor.TabIndex = 37
        Me.pic_cursor.TabStop = False
        '
        'cmd_clear_loads
        '
        Me.cmd_clear_loads.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_clear_loads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_clear_loads.Location = New System.Drawing.Point(223, 413)
        Me.cmd_clear_loads.Name = "cmd_clear_loads"
        Me.cmd_clear_loads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_clear_loads.Size = New System.Drawing.Size(127, 23)
        Me.cmd_clear_loads.TabIndex = 6
        Me.cmd_clear_loads.Text = "Delete all  loads"
        Me.cmd_clear_loads.UseVisualStyleBackColor = True
        '
        'cmd_add_load
        '
        Me.cmd_add_load.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_add_load.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_add_load.Location = New System.Drawing.Point(283, 25)
        Me.cmd_add_load.Name = "cmd_add_load"
        Me.cmd_add_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_add_load.Size = New System.Drawing.Size(48, 45)
        Me.cmd_add_load.TabIndex = 5
        Me.cmd_add_load.Text = "Add load"
        Me.cmd_add_load.UseVisualStyleBackColor = True
        '
        'pic_BMD
        '
        Me.pic_BMD.BackColor = System.Drawing.SystemColors.Window
        Me.pic_BMD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_BMD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_BMD.Location = New System.Drawing.Point(469, 233)
        Me.pic_BMD.Name = "pic_BMD"
        Me.pic_BMD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_BMD.Size = New System.Drawing.Size(244, 90)
        Me.pic_BMD.TabIndex = 28
        Me.pic_BMD.TabStop = False
        '
        'hsc_cursor
        '
        Me.hsc_cursor.LargeChange = 1
        Me.hsc_cursor.Location = New System.Drawing.Point(452, 344)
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
        Me.pic_SFD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_SFD.Location = New System.Drawing.Point(469, 121)
        Me.pic_SFD.Name = "pic_SFD"
        Me.pic_SFD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_SFD.Size = New System.Drawing.Size(244, 90)
        Me.pic_SFD.TabIndex = 26
        Me.pic_SFD.TabStop = False
        '
        'pic_comb
        '
        Me.pic_comb.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.pic_comb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_comb.Location = New System.Drawing.Point(469, 65)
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
        Me.frame_ec_end.Location = New System.Drawing.Point(727, 33)
        Me.frame_ec_end.Name = "frame_ec_end"
        Me.frame_ec_end.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_end.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_end.Size = New System.Drawing.Size(65, 93)
        Me.frame_ec_end.TabIndex = 21
        Me.frame_ec_end.TabStop = False
        Me.frame_ec_end.Text = "End"
        '
        'opt_ec_end_3
        '
        Me.opt_ec_end_3.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_end_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_end_3.Location = New System.Drawing.Point(8, 52)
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
        Me.opt_ec_end_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_end_2.Location = New System.Drawing.Point(8, 72)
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
        Me.opt_ec_end_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_end_1.Location = New System.Drawing.Point(8, 34)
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
        Me.frame_ec_start.Location = New System.Drawing.Point(383, 33)
        Me.frame_ec_start.Name = "frame_ec_start"
        Me.frame_ec_start.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_ec_start.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_ec_start.Size = New System.Drawing.Size(71, 93)
        Me.frame_ec_start.TabIndex = 17
        Me.frame_ec_start.TabStop = False
        Me.frame_ec_start.Text = "Start"
        '
        'opt_ec_start_3
        '
        Me.opt_ec_start_3.BackColor = System.Drawing.SystemColors.Control
        Me.opt_ec_start_3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.opt_ec_start_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_start_3.Location = New System.Drawing.Point(9, 52)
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
        Me.opt_ec_start_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_start_2.Location = New System.Drawing.Point(8, 71)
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
        Me.opt_ec_start_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opt_ec_start_1.Location = New System.Drawing.Point(8, 34)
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
        Me.txt_span.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_span.Location = New System.Drawing.Point(896, 85)
        Me.txt_span.MaxLength = 0
        Me.txt_span.Name = "txt_span"
        Me.txt_span.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_span.Size = New System.Drawing.Size(61, 20)
        Me.txt_span.TabIndex = 0
        Me.txt_span.Text = " "
        Me.txt_span.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txt_span.Visible = False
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
        Me.frame_load.Controls.Add(Me.cmd_add_load)
        Me.frame_load.Controls.Add(Me.lbl_load_l_1)
        Me.frame_load.Controls.Add(Me.lbl_load_l_0)
        Me.frame_load.Controls.Add(Me.lbl_load_w_1)
        Me.frame_load.Controls.Add(Me.lbl_load_w_0)
        Me.frame_load.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame_load.Location = New System.Drawing.Point(10, 181)
        Me.frame_load.Name = "frame_load"
        Me.frame_load.Padding = New System.Windows.Forms.Padding(0)
        Me.frame_load.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame_load.Size = New System.Drawing.Size(340, 79)
        Me.frame_load.TabIndex = 8
        Me.frame_load.TabStop = False
        Me.frame_load.Text = "Loadings"
        '
        'lblLine1
        '
        Me.lblLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine1.Location = New System.Drawing.Point(143, 26)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(2, 45)
        Me.lblLine1.TabIndex = 118
        '
        'txt_load_w_0
        '
        Me.txt_load_w_0.AcceptsReturn = True
        Me.txt_load_w_0.BackColor = System.Drawing.SystemColors.Window
        Me.txt_load_w_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_load_w_0.Location = New System.Drawing.Point(34, 49)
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
        Me.txt_dist_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dist_l_1.Location = New System.Drawing.Point(194, 49)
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
        Me.txt_dist_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_dist_l_0.Location = New System.Drawing.Point(194, 25)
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
        Me.txt_load_w_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_load_w_1.Location = New System.Drawing.Point(34, 25)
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
        Me.lbl_load_units_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_2.Location = New System.Drawing.Point(258, 28)
        Me.lbl_load_units_2.Name = "lbl_load_units_2"
        Me.lbl_load_units_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_2.Size = New System.Drawing.Size(16, 22)
        Me.lbl_load_units_2.TabIndex = 62
        Me.lbl_load_units_2.Text = "m"
        '
        'lbl_load_units_3
        '
        Me.lbl_load_units_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_3.Location = New System.Drawing.Point(258, 52)
        Me.lbl_load_units_3.Name = "lbl_load_units_3"
        Me.lbl_load_units_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_3.Size = New System.Drawing.Size(17, 20)
        Me.lbl_load_units_3.TabIndex = 15
        Me.lbl_load_units_3.Text = "m"
        '
        'lbl_load_units_1
        '
        Me.lbl_load_units_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_1.Location = New System.Drawing.Point(98, 28)
        Me.lbl_load_units_1.Name = "lbl_load_units_1"
        Me.lbl_load_units_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_1.Size = New System.Drawing.Size(32, 20)
        Me.lbl_load_units_1.TabIndex = 14
        Me.lbl_load_units_1.Text = " "
        '
        'lbl_load_units_0
        '
        Me.lbl_load_units_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_units_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_units_0.Location = New System.Drawing.Point(98, 52)
        Me.lbl_load_units_0.Name = "lbl_load_units_0"
        Me.lbl_load_units_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_units_0.Size = New System.Drawing.Size(32, 20)
        Me.lbl_load_units_0.TabIndex = 13
        Me.lbl_load_units_0.Text = " "
        '
        'lbl_load_l_1
        '
        Me.lbl_load_l_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_l_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_l_1.Location = New System.Drawing.Point(153, 52)
        Me.lbl_load_l_1.Name = "lbl_load_l_1"
        Me.lbl_load_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_l_1.Size = New System.Drawing.Size(35, 20)
        Me.lbl_load_l_1.TabIndex = 12
        Me.lbl_load_l_1.Text = " "
        '
        'lbl_load_l_0
        '
        Me.lbl_load_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_l_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_l_0.Location = New System.Drawing.Point(154, 28)
        Me.lbl_load_l_0.Name = "lbl_load_l_0"
        Me.lbl_load_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_l_0.Size = New System.Drawing.Size(35, 20)
        Me.lbl_load_l_0.TabIndex = 11
        Me.lbl_load_l_0.Text = " "
        '
        'lbl_load_w_1
        '
        Me.lbl_load_w_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_w_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_w_1.Location = New System.Drawing.Point(5, 28)
        Me.lbl_load_w_1.Name = "lbl_load_w_1"
        Me.lbl_load_w_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_w_1.Size = New System.Drawing.Size(27, 20)
        Me.lbl_load_w_1.TabIndex = 10
        Me.lbl_load_w_1.Text = " "
        '
        'lbl_load_w_0
        '
        Me.lbl_load_w_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_w_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_w_0.Location = New System.Drawing.Point(5, 52)
        Me.lbl_load_w_0.Name = "lbl_load_w_0"
        Me.lbl_load_w_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_w_0.Size = New System.Drawing.Size(27, 20)
        Me.lbl_load_w_0.TabIndex = 9
        Me.lbl_load_w_0.Text = " "
        '
        'lbl_section
        '
        Me.lbl_section.AutoSize = True
        Me.lbl_section.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_section.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_section.Location = New System.Drawing.Point(10, 35)
        Me.lbl_section.Name = "lbl_section"
        Me.lbl_section.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_section.Size = New System.Drawing.Size(44, 13)
        Me.lbl_section.TabIndex = 63
        Me.lbl_section.Text = " section"
        '
        'lbl_period
        '
        Me.lbl_period.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_period.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_period.Location = New System.Drawing.Point(911, 165)
        Me.lbl_period.Name = "lbl_period"
        Me.lbl_period.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_period.Size = New System.Drawing.Size(85, 55)
        Me.lbl_period.TabIndex = 53
        Me.lbl_period.Text = "Period"
        Me.lbl_period.Visible = False
        '
        'im_ec_end_s
        '
        Me.im_ec_end_s.Image = CType(resources.GetObject("im_ec_end_s.Image"), System.Drawing.Image)
        Me.im_ec_end_s.Location = New System.Drawing.Point(713, 76)
        Me.im_ec_end_s.Name = "im_ec_end_s"
        Me.im_ec_end_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_end_s.TabIndex = 69
        Me.im_ec_end_s.TabStop = False
        '
        'im_ec_st_s
        '
        Me.im_ec_st_s.Image = CType(resources.GetObject("im_ec_st_s.Image"), System.Drawing.Image)
        Me.im_ec_st_s.Location = New System.Drawing.Point(456, 76)
        Me.im_ec_st_s.Name = "im_ec_st_s"
        Me.im_ec_st_s.Size = New System.Drawing.Size(10, 30)
        Me.im_ec_st_s.TabIndex = 70
        Me.im_ec_st_s.TabStop = False
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.ForeColor = System.Drawing.Color.Blue
        Me.Label16.Location = New System.Drawing.Point(719, 297)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(87, 20)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "deflected shape"
        '
        'lbl_rotation
        '
        Me.lbl_rotation.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_rotation.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_rotation.Location = New System.Drawing.Point(642, 388)
        Me.lbl_rotation.Name = "lbl_rotation"
        Me.lbl_rotation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_rotation.Size = New System.Drawing.Size(73, 17)
        Me.lbl_rotation.TabIndex = 46
        Me.lbl_rotation.Text = " "
        '
        'lbl_gen_8
        '
        Me.lbl_gen_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_8.Location = New System.Drawing.Point(642, 371)
        Me.lbl_gen_8.Name = "lbl_gen_8"
        Me.lbl_gen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_8.Size = New System.Drawing.Size(73, 17)
        Me.lbl_gen_8.TabIndex = 45
        Me.lbl_gen_8.Text = "Rotation (rad)"
        '
        'lbl_deflection
        '
        Me.lbl_deflection.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_deflection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_deflection.Location = New System.Drawing.Point(471, 388)
        Me.lbl_deflection.Name = "lbl_deflection"
        Me.lbl_deflection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_deflection.Size = New System.Drawing.Size(57, 17)
        Me.lbl_deflection.TabIndex = 44
        Me.lbl_deflection.Text = " "
        '
        'lbl_gen_7
        '
        Me.lbl_gen_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_7.Location = New System.Drawing.Point(467, 371)
        Me.lbl_gen_7.Name = "lbl_gen_7"
        Me.lbl_gen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_7.Size = New System.Drawing.Size(89, 17)
        Me.lbl_gen_7.TabIndex = 43
        Me.lbl_gen_7.Text = "Deflection (mm)"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(719, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(81, 17)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Max moment"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(719, 145)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Max shear "
        '
        'lbl_max_moment
        '
        Me.lbl_max_moment.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_max_moment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_max_moment.Location = New System.Drawing.Point(719, 249)
        Me.lbl_max_moment.Name = "lbl_max_moment"
        Me.lbl_max_moment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_max_moment.Size = New System.Drawing.Size(73, 17)
        Me.lbl_max_moment.TabIndex = 40
        Me.lbl_max_moment.Text = " "
        '
        'lbl_max_shear
        '
        Me.lbl_max_shear.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_max_shear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_max_shear.Location = New System.Drawing.Point(719, 161)
        Me.lbl_max_shear.Name = "lbl_max_shear"
        Me.lbl_max_shear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_max_shear.Size = New System.Drawing.Size(73, 17)
        Me.lbl_max_shear.TabIndex = 39
        Me.lbl_max_shear.Text = " "
        '
        'lbl_gen_10
        '
        Me.lbl_gen_10.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gen_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_10.Location = New System.Drawing.Point(517, 33)
        Me.lbl_gen_10.Name = "lbl_gen_10"
        Me.lbl_gen_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_10.Size = New System.Drawing.Size(113, 17)
        Me.lbl_gen_10.TabIndex = 38
        Me.lbl_gen_10.Text = "Beam span"
        Me.lbl_gen_10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbl_gen_10.Visible = False
        '
        'lbl_dist
        '
        Me.lbl_dist.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_dist.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_dist.Location = New System.Drawing.Point(735, 344)
        Me.lbl_dist.Name = "lbl_dist"
        Me.lbl_dist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_dist.Size = New System.Drawing.Size(57, 17)
        Me.lbl_dist.TabIndex = 36
        Me.lbl_dist.Text = " "
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(735, 328)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(73, 17)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Distance"
        '
        'lbl_moment
        '
        Me.lbl_moment.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_moment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_moment.Location = New System.Drawing.Point(388, 253)
        Me.lbl_moment.Name = "lbl_moment"
        Me.lbl_moment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_moment.Size = New System.Drawing.Size(73, 17)
        Me.lbl_moment.TabIndex = 34
        Me.lbl_moment.Text = " "
        '
        'lbl_shear
        '
        Me.lbl_shear.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_shear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_shear.Location = New System.Drawing.Point(389, 161)
        Me.lbl_shear.Name = "lbl_shear"
        Me.lbl_shear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_shear.Size = New System.Drawing.Size(65, 17)
        Me.lbl_shear.TabIndex = 33
        Me.lbl_shear.Text = " "
        '
        'lbl_gen_6
        '
        Me.lbl_gen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_6.Location = New System.Drawing.Point(388, 234)
        Me.lbl_gen_6.Name = "lbl_gen_6"
        Me.lbl_gen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_6.Size = New System.Drawing.Size(77, 17)
        Me.lbl_gen_6.TabIndex = 32
        Me.lbl_gen_6.Text = "Moment(kN-m)"
        '
        'lbl_gen_5
        '
        Me.lbl_gen_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_5.Location = New System.Drawing.Point(388, 145)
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
        Me.img_moment.Image = CType(resources.GetObject("img_moment.Image"), System.Drawing.Image)
        Me.img_moment.Location = New System.Drawing.Point(95, 97)
        Me.img_moment.Name = "img_moment"
        Me.img_moment.Size = New System.Drawing.Size(79, 54)
        Me.img_moment.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_moment.TabIndex = 71
        Me.img_moment.TabStop = False
        '
        'lbl_load_icons
        '
        Me.lbl_load_icons.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_load_icons.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_load_icons.Location = New System.Drawing.Point(10, 65)
        Me.lbl_load_icons.Name = "lbl_load_icons"
        Me.lbl_load_icons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_load_icons.Size = New System.Drawing.Size(222, 26)
        Me.lbl_load_icons.TabIndex = 30
        Me.lbl_load_icons.Text = "Click on appropriate icon(s) and enter data. All dimensions are from left end."
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(469, 213)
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
        Me.img_trap_load.Image = CType(resources.GetObject("img_trap_load.Image"), System.Drawing.Image)
        Me.img_trap_load.Location = New System.Drawing.Point(265, 97)
        Me.img_trap_load.Name = "img_trap_load"
        Me.img_trap_load.Size = New System.Drawing.Size(79, 54)
        Me.img_trap_load.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_trap_load.TabIndex = 72
        Me.img_trap_load.TabStop = False
        '
        'img_UDL
        '
        Me.img_UDL.BackColor = System.Drawing.Color.White
        Me.img_UDL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_UDL.Image = CType(resources.GetObject("img_UDL.Image"), System.Drawing.Image)
        Me.img_UDL.Location = New System.Drawing.Point(180, 97)
        Me.img_UDL.Name = "img_UDL"
        Me.img_UDL.Size = New System.Drawing.Size(79, 54)
        Me.img_UDL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_UDL.TabIndex = 73
        Me.img_UDL.TabStop = False
        '
        'img_point_load
        '
        Me.img_point_load.BackColor = System.Drawing.Color.White
        Me.img_point_load.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_point_load.Image = CType(resources.GetObject("img_point_load.Image"), System.Drawing.Image)
        Me.img_point_load.Location = New System.Drawing.Point(10, 97)
        Me.img_point_load.Name = "img_point_load"
        Me.img_point_load.Size = New System.Drawing.Size(79, 54)
        Me.img_point_load.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img_point_load.TabIndex = 74
        Me.img_point_load.TabStop = False
        '
        'im_ec_end_f
        '
        Me.im_ec_end_f.Image = CType(resources.GetObject("im_ec_end_f.Image"), System.Drawing.Image)
        Me.im_ec_end_f.Location = New System.Drawing.Point(713, 76)
        Me.im_ec_end_f.Name = "im_ec_end_f"
        Me.im_ec_end_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_f.TabIndex = 75
        Me.im_ec_end_f.TabStop = False
        '
        'im_ec_st_f
        '
        Me.im_ec_st_f.Image = CType(resources.GetObject("im_ec_st_f.Image"), System.Drawing.Image)
        Me.im_ec_st_f.Location = New System.Drawing.Point(456, 76)
        Me.im_ec_st_f.Name = "im_ec_st_f"
        Me.im_ec_st_f.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_f.TabIndex = 76
        Me.im_ec_st_f.TabStop = False
        '
        'im_ec_end_p
        '
        Me.im_ec_end_p.Image = CType(resources.GetObject("im_ec_end_p.Image"), System.Drawing.Image)
        Me.im_ec_end_p.Location = New System.Drawing.Point(713, 76)
        Me.im_ec_end_p.Name = "im_ec_end_p"
        Me.im_ec_end_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_end_p.TabIndex = 77
        Me.im_ec_end_p.TabStop = False
        '
        'im_ec_st_p
        '
        Me.im_ec_st_p.Image = CType(resources.GetObject("im_ec_st_p.Image"), System.Drawing.Image)
        Me.im_ec_st_p.Location = New System.Drawing.Point(456, 76)
        Me.im_ec_st_p.Name = "im_ec_st_p"
        Me.im_ec_st_p.Size = New System.Drawing.Size(12, 25)
        Me.im_ec_st_p.TabIndex = 78
        Me.im_ec_st_p.TabStop = False
        '
        'lbl_gen_3
        '
        Me.lbl_gen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gen_3.Location = New System.Drawing.Point(880, 80)
        Me.lbl_gen_3.Name = "lbl_gen_3"
        Me.lbl_gen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gen_3.Size = New System.Drawing.Size(97, 17)
        Me.lbl_gen_3.TabIndex = 16
        Me.lbl_gen_3.Text = "Beam span   (m)"
        Me.lbl_gen_3.Visible = False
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
        Me.GroupBox1.Location = New System.Drawing.Point(872, 121)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 39)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Bending axis"
        Me.GroupBox1.Visible = False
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
        Me.grdloading.Location = New System.Drawing.Point(10, 266)
        Me.grdloading.MultiSelect = False
        Me.grdloading.Name = "grdloading"
        Me.grdloading.Size = New System.Drawing.Size(340, 139)
        Me.grdloading.TabIndex = 84
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(505, 413)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(169, 23)
        Me.cmdExit.TabIndex = 85
        Me.cmdExit.Text = "Return to Torsion analysis"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'lblSpan
        '
        Me.lblSpan.AutoSize = True
        Me.lblSpan.Location = New System.Drawing.Point(185, 35)
        Me.lblSpan.Name = "lblSpan"
        Me.lblSpan.Size = New System.Drawing.Size(30, 13)
        Me.lblSpan.TabIndex = 86
        Me.lblSpan.Text = "span"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label1.Location = New System.Drawing.Point(369, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(2, 402)
        Me.Label1.TabIndex = 87
        Me.Label1.Text = "Label1"
        '
        'frmBeamAnalysisTorsion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(808, 447)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSpan)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.grdloading)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdDeleteLoadCase)
        Me.Controls.Add(Me.chkSelfWeight)
        Me.Controls.Add(Me.pic_cursor)
        Me.Controls.Add(Me.cmd_clear_loads)
        Me.Controls.Add(Me.pic_BMD)
        Me.Controls.Add(Me.hsc_cursor)
        Me.Controls.Add(Me.pic_SFD)
        Me.Controls.Add(Me.pic_comb)
        Me.Controls.Add(Me.frame_ec_end)
        Me.Controls.Add(Me.frame_ec_start)
        Me.Controls.Add(Me.txt_span)
        Me.Controls.Add(Me.frame_load)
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
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(39, 114)
        Me.MaximizeBox = False
        Me.Name = "frmBeamAnalysisTorsion"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calculate member forces (Torsion)"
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

End Class
