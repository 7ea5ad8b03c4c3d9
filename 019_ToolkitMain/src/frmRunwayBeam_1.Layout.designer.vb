Partial Class frmRunwayBeam_1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRunwayBeam_1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnufile_3 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.RecentFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuprintM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.chkEndStop = New System.Windows.Forms.CheckBox()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me._lblLine_2 = New System.Windows.Forms.Label()
		Me._lblLine_1 = New System.Windows.Forms.Label()
		Me._lblLine_0 = New System.Windows.Forms.Label()
		Me.lbl_comb_txt = New System.Windows.Forms.Label()
		Me.lbl_ir_2 = New System.Windows.Forms.Label()
		Me.lbl_ir_1 = New System.Windows.Forms.Label()
		Me.lbl_ir_0 = New System.Windows.Forms.Label()
		Me.lbl_fig_5_6_pass = New System.Windows.Forms.Label()
		Me.lbl_fig_5_6 = New System.Windows.Forms.Label()
		Me.lbl_comb_title = New System.Windows.Forms.Label()
		Me.lbl_Pass_fail_3 = New System.Windows.Forms.Label()
		Me.lbl_Pass_fail_2 = New System.Windows.Forms.Label()
		Me.lbl_Pass_fail_1 = New System.Windows.Forms.Label()
		Me.lbl_Pass_fail_0 = New System.Windows.Forms.Label()
		Me.lbl_shear_allow = New System.Windows.Forms.Label()
		Me._lblGeneral_20 = New System.Windows.Forms.Label()
		Me.lbl_f2_allow = New System.Windows.Forms.Label()
		Me._lblGeneral_19 = New System.Windows.Forms.Label()
		Me._lblGeneral_17 = New System.Windows.Forms.Label()
		Me._lblGeneral_18 = New System.Windows.Forms.Label()
		Me.lbl_Pbc = New System.Windows.Forms.Label()
		Me.lbl_f2_close = New System.Windows.Forms.Label()
		Me.lbl_f2_text = New System.Windows.Forms.Label()
		Me.lbl_fvy = New System.Windows.Forms.Label()
		Me.lbl_f2_rem = New System.Windows.Forms.Label()
		Me.lbl_f1 = New System.Windows.Forms.Label()
		Me.lbl_shear = New System.Windows.Forms.Label()
		Me._lblGeneral_16 = New System.Windows.Forms.Label()
		Me._lblGeneral_15 = New System.Windows.Forms.Label()
		Me._lblGeneral_14 = New System.Windows.Forms.Label()
		Me.lbl_R2 = New System.Windows.Forms.Label()
		Me.lbl_R1 = New System.Windows.Forms.Label()
		Me._lblGeneral_13 = New System.Windows.Forms.Label()
		Me._lblGeneral_12 = New System.Windows.Forms.Label()
		Me._lblGeneral_11 = New System.Windows.Forms.Label()
		Me.lbl_l_span = New System.Windows.Forms.Label()
		Me.lbl_delta = New System.Windows.Forms.Label()
		Me._lblGeneral_10 = New System.Windows.Forms.Label()
		Me.txtData = New System.Windows.Forms.TextBox()
		Me.Combo_sect = New System.Windows.Forms.ComboBox()
		Me.list2 = New System.Windows.Forms.ListBox()
		Me.txt_kl = New System.Windows.Forms.TextBox()
		Me.txt_centres = New System.Windows.Forms.TextBox()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.optHoist_1 = New System.Windows.Forms.RadioButton()
		Me.optHoist_0 = New System.Windows.Forms.RadioButton()
		Me.txt_backspan = New System.Windows.Forms.TextBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.optSpan_1 = New System.Windows.Forms.RadioButton()
		Me.optSpan_0 = New System.Windows.Forms.RadioButton()
		Me.txt_SWL = New System.Windows.Forms.TextBox()
		Me.txt_trolley = New System.Windows.Forms.TextBox()
		Me.txt_span = New System.Windows.Forms.TextBox()
		Me.Command2 = New System.Windows.Forms.Button()
		Me.cmdUserSection = New System.Windows.Forms.Button()
		Me.lstSections = New System.Windows.Forms.ListBox()
		Me.List1 = New System.Windows.Forms.ListBox()
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
		Me._lblLine_4 = New System.Windows.Forms.Label()
		Me._lblLine_3 = New System.Windows.Forms.Label()
		Me.lblBeamWeight = New System.Windows.Forms.Label()
		Me._lblGeneral_21 = New System.Windows.Forms.Label()
		Me._lblGeneral_4 = New System.Windows.Forms.Label()
		Me._lblGeneral_7 = New System.Windows.Forms.Label()
		Me.lbl_warning = New System.Windows.Forms.Label()
		Me._lblGeneral_3 = New System.Windows.Forms.Label()
		Me.lbl_backspan = New System.Windows.Forms.Label()
		Me._lblGeneral_2 = New System.Windows.Forms.Label()
		Me._lblGeneral_1 = New System.Windows.Forms.Label()
		Me._lblGeneral_0 = New System.Windows.Forms.Label()
		Me.lbl_span = New System.Windows.Forms.Label()
		Me._lblGeneral_8 = New System.Windows.Forms.Label()
		Me._lblGeneral_5 = New System.Windows.Forms.Label()
		Me.lblsection = New System.Windows.Forms.Label()
		Me._lblGeneral_9 = New System.Windows.Forms.Label()
		Me._lblGeneral_6 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
		Me.cmdViewCalcs = New System.Windows.Forms.Button()
		Me.MainMenu1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuprintM, Me.mnuExit, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(793, 24)
		Me.MainMenu1.TabIndex = 74
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me._mnufile_3, Me.mnuFileExit, Me.ToolStripMenuItem1, Me.RecentFilesToolStripMenuItem})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
		Me.mnuFileM.Text = "File"
		'
		'mnuOpen
		'
		Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
		Me.mnuOpen.Name = "mnuOpen"
		Me.mnuOpen.Size = New System.Drawing.Size(143, 22)
		Me.mnuOpen.Text = "Open"
		'
		'mnuSave
		'
		Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.Size = New System.Drawing.Size(143, 22)
		Me.mnuSave.Text = "Save"
		'
		'_mnufile_3
		'
		Me._mnufile_3.Name = "_mnufile_3"
		Me._mnufile_3.Size = New System.Drawing.Size(140, 6)
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Size = New System.Drawing.Size(143, 22)
		Me.mnuFileExit.Text = "Exit"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 6)
		'
		'RecentFilesToolStripMenuItem
		'
		Me.RecentFilesToolStripMenuItem.Name = "RecentFilesToolStripMenuItem"
		Me.RecentFilesToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.RecentFilesToolStripMenuItem.Text = "Recent files..."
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
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(40, 20)
		Me.mnuExit.Text = "Exit "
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
		'chkEndStop
		'
		Me.chkEndStop.BackColor = System.Drawing.SystemColors.Control
		Me.chkEndStop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkEndStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEndStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEndStop.Location = New System.Drawing.Point(230, 238)
		Me.chkEndStop.Name = "chkEndStop"
		Me.chkEndStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEndStop.Size = New System.Drawing.Size(201, 21)
		Me.chkEndStop.TabIndex = 73
		Me.chkEndStop.Text = "End stops placed at > B from end "
		Me.chkEndStop.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me._lblLine_2)
		Me.Frame3.Controls.Add(Me._lblLine_1)
		Me.Frame3.Controls.Add(Me._lblLine_0)
		Me.Frame3.Controls.Add(Me.lbl_comb_txt)
		Me.Frame3.Controls.Add(Me.lbl_ir_2)
		Me.Frame3.Controls.Add(Me.lbl_ir_1)
		Me.Frame3.Controls.Add(Me.lbl_ir_0)
		Me.Frame3.Controls.Add(Me.lbl_fig_5_6_pass)
		Me.Frame3.Controls.Add(Me.lbl_fig_5_6)
		Me.Frame3.Controls.Add(Me.lbl_comb_title)
		Me.Frame3.Controls.Add(Me.lbl_Pass_fail_3)
		Me.Frame3.Controls.Add(Me.lbl_Pass_fail_2)
		Me.Frame3.Controls.Add(Me.lbl_Pass_fail_1)
		Me.Frame3.Controls.Add(Me.lbl_Pass_fail_0)
		Me.Frame3.Controls.Add(Me.lbl_shear_allow)
		Me.Frame3.Controls.Add(Me._lblGeneral_20)
		Me.Frame3.Controls.Add(Me.lbl_f2_allow)
		Me.Frame3.Controls.Add(Me._lblGeneral_19)
		Me.Frame3.Controls.Add(Me._lblGeneral_17)
		Me.Frame3.Controls.Add(Me._lblGeneral_18)
		Me.Frame3.Controls.Add(Me.lbl_Pbc)
		Me.Frame3.Controls.Add(Me.lbl_f2_close)
		Me.Frame3.Controls.Add(Me.lbl_f2_text)
		Me.Frame3.Controls.Add(Me.lbl_fvy)
		Me.Frame3.Controls.Add(Me.lbl_f2_rem)
		Me.Frame3.Controls.Add(Me.lbl_f1)
		Me.Frame3.Controls.Add(Me.lbl_shear)
		Me.Frame3.Controls.Add(Me._lblGeneral_16)
		Me.Frame3.Controls.Add(Me._lblGeneral_15)
		Me.Frame3.Controls.Add(Me._lblGeneral_14)
		Me.Frame3.Controls.Add(Me.lbl_R2)
		Me.Frame3.Controls.Add(Me.lbl_R1)
		Me.Frame3.Controls.Add(Me._lblGeneral_13)
		Me.Frame3.Controls.Add(Me._lblGeneral_12)
		Me.Frame3.Controls.Add(Me._lblGeneral_11)
		Me.Frame3.Controls.Add(Me.lbl_l_span)
		Me.Frame3.Controls.Add(Me.lbl_delta)
		Me.Frame3.Controls.Add(Me._lblGeneral_10)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(15, 294)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(635, 178)
		Me.Frame3.TabIndex = 31
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "RESULTS"
		'
		'_lblLine_2
		'
		Me._lblLine_2.BackColor = System.Drawing.Color.Black
		Me._lblLine_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLine_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_2.Location = New System.Drawing.Point(474, 9)
		Me._lblLine_2.Name = "_lblLine_2"
		Me._lblLine_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_2.Size = New System.Drawing.Size(1, 163)
		Me._lblLine_2.TabIndex = 69
		'
		'_lblLine_1
		'
		Me._lblLine_1.BackColor = System.Drawing.Color.Black
		Me._lblLine_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLine_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_1.Location = New System.Drawing.Point(313, 9)
		Me._lblLine_1.Name = "_lblLine_1"
		Me._lblLine_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_1.Size = New System.Drawing.Size(1, 163)
		Me._lblLine_1.TabIndex = 68
		'
		'_lblLine_0
		'
		Me._lblLine_0.BackColor = System.Drawing.Color.Black
		Me._lblLine_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLine_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_0.Location = New System.Drawing.Point(111, 9)
		Me._lblLine_0.Name = "_lblLine_0"
		Me._lblLine_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_0.Size = New System.Drawing.Size(1, 163)
		Me._lblLine_0.TabIndex = 67
		'
		'lbl_comb_txt
		'
		Me.lbl_comb_txt.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_comb_txt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_comb_txt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_comb_txt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_comb_txt.Location = New System.Drawing.Point(487, 47)
		Me.lbl_comb_txt.Name = "lbl_comb_txt"
		Me.lbl_comb_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_comb_txt.Size = New System.Drawing.Size(131, 45)
		Me.lbl_comb_txt.TabIndex = 66
		Me.lbl_comb_txt.Text = "Only applicable to simply supp. beams, load at mid span. IR is a guide only."
		'
		'lbl_ir_2
		'
		Me.lbl_ir_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ir_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ir_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ir_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_ir_2.Location = New System.Drawing.Point(559, 136)
		Me.lbl_ir_2.Name = "lbl_ir_2"
		Me.lbl_ir_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ir_2.Size = New System.Drawing.Size(33, 17)
		Me.lbl_ir_2.TabIndex = 65
		Me.lbl_ir_2.Text = " "
		'
		'lbl_ir_1
		'
		Me.lbl_ir_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ir_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ir_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ir_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_ir_1.Location = New System.Drawing.Point(530, 135)
		Me.lbl_ir_1.Name = "lbl_ir_1"
		Me.lbl_ir_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ir_1.Size = New System.Drawing.Size(25, 30)
		Me.lbl_ir_1.TabIndex = 64
		Me.lbl_ir_1.Text = "f2 F2"
		'
		'lbl_ir_0
		'
		Me.lbl_ir_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ir_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ir_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ir_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_ir_0.Location = New System.Drawing.Point(488, 134)
		Me.lbl_ir_0.Name = "lbl_ir_0"
		Me.lbl_ir_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ir_0.Size = New System.Drawing.Size(32, 31)
		Me.lbl_ir_0.TabIndex = 63
		Me.lbl_ir_0.Text = "f1   + Pbc"
		'
		'lbl_fig_5_6_pass
		'
		Me.lbl_fig_5_6_pass.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_fig_5_6_pass.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_fig_5_6_pass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_fig_5_6_pass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_fig_5_6_pass.Location = New System.Drawing.Point(557, 105)
		Me.lbl_fig_5_6_pass.Name = "lbl_fig_5_6_pass"
		Me.lbl_fig_5_6_pass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_fig_5_6_pass.Size = New System.Drawing.Size(33, 17)
		Me.lbl_fig_5_6_pass.TabIndex = 62
		Me.lbl_fig_5_6_pass.Text = " "
		'
		'lbl_fig_5_6
		'
		Me.lbl_fig_5_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_fig_5_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_fig_5_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_fig_5_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_fig_5_6.Location = New System.Drawing.Point(486, 95)
		Me.lbl_fig_5_6.Name = "lbl_fig_5_6"
		Me.lbl_fig_5_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_fig_5_6.Size = New System.Drawing.Size(69, 33)
		Me.lbl_fig_5_6.TabIndex = 61
		Me.lbl_fig_5_6.Text = " "
		'
		'lbl_comb_title
		'
		Me.lbl_comb_title.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_comb_title.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_comb_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_comb_title.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_comb_title.Location = New System.Drawing.Point(486, 20)
		Me.lbl_comb_title.Name = "lbl_comb_title"
		Me.lbl_comb_title.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_comb_title.Size = New System.Drawing.Size(121, 17)
		Me.lbl_comb_title.TabIndex = 60
		Me.lbl_comb_title.Text = "Combined f1 and f2 "
		'
		'lbl_Pass_fail_3
		'
		Me.lbl_Pass_fail_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pass_fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lbl_Pass_fail_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pass_fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pass_fail_3.ForeColor = System.Drawing.Color.White
		Me.lbl_Pass_fail_3.Location = New System.Drawing.Point(604, 104)
		Me.lbl_Pass_fail_3.Name = "lbl_Pass_fail_3"
		Me.lbl_Pass_fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pass_fail_3.Size = New System.Drawing.Size(16, 16)
		Me.lbl_Pass_fail_3.TabIndex = 59
		Me.lbl_Pass_fail_3.Text = " "
		Me.lbl_Pass_fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_Pass_fail_2
		'
		Me.lbl_Pass_fail_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pass_fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lbl_Pass_fail_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pass_fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pass_fail_2.ForeColor = System.Drawing.Color.White
		Me.lbl_Pass_fail_2.Location = New System.Drawing.Point(431, 147)
		Me.lbl_Pass_fail_2.Name = "lbl_Pass_fail_2"
		Me.lbl_Pass_fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pass_fail_2.Size = New System.Drawing.Size(16, 16)
		Me.lbl_Pass_fail_2.TabIndex = 58
		Me.lbl_Pass_fail_2.Text = " "
		Me.lbl_Pass_fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_Pass_fail_1
		'
		Me.lbl_Pass_fail_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pass_fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lbl_Pass_fail_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pass_fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pass_fail_1.ForeColor = System.Drawing.Color.White
		Me.lbl_Pass_fail_1.Location = New System.Drawing.Point(431, 84)
		Me.lbl_Pass_fail_1.Name = "lbl_Pass_fail_1"
		Me.lbl_Pass_fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pass_fail_1.Size = New System.Drawing.Size(16, 16)
		Me.lbl_Pass_fail_1.TabIndex = 57
		Me.lbl_Pass_fail_1.Text = " "
		Me.lbl_Pass_fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_Pass_fail_0
		'
		Me.lbl_Pass_fail_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pass_fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lbl_Pass_fail_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pass_fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pass_fail_0.ForeColor = System.Drawing.Color.White
		Me.lbl_Pass_fail_0.Location = New System.Drawing.Point(431, 48)
		Me.lbl_Pass_fail_0.Name = "lbl_Pass_fail_0"
		Me.lbl_Pass_fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pass_fail_0.Size = New System.Drawing.Size(16, 16)
		Me.lbl_Pass_fail_0.TabIndex = 56
		Me.lbl_Pass_fail_0.Text = " "
		Me.lbl_Pass_fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_shear_allow
		'
		Me.lbl_shear_allow.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_shear_allow.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_shear_allow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_shear_allow.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_shear_allow.Location = New System.Drawing.Point(380, 148)
		Me.lbl_shear_allow.Name = "lbl_shear_allow"
		Me.lbl_shear_allow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_shear_allow.Size = New System.Drawing.Size(41, 17)
		Me.lbl_shear_allow.TabIndex = 55
		Me.lbl_shear_allow.Text = " "
		'
		'_lblGeneral_20
		'
		Me._lblGeneral_20.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_20.Location = New System.Drawing.Point(326, 148)
		Me._lblGeneral_20.Name = "_lblGeneral_20"
		Me._lblGeneral_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_20.Size = New System.Drawing.Size(51, 17)
		Me._lblGeneral_20.TabIndex = 54
		Me._lblGeneral_20.Text = "Shear ="
		'
		'lbl_f2_allow
		'
		Me.lbl_f2_allow.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_f2_allow.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_f2_allow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_f2_allow.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_f2_allow.Location = New System.Drawing.Point(380, 85)
		Me.lbl_f2_allow.Name = "lbl_f2_allow"
		Me.lbl_f2_allow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_f2_allow.Size = New System.Drawing.Size(41, 17)
		Me.lbl_f2_allow.TabIndex = 53
		Me.lbl_f2_allow.Text = " "
		'
		'_lblGeneral_19
		'
		Me._lblGeneral_19.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_19.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_19.Location = New System.Drawing.Point(326, 86)
		Me._lblGeneral_19.Name = "_lblGeneral_19"
		Me._lblGeneral_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_19.Size = New System.Drawing.Size(48, 17)
		Me._lblGeneral_19.TabIndex = 52
		Me._lblGeneral_19.Text = "F2     ="
		'
		'_lblGeneral_17
		'
		Me._lblGeneral_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_17.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_17.Location = New System.Drawing.Point(326, 20)
		Me._lblGeneral_17.Name = "_lblGeneral_17"
		Me._lblGeneral_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_17.Size = New System.Drawing.Size(145, 17)
		Me._lblGeneral_17.TabIndex = 51
		Me._lblGeneral_17.Text = "Allowable stresses (MPa)"
		'
		'_lblGeneral_18
		'
		Me._lblGeneral_18.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_18.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_18.Location = New System.Drawing.Point(326, 48)
		Me._lblGeneral_18.Name = "_lblGeneral_18"
		Me._lblGeneral_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_18.Size = New System.Drawing.Size(48, 17)
		Me._lblGeneral_18.TabIndex = 50
		Me._lblGeneral_18.Text = "Pbc  ="
		'
		'lbl_Pbc
		'
		Me.lbl_Pbc.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Pbc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Pbc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Pbc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Pbc.Location = New System.Drawing.Point(380, 49)
		Me.lbl_Pbc.Name = "lbl_Pbc"
		Me.lbl_Pbc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Pbc.Size = New System.Drawing.Size(41, 17)
		Me.lbl_Pbc.TabIndex = 49
		Me.lbl_Pbc.Text = " "
		'
		'lbl_f2_close
		'
		Me.lbl_f2_close.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_f2_close.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_f2_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_f2_close.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_f2_close.Location = New System.Drawing.Point(262, 104)
		Me.lbl_f2_close.Name = "lbl_f2_close"
		Me.lbl_f2_close.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_f2_close.Size = New System.Drawing.Size(44, 17)
		Me.lbl_f2_close.TabIndex = 48
		Me.lbl_f2_close.Text = " "
		'
		'lbl_f2_text
		'
		Me.lbl_f2_text.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_f2_text.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_f2_text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_f2_text.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_f2_text.Location = New System.Drawing.Point(124, 104)
		Me.lbl_f2_text.Name = "lbl_f2_text"
		Me.lbl_f2_text.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_f2_text.Size = New System.Drawing.Size(136, 28)
		Me.lbl_f2_text.TabIndex = 47
		Me.lbl_f2_text.Text = "flange transverse      (f2) (trolley at beam end)"
		'
		'lbl_fvy
		'
		Me.lbl_fvy.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_fvy.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_fvy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_fvy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_fvy.Location = New System.Drawing.Point(262, 148)
		Me.lbl_fvy.Name = "lbl_fvy"
		Me.lbl_fvy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_fvy.Size = New System.Drawing.Size(47, 17)
		Me.lbl_fvy.TabIndex = 46
		Me.lbl_fvy.Text = " "
		'
		'lbl_f2_rem
		'
		Me.lbl_f2_rem.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_f2_rem.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_f2_rem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_f2_rem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_f2_rem.Location = New System.Drawing.Point(262, 72)
		Me.lbl_f2_rem.Name = "lbl_f2_rem"
		Me.lbl_f2_rem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_f2_rem.Size = New System.Drawing.Size(44, 17)
		Me.lbl_f2_rem.TabIndex = 45
		Me.lbl_f2_rem.Text = " "
		'
		'lbl_f1
		'
		Me.lbl_f1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_f1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_f1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_f1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_f1.Location = New System.Drawing.Point(262, 48)
		Me.lbl_f1.Name = "lbl_f1"
		Me.lbl_f1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_f1.Size = New System.Drawing.Size(44, 17)
		Me.lbl_f1.TabIndex = 44
		Me.lbl_f1.Text = " "
		'
		'lbl_shear
		'
		Me.lbl_shear.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_shear.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_shear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_shear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_shear.Location = New System.Drawing.Point(124, 148)
		Me.lbl_shear.Name = "lbl_shear"
		Me.lbl_shear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_shear.Size = New System.Drawing.Size(136, 17)
		Me.lbl_shear.TabIndex = 43
		Me.lbl_shear.Text = "Max shear"
		'
		'_lblGeneral_16
		'
		Me._lblGeneral_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_16.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_16.Location = New System.Drawing.Point(124, 72)
		Me._lblGeneral_16.Name = "_lblGeneral_16"
		Me._lblGeneral_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_16.Size = New System.Drawing.Size(136, 28)
		Me._lblGeneral_16.TabIndex = 42
		Me._lblGeneral_16.Text = "flange transverse      (f2) (trolley remote from end)"
		'
		'_lblGeneral_15
		'
		Me._lblGeneral_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_15.Location = New System.Drawing.Point(124, 48)
		Me._lblGeneral_15.Name = "_lblGeneral_15"
		Me._lblGeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_15.Size = New System.Drawing.Size(136, 17)
		Me._lblGeneral_15.TabIndex = 41
		Me._lblGeneral_15.Text = "longitudinal bending  (f1)"
		'
		'_lblGeneral_14
		'
		Me._lblGeneral_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_14.Location = New System.Drawing.Point(125, 21)
		Me._lblGeneral_14.Name = "_lblGeneral_14"
		Me._lblGeneral_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_14.Size = New System.Drawing.Size(145, 17)
		Me._lblGeneral_14.TabIndex = 40
		Me._lblGeneral_14.Text = "Member stresses  (MPa)"
		'
		'lbl_R2
		'
		Me.lbl_R2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_R2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_R2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_R2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_R2.Location = New System.Drawing.Point(40, 148)
		Me.lbl_R2.Name = "lbl_R2"
		Me.lbl_R2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_R2.Size = New System.Drawing.Size(57, 17)
		Me.lbl_R2.TabIndex = 39
		'
		'lbl_R1
		'
		Me.lbl_R1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_R1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_R1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_R1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_R1.Location = New System.Drawing.Point(40, 127)
		Me.lbl_R1.Name = "lbl_R1"
		Me.lbl_R1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_R1.Size = New System.Drawing.Size(57, 17)
		Me.lbl_R1.TabIndex = 38
		Me.lbl_R1.Text = " "
		'
		'_lblGeneral_13
		'
		Me._lblGeneral_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_13.Location = New System.Drawing.Point(12, 148)
		Me._lblGeneral_13.Name = "_lblGeneral_13"
		Me._lblGeneral_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_13.Size = New System.Drawing.Size(26, 17)
		Me._lblGeneral_13.TabIndex = 37
		Me._lblGeneral_13.Text = "R2"
		'
		'_lblGeneral_12
		'
		Me._lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_12.Location = New System.Drawing.Point(13, 127)
		Me._lblGeneral_12.Name = "_lblGeneral_12"
		Me._lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_12.Size = New System.Drawing.Size(25, 17)
		Me._lblGeneral_12.TabIndex = 36
		Me._lblGeneral_12.Text = "R1"
		'
		'_lblGeneral_11
		'
		Me._lblGeneral_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_11.Location = New System.Drawing.Point(12, 105)
		Me._lblGeneral_11.Name = "_lblGeneral_11"
		Me._lblGeneral_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_11.Size = New System.Drawing.Size(97, 17)
		Me._lblGeneral_11.TabIndex = 35
		Me._lblGeneral_11.Text = "Reactions  (kN)"
		'
		'lbl_l_span
		'
		Me.lbl_l_span.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_l_span.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_l_span.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_l_span.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_l_span.Location = New System.Drawing.Point(9, 72)
		Me.lbl_l_span.Name = "lbl_l_span"
		Me.lbl_l_span.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_l_span.Size = New System.Drawing.Size(99, 20)
		Me.lbl_l_span.TabIndex = 34
		Me.lbl_l_span.Text = " "
		'
		'lbl_delta
		'
		Me.lbl_delta.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_delta.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_delta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_delta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_delta.Location = New System.Drawing.Point(9, 54)
		Me.lbl_delta.Name = "lbl_delta"
		Me.lbl_delta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_delta.Size = New System.Drawing.Size(49, 17)
		Me.lbl_delta.TabIndex = 33
		Me.lbl_delta.Text = " "
		'
		'_lblGeneral_10
		'
		Me._lblGeneral_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_10.Location = New System.Drawing.Point(6, 21)
		Me._lblGeneral_10.Name = "_lblGeneral_10"
		Me._lblGeneral_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_10.Size = New System.Drawing.Size(104, 29)
		Me._lblGeneral_10.TabIndex = 32
		Me._lblGeneral_10.Text = "Maximum STATIC deflection "
		'
		'txtData
		'
		Me.txtData.AcceptsReturn = True
		Me.txtData.BackColor = System.Drawing.SystemColors.Window
		Me.txtData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtData.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtData.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtData.Location = New System.Drawing.Point(645, 33)
		Me.txtData.MaxLength = 0
		Me.txtData.Multiline = True
		Me.txtData.Name = "txtData"
		Me.txtData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtData.Size = New System.Drawing.Size(145, 181)
		Me.txtData.TabIndex = 28
		'
		'Combo_sect
		'
		Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
		Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo_sect.Location = New System.Drawing.Point(464, 48)
		Me.Combo_sect.Name = "Combo_sect"
		Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo_sect.Size = New System.Drawing.Size(161, 21)
		Me.Combo_sect.TabIndex = 27
		Me.Combo_sect.Text = "British"
		'
		'list2
		'
		Me.list2.BackColor = System.Drawing.SystemColors.Window
		Me.list2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.list2.Cursor = System.Windows.Forms.Cursors.Default
		Me.list2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.list2.Location = New System.Drawing.Point(154, 173)
		Me.list2.Name = "list2"
		Me.list2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.list2.Size = New System.Drawing.Size(57, 28)
		Me.list2.TabIndex = 3
		'
		'txt_kl
		'
		Me.txt_kl.AcceptsReturn = True
		Me.txt_kl.BackColor = System.Drawing.SystemColors.Window
		Me.txt_kl.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_kl.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_kl.Location = New System.Drawing.Point(384, 199)
		Me.txt_kl.MaxLength = 0
		Me.txt_kl.Name = "txt_kl"
		Me.txt_kl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_kl.Size = New System.Drawing.Size(57, 20)
		Me.txt_kl.TabIndex = 7
		Me.txt_kl.Text = " "
		'
		'txt_centres
		'
		Me.txt_centres.AcceptsReturn = True
		Me.txt_centres.BackColor = System.Drawing.SystemColors.Window
		Me.txt_centres.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_centres.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_centres.Location = New System.Drawing.Point(155, 128)
		Me.txt_centres.MaxLength = 0
		Me.txt_centres.Name = "txt_centres"
		Me.txt_centres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_centres.Size = New System.Drawing.Size(57, 20)
		Me.txt_centres.TabIndex = 2
		Me.txt_centres.Text = " "
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.optHoist_1)
		Me.Frame2.Controls.Add(Me.optHoist_0)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(16, 224)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(190, 61)
		Me.Frame2.TabIndex = 22
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "hoist type"
		'
		'optHoist_1
		'
		Me.optHoist_1.BackColor = System.Drawing.SystemColors.Control
		Me.optHoist_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optHoist_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optHoist_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHoist_1.Location = New System.Drawing.Point(25, 36)
		Me.optHoist_1.Name = "optHoist_1"
		Me.optHoist_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optHoist_1.Size = New System.Drawing.Size(150, 19)
		Me.optHoist_1.TabIndex = 75
		Me.optHoist_1.TabStop = True
		Me.optHoist_1.Text = "manual (DAF = 1.10)"
		Me.optHoist_1.UseVisualStyleBackColor = False
		'
		'optHoist_0
		'
		Me.optHoist_0.BackColor = System.Drawing.SystemColors.Control
		Me.optHoist_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optHoist_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optHoist_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optHoist_0.Location = New System.Drawing.Point(25, 18)
		Me.optHoist_0.Name = "optHoist_0"
		Me.optHoist_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optHoist_0.Size = New System.Drawing.Size(150, 17)
		Me.optHoist_0.TabIndex = 74
		Me.optHoist_0.TabStop = True
		Me.optHoist_0.Text = "electric (DAF = 1.25)"
		Me.optHoist_0.UseVisualStyleBackColor = False
		'
		'txt_backspan
		'
		Me.txt_backspan.AcceptsReturn = True
		Me.txt_backspan.BackColor = System.Drawing.SystemColors.Window
		Me.txt_backspan.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_backspan.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_backspan.Location = New System.Drawing.Point(384, 173)
		Me.txt_backspan.MaxLength = 0
		Me.txt_backspan.Name = "txt_backspan"
		Me.txt_backspan.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_backspan.Size = New System.Drawing.Size(57, 20)
		Me.txt_backspan.TabIndex = 6
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optSpan_1)
		Me.Frame1.Controls.Add(Me.optSpan_0)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(235, 75)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(206, 60)
		Me.Frame1.TabIndex = 20
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Span type"
		'
		'optSpan_1
		'
		Me.optSpan_1.BackColor = System.Drawing.SystemColors.Control
		Me.optSpan_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optSpan_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSpan_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpan_1.Location = New System.Drawing.Point(50, 32)
		Me.optSpan_1.Name = "optSpan_1"
		Me.optSpan_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSpan_1.Size = New System.Drawing.Size(118, 23)
		Me.optSpan_1.TabIndex = 77
		Me.optSpan_1.TabStop = True
		Me.optSpan_1.Text = "cantilever"
		Me.optSpan_1.UseVisualStyleBackColor = False
		'
		'optSpan_0
		'
		Me.optSpan_0.BackColor = System.Drawing.SystemColors.Control
		Me.optSpan_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optSpan_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSpan_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpan_0.Location = New System.Drawing.Point(50, 13)
		Me.optSpan_0.Name = "optSpan_0"
		Me.optSpan_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSpan_0.Size = New System.Drawing.Size(118, 20)
		Me.optSpan_0.TabIndex = 76
		Me.optSpan_0.TabStop = True
		Me.optSpan_0.Text = "simply supported"
		Me.optSpan_0.UseVisualStyleBackColor = False
		'
		'txt_SWL
		'
		Me.txt_SWL.AcceptsReturn = True
		Me.txt_SWL.BackColor = System.Drawing.SystemColors.Window
		Me.txt_SWL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_SWL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_SWL.Location = New System.Drawing.Point(155, 88)
		Me.txt_SWL.MaxLength = 0
		Me.txt_SWL.Name = "txt_SWL"
		Me.txt_SWL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_SWL.Size = New System.Drawing.Size(57, 20)
		Me.txt_SWL.TabIndex = 1
		Me.txt_SWL.Text = " "
		'
		'txt_trolley
		'
		Me.txt_trolley.AcceptsReturn = True
		Me.txt_trolley.BackColor = System.Drawing.SystemColors.Window
		Me.txt_trolley.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_trolley.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_trolley.Location = New System.Drawing.Point(155, 56)
		Me.txt_trolley.MaxLength = 0
		Me.txt_trolley.Name = "txt_trolley"
		Me.txt_trolley.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_trolley.Size = New System.Drawing.Size(57, 20)
		Me.txt_trolley.TabIndex = 0
		Me.txt_trolley.Text = " "
		'
		'txt_span
		'
		Me.txt_span.AcceptsReturn = True
		Me.txt_span.BackColor = System.Drawing.SystemColors.Window
		Me.txt_span.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_span.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_span.Location = New System.Drawing.Point(384, 140)
		Me.txt_span.MaxLength = 0
		Me.txt_span.Name = "txt_span"
		Me.txt_span.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_span.Size = New System.Drawing.Size(57, 20)
		Me.txt_span.TabIndex = 5
		Me.txt_span.Text = " "
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(464, 256)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(161, 23)
		Me.Command2.TabIndex = 10
		Me.Command2.Text = "View  definition diagram"
		Me.Command2.UseVisualStyleBackColor = True
		'
		'cmdUserSection
		'
		Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUserSection.Location = New System.Drawing.Point(464, 192)
		Me.cmdUserSection.Name = "cmdUserSection"
		Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUserSection.Size = New System.Drawing.Size(161, 23)
		Me.cmdUserSection.TabIndex = 9
		Me.cmdUserSection.Text = "Input section data directly"
		Me.cmdUserSection.UseVisualStyleBackColor = True
		'
		'lstSections
		'
		Me.lstSections.BackColor = System.Drawing.SystemColors.Window
		Me.lstSections.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSections.Location = New System.Drawing.Point(464, 69)
		Me.lstSections.Name = "lstSections"
		Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSections.Size = New System.Drawing.Size(161, 106)
		Me.lstSections.TabIndex = 8
		'
		'List1
		'
		Me.List1.BackColor = System.Drawing.Color.White
		Me.List1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.List1.Cursor = System.Windows.Forms.Cursors.Default
		Me.List1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.List1.Location = New System.Drawing.Point(391, 40)
		Me.List1.Name = "List1"
		Me.List1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.List1.Size = New System.Drawing.Size(42, 28)
		Me.List1.TabIndex = 4
		'
		'_lblLine_4
		'
		Me._lblLine_4.BackColor = System.Drawing.Color.Black
		Me._lblLine_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_4.Location = New System.Drawing.Point(457, 25)
		Me._lblLine_4.Name = "_lblLine_4"
		Me._lblLine_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_4.Size = New System.Drawing.Size(1, 256)
		Me._lblLine_4.TabIndex = 71
		'
		'_lblLine_3
		'
		Me._lblLine_3.BackColor = System.Drawing.Color.Black
		Me._lblLine_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLine_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLine_3.Location = New System.Drawing.Point(219, 24)
		Me._lblLine_3.Name = "_lblLine_3"
		Me._lblLine_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLine_3.Size = New System.Drawing.Size(1, 256)
		Me._lblLine_3.TabIndex = 70
		'
		'lblBeamWeight
		'
		Me.lblBeamWeight.BackColor = System.Drawing.SystemColors.Control
		Me.lblBeamWeight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBeamWeight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBeamWeight.Location = New System.Drawing.Point(735, 230)
		Me.lblBeamWeight.Name = "lblBeamWeight"
		Me.lblBeamWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBeamWeight.Size = New System.Drawing.Size(55, 16)
		Me.lblBeamWeight.TabIndex = 30
		'
		'_lblGeneral_21
		'
		Me._lblGeneral_21.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGeneral_21.Location = New System.Drawing.Point(645, 230)
		Me._lblGeneral_21.Name = "_lblGeneral_21"
		Me._lblGeneral_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_21.Size = New System.Drawing.Size(95, 20)
		Me._lblGeneral_21.TabIndex = 29
		Me._lblGeneral_21.Text = "Beam mass (kg)"
		'
		'_lblGeneral_4
		'
		Me._lblGeneral_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_4.Location = New System.Drawing.Point(10, 168)
		Me._lblGeneral_4.Name = "_lblGeneral_4"
		Me._lblGeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_4.Size = New System.Drawing.Size(150, 41)
		Me._lblGeneral_4.TabIndex = 26
		Me._lblGeneral_4.Text = "Position of trolley wheels on flange.  "
		'
		'_lblGeneral_7
		'
		Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_7.Location = New System.Drawing.Point(230, 199)
		Me._lblGeneral_7.Name = "_lblGeneral_7"
		Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_7.Size = New System.Drawing.Size(117, 33)
		Me._lblGeneral_7.TabIndex = 25
		Me._lblGeneral_7.Text = "Compression flange effective length factor"
		'
		'lbl_warning
		'
		Me.lbl_warning.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_warning.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_warning.ForeColor = System.Drawing.Color.White
		Me.lbl_warning.Location = New System.Drawing.Point(240, 263)
		Me.lbl_warning.Name = "lbl_warning"
		Me.lbl_warning.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_warning.Size = New System.Drawing.Size(193, 19)
		Me.lbl_warning.TabIndex = 24
		Me.lbl_warning.Text = " "
		Me.lbl_warning.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblGeneral_3
		'
		Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_3.Location = New System.Drawing.Point(10, 120)
		Me._lblGeneral_3.Name = "_lblGeneral_3"
		Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_3.Size = New System.Drawing.Size(145, 41)
		Me._lblGeneral_3.TabIndex = 23
		Me._lblGeneral_3.Text = "Trolley wheel centres (mm)    (along beam). Zero for two wheeled trolleys"
		'
		'lbl_backspan
		'
		Me.lbl_backspan.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_backspan.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_backspan.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_backspan.Location = New System.Drawing.Point(230, 175)
		Me.lbl_backspan.Name = "lbl_backspan"
		Me.lbl_backspan.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_backspan.Size = New System.Drawing.Size(160, 15)
		Me.lbl_backspan.TabIndex = 21
		Me.lbl_backspan.Text = "Cantilever back span    (mm)"
		'
		'_lblGeneral_2
		'
		Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_2.Location = New System.Drawing.Point(10, 92)
		Me._lblGeneral_2.Name = "_lblGeneral_2"
		Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_2.Size = New System.Drawing.Size(145, 17)
		Me._lblGeneral_2.TabIndex = 19
		Me._lblGeneral_2.Text = "Safe Working Load  (kN)"
		'
		'_lblGeneral_1
		'
		Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_1.Location = New System.Drawing.Point(9, 58)
		Me._lblGeneral_1.Name = "_lblGeneral_1"
		Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_1.Size = New System.Drawing.Size(140, 19)
		Me._lblGeneral_1.TabIndex = 18
		Me._lblGeneral_1.Text = "Trolley self weight     (kN) "
		'
		'_lblGeneral_0
		'
		Me._lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_0.Location = New System.Drawing.Point(6, 32)
		Me._lblGeneral_0.Name = "_lblGeneral_0"
		Me._lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_0.Size = New System.Drawing.Size(65, 17)
		Me._lblGeneral_0.TabIndex = 17
		Me._lblGeneral_0.Text = "Hoist Data"
		'
		'lbl_span
		'
		Me.lbl_span.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_span.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_span.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_span.Location = New System.Drawing.Point(230, 142)
		Me.lbl_span.Name = "lbl_span"
		Me.lbl_span.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_span.Size = New System.Drawing.Size(160, 19)
		Me.lbl_span.TabIndex = 16
		Me.lbl_span.Text = "Span  (beam or cantil.)  (mm)"
		'
		'_lblGeneral_8
		'
		Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_8.Location = New System.Drawing.Point(464, 32)
		Me._lblGeneral_8.Name = "_lblGeneral_8"
		Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_8.Size = New System.Drawing.Size(97, 12)
		Me._lblGeneral_8.TabIndex = 15
		Me._lblGeneral_8.Text = "Select section"
		'
		'_lblGeneral_5
		'
		Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_5.Location = New System.Drawing.Point(232, 32)
		Me._lblGeneral_5.Name = "_lblGeneral_5"
		Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_5.Size = New System.Drawing.Size(74, 17)
		Me._lblGeneral_5.TabIndex = 14
		Me._lblGeneral_5.Text = "Beam Data "
		'
		'lblsection
		'
		Me.lblsection.BackColor = System.Drawing.SystemColors.Control
		Me.lblsection.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblsection.ForeColor = System.Drawing.Color.Black
		Me.lblsection.Location = New System.Drawing.Point(512, 226)
		Me.lblsection.Name = "lblsection"
		Me.lblsection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblsection.Size = New System.Drawing.Size(121, 17)
		Me.lblsection.TabIndex = 13
		Me.lblsection.Text = " "
		'
		'_lblGeneral_9
		'
		Me._lblGeneral_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_9.Location = New System.Drawing.Point(464, 226)
		Me._lblGeneral_9.Name = "_lblGeneral_9"
		Me._lblGeneral_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_9.Size = New System.Drawing.Size(49, 17)
		Me._lblGeneral_9.TabIndex = 12
		Me._lblGeneral_9.Text = "Section"
		'
		'_lblGeneral_6
		'
		Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_6.Location = New System.Drawing.Point(240, 56)
		Me._lblGeneral_6.Name = "_lblGeneral_6"
		Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_6.Size = New System.Drawing.Size(155, 19)
		Me._lblGeneral_6.TabIndex = 11
		Me._lblGeneral_6.Text = "Steel grade    [ BS 4360 ]"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(10, 195)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(100, 13)
		Me.Label1.TabIndex = 75
		Me.Label1.Text = "(B = flange breadth)"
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
		'cmdViewCalcs
		'
		Me.cmdViewCalcs.Location = New System.Drawing.Point(681, 305)
		Me.cmdViewCalcs.Name = "cmdViewCalcs"
		Me.cmdViewCalcs.Size = New System.Drawing.Size(85, 25)
		Me.cmdViewCalcs.TabIndex = 76
		Me.cmdViewCalcs.Text = "Calc details"
		Me.cmdViewCalcs.UseVisualStyleBackColor = True
		Me.cmdViewCalcs.Visible = False
		'
		'frmRunwayBeam_1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(793, 479)
		Me.Controls.Add(Me.cmdViewCalcs)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.chkEndStop)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.txtData)
		Me.Controls.Add(Me.Combo_sect)
		Me.Controls.Add(Me.list2)
		Me.Controls.Add(Me.txt_kl)
		Me.Controls.Add(Me.txt_centres)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.txt_backspan)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.txt_SWL)
		Me.Controls.Add(Me.txt_trolley)
		Me.Controls.Add(Me.txt_span)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.cmdUserSection)
		Me.Controls.Add(Me.lstSections)
		Me.Controls.Add(Me.List1)
		Me.Controls.Add(Me._lblLine_4)
		Me.Controls.Add(Me._lblLine_3)
		Me.Controls.Add(Me.lblBeamWeight)
		Me.Controls.Add(Me._lblGeneral_21)
		Me.Controls.Add(Me._lblGeneral_4)
		Me.Controls.Add(Me._lblGeneral_7)
		Me.Controls.Add(Me.lbl_warning)
		Me.Controls.Add(Me._lblGeneral_3)
		Me.Controls.Add(Me.lbl_backspan)
		Me.Controls.Add(Me._lblGeneral_2)
		Me.Controls.Add(Me._lblGeneral_1)
		Me.Controls.Add(Me._lblGeneral_0)
		Me.Controls.Add(Me.lbl_span)
		Me.Controls.Add(Me._lblGeneral_8)
		Me.Controls.Add(Me._lblGeneral_5)
		Me.Controls.Add(Me.lblsection)
		Me.Controls.Add(Me._lblGeneral_9)
		Me.Controls.Add(Me._lblGeneral_6)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(38, 65)
		Me.Name = "frmRunwayBeam_1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
