Partial Class frmApiPunchLRFD_1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> private sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApiPunchLRFD_1))
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuFile_3 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuMSWord = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpUTS = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuHelp_4 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.lbl_brace_f_2 = New System.Windows.Forms.Label()
		Me.lbl_brace_f_1 = New System.Windows.Forms.Label()
		Me.lbl_brace_f_0 = New System.Windows.Forms.Label()
		Me.lbl_stresses_7 = New System.Windows.Forms.Label()
		Me.lbl_stresses_6 = New System.Windows.Forms.Label()
		Me.lbl_stresses_5 = New System.Windows.Forms.Label()
		Me.lbl_stresses_4 = New System.Windows.Forms.Label()
		Me.lbl_chord_f_2 = New System.Windows.Forms.Label()
		Me.lbl_chord_f_1 = New System.Windows.Forms.Label()
		Me.lbl_chord_f_0 = New System.Windows.Forms.Label()
		Me.lbl_stresses_3 = New System.Windows.Forms.Label()
		Me.lbl_stresses_2 = New System.Windows.Forms.Label()
		Me.lbl_stresses_1 = New System.Windows.Forms.Label()
		Me.lbl_stresses_0 = New System.Windows.Forms.Label()
		Me.fraLoads = New System.Windows.Forms.GroupBox()
		Me.txtInput_4 = New System.Windows.Forms.TextBox()
		Me.txtInput_5 = New System.Windows.Forms.TextBox()
		Me.txtInput_6 = New System.Windows.Forms.TextBox()
		Me.txtInput_10 = New System.Windows.Forms.TextBox()
		Me.txtInput_11 = New System.Windows.Forms.TextBox()
		Me.txtInput_12 = New System.Windows.Forms.TextBox()
		Me.lblUnits_2 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.fraMembers = New System.Windows.Forms.GroupBox()
		Me.txtInput_0 = New System.Windows.Forms.TextBox()
		Me.txtInput_1 = New System.Windows.Forms.TextBox()
		Me.txtInput_2 = New System.Windows.Forms.TextBox()
		Me.txtInput_7 = New System.Windows.Forms.TextBox()
		Me.txtInput_8 = New System.Windows.Forms.TextBox()
		Me.txtInput_9 = New System.Windows.Forms.TextBox()
		Me.txtInput_3 = New System.Windows.Forms.TextBox()
		Me.lblUnits_1 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.Label37 = New System.Windows.Forms.Label()
		Me.fraGeometry = New System.Windows.Forms.GroupBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.optJoint_Xwith = New System.Windows.Forms.RadioButton()
		Me.optJoint_Xwo = New System.Windows.Forms.RadioButton()
		Me.optJoint_TY = New System.Windows.Forms.RadioButton()
		Me.optJoint_K = New System.Windows.Forms.RadioButton()
		Me.txtInput_13 = New System.Windows.Forms.TextBox()
		Me.txtInput_14 = New System.Windows.Forms.TextBox()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.optJointOverlapped = New System.Windows.Forms.RadioButton()
		Me.optJointSimple = New System.Windows.Forms.RadioButton()
		Me.txt_olap_L1 = New System.Windows.Forms.TextBox()
		Me.txt_olap_L2 = New System.Windows.Forms.TextBox()
		Me.cmd_olap = New System.Windows.Forms.Button()
		Me.txt_olap_tw = New System.Windows.Forms.TextBox()
		Me.lbl_olap_L1 = New System.Windows.Forms.Label()
		Me.lbl_olap_L2 = New System.Windows.Forms.Label()
		Me.lbl_olap_tw = New System.Windows.Forms.Label()
		Me.Pic_geom = New System.Windows.Forms.PictureBox()
		Me.lblUnits_0 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.optUnits_0 = New System.Windows.Forms.RadioButton()
		Me.optUnits_1 = New System.Windows.Forms.RadioButton()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.chkChordA = New System.Windows.Forms.CheckBox()
		Me.txt_chord_A = New System.Windows.Forms.TextBox()
		Me.lblPuMu = New System.Windows.Forms.Label()
		Me.lblIR2 = New System.Windows.Forms.Label()
		Me.lblIR4 = New System.Windows.Forms.Label()
		Me.lblIR1 = New System.Windows.Forms.Label()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_0 = New System.Windows.Forms.Label()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.lblIR3 = New System.Windows.Forms.Label()
		Me.lblIR5 = New System.Windows.Forms.Label()
		Me.lblIR51 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_1 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_2 = New System.Windows.Forms.Label()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.lbl_chord_A = New System.Windows.Forms.Label()
		Me._Lbl_q_h_0 = New System.Windows.Forms.Label()
		Me._Lbl_q_h_1 = New System.Windows.Forms.Label()
		Me.Lbl_q_0 = New System.Windows.Forms.Label()
		Me.Lbl_q_1 = New System.Windows.Forms.Label()
		Me.Lbl_q_2 = New System.Windows.Forms.Label()
		Me.Lbl_q_3 = New System.Windows.Forms.Label()
		Me.Lbl_q_4 = New System.Windows.Forms.Label()
		Me.Lbl_q_5 = New System.Windows.Forms.Label()
		Me.lblIR52 = New System.Windows.Forms.Label()
		Me.lbl_cap_1 = New System.Windows.Forms.Label()
		Me.lbl_cap_2 = New System.Windows.Forms.Label()
		Me.lbl_cap_3 = New System.Windows.Forms.Label()
		Me.lblPass_Fail_3 = New System.Windows.Forms.Label()
		Me.lbl_ir_0 = New System.Windows.Forms.Label()
		Me.lbl_ir_1 = New System.Windows.Forms.Label()
		Me.lbl_ir_2 = New System.Windows.Forms.Label()
		Me.lbl_ir_3 = New System.Windows.Forms.Label()
		Me.img_gamma = New System.Windows.Forms.PictureBox()
		Me.img_beta = New System.Windows.Forms.PictureBox()
		Me.img_tor = New System.Windows.Forms.PictureBox()
		Me.lbl_sym_0 = New System.Windows.Forms.Label()
		Me.lbl_sym_1 = New System.Windows.Forms.Label()
		Me.lbl_sym_2 = New System.Windows.Forms.Label()
		Me.cmd_X_chords = New System.Windows.Forms.Button()
		Me.lblPrintingFromXchord = New System.Windows.Forms.Label()
		Me.lblerror = New System.Windows.Forms.Label()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
		Me.MainMenu1.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.fraLoads.SuspendLayout()
		Me.fraMembers.SuspendLayout()
		Me.fraGeometry.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.Pic_geom, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.img_gamma, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_beta, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_tor, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuExit, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(672, 24)
		Me.MainMenu1.TabIndex = 99
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me._mnuFile_3, Me.mnuFileExit, Me.ToolStripMenuItem1, Me.mnuRecentFiles})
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
		'_mnuFile_3
		'
		Me._mnuFile_3.Name = "_mnuFile_3"
		Me._mnuFile_3.Size = New System.Drawing.Size(140, 6)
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
		'mnuRecentFiles
		'
		Me.mnuRecentFiles.Name = "mnuRecentFiles"
		Me.mnuRecentFiles.Size = New System.Drawing.Size(143, 22)
		Me.mnuRecentFiles.Text = "Recent files..."
		'
		'mnuPrintM
		'
		Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuMSWord})
		Me.mnuPrintM.Name = "mnuPrintM"
		Me.mnuPrintM.Size = New System.Drawing.Size(95, 20)
		Me.mnuPrintM.Text = "Print output    "
		'
		'mnuPrint
		'
		Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
		Me.mnuPrint.Name = "mnuPrint"
		Me.mnuPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrint.Text = "Printer"
		'
		'mnuPrintPreview
		'
		Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
		Me.mnuPrintPreview.Name = "mnuPrintPreview"
		Me.mnuPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrintPreview.Text = "Print preview"
		'
		'mnuMSWord
		'
		Me.mnuMSWord.Name = "mnuMSWord"
		Me.mnuMSWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuMSWord.Text = "To MS Word"
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(37, 20)
		Me.mnuExit.Text = "Exit"
		'
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuHelpUTS, Me._mnuHelp_4, Me.mnuHelpAbout})
		Me.mnuHelpM.Name = "mnuHelpM"
		Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelpM.Text = "Help"
		'
		'mnuHelp
		'
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(123, 22)
		Me.mnuHelp.Text = "Contents"
		Me.mnuHelp.Visible = False
		'
		'mnuHelpUTS
		'
		Me.mnuHelpUTS.Name = "mnuHelpUTS"
		Me.mnuHelpUTS.Size = New System.Drawing.Size(123, 22)
		Me.mnuHelpUTS.Text = "Steel UTS"
		'
		'_mnuHelp_4
		'
		Me._mnuHelp_4.Name = "_mnuHelp_4"
		Me._mnuHelp_4.Size = New System.Drawing.Size(120, 6)
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(123, 22)
		Me.mnuHelpAbout.Text = "About"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.lbl_brace_f_2)
		Me.Frame5.Controls.Add(Me.lbl_brace_f_1)
		Me.Frame5.Controls.Add(Me.lbl_brace_f_0)
		Me.Frame5.Controls.Add(Me.lbl_stresses_7)
		Me.Frame5.Controls.Add(Me.lbl_stresses_6)
		Me.Frame5.Controls.Add(Me.lbl_stresses_5)
		Me.Frame5.Controls.Add(Me.lbl_stresses_4)
		Me.Frame5.Controls.Add(Me.lbl_chord_f_2)
		Me.Frame5.Controls.Add(Me.lbl_chord_f_1)
		Me.Frame5.Controls.Add(Me.lbl_chord_f_0)
		Me.Frame5.Controls.Add(Me.lbl_stresses_3)
		Me.Frame5.Controls.Add(Me.lbl_stresses_2)
		Me.Frame5.Controls.Add(Me.lbl_stresses_1)
		Me.Frame5.Controls.Add(Me.lbl_stresses_0)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(9, 510)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(658, 91)
		Me.Frame5.TabIndex = 97
		Me.Frame5.TabStop = false
		Me.Frame5.Text = "Member stresses (Elastic)"
		'
		'lbl_brace_f_2
		'
		Me.lbl_brace_f_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_brace_f_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_brace_f_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_brace_f_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_brace_f_2.Location = New System.Drawing.Point(333, 66)
		Me.lbl_brace_f_2.Name = "lbl_brace_f_2"
		Me.lbl_brace_f_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_brace_f_2.Size = New System.Drawing.Size(81, 14)
		Me.lbl_brace_f_2.TabIndex = 111
		Me.lbl_brace_f_2.Text = " "
		'
		'lbl_brace_f_1
		'
		Me.lbl_brace_f_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_brace_f_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_brace_f_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_brace_f_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_brace_f_1.Location = New System.Drawing.Point(333, 51)
		Me.lbl_brace_f_1.Name = "lbl_brace_f_1"
		Me.lbl_brace_f_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_brace_f_1.Size = New System.Drawing.Size(81, 14)
		Me.lbl_brace_f_1.TabIndex = 110
		Me.lbl_brace_f_1.Text = " "
		'
		'lbl_brace_f_0
		'
		Me.lbl_brace_f_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_brace_f_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_brace_f_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_brace_f_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_brace_f_0.Location = New System.Drawing.Point(333, 36)
		Me.lbl_brace_f_0.Name = "lbl_brace_f_0"
		Me.lbl_brace_f_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_brace_f_0.Size = New System.Drawing.Size(81, 14)
		Me.lbl_brace_f_0.TabIndex = 109
		Me.lbl_brace_f_0.Text = " "
		'
		'lbl_stresses_7
		'
		Me.lbl_stresses_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_7.Location = New System.Drawing.Point(261, 66)
		Me.lbl_stresses_7.Name = "lbl_stresses_7"
		Me.lbl_stresses_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_7.Size = New System.Drawing.Size(67, 14)
		Me.lbl_stresses_7.TabIndex = 108
		Me.lbl_stresses_7.Text = "out of plane"
		'
		'lbl_stresses_6
		'
		Me.lbl_stresses_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_6.Location = New System.Drawing.Point(261, 51)
		Me.lbl_stresses_6.Name = "lbl_stresses_6"
		Me.lbl_stresses_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_6.Size = New System.Drawing.Size(65, 14)
		Me.lbl_stresses_6.TabIndex = 107
		Me.lbl_stresses_6.Text = "in plane"
		'
		'lbl_stresses_5
		'
		Me.lbl_stresses_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_5.Location = New System.Drawing.Point(261, 36)
		Me.lbl_stresses_5.Name = "lbl_stresses_5"
		Me.lbl_stresses_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_5.Size = New System.Drawing.Size(65, 14)
		Me.lbl_stresses_5.TabIndex = 106
		Me.lbl_stresses_5.Text = "Axial"
		'
		'lbl_stresses_4
		'
		Me.lbl_stresses_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_4.Location = New System.Drawing.Point(256, 18)
		Me.lbl_stresses_4.Name = "lbl_stresses_4"
		Me.lbl_stresses_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_4.Size = New System.Drawing.Size(185, 17)
		Me.lbl_stresses_4.TabIndex = 105
		Me.lbl_stresses_4.Text = "Brace"
		'
		'lbl_chord_f_2
		'
		Me.lbl_chord_f_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_chord_f_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_chord_f_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_chord_f_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_chord_f_2.Location = New System.Drawing.Point(101, 66)
		Me.lbl_chord_f_2.Name = "lbl_chord_f_2"
		Me.lbl_chord_f_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_chord_f_2.Size = New System.Drawing.Size(81, 14)
		Me.lbl_chord_f_2.TabIndex = 104
		Me.lbl_chord_f_2.Text = " "
		'
		'lbl_chord_f_1
		'
		Me.lbl_chord_f_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_chord_f_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_chord_f_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_chord_f_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_chord_f_1.Location = New System.Drawing.Point(101, 51)
		Me.lbl_chord_f_1.Name = "lbl_chord_f_1"
		Me.lbl_chord_f_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_chord_f_1.Size = New System.Drawing.Size(81, 14)
		Me.lbl_chord_f_1.TabIndex = 103
		Me.lbl_chord_f_1.Text = " "
		'
		'lbl_chord_f_0
		'
		Me.lbl_chord_f_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_chord_f_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_chord_f_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_chord_f_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_chord_f_0.Location = New System.Drawing.Point(101, 36)
		Me.lbl_chord_f_0.Name = "lbl_chord_f_0"
		Me.lbl_chord_f_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_chord_f_0.Size = New System.Drawing.Size(81, 14)
		Me.lbl_chord_f_0.TabIndex = 102
		Me.lbl_chord_f_0.Text = " "
		'
		'lbl_stresses_3
		'
		Me.lbl_stresses_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_3.Location = New System.Drawing.Point(29, 66)
		Me.lbl_stresses_3.Name = "lbl_stresses_3"
		Me.lbl_stresses_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_3.Size = New System.Drawing.Size(67, 14)
		Me.lbl_stresses_3.TabIndex = 101
		Me.lbl_stresses_3.Text = "out of plane"
		'
		'lbl_stresses_2
		'
		Me.lbl_stresses_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_2.Location = New System.Drawing.Point(29, 51)
		Me.lbl_stresses_2.Name = "lbl_stresses_2"
		Me.lbl_stresses_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_2.Size = New System.Drawing.Size(65, 14)
		Me.lbl_stresses_2.TabIndex = 100
		Me.lbl_stresses_2.Text = "in plane"
		'
		'lbl_stresses_1
		'
		Me.lbl_stresses_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_1.Location = New System.Drawing.Point(29, 36)
		Me.lbl_stresses_1.Name = "lbl_stresses_1"
		Me.lbl_stresses_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_1.Size = New System.Drawing.Size(65, 14)
		Me.lbl_stresses_1.TabIndex = 99
		Me.lbl_stresses_1.Text = "Axial"
		'
		'lbl_stresses_0
		'
		Me.lbl_stresses_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_stresses_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_stresses_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_stresses_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_stresses_0.Location = New System.Drawing.Point(24, 18)
		Me.lbl_stresses_0.Name = "lbl_stresses_0"
		Me.lbl_stresses_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_stresses_0.Size = New System.Drawing.Size(185, 17)
		Me.lbl_stresses_0.TabIndex = 98
		Me.lbl_stresses_0.Text = "Chord"
		'
		'fraLoads
		'
		Me.fraLoads.BackColor = System.Drawing.SystemColors.Control
		Me.fraLoads.Controls.Add(Me.txtInput_4)
		Me.fraLoads.Controls.Add(Me.txtInput_5)
		Me.fraLoads.Controls.Add(Me.txtInput_6)
		Me.fraLoads.Controls.Add(Me.txtInput_10)
		Me.fraLoads.Controls.Add(Me.txtInput_11)
		Me.fraLoads.Controls.Add(Me.txtInput_12)
		Me.fraLoads.Controls.Add(Me.lblUnits_2)
		Me.fraLoads.Controls.Add(Me.Label13)
		Me.fraLoads.Controls.Add(Me.Label14)
		Me.fraLoads.Controls.Add(Me.Label15)
		Me.fraLoads.Controls.Add(Me.Label16)
		Me.fraLoads.Controls.Add(Me.Label17)
		Me.fraLoads.Controls.Add(Me.Label18)
		Me.fraLoads.Controls.Add(Me.Label19)
		Me.fraLoads.Controls.Add(Me.Label20)
		Me.fraLoads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraLoads.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraLoads.Location = New System.Drawing.Point(9, 231)
		Me.fraLoads.Name = "fraLoads"
		Me.fraLoads.Padding = New System.Windows.Forms.Padding(0)
		Me.fraLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraLoads.Size = New System.Drawing.Size(382, 133)
		Me.fraLoads.TabIndex = 12
		Me.fraLoads.TabStop = false
		Me.fraLoads.Text = "Applied loads (Limit state)"
		'
		'txtInput_4
		'
		Me.txtInput_4.AcceptsReturn = true
		Me.txtInput_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_4.Location = New System.Drawing.Point(110, 60)
		Me.txtInput_4.MaxLength = 0
		Me.txtInput_4.Name = "txtInput_4"
		Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_4.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_4.TabIndex = 7
		'
		'txtInput_5
		'
		Me.txtInput_5.AcceptsReturn = true
		Me.txtInput_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_5.Location = New System.Drawing.Point(110, 81)
		Me.txtInput_5.MaxLength = 0
		Me.txtInput_5.Name = "txtInput_5"
		Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_5.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_5.TabIndex = 8
		Me.txtInput_5.Text = " "
		'
		'txtInput_6
		'
		Me.txtInput_6.AcceptsReturn = true
		Me.txtInput_6.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_6.Location = New System.Drawing.Point(110, 105)
		Me.txtInput_6.MaxLength = 0
		Me.txtInput_6.Name = "txtInput_6"
		Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_6.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_6.TabIndex = 9
		Me.txtInput_6.Text = "  "
		'
		'txtInput_10
		'
		Me.txtInput_10.AcceptsReturn = true
		Me.txtInput_10.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_10.Location = New System.Drawing.Point(301, 60)
		Me.txtInput_10.MaxLength = 0
		Me.txtInput_10.Name = "txtInput_10"
		Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_10.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_10.TabIndex = 10
		Me.txtInput_10.Text = " "
		'
		'txtInput_11
		'
		Me.txtInput_11.AcceptsReturn = true
		Me.txtInput_11.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_11.Location = New System.Drawing.Point(301, 82)
		Me.txtInput_11.MaxLength = 0
		Me.txtInput_11.Name = "txtInput_11"
		Me.txtInput_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_11.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_11.TabIndex = 11
		Me.txtInput_11.Text = " "
		'
		'txtInput_12
		'
		Me.txtInput_12.AcceptsReturn = true
		Me.txtInput_12.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_12.Location = New System.Drawing.Point(301, 105)
		Me.txtInput_12.MaxLength = 0
		Me.txtInput_12.Name = "txtInput_12"
		Me.txtInput_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_12.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_12.TabIndex = 12
		Me.txtInput_12.Text = " "
		'
		'lblUnits_2
		'
		Me.lblUnits_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblUnits_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUnits_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUnits_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUnits_2.Location = New System.Drawing.Point(6, 18)
		Me.lblUnits_2.Name = "lblUnits_2"
		Me.lblUnits_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUnits_2.Size = New System.Drawing.Size(286, 19)
		Me.lblUnits_2.TabIndex = 96
		Me.lblUnits_2.Text = "Loads are kN, kNm. compression is +ve"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label13.Location = New System.Drawing.Point(6, 44)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(65, 17)
		Me.Label13.TabIndex = 95
		Me.Label13.Text = "Chord"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label14.Location = New System.Drawing.Point(14, 63)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(97, 13)
		Me.Label14.TabIndex = 94
		Me.Label14.Text = "axial load "
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label15.Location = New System.Drawing.Point(14, 83)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(122, 18)
		Me.Label15.TabIndex = 93
		Me.Label15.Text = "moment, in-plane"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label16.Location = New System.Drawing.Point(14, 106)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(101, 14)
		Me.Label16.TabIndex = 92
		Me.Label16.Text = "moment, out-plane"
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label17.Location = New System.Drawing.Point(197, 44)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(41, 17)
		Me.Label17.TabIndex = 91
		Me.Label17.Text = "Brace"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label18.Location = New System.Drawing.Point(205, 60)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(97, 16)
		Me.Label18.TabIndex = 90
		Me.Label18.Text = "axial load"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label19.Location = New System.Drawing.Point(205, 83)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(97, 18)
		Me.Label19.TabIndex = 89
		Me.Label19.Text = "moment, in-plane"
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label20.Location = New System.Drawing.Point(205, 106)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(100, 14)
		Me.Label20.TabIndex = 88
		Me.Label20.Text = "moment, out-plane"
		'
		'fraMembers
		'
		Me.fraMembers.BackColor = System.Drawing.SystemColors.Control
		Me.fraMembers.Controls.Add(Me.txtInput_0)
		Me.fraMembers.Controls.Add(Me.txtInput_1)
		Me.fraMembers.Controls.Add(Me.txtInput_2)
		Me.fraMembers.Controls.Add(Me.txtInput_7)
		Me.fraMembers.Controls.Add(Me.txtInput_8)
		Me.fraMembers.Controls.Add(Me.txtInput_9)
		Me.fraMembers.Controls.Add(Me.txtInput_3)
		Me.fraMembers.Controls.Add(Me.lblUnits_1)
		Me.fraMembers.Controls.Add(Me.Label1)
		Me.fraMembers.Controls.Add(Me.Label2)
		Me.fraMembers.Controls.Add(Me.Label3)
		Me.fraMembers.Controls.Add(Me.Label4)
		Me.fraMembers.Controls.Add(Me.Label5)
		Me.fraMembers.Controls.Add(Me.Label6)
		Me.fraMembers.Controls.Add(Me.Label7)
		Me.fraMembers.Controls.Add(Me.Label8)
		Me.fraMembers.Controls.Add(Me.Label22)
		Me.fraMembers.Controls.Add(Me.Label28)
		Me.fraMembers.Controls.Add(Me.Label37)
		Me.fraMembers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraMembers.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraMembers.Location = New System.Drawing.Point(9, 69)
		Me.fraMembers.Name = "fraMembers"
		Me.fraMembers.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMembers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMembers.Size = New System.Drawing.Size(382, 157)
		Me.fraMembers.TabIndex = 1
		Me.fraMembers.TabStop = false
		Me.fraMembers.Text = "Members"
		'
		'txtInput_0
		'
		Me.txtInput_0.AcceptsReturn = true
		Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_0.Location = New System.Drawing.Point(107, 54)
		Me.txtInput_0.MaxLength = 0
		Me.txtInput_0.Name = "txtInput_0"
		Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_0.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_0.TabIndex = 0
		Me.txtInput_0.Text = " "
		'
		'txtInput_1
		'
		Me.txtInput_1.AcceptsReturn = true
		Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_1.Location = New System.Drawing.Point(107, 75)
		Me.txtInput_1.MaxLength = 0
		Me.txtInput_1.Name = "txtInput_1"
		Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_1.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_1.TabIndex = 1
		Me.txtInput_1.Text = " "
		'
		'txtInput_2
		'
		Me.txtInput_2.AcceptsReturn = true
		Me.txtInput_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_2.Location = New System.Drawing.Point(107, 96)
		Me.txtInput_2.MaxLength = 0
		Me.txtInput_2.Name = "txtInput_2"
		Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_2.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_2.TabIndex = 2
		Me.txtInput_2.Text = " "
		'
		'txtInput_7
		'
		Me.txtInput_7.AcceptsReturn = true
		Me.txtInput_7.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_7.Location = New System.Drawing.Point(304, 51)
		Me.txtInput_7.MaxLength = 0
		Me.txtInput_7.Name = "txtInput_7"
		Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_7.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_7.TabIndex = 4
		Me.txtInput_7.Text = " "
		'
		'txtInput_8
		'
		Me.txtInput_8.AcceptsReturn = true
		Me.txtInput_8.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_8.Location = New System.Drawing.Point(304, 72)
		Me.txtInput_8.MaxLength = 0
		Me.txtInput_8.Name = "txtInput_8"
		Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_8.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_8.TabIndex = 5
		Me.txtInput_8.Text = " "
		'
		'txtInput_9
		'
		Me.txtInput_9.AcceptsReturn = true
		Me.txtInput_9.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_9.Location = New System.Drawing.Point(304, 93)
		Me.txtInput_9.MaxLength = 0
		Me.txtInput_9.Name = "txtInput_9"
		Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_9.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_9.TabIndex = 6
		Me.txtInput_9.Text = " "
		'
		'txtInput_3
		'
		Me.txtInput_3.AcceptsReturn = true
		Me.txtInput_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_3.Location = New System.Drawing.Point(107, 117)
		Me.txtInput_3.MaxLength = 0
		Me.txtInput_3.Name = "txtInput_3"
		Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_3.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_3.TabIndex = 3
		Me.txtInput_3.Text = " "
		'
		'lblUnits_1
		'
		Me.lblUnits_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblUnits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUnits_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUnits_1.Location = New System.Drawing.Point(9, 18)
		Me.lblUnits_1.Name = "lblUnits_1"
		Me.lblUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUnits_1.Size = New System.Drawing.Size(127, 19)
		Me.lblUnits_1.TabIndex = 86
		Me.lblUnits_1.Text = "Units are mm, MPa"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(9, 36)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(36, 17)
		Me.Label1.TabIndex = 84
		Me.Label1.Text = "Chord"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(11, 54)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(81, 17)
		Me.Label2.TabIndex = 83
		Me.Label2.Text = "diameter"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(11, 75)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(89, 17)
		Me.Label3.TabIndex = 82
		Me.Label3.Text = "thickness"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(11, 99)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(81, 14)
		Me.Label4.TabIndex = 81
		Me.Label4.Text = "Fyc  "
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(204, 33)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(41, 17)
		Me.Label5.TabIndex = 80
		Me.Label5.Text = "Brace"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(208, 51)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(81, 17)
		Me.Label6.TabIndex = 79
		Me.Label6.Text = "diameter"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(208, 72)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(89, 17)
		Me.Label7.TabIndex = 78
		Me.Label7.Text = "thickness "
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label8.Location = New System.Drawing.Point(208, 93)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(81, 17)
		Me.Label8.TabIndex = 77
		Me.Label8.Text = "Fyb"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label22.Location = New System.Drawing.Point(11, 120)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(81, 14)
		Me.Label22.TabIndex = 76
		Me.Label22.Text = "Fut"
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label28.Location = New System.Drawing.Point(11, 135)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(89, 15)
		Me.Label28.TabIndex = 75
		Me.Label28.Text = "[ see Help, UTS ]"
		'
		'Label37
		'
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label37.Location = New System.Drawing.Point(206, 114)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(167, 41)
		Me.Label37.TabIndex = 74
		Me.Label37.Text = "Note that the code relates t and Fyb to the nominal brace member, not the stub, s"& _ 
		"hould one exist."
		'
		'fraGeometry
		'
		Me.fraGeometry.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.fraGeometry.Controls.Add(Me.Frame1)
		Me.fraGeometry.Controls.Add(Me.txtInput_13)
		Me.fraGeometry.Controls.Add(Me.txtInput_14)
		Me.fraGeometry.Controls.Add(Me.Frame2)
		Me.fraGeometry.Controls.Add(Me.Pic_geom)
		Me.fraGeometry.Controls.Add(Me.lblUnits_0)
		Me.fraGeometry.Controls.Add(Me.Label10)
		Me.fraGeometry.Controls.Add(Me.Label11)
		Me.fraGeometry.Controls.Add(Me.Label23)
		Me.fraGeometry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraGeometry.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraGeometry.Location = New System.Drawing.Point(399, 30)
		Me.fraGeometry.Name = "fraGeometry"
		Me.fraGeometry.Padding = New System.Windows.Forms.Padding(0)
		Me.fraGeometry.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraGeometry.Size = New System.Drawing.Size(265, 268)
		Me.fraGeometry.TabIndex = 62
		Me.fraGeometry.TabStop = false
		Me.fraGeometry.Text = "Joint Geometry"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optJoint_Xwith)
		Me.Frame1.Controls.Add(Me.optJoint_Xwo)
		Me.Frame1.Controls.Add(Me.optJoint_TY)
		Me.Frame1.Controls.Add(Me.optJoint_K)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(180, 95)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(76, 99)
		Me.Frame1.TabIndex = 69
		Me.Frame1.TabStop = false
		Me.Frame1.Text = "Joint type"
		'
		'optJoint_Xwith
		'
		Me.optJoint_Xwith.AutoSize = true
		Me.optJoint_Xwith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optJoint_Xwith.Location = New System.Drawing.Point(15, 75)
		Me.optJoint_Xwith.Name = "optJoint_Xwith"
		Me.optJoint_Xwith.Size = New System.Drawing.Size(54, 17)
		Me.optJoint_Xwith.TabIndex = 121
		Me.optJoint_Xwith.TabStop = true
		Me.optJoint_Xwith.Text = "X with"
		Me.optJoint_Xwith.UseVisualStyleBackColor = true
		'
		'optJoint_Xwo
		'
		Me.optJoint_Xwo.AutoSize = true
		Me.optJoint_Xwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optJoint_Xwo.Location = New System.Drawing.Point(15, 55)
		Me.optJoint_Xwo.Name = "optJoint_Xwo"
		Me.optJoint_Xwo.Size = New System.Drawing.Size(54, 17)
		Me.optJoint_Xwo.TabIndex = 120
		Me.optJoint_Xwo.TabStop = true
		Me.optJoint_Xwo.Text = "X w/o"
		Me.optJoint_Xwo.UseVisualStyleBackColor = true
		'
		'optJoint_TY
		'
		Me.optJoint_TY.AutoSize = true
		Me.optJoint_TY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optJoint_TY.Location = New System.Drawing.Point(15, 35)
		Me.optJoint_TY.Name = "optJoint_TY"
		Me.optJoint_TY.Size = New System.Drawing.Size(44, 17)
		Me.optJoint_TY.TabIndex = 119
		Me.optJoint_TY.TabStop = true
		Me.optJoint_TY.Text = "T/Y"
		Me.optJoint_TY.UseVisualStyleBackColor = true
		'
		'optJoint_K
		'
		Me.optJoint_K.AutoSize = true
		Me.optJoint_K.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optJoint_K.Location = New System.Drawing.Point(15, 15)
		Me.optJoint_K.Name = "optJoint_K"
		Me.optJoint_K.Size = New System.Drawing.Size(32, 17)
		Me.optJoint_K.TabIndex = 118
		Me.optJoint_K.TabStop = true
		Me.optJoint_K.Text = "K"
		Me.optJoint_K.UseVisualStyleBackColor = true
		'
		'txtInput_13
		'
		Me.txtInput_13.AcceptsReturn = true
		Me.txtInput_13.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_13.Location = New System.Drawing.Point(106, 41)
		Me.txtInput_13.MaxLength = 0
		Me.txtInput_13.Name = "txtInput_13"
		Me.txtInput_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_13.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_13.TabIndex = 13
		Me.txtInput_13.Text = " "
		'
		'txtInput_14
		'
		Me.txtInput_14.AcceptsReturn = true
		Me.txtInput_14.BackColor = System.Drawing.SystemColors.Window
		Me.txtInput_14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtInput_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtInput_14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtInput_14.Location = New System.Drawing.Point(106, 67)
		Me.txtInput_14.MaxLength = 0
		Me.txtInput_14.Name = "txtInput_14"
		Me.txtInput_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtInput_14.Size = New System.Drawing.Size(65, 20)
		Me.txtInput_14.TabIndex = 14
		Me.txtInput_14.Text = " "
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.optJointOverlapped)
		Me.Frame2.Controls.Add(Me.optJointSimple)
		Me.Frame2.Controls.Add(Me.txt_olap_L1)
		Me.Frame2.Controls.Add(Me.txt_olap_L2)
		Me.Frame2.Controls.Add(Me.cmd_olap)
		Me.Frame2.Controls.Add(Me.txt_olap_tw)
		Me.Frame2.Controls.Add(Me.lbl_olap_L1)
		Me.Frame2.Controls.Add(Me.lbl_olap_L2)
		Me.Frame2.Controls.Add(Me.lbl_olap_tw)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(15, 99)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(115, 160)
		Me.Frame2.TabIndex = 64
		Me.Frame2.TabStop = false
		Me.Frame2.Text = "Joint config."
		'
		'optJointOverlapped
		'
		Me.optJointOverlapped.AutoSize = true
		Me.optJointOverlapped.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optJointOverlapped.Location = New System.Drawing.Point(10, 35)
		Me.optJointOverlapped.Name = "optJointOverlapped"
		Me.optJointOverlapped.Size = New System.Drawing.Size(78, 17)
		Me.optJointOverlapped.TabIndex = 115
		Me.optJointOverlapped.Text = "overlapped"
		Me.optJointOverlapped.UseVisualStyleBackColor = true
		'
		'optJointSimple
		'
		Me.optJointSimple.AutoSize = true
		Me.optJointSimple.Checked = true
		Me.optJointSimple.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optJointSimple.Location = New System.Drawing.Point(10, 15)
		Me.optJointSimple.Name = "optJointSimple"
		Me.optJointSimple.Size = New System.Drawing.Size(76, 17)
		Me.optJointSimple.TabIndex = 114
		Me.optJointSimple.Text = "simple joint"
		Me.optJointSimple.UseVisualStyleBackColor = true
		'
		'txt_olap_L1
		'
		Me.txt_olap_L1.AcceptsReturn = true
		Me.txt_olap_L1.BackColor = System.Drawing.SystemColors.Window
		Me.txt_olap_L1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_olap_L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_olap_L1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_olap_L1.Location = New System.Drawing.Point(64, 85)
		Me.txt_olap_L1.MaxLength = 0
		Me.txt_olap_L1.Name = "txt_olap_L1"
		Me.txt_olap_L1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_olap_L1.Size = New System.Drawing.Size(41, 20)
		Me.txt_olap_L1.TabIndex = 16
		Me.txt_olap_L1.TabStop = false
		Me.txt_olap_L1.Text = " "
		'
		'txt_olap_L2
		'
		Me.txt_olap_L2.AcceptsReturn = true
		Me.txt_olap_L2.BackColor = System.Drawing.SystemColors.Window
		Me.txt_olap_L2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_olap_L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_olap_L2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_olap_L2.Location = New System.Drawing.Point(64, 106)
		Me.txt_olap_L2.MaxLength = 0
		Me.txt_olap_L2.Name = "txt_olap_L2"
		Me.txt_olap_L2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_olap_L2.Size = New System.Drawing.Size(41, 20)
		Me.txt_olap_L2.TabIndex = 17
		Me.txt_olap_L2.TabStop = false
		Me.txt_olap_L2.Text = " "
		'
		'cmd_olap
		'
		Me.cmd_olap.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_olap.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_olap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_olap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_olap.Location = New System.Drawing.Point(6, 135)
		Me.cmd_olap.Name = "cmd_olap"
		Me.cmd_olap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_olap.Size = New System.Drawing.Size(100, 23)
		Me.cmd_olap.TabIndex = 65
		Me.cmd_olap.TabStop = false
		Me.cmd_olap.Text = "view definitions"
		Me.cmd_olap.UseVisualStyleBackColor = false
		'
		'txt_olap_tw
		'
		Me.txt_olap_tw.AcceptsReturn = true
		Me.txt_olap_tw.BackColor = System.Drawing.SystemColors.Window
		Me.txt_olap_tw.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_olap_tw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_olap_tw.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_olap_tw.Location = New System.Drawing.Point(64, 64)
		Me.txt_olap_tw.MaxLength = 0
		Me.txt_olap_tw.Name = "txt_olap_tw"
		Me.txt_olap_tw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_olap_tw.Size = New System.Drawing.Size(41, 20)
		Me.txt_olap_tw.TabIndex = 15
		Me.txt_olap_tw.TabStop = false
		Me.txt_olap_tw.Text = " "
		'
		'lbl_olap_L1
		'
		Me.lbl_olap_L1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_olap_L1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_olap_L1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_olap_L1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_olap_L1.Location = New System.Drawing.Point(8, 88)
		Me.lbl_olap_L1.Name = "lbl_olap_L1"
		Me.lbl_olap_L1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_olap_L1.Size = New System.Drawing.Size(49, 14)
		Me.lbl_olap_L1.TabIndex = 68
		Me.lbl_olap_L1.Text = "L 1"
		'
		'lbl_olap_L2
		'
		Me.lbl_olap_L2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_olap_L2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_olap_L2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_olap_L2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_olap_L2.Location = New System.Drawing.Point(8, 109)
		Me.lbl_olap_L2.Name = "lbl_olap_L2"
		Me.lbl_olap_L2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_olap_L2.Size = New System.Drawing.Size(49, 14)
		Me.lbl_olap_L2.TabIndex = 67
		Me.lbl_olap_L2.Text = "L 2"
		'
		'lbl_olap_tw
		'
		Me.lbl_olap_tw.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_olap_tw.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_olap_tw.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_olap_tw.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_olap_tw.Location = New System.Drawing.Point(8, 64)
		Me.lbl_olap_tw.Name = "lbl_olap_tw"
		Me.lbl_olap_tw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_olap_tw.Size = New System.Drawing.Size(49, 17)
		Me.lbl_olap_tw.TabIndex = 66
		Me.lbl_olap_tw.Text = "tw"
		'
		'Pic_geom
		'
		Me.Pic_geom.BackColor = System.Drawing.Color.White
		Me.Pic_geom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Pic_geom.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pic_geom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Pic_geom.Location = New System.Drawing.Point(183, 12)
		Me.Pic_geom.Name = "Pic_geom"
		Me.Pic_geom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pic_geom.Size = New System.Drawing.Size(75, 75)
		Me.Pic_geom.TabIndex = 63
		Me.Pic_geom.TabStop = false
		'
		'lblUnits_0
		'
		Me.lblUnits_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblUnits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUnits_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUnits_0.Location = New System.Drawing.Point(12, 19)
		Me.lblUnits_0.Name = "lblUnits_0"
		Me.lblUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUnits_0.Size = New System.Drawing.Size(154, 19)
		Me.lblUnits_0.TabIndex = 85
		Me.lblUnits_0.Text = "Dimensions are mm"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(12, 38)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(89, 27)
		Me.Label10.TabIndex = 72
		Me.Label10.Text = "brace angle (deg)   [ < = 90 ]"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(13, 71)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(89, 14)
		Me.Label11.TabIndex = 71
		Me.Label11.Text = "gap  "
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label23.Location = New System.Drawing.Point(180, 200)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(80, 53)
		Me.Label23.TabIndex = 70
		Me.Label23.Text = "NB.   X can be without  or with  diaphragms"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.optUnits_0)
		Me.Frame4.Controls.Add(Me.optUnits_1)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(9, 30)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(382, 34)
		Me.Frame4.TabIndex = 200
		Me.Frame4.TabStop = false
		Me.Frame4.Text = "Units"
		'
		'optUnits_0
		'
		Me.optUnits_0.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_0.Checked = true
		Me.optUnits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_0.Location = New System.Drawing.Point(48, 12)
		Me.optUnits_0.Name = "optUnits_0"
		Me.optUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_0.Size = New System.Drawing.Size(130, 16)
		Me.optUnits_0.TabIndex = 61
		Me.optUnits_0.Text = "US (kips, inches)"
		Me.optUnits_0.UseVisualStyleBackColor = false
		'
		'optUnits_1
		'
		Me.optUnits_1.BackColor = System.Drawing.SystemColors.Control
		Me.optUnits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnits_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnits_1.Location = New System.Drawing.Point(192, 12)
		Me.optUnits_1.Name = "optUnits_1"
		Me.optUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnits_1.Size = New System.Drawing.Size(151, 16)
		Me.optUnits_1.TabIndex = 60
		Me.optUnits_1.Text = "SI (mm, MPa, kN, kNm)"
		Me.optUnits_1.UseVisualStyleBackColor = false
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.chkChordA)
		Me.Frame3.Controls.Add(Me.txt_chord_A)
		Me.Frame3.Controls.Add(Me.lblPuMu)
		Me.Frame3.Controls.Add(Me.lblIR2)
		Me.Frame3.Controls.Add(Me.lblIR4)
		Me.Frame3.Controls.Add(Me.lblIR1)
		Me.Frame3.Controls.Add(Me.Label29)
		Me.Frame3.Controls.Add(Me.Label30)
		Me.Frame3.Controls.Add(Me.Label31)
		Me.Frame3.Controls.Add(Me.lblPass_Fail_0)
		Me.Frame3.Controls.Add(Me.Label33)
		Me.Frame3.Controls.Add(Me.lblIR3)
		Me.Frame3.Controls.Add(Me.lblIR5)
		Me.Frame3.Controls.Add(Me.lblIR51)
		Me.Frame3.Controls.Add(Me.lblPass_Fail_1)
		Me.Frame3.Controls.Add(Me.lblPass_Fail_2)
		Me.Frame3.Controls.Add(Me.Label34)
		Me.Frame3.Controls.Add(Me.lbl_chord_A)
		Me.Frame3.Controls.Add(Me._Lbl_q_h_0)
		Me.Frame3.Controls.Add(Me._Lbl_q_h_1)
		Me.Frame3.Controls.Add(Me.Lbl_q_0)
		Me.Frame3.Controls.Add(Me.Lbl_q_1)
		Me.Frame3.Controls.Add(Me.Lbl_q_2)
		Me.Frame3.Controls.Add(Me.Lbl_q_3)
		Me.Frame3.Controls.Add(Me.Lbl_q_4)
		Me.Frame3.Controls.Add(Me.Lbl_q_5)
		Me.Frame3.Controls.Add(Me.lblIR52)
		Me.Frame3.Controls.Add(Me.lbl_cap_1)
		Me.Frame3.Controls.Add(Me.lbl_cap_2)
		Me.Frame3.Controls.Add(Me.lbl_cap_3)
		Me.Frame3.Controls.Add(Me.lblPass_Fail_3)
		Me.Frame3.Controls.Add(Me.lbl_ir_0)
		Me.Frame3.Controls.Add(Me.lbl_ir_1)
		Me.Frame3.Controls.Add(Me.lbl_ir_2)
		Me.Frame3.Controls.Add(Me.lbl_ir_3)
		Me.Frame3.Controls.Add(Me.img_gamma)
		Me.Frame3.Controls.Add(Me.img_beta)
		Me.Frame3.Controls.Add(Me.img_tor)
		Me.Frame3.Controls.Add(Me.lbl_sym_0)
		Me.Frame3.Controls.Add(Me.lbl_sym_1)
		Me.Frame3.Controls.Add(Me.lbl_sym_2)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(9, 369)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(658, 136)
		Me.Frame3.TabIndex = 22
		Me.Frame3.TabStop = false
		Me.Frame3.Text = "RESULTS"
		'
		'chkChordA
		'
		Me.chkChordA.BackColor = System.Drawing.SystemColors.Control
		Me.chkChordA.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkChordA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkChordA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkChordA.Location = New System.Drawing.Point(190, 111)
		Me.chkChordA.Name = "chkChordA"
		Me.chkChordA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkChordA.Size = New System.Drawing.Size(94, 16)
		Me.chkChordA.TabIndex = 118
		Me.chkChordA.TabStop = false
		Me.chkChordA.Text = "Set A yourself"
		Me.chkChordA.UseVisualStyleBackColor = false
		'
		'txt_chord_A
		'
		Me.txt_chord_A.AcceptsReturn = true
		Me.txt_chord_A.BackColor = System.Drawing.Color.White
		Me.txt_chord_A.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_chord_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_chord_A.Location = New System.Drawing.Point(140, 110)
		Me.txt_chord_A.MaxLength = 0
		Me.txt_chord_A.Name = "txt_chord_A"
		Me.txt_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_chord_A.Size = New System.Drawing.Size(49, 20)
		Me.txt_chord_A.TabIndex = 18
		Me.txt_chord_A.TabStop = false
		Me.txt_chord_A.Text = " "
		Me.txt_chord_A.Visible = false
		'
		'lblPuMu
		'
		Me.lblPuMu.BackColor = System.Drawing.SystemColors.Control
		Me.lblPuMu.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPuMu.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPuMu.Location = New System.Drawing.Point(136, 24)
		Me.lblPuMu.Name = "lblPuMu"
		Me.lblPuMu.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPuMu.Size = New System.Drawing.Size(57, 25)
		Me.lblPuMu.TabIndex = 58
		Me.lblPuMu.Text = "Puj,Muj"
		'
		'lblIR2
		'
		Me.lblIR2.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIR2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIR2.Location = New System.Drawing.Point(465, 63)
		Me.lblIR2.Name = "lblIR2"
		Me.lblIR2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR2.Size = New System.Drawing.Size(81, 17)
		Me.lblIR2.TabIndex = 57
		Me.lblIR2.Text = " "
		'
		'lblIR4
		'
		Me.lblIR4.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIR4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIR4.Location = New System.Drawing.Point(537, 87)
		Me.lblIR4.Name = "lblIR4"
		Me.lblIR4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR4.Size = New System.Drawing.Size(65, 17)
		Me.lblIR4.TabIndex = 56
		Me.lblIR4.Text = " "
		'
		'lblIR1
		'
		Me.lblIR1.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIR1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIR1.Location = New System.Drawing.Point(465, 39)
		Me.lblIR1.Name = "lblIR1"
		Me.lblIR1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR1.Size = New System.Drawing.Size(41, 17)
		Me.lblIR1.TabIndex = 55
		Me.lblIR1.Text = " "
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label29.Location = New System.Drawing.Point(18, 47)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(97, 17)
		Me.Label29.TabIndex = 54
		Me.Label29.Text = "axial                       :"
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label30.Location = New System.Drawing.Point(18, 63)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(97, 17)
		Me.Label30.TabIndex = 53
		Me.Label30.Text = "bending, in-plane   :   "
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label31.Location = New System.Drawing.Point(18, 79)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(97, 17)
		Me.Label31.TabIndex = 52
		Me.Label31.Text = "bending, out-plane :"
		'
		'lblPass_Fail_0
		'
		Me.lblPass_Fail_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_0.Location = New System.Drawing.Point(617, 39)
		Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
		Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_0.Size = New System.Drawing.Size(13, 13)
		Me.lblPass_Fail_0.TabIndex = 51
		Me.lblPass_Fail_0.Text = " "
		Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label33.Location = New System.Drawing.Point(393, 18)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(65, 17)
		Me.Label33.TabIndex = 50
		Me.Label33.Text = "Utilizations"
		'
		'lblIR3
		'
		Me.lblIR3.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIR3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIR3.Location = New System.Drawing.Point(465, 87)
		Me.lblIR3.Name = "lblIR3"
		Me.lblIR3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR3.Size = New System.Drawing.Size(57, 17)
		Me.lblIR3.TabIndex = 49
		Me.lblIR3.Text = " "
		'
		'lblIR5
		'
		Me.lblIR5.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIR5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIR5.Location = New System.Drawing.Point(465, 111)
		Me.lblIR5.Name = "lblIR5"
		Me.lblIR5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR5.Size = New System.Drawing.Size(49, 17)
		Me.lblIR5.TabIndex = 48
		Me.lblIR5.Text = " "
		'
		'lblIR51
		'
		Me.lblIR51.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR51.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIR51.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIR51.Location = New System.Drawing.Point(513, 111)
		Me.lblIR51.Name = "lblIR51"
		Me.lblIR51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR51.Size = New System.Drawing.Size(49, 17)
		Me.lblIR51.TabIndex = 47
		Me.lblIR51.Text = " "
		'
		'lblPass_Fail_1
		'
		Me.lblPass_Fail_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_1.Location = New System.Drawing.Point(617, 63)
		Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
		Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_1.Size = New System.Drawing.Size(13, 13)
		Me.lblPass_Fail_1.TabIndex = 46
		Me.lblPass_Fail_1.Text = " "
		Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPass_Fail_2
		'
		Me.lblPass_Fail_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_2.Location = New System.Drawing.Point(617, 87)
		Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
		Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_2.Size = New System.Drawing.Size(13, 13)
		Me.lblPass_Fail_2.TabIndex = 45
		Me.lblPass_Fail_2.Text = " "
		Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label34.Location = New System.Drawing.Point(25, 110)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(113, 17)
		Me.Label34.TabIndex = 44
		Me.Label34.Text = "Chord stress factor  A"
		'
		'lbl_chord_A
		'
		Me.lbl_chord_A.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.lbl_chord_A.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_chord_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_chord_A.Location = New System.Drawing.Point(140, 110)
		Me.lbl_chord_A.Name = "lbl_chord_A"
		Me.lbl_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_chord_A.Size = New System.Drawing.Size(41, 17)
		Me.lbl_chord_A.TabIndex = 43
		Me.lbl_chord_A.Text = " "
		'
		'_Lbl_q_h_0
		'
		Me._Lbl_q_h_0.BackColor = System.Drawing.SystemColors.Control
		Me._Lbl_q_h_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_q_h_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Lbl_q_h_0.Location = New System.Drawing.Point(208, 24)
		Me._Lbl_q_h_0.Name = "_Lbl_q_h_0"
		Me._Lbl_q_h_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_q_h_0.Size = New System.Drawing.Size(25, 17)
		Me._Lbl_q_h_0.TabIndex = 42
		Me._Lbl_q_h_0.Text = "Qu"
		'
		'_Lbl_q_h_1
		'
		Me._Lbl_q_h_1.BackColor = System.Drawing.SystemColors.Control
		Me._Lbl_q_h_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Lbl_q_h_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._Lbl_q_h_1.Location = New System.Drawing.Point(256, 24)
		Me._Lbl_q_h_1.Name = "_Lbl_q_h_1"
		Me._Lbl_q_h_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Lbl_q_h_1.Size = New System.Drawing.Size(25, 17)
		Me._Lbl_q_h_1.TabIndex = 41
		Me._Lbl_q_h_1.Text = "Qf"
		'
		'Lbl_q_0
		'
		Me.Lbl_q_0.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_q_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_q_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_q_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_q_0.Location = New System.Drawing.Point(210, 47)
		Me.Lbl_q_0.Name = "Lbl_q_0"
		Me.Lbl_q_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_q_0.Size = New System.Drawing.Size(33, 17)
		Me.Lbl_q_0.TabIndex = 40
		Me.Lbl_q_0.Text = " "
		'
		'Lbl_q_1
		'
		Me.Lbl_q_1.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_q_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_q_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_q_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_q_1.Location = New System.Drawing.Point(210, 63)
		Me.Lbl_q_1.Name = "Lbl_q_1"
		Me.Lbl_q_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_q_1.Size = New System.Drawing.Size(33, 17)
		Me.Lbl_q_1.TabIndex = 39
		Me.Lbl_q_1.Text = " "
		'
		'Lbl_q_2
		'
		Me.Lbl_q_2.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_q_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_q_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_q_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_q_2.Location = New System.Drawing.Point(210, 79)
		Me.Lbl_q_2.Name = "Lbl_q_2"
		Me.Lbl_q_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_q_2.Size = New System.Drawing.Size(33, 17)
		Me.Lbl_q_2.TabIndex = 38
		Me.Lbl_q_2.Text = " "
		'
		'Lbl_q_3
		'
		Me.Lbl_q_3.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_q_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_q_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_q_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_q_3.Location = New System.Drawing.Point(258, 47)
		Me.Lbl_q_3.Name = "Lbl_q_3"
		Me.Lbl_q_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_q_3.Size = New System.Drawing.Size(33, 17)
		Me.Lbl_q_3.TabIndex = 37
		Me.Lbl_q_3.Text = " "
		'
		'Lbl_q_4
		'
		Me.Lbl_q_4.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_q_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_q_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_q_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_q_4.Location = New System.Drawing.Point(258, 63)
		Me.Lbl_q_4.Name = "Lbl_q_4"
		Me.Lbl_q_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_q_4.Size = New System.Drawing.Size(33, 17)
		Me.Lbl_q_4.TabIndex = 36
		Me.Lbl_q_4.Text = " "
		'
		'Lbl_q_5
		'
		Me.Lbl_q_5.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl_q_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_q_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_q_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl_q_5.Location = New System.Drawing.Point(258, 79)
		Me.Lbl_q_5.Name = "Lbl_q_5"
		Me.Lbl_q_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_q_5.Size = New System.Drawing.Size(33, 17)
		Me.Lbl_q_5.TabIndex = 35
		Me.Lbl_q_5.Text = " "
		'
		'lblIR52
		'
		Me.lblIR52.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR52.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIR52.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblIR52.Location = New System.Drawing.Point(569, 111)
		Me.lblIR52.Name = "lblIR52"
		Me.lblIR52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR52.Size = New System.Drawing.Size(33, 17)
		Me.lblIR52.TabIndex = 34
		Me.lblIR52.Text = " "
		'
		'lbl_cap_1
		'
		Me.lbl_cap_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_cap_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_cap_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_cap_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_cap_1.Location = New System.Drawing.Point(122, 47)
		Me.lbl_cap_1.Name = "lbl_cap_1"
		Me.lbl_cap_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_cap_1.Size = New System.Drawing.Size(65, 17)
		Me.lbl_cap_1.TabIndex = 33
		Me.lbl_cap_1.Text = " "
		'
		'lbl_cap_2
		'
		Me.lbl_cap_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_cap_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_cap_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_cap_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_cap_2.Location = New System.Drawing.Point(122, 63)
		Me.lbl_cap_2.Name = "lbl_cap_2"
		Me.lbl_cap_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_cap_2.Size = New System.Drawing.Size(65, 17)
		Me.lbl_cap_2.TabIndex = 32
		Me.lbl_cap_2.Text = " "
		'
		'lbl_cap_3
		'
		Me.lbl_cap_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_cap_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_cap_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_cap_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_cap_3.Location = New System.Drawing.Point(122, 79)
		Me.lbl_cap_3.Name = "lbl_cap_3"
		Me.lbl_cap_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_cap_3.Size = New System.Drawing.Size(57, 17)
		Me.lbl_cap_3.TabIndex = 31
		Me.lbl_cap_3.Text = " "
		'
		'lblPass_Fail_3
		'
		Me.lblPass_Fail_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
		Me.lblPass_Fail_3.Location = New System.Drawing.Point(617, 111)
		Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
		Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPass_Fail_3.Size = New System.Drawing.Size(13, 13)
		Me.lblPass_Fail_3.TabIndex = 30
		Me.lblPass_Fail_3.Text = " "
		Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_ir_0
		'
		Me.lbl_ir_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ir_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ir_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ir_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_ir_0.Location = New System.Drawing.Point(393, 39)
		Me.lbl_ir_0.Name = "lbl_ir_0"
		Me.lbl_ir_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ir_0.Size = New System.Drawing.Size(65, 17)
		Me.lbl_ir_0.TabIndex = 29
		Me.lbl_ir_0.Text = "Label21"
		'
		'lbl_ir_1
		'
		Me.lbl_ir_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ir_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ir_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ir_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_ir_1.Location = New System.Drawing.Point(393, 63)
		Me.lbl_ir_1.Name = "lbl_ir_1"
		Me.lbl_ir_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ir_1.Size = New System.Drawing.Size(65, 17)
		Me.lbl_ir_1.TabIndex = 28
		Me.lbl_ir_1.Text = "Label21"
		'
		'lbl_ir_2
		'
		Me.lbl_ir_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ir_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ir_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ir_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_ir_2.Location = New System.Drawing.Point(393, 87)
		Me.lbl_ir_2.Name = "lbl_ir_2"
		Me.lbl_ir_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ir_2.Size = New System.Drawing.Size(65, 17)
		Me.lbl_ir_2.TabIndex = 27
		Me.lbl_ir_2.Text = "Label21"
		'
		'lbl_ir_3
		'
		Me.lbl_ir_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_ir_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_ir_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_ir_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_ir_3.Location = New System.Drawing.Point(393, 111)
		Me.lbl_ir_3.Name = "lbl_ir_3"
		Me.lbl_ir_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_ir_3.Size = New System.Drawing.Size(65, 17)
		Me.lbl_ir_3.TabIndex = 26
		Me.lbl_ir_3.Text = "Label21"
		'
		'img_gamma
		'
		Me.img_gamma.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_gamma.Image = CType(resources.GetObject("img_gamma.Image"),System.Drawing.Image)
		Me.img_gamma.Location = New System.Drawing.Point(298, 87)
		Me.img_gamma.Name = "img_gamma"
		Me.img_gamma.Size = New System.Drawing.Size(32, 32)
		Me.img_gamma.TabIndex = 119
		Me.img_gamma.TabStop = false
		'
		'img_beta
		'
		Me.img_beta.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_beta.Image = CType(resources.GetObject("img_beta.Image"),System.Drawing.Image)
		Me.img_beta.Location = New System.Drawing.Point(298, 63)
		Me.img_beta.Name = "img_beta"
		Me.img_beta.Size = New System.Drawing.Size(32, 32)
		Me.img_beta.TabIndex = 120
		Me.img_beta.TabStop = false
		'
		'img_tor
		'
		Me.img_tor.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_tor.Image = CType(resources.GetObject("img_tor.Image"),System.Drawing.Image)
		Me.img_tor.Location = New System.Drawing.Point(298, 39)
		Me.img_tor.Name = "img_tor"
		Me.img_tor.Size = New System.Drawing.Size(32, 32)
		Me.img_tor.TabIndex = 121
		Me.img_tor.TabStop = false
		'
		'lbl_sym_0
		'
		Me.lbl_sym_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sym_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sym_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sym_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sym_0.Location = New System.Drawing.Point(330, 39)
		Me.lbl_sym_0.Name = "lbl_sym_0"
		Me.lbl_sym_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sym_0.Size = New System.Drawing.Size(33, 17)
		Me.lbl_sym_0.TabIndex = 25
		Me.lbl_sym_0.Text = " "
		'
		'lbl_sym_1
		'
		Me.lbl_sym_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sym_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sym_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sym_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sym_1.Location = New System.Drawing.Point(330, 63)
		Me.lbl_sym_1.Name = "lbl_sym_1"
		Me.lbl_sym_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sym_1.Size = New System.Drawing.Size(33, 17)
		Me.lbl_sym_1.TabIndex = 24
		Me.lbl_sym_1.Text = " "
		'
		'lbl_sym_2
		'
		Me.lbl_sym_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_sym_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_sym_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_sym_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_sym_2.Location = New System.Drawing.Point(330, 87)
		Me.lbl_sym_2.Name = "lbl_sym_2"
		Me.lbl_sym_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_sym_2.Size = New System.Drawing.Size(33, 17)
		Me.lbl_sym_2.TabIndex = 23
		Me.lbl_sym_2.Text = " "
		'
		'cmd_X_chords
		'
		Me.cmd_X_chords.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_X_chords.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_X_chords.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_X_chords.Location = New System.Drawing.Point(426, 306)
		Me.cmd_X_chords.Name = "cmd_X_chords"
		Me.cmd_X_chords.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_X_chords.Size = New System.Drawing.Size(205, 23)
		Me.cmd_X_chords.TabIndex = 20
		Me.cmd_X_chords.Text = "Check load transfer across chord"
		Me.cmd_X_chords.UseVisualStyleBackColor = false
		'
		'lblPrintingFromXchord
		'
		Me.lblPrintingFromXchord.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.lblPrintingFromXchord.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPrintingFromXchord.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPrintingFromXchord.Location = New System.Drawing.Point(720, 552)
		Me.lblPrintingFromXchord.Name = "lblPrintingFromXchord"
		Me.lblPrintingFromXchord.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPrintingFromXchord.Size = New System.Drawing.Size(100, 19)
		Me.lblPrintingFromXchord.TabIndex = 21
		Me.lblPrintingFromXchord.Text = "lblPrintingFromXchord"
		Me.lblPrintingFromXchord.Visible = false
		'
		'lblerror
		'
		Me.lblerror.BackColor = System.Drawing.SystemColors.Control
		Me.lblerror.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblerror.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblerror.ForeColor = System.Drawing.Color.White
		Me.lblerror.Location = New System.Drawing.Point(423, 333)
		Me.lblerror.Name = "lblerror"
		Me.lblerror.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblerror.Size = New System.Drawing.Size(209, 17)
		Me.lblerror.TabIndex = 19
		Me.lblerror.Text = " "
		Me.lblerror.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = true
		'
		'PrintPreviewDialog1
		'
		Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
		Me.PrintPreviewDialog1.Enabled = true
		Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"),System.Drawing.Icon)
		Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
		Me.PrintPreviewDialog1.Visible = false
		'
		'dlgOpen
		'
		Me.dlgOpen.FileName = "OpenFileDialog1"
		'
		'frmApiPunchLRFD_1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(672, 601)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.fraLoads)
		Me.Controls.Add(Me.fraMembers)
		Me.Controls.Add(Me.fraGeometry)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.cmd_X_chords)
		Me.Controls.Add(Me.lblPrintingFromXchord)
		Me.Controls.Add(Me.lblerror)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(16, 100)
		Me.Name = "frmApiPunchLRFD_1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "API punch  LRFD"
		Me.MainMenu1.ResumeLayout(false)
		Me.MainMenu1.PerformLayout
		Me.Frame5.ResumeLayout(false)
		Me.fraLoads.ResumeLayout(false)
		Me.fraLoads.PerformLayout
		Me.fraMembers.ResumeLayout(false)
		Me.fraMembers.PerformLayout
		Me.fraGeometry.ResumeLayout(false)
		Me.fraGeometry.PerformLayout
		Me.Frame1.ResumeLayout(false)
		Me.Frame1.PerformLayout
		Me.Frame2.ResumeLayout(false)
		Me.Frame2.PerformLayout
		CType(Me.Pic_geom,System.ComponentModel.ISupportInitialize).EndInit
		Me.Frame4.ResumeLayout(false)
		Me.Frame3.ResumeLayout(false)
		Me.Frame3.PerformLayout
		CType(Me.img_gamma,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.img_beta,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.img_tor,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
#End Region 
End Class
