Partial Class frmApiPunchWSD_2000
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApiPunchWSD_2000))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileBar = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintMSWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpProg = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpUTS = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelp_4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optJoint_3 = New System.Windows.Forms.RadioButton()
        Me.optJoint_2 = New System.Windows.Forms.RadioButton()
        Me.optJoint_1 = New System.Windows.Forms.RadioButton()
        Me.optJoint_0 = New System.Windows.Forms.RadioButton()
        Me.txtInput_13 = New System.Windows.Forms.TextBox()
        Me.txtInput_14 = New System.Windows.Forms.TextBox()
        Me.txtInput_15 = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.optJointconfig_1 = New System.Windows.Forms.RadioButton()
        Me.optJointconfig_0 = New System.Windows.Forms.RadioButton()
        Me.txt_olap_L1 = New System.Windows.Forms.TextBox()
        Me.txt_olap_L2 = New System.Windows.Forms.TextBox()
        Me.cmd_olap = New System.Windows.Forms.Button()
        Me.lbl_olap_L1 = New System.Windows.Forms.Label()
        Me.lbl_olap_L2 = New System.Windows.Forms.Label()
        Me.Pic_geom = New System.Windows.Forms.PictureBox()
        Me.lblUnits_0 = New System.Windows.Forms.Label()
        Me.lblgeneral_21 = New System.Windows.Forms.Label()
        Me.lblgeneral_22 = New System.Windows.Forms.Label()
        Me.lblgeneral_23 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.lbl_stresses_0 = New System.Windows.Forms.Label()
        Me.lbl_stresses_1 = New System.Windows.Forms.Label()
        Me.lbl_stresses_2 = New System.Windows.Forms.Label()
        Me.lbl_stresses_3 = New System.Windows.Forms.Label()
        Me.lbl_chord_f_0 = New System.Windows.Forms.Label()
        Me.lbl_chord_f_1 = New System.Windows.Forms.Label()
        Me.lbl_chord_f_2 = New System.Windows.Forms.Label()
        Me.lbl_stresses_4 = New System.Windows.Forms.Label()
        Me.lbl_stresses_5 = New System.Windows.Forms.Label()
        Me.lbl_stresses_6 = New System.Windows.Forms.Label()
        Me.lbl_stresses_7 = New System.Windows.Forms.Label()
        Me.lbl_brace_f_0 = New System.Windows.Forms.Label()
        Me.lbl_brace_f_1 = New System.Windows.Forms.Label()
        Me.lbl_brace_f_2 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.optUnitsSI = New System.Windows.Forms.RadioButton()
        Me.optUnitsUS = New System.Windows.Forms.RadioButton()
        Me.fraMembers = New System.Windows.Forms.GroupBox()
        Me.txtInput_3 = New System.Windows.Forms.TextBox()
        Me.txtInput_9 = New System.Windows.Forms.TextBox()
        Me.txtInput_8 = New System.Windows.Forms.TextBox()
        Me.txtInput_7 = New System.Windows.Forms.TextBox()
        Me.txtInput_2 = New System.Windows.Forms.TextBox()
        Me.txtInput_1 = New System.Windows.Forms.TextBox()
        Me.txtInput_0 = New System.Windows.Forms.TextBox()
        Me.lblgeneral_15 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblUnits_1 = New System.Windows.Forms.Label()
        Me.fraLoads = New System.Windows.Forms.GroupBox()
        Me.txtInput_12 = New System.Windows.Forms.TextBox()
        Me.txtInput_11 = New System.Windows.Forms.TextBox()
        Me.txtInput_10 = New System.Windows.Forms.TextBox()
        Me.txtInput_6 = New System.Windows.Forms.TextBox()
        Me.txtInput_5 = New System.Windows.Forms.TextBox()
        Me.txtInput_4 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblUnits_2 = New System.Windows.Forms.Label()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkChordA = New System.Windows.Forms.CheckBox()
        Me.txt_chord_A = New System.Windows.Forms.TextBox()
        Me.img_tor = New System.Windows.Forms.PictureBox()
        Me.img_beta = New System.Windows.Forms.PictureBox()
        Me.img_gamma = New System.Windows.Forms.PictureBox()
        Me.lblIR2 = New System.Windows.Forms.Label()
        Me.lblIR4 = New System.Windows.Forms.Label()
        Me.lblIR1 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.lblvpAx = New System.Windows.Forms.Label()
        Me.lblvpip = New System.Windows.Forms.Label()
        Me.lblvpop = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblvpaAx = New System.Windows.Forms.Label()
        Me.lblvpaip = New System.Windows.Forms.Label()
        Me.lblvpaop = New System.Windows.Forms.Label()
        Me.lblPass_Fail_0 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblIR3 = New System.Windows.Forms.Label()
        Me.lblIR5 = New System.Windows.Forms.Label()
        Me.lbl3a = New System.Windows.Forms.Label()
        Me.lbl3b = New System.Windows.Forms.Label()
        Me.lblPass_Fail_1 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_2 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lbl_chord_A = New System.Windows.Forms.Label()
        Me.Lbl_q_h_0 = New System.Windows.Forms.Label()
        Me.Lbl_q_h_1 = New System.Windows.Forms.Label()
        Me.Lbl_q_0 = New System.Windows.Forms.Label()
        Me.Lbl_q_1 = New System.Windows.Forms.Label()
        Me.Lbl_q_2 = New System.Windows.Forms.Label()
        Me.Lbl_q_3 = New System.Windows.Forms.Label()
        Me.Lbl_q_4 = New System.Windows.Forms.Label()
        Me.Lbl_q_5 = New System.Windows.Forms.Label()
        Me.lbl_sym_0 = New System.Windows.Forms.Label()
        Me.lbl_sym_1 = New System.Windows.Forms.Label()
        Me.lbl_sym_2 = New System.Windows.Forms.Label()
        Me.lbl_ir_0 = New System.Windows.Forms.Label()
        Me.lbl_ir_1 = New System.Windows.Forms.Label()
        Me.lbl_ir_2 = New System.Windows.Forms.Label()
        Me.cmd_X_chords = New System.Windows.Forms.Button()
        Me.lblmQuax = New System.Windows.Forms.Label()
        Me.lblPrintingFromXchord = New System.Windows.Forms.Label()
        Me.lblerror = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainMenu1.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Pic_geom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.fraMembers.SuspendLayout()
        Me.fraLoads.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.img_tor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_beta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_gamma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(664, 24)
        Me.MainMenu1.TabIndex = 105
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuFileBar, Me.mnuFileExit})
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
        'mnuFileBar
        '
        Me.mnuFileBar.Name = "mnuFileBar"
        Me.mnuFileBar.Size = New System.Drawing.Size(157, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(160, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrintMSWord})
        Me.mnuPrintM.Name = "mnuPrintM"
        Me.mnuPrintM.Size = New System.Drawing.Size(95, 20)
        Me.mnuPrintM.Text = "Print output    "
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
        'mnuPrintMSWord
        '
        Me.mnuPrintMSWord.Image = CType(resources.GetObject("mnuPrintMSWord.Image"), System.Drawing.Image)
        Me.mnuPrintMSWord.Name = "mnuPrintMSWord"
        Me.mnuPrintMSWord.Size = New System.Drawing.Size(143, 22)
        Me.mnuPrintMSWord.Text = "To MS Word"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp_0, Me.mnuHelpProg, Me.mnuHelpUTS, Me._mnuHelp_4, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        Me.mnuHelpM.Visible = False
        '
        'mnuHelp_0
        '
        Me.mnuHelp_0.Name = "mnuHelp_0"
        Me.mnuHelp_0.Size = New System.Drawing.Size(131, 22)
        Me.mnuHelp_0.Text = "Contents"
        Me.mnuHelp_0.Visible = False
        '
        'mnuHelpProg
        '
        Me.mnuHelpProg.Name = "mnuHelpProg"
        Me.mnuHelpProg.Size = New System.Drawing.Size(131, 22)
        Me.mnuHelpProg.Text = "Program"
        Me.mnuHelpProg.Visible = False
        '
        'mnuHelpUTS
        '
        Me.mnuHelpUTS.Name = "mnuHelpUTS"
        Me.mnuHelpUTS.Size = New System.Drawing.Size(131, 22)
        Me.mnuHelpUTS.Text = "UTS values"
        '
        '_mnuHelp_4
        '
        Me._mnuHelp_4.Name = "_mnuHelp_4"
        Me._mnuHelp_4.Size = New System.Drawing.Size(128, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(131, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.Frame1)
        Me.Frame6.Controls.Add(Me.txtInput_13)
        Me.Frame6.Controls.Add(Me.txtInput_14)
        Me.Frame6.Controls.Add(Me.txtInput_15)
        Me.Frame6.Controls.Add(Me.Frame2)
        Me.Frame6.Controls.Add(Me.Pic_geom)
        Me.Frame6.Controls.Add(Me.lblUnits_0)
        Me.Frame6.Controls.Add(Me.lblgeneral_21)
        Me.Frame6.Controls.Add(Me.lblgeneral_22)
        Me.Frame6.Controls.Add(Me.lblgeneral_23)
        Me.Frame6.Controls.Add(Me.Label23)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(393, 30)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(256, 271)
        Me.Frame6.TabIndex = 104
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Joint Geometry"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optJoint_3)
        Me.Frame1.Controls.Add(Me.optJoint_2)
        Me.Frame1.Controls.Add(Me.optJoint_1)
        Me.Frame1.Controls.Add(Me.optJoint_0)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(144, 111)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(109, 109)
        Me.Frame1.TabIndex = 110
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Joint type"
        '
        'optJoint_3
        '
        Me.optJoint_3.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_3.Location = New System.Drawing.Point(6, 82)
        Me.optJoint_3.Name = "optJoint_3"
        Me.optJoint_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_3.Size = New System.Drawing.Size(67, 22)
        Me.optJoint_3.TabIndex = 119
        Me.optJoint_3.Text = "X with"
        Me.optJoint_3.UseVisualStyleBackColor = False
        '
        'optJoint_2
        '
        Me.optJoint_2.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_2.Location = New System.Drawing.Point(6, 60)
        Me.optJoint_2.Name = "optJoint_2"
        Me.optJoint_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_2.Size = New System.Drawing.Size(88, 18)
        Me.optJoint_2.TabIndex = 118
        Me.optJoint_2.Text = "X without"
        Me.optJoint_2.UseVisualStyleBackColor = False
        '
        'optJoint_1
        '
        Me.optJoint_1.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_1.Location = New System.Drawing.Point(6, 37)
        Me.optJoint_1.Name = "optJoint_1"
        Me.optJoint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_1.Size = New System.Drawing.Size(52, 23)
        Me.optJoint_1.TabIndex = 117
        Me.optJoint_1.Text = "T/Y"
        Me.optJoint_1.UseVisualStyleBackColor = False
        '
        'optJoint_0
        '
        Me.optJoint_0.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_0.Location = New System.Drawing.Point(6, 18)
        Me.optJoint_0.Name = "optJoint_0"
        Me.optJoint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_0.Size = New System.Drawing.Size(52, 20)
        Me.optJoint_0.TabIndex = 116
        Me.optJoint_0.Text = "K"
        Me.optJoint_0.UseVisualStyleBackColor = False
        '
        'txtInput_13
        '
        Me.txtInput_13.AcceptsReturn = True
        Me.txtInput_13.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_13.Location = New System.Drawing.Point(120, 37)
        Me.txtInput_13.MaxLength = 0
        Me.txtInput_13.Name = "txtInput_13"
        Me.txtInput_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_13.Size = New System.Drawing.Size(56, 20)
        Me.txtInput_13.TabIndex = 13
        Me.txtInput_13.Text = " "
        '
        'txtInput_14
        '
        Me.txtInput_14.AcceptsReturn = True
        Me.txtInput_14.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_14.Location = New System.Drawing.Point(120, 63)
        Me.txtInput_14.MaxLength = 0
        Me.txtInput_14.Name = "txtInput_14"
        Me.txtInput_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_14.Size = New System.Drawing.Size(56, 20)
        Me.txtInput_14.TabIndex = 14
        Me.txtInput_14.Text = " "
        '
        'txtInput_15
        '
        Me.txtInput_15.AcceptsReturn = True
        Me.txtInput_15.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_15.Location = New System.Drawing.Point(120, 86)
        Me.txtInput_15.MaxLength = 0
        Me.txtInput_15.Name = "txtInput_15"
        Me.txtInput_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_15.Size = New System.Drawing.Size(56, 20)
        Me.txtInput_15.TabIndex = 15
        Me.txtInput_15.Text = " "
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optJointconfig_1)
        Me.Frame2.Controls.Add(Me.optJointconfig_0)
        Me.Frame2.Controls.Add(Me.txt_olap_L1)
        Me.Frame2.Controls.Add(Me.txt_olap_L2)
        Me.Frame2.Controls.Add(Me.cmd_olap)
        Me.Frame2.Controls.Add(Me.lbl_olap_L1)
        Me.Frame2.Controls.Add(Me.lbl_olap_L2)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 111)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(119, 145)
        Me.Frame2.TabIndex = 106
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Joint config."
        '
        'optJointconfig_1
        '
        Me.optJointconfig_1.BackColor = System.Drawing.SystemColors.Control
        Me.optJointconfig_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJointconfig_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJointconfig_1.Location = New System.Drawing.Point(9, 42)
        Me.optJointconfig_1.Name = "optJointconfig_1"
        Me.optJointconfig_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJointconfig_1.Size = New System.Drawing.Size(97, 20)
        Me.optJointconfig_1.TabIndex = 121
        Me.optJointconfig_1.Text = "overlapped"
        Me.optJointconfig_1.UseVisualStyleBackColor = False
        '
        'optJointconfig_0
        '
        Me.optJointconfig_0.BackColor = System.Drawing.SystemColors.Control
        Me.optJointconfig_0.Checked = True
        Me.optJointconfig_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJointconfig_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJointconfig_0.Location = New System.Drawing.Point(9, 21)
        Me.optJointconfig_0.Name = "optJointconfig_0"
        Me.optJointconfig_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJointconfig_0.Size = New System.Drawing.Size(97, 19)
        Me.optJointconfig_0.TabIndex = 120
        Me.optJointconfig_0.TabStop = True
        Me.optJointconfig_0.Text = "simple joints."
        Me.optJointconfig_0.UseVisualStyleBackColor = False
        '
        'txt_olap_L1
        '
        Me.txt_olap_L1.AcceptsReturn = True
        Me.txt_olap_L1.BackColor = System.Drawing.SystemColors.Window
        Me.txt_olap_L1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_olap_L1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_olap_L1.Location = New System.Drawing.Point(64, 66)
        Me.txt_olap_L1.MaxLength = 0
        Me.txt_olap_L1.Name = "txt_olap_L1"
        Me.txt_olap_L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_olap_L1.Size = New System.Drawing.Size(41, 20)
        Me.txt_olap_L1.TabIndex = 16
        Me.txt_olap_L1.Text = " "
        '
        'txt_olap_L2
        '
        Me.txt_olap_L2.AcceptsReturn = True
        Me.txt_olap_L2.BackColor = System.Drawing.SystemColors.Window
        Me.txt_olap_L2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_olap_L2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_olap_L2.Location = New System.Drawing.Point(64, 93)
        Me.txt_olap_L2.MaxLength = 0
        Me.txt_olap_L2.Name = "txt_olap_L2"
        Me.txt_olap_L2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_olap_L2.Size = New System.Drawing.Size(41, 20)
        Me.txt_olap_L2.TabIndex = 17
        Me.txt_olap_L2.Text = " "
        '
        'cmd_olap
        '
        Me.cmd_olap.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_olap.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_olap.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_olap.Location = New System.Drawing.Point(6, 117)
        Me.cmd_olap.Name = "cmd_olap"
        Me.cmd_olap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_olap.Size = New System.Drawing.Size(100, 23)
        Me.cmd_olap.TabIndex = 107
        Me.cmd_olap.TabStop = False
        Me.cmd_olap.Text = "View definitions"
        Me.cmd_olap.UseVisualStyleBackColor = True
        '
        'lbl_olap_L1
        '
        Me.lbl_olap_L1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_olap_L1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_olap_L1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_olap_L1.Location = New System.Drawing.Point(9, 69)
        Me.lbl_olap_L1.Name = "lbl_olap_L1"
        Me.lbl_olap_L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_olap_L1.Size = New System.Drawing.Size(41, 17)
        Me.lbl_olap_L1.TabIndex = 109
        Me.lbl_olap_L1.Text = "L1 (mm)"
        '
        'lbl_olap_L2
        '
        Me.lbl_olap_L2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_olap_L2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_olap_L2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_olap_L2.Location = New System.Drawing.Point(9, 96)
        Me.lbl_olap_L2.Name = "lbl_olap_L2"
        Me.lbl_olap_L2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_olap_L2.Size = New System.Drawing.Size(41, 17)
        Me.lbl_olap_L2.TabIndex = 108
        Me.lbl_olap_L2.Text = "L2 (mm)"
        '
        'Pic_geom
        '
        Me.Pic_geom.BackColor = System.Drawing.Color.White
        Me.Pic_geom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_geom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_geom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_geom.Location = New System.Drawing.Point(183, 39)
        Me.Pic_geom.Name = "Pic_geom"
        Me.Pic_geom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_geom.Size = New System.Drawing.Size(66, 66)
        Me.Pic_geom.TabIndex = 105
        Me.Pic_geom.TabStop = False
        '
        'lblUnits_0
        '
        Me.lblUnits_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnits_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits_0.Location = New System.Drawing.Point(5, 16)
        Me.lblUnits_0.Name = "lblUnits_0"
        Me.lblUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits_0.Size = New System.Drawing.Size(154, 19)
        Me.lblUnits_0.TabIndex = 115
        Me.lblUnits_0.Text = "Dimensions are mm"
        '
        'lblgeneral_21
        '
        Me.lblgeneral_21.BackColor = System.Drawing.SystemColors.Control
        Me.lblgeneral_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblgeneral_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgeneral_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblgeneral_21.Location = New System.Drawing.Point(5, 34)
        Me.lblgeneral_21.Name = "lblgeneral_21"
        Me.lblgeneral_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblgeneral_21.Size = New System.Drawing.Size(89, 29)
        Me.lblgeneral_21.TabIndex = 114
        Me.lblgeneral_21.Text = "brace angle (deg)   [ < = 90 ]"
        '
        'lblgeneral_22
        '
        Me.lblgeneral_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblgeneral_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblgeneral_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgeneral_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblgeneral_22.Location = New System.Drawing.Point(5, 65)
        Me.lblgeneral_22.Name = "lblgeneral_22"
        Me.lblgeneral_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblgeneral_22.Size = New System.Drawing.Size(100, 18)
        Me.lblgeneral_22.TabIndex = 113
        Me.lblgeneral_22.Text = "Gap  "
        '
        'lblgeneral_23
        '
        Me.lblgeneral_23.BackColor = System.Drawing.SystemColors.Control
        Me.lblgeneral_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblgeneral_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgeneral_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblgeneral_23.Location = New System.Drawing.Point(5, 89)
        Me.lblgeneral_23.Name = "lblgeneral_23"
        Me.lblgeneral_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblgeneral_23.Size = New System.Drawing.Size(113, 18)
        Me.lblgeneral_23.TabIndex = 112
        Me.lblgeneral_23.Text = "Allowable stress factor"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(147, 225)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(91, 41)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "NB.   X can be without  or with  diaphragms"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Frame5.Controls.Add(Me.lbl_stresses_0)
        Me.Frame5.Controls.Add(Me.lbl_stresses_1)
        Me.Frame5.Controls.Add(Me.lbl_stresses_2)
        Me.Frame5.Controls.Add(Me.lbl_stresses_3)
        Me.Frame5.Controls.Add(Me.lbl_chord_f_0)
        Me.Frame5.Controls.Add(Me.lbl_chord_f_1)
        Me.Frame5.Controls.Add(Me.lbl_chord_f_2)
        Me.Frame5.Controls.Add(Me.lbl_stresses_4)
        Me.Frame5.Controls.Add(Me.lbl_stresses_5)
        Me.Frame5.Controls.Add(Me.lbl_stresses_6)
        Me.Frame5.Controls.Add(Me.lbl_stresses_7)
        Me.Frame5.Controls.Add(Me.lbl_brace_f_0)
        Me.Frame5.Controls.Add(Me.lbl_brace_f_1)
        Me.Frame5.Controls.Add(Me.lbl_brace_f_2)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(3, 510)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(646, 91)
        Me.Frame5.TabIndex = 88
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Member stresses "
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
        Me.lbl_stresses_0.TabIndex = 102
        Me.lbl_stresses_0.Text = "Chord"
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
        Me.lbl_stresses_1.TabIndex = 101
        Me.lbl_stresses_1.Text = "Axial"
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
        Me.lbl_stresses_3.TabIndex = 99
        Me.lbl_stresses_3.Text = "out of plane"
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
        Me.lbl_chord_f_0.TabIndex = 98
        Me.lbl_chord_f_0.Text = " "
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
        Me.lbl_chord_f_1.TabIndex = 97
        Me.lbl_chord_f_1.Text = " "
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
        Me.lbl_chord_f_2.TabIndex = 96
        Me.lbl_chord_f_2.Text = " "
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
        Me.lbl_stresses_4.TabIndex = 95
        Me.lbl_stresses_4.Text = "Brace"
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
        Me.lbl_stresses_5.TabIndex = 94
        Me.lbl_stresses_5.Text = "Axial"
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
        Me.lbl_stresses_6.TabIndex = 93
        Me.lbl_stresses_6.Text = "in plane"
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
        Me.lbl_stresses_7.TabIndex = 92
        Me.lbl_stresses_7.Text = "out of plane"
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
        Me.lbl_brace_f_0.TabIndex = 91
        Me.lbl_brace_f_0.Text = " "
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
        Me.lbl_brace_f_1.TabIndex = 90
        Me.lbl_brace_f_1.Text = " "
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
        Me.lbl_brace_f_2.TabIndex = 89
        Me.lbl_brace_f_2.Text = " "
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.optUnitsSI)
        Me.Frame4.Controls.Add(Me.optUnitsUS)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(6, 30)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(382, 34)
        Me.Frame4.TabIndex = 85
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Units"
        '
        'optUnitsSI
        '
        Me.optUnitsSI.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsSI.Checked = True
        Me.optUnitsSI.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsSI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnitsSI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsSI.Location = New System.Drawing.Point(184, 13)
        Me.optUnitsSI.Name = "optUnitsSI"
        Me.optUnitsSI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsSI.Size = New System.Drawing.Size(151, 16)
        Me.optUnitsSI.TabIndex = 88
        Me.optUnitsSI.TabStop = True
        Me.optUnitsSI.Text = "SI (mm, MPa, kN, kNm)"
        Me.optUnitsSI.UseVisualStyleBackColor = False
        '
        'optUnitsUS
        '
        Me.optUnitsUS.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnitsUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsUS.Location = New System.Drawing.Point(48, 12)
        Me.optUnitsUS.Name = "optUnitsUS"
        Me.optUnitsUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsUS.Size = New System.Drawing.Size(130, 18)
        Me.optUnitsUS.TabIndex = 86
        Me.optUnitsUS.Text = "US (kips, inches)"
        Me.optUnitsUS.UseVisualStyleBackColor = False
        '
        'fraMembers
        '
        Me.fraMembers.BackColor = System.Drawing.SystemColors.Control
        Me.fraMembers.Controls.Add(Me.txtInput_3)
        Me.fraMembers.Controls.Add(Me.txtInput_9)
        Me.fraMembers.Controls.Add(Me.txtInput_8)
        Me.fraMembers.Controls.Add(Me.txtInput_7)
        Me.fraMembers.Controls.Add(Me.txtInput_2)
        Me.fraMembers.Controls.Add(Me.txtInput_1)
        Me.fraMembers.Controls.Add(Me.txtInput_0)
        Me.fraMembers.Controls.Add(Me.lblgeneral_15)
        Me.fraMembers.Controls.Add(Me.Label28)
        Me.fraMembers.Controls.Add(Me.Label22)
        Me.fraMembers.Controls.Add(Me.Label8)
        Me.fraMembers.Controls.Add(Me.Label7)
        Me.fraMembers.Controls.Add(Me.Label6)
        Me.fraMembers.Controls.Add(Me.Label5)
        Me.fraMembers.Controls.Add(Me.Label4)
        Me.fraMembers.Controls.Add(Me.Label3)
        Me.fraMembers.Controls.Add(Me.Label2)
        Me.fraMembers.Controls.Add(Me.Label1)
        Me.fraMembers.Controls.Add(Me.lblUnits_1)
        Me.fraMembers.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMembers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMembers.Location = New System.Drawing.Point(3, 69)
        Me.fraMembers.Name = "fraMembers"
        Me.fraMembers.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMembers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMembers.Size = New System.Drawing.Size(382, 157)
        Me.fraMembers.TabIndex = 0
        Me.fraMembers.TabStop = False
        Me.fraMembers.Text = "Members"
        '
        'txtInput_3
        '
        Me.txtInput_3.AcceptsReturn = True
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
        'txtInput_9
        '
        Me.txtInput_9.AcceptsReturn = True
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
        'txtInput_8
        '
        Me.txtInput_8.AcceptsReturn = True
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
        'txtInput_7
        '
        Me.txtInput_7.AcceptsReturn = True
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
        'txtInput_2
        '
        Me.txtInput_2.AcceptsReturn = True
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
        'txtInput_1
        '
        Me.txtInput_1.AcceptsReturn = True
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
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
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
        'lblgeneral_15
        '
        Me.lblgeneral_15.BackColor = System.Drawing.SystemColors.Control
        Me.lblgeneral_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblgeneral_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgeneral_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblgeneral_15.Location = New System.Drawing.Point(201, 114)
        Me.lblgeneral_15.Name = "lblgeneral_15"
        Me.lblgeneral_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblgeneral_15.Size = New System.Drawing.Size(173, 41)
        Me.lblgeneral_15.TabIndex = 103
        Me.lblgeneral_15.Text = "Note that 20th Ed. relates t and Fyb to the nominal brace member, not the stub, s" & _
            "hould one exist."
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
        Me.Label28.TabIndex = 84
        Me.Label28.Text = "[ see Help, UTS ]"
        Me.Label28.Visible = False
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
        Me.Label22.TabIndex = 83
        Me.Label22.Text = "Fut"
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
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "Fyb"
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
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "thickness "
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
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "diameter"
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
        Me.Label5.TabIndex = 79
        Me.Label5.Text = "Brace"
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
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Fyc  "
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
        Me.Label3.TabIndex = 77
        Me.Label3.Text = "thickness"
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
        Me.Label2.TabIndex = 76
        Me.Label2.Text = "diameter"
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
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Chord"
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
        Me.lblUnits_1.TabIndex = 74
        Me.lblUnits_1.Text = "Units are mm, MPa"
        '
        'fraLoads
        '
        Me.fraLoads.BackColor = System.Drawing.SystemColors.Control
        Me.fraLoads.Controls.Add(Me.txtInput_12)
        Me.fraLoads.Controls.Add(Me.txtInput_11)
        Me.fraLoads.Controls.Add(Me.txtInput_10)
        Me.fraLoads.Controls.Add(Me.txtInput_6)
        Me.fraLoads.Controls.Add(Me.txtInput_5)
        Me.fraLoads.Controls.Add(Me.txtInput_4)
        Me.fraLoads.Controls.Add(Me.Label20)
        Me.fraLoads.Controls.Add(Me.Label19)
        Me.fraLoads.Controls.Add(Me.Label18)
        Me.fraLoads.Controls.Add(Me.Label17)
        Me.fraLoads.Controls.Add(Me.Label16)
        Me.fraLoads.Controls.Add(Me.Label15)
        Me.fraLoads.Controls.Add(Me.Label14)
        Me.fraLoads.Controls.Add(Me.Label13)
        Me.fraLoads.Controls.Add(Me.lblUnits_2)
        Me.fraLoads.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraLoads.Location = New System.Drawing.Point(3, 231)
        Me.fraLoads.Name = "fraLoads"
        Me.fraLoads.Padding = New System.Windows.Forms.Padding(0)
        Me.fraLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLoads.Size = New System.Drawing.Size(382, 133)
        Me.fraLoads.TabIndex = 1
        Me.fraLoads.TabStop = False
        Me.fraLoads.Text = "Applied loads (WSD)"
        '
        'txtInput_12
        '
        Me.txtInput_12.AcceptsReturn = True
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
        'txtInput_11
        '
        Me.txtInput_11.AcceptsReturn = True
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
        'txtInput_10
        '
        Me.txtInput_10.AcceptsReturn = True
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
        'txtInput_6
        '
        Me.txtInput_6.AcceptsReturn = True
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
        'txtInput_5
        '
        Me.txtInput_5.AcceptsReturn = True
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
        'txtInput_4
        '
        Me.txtInput_4.AcceptsReturn = True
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
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(205, 106)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(89, 16)
        Me.Label20.TabIndex = 72
        Me.Label20.Text = "moment, out-plane"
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
        Me.Label19.Size = New System.Drawing.Size(89, 16)
        Me.Label19.TabIndex = 71
        Me.Label19.Text = "moment, in-plane"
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
        Me.Label18.TabIndex = 70
        Me.Label18.Text = "axial load"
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
        Me.Label17.TabIndex = 69
        Me.Label17.Text = "Brace"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(12, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(97, 16)
        Me.Label16.TabIndex = 68
        Me.Label16.Text = "moment, out-plane"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(12, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(89, 16)
        Me.Label15.TabIndex = 67
        Me.Label15.Text = "moment, in-plane"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(12, 63)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(92, 17)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "axial load "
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
        Me.Label13.TabIndex = 65
        Me.Label13.Text = "Chord"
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
        Me.lblUnits_2.Size = New System.Drawing.Size(223, 19)
        Me.lblUnits_2.TabIndex = 64
        Me.lblUnits_2.Text = "Loads are kN, kNm. compression is +ve"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.chkChordA)
        Me.Frame3.Controls.Add(Me.txt_chord_A)
        Me.Frame3.Controls.Add(Me.img_tor)
        Me.Frame3.Controls.Add(Me.img_beta)
        Me.Frame3.Controls.Add(Me.img_gamma)
        Me.Frame3.Controls.Add(Me.lblIR2)
        Me.Frame3.Controls.Add(Me.lblIR4)
        Me.Frame3.Controls.Add(Me.lblIR1)
        Me.Frame3.Controls.Add(Me.Label29)
        Me.Frame3.Controls.Add(Me.Label30)
        Me.Frame3.Controls.Add(Me.Label31)
        Me.Frame3.Controls.Add(Me.lblvpAx)
        Me.Frame3.Controls.Add(Me.lblvpip)
        Me.Frame3.Controls.Add(Me.lblvpop)
        Me.Frame3.Controls.Add(Me.Label35)
        Me.Frame3.Controls.Add(Me.Label36)
        Me.Frame3.Controls.Add(Me.Label32)
        Me.Frame3.Controls.Add(Me.lblvpaAx)
        Me.Frame3.Controls.Add(Me.lblvpaip)
        Me.Frame3.Controls.Add(Me.lblvpaop)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_0)
        Me.Frame3.Controls.Add(Me.Label33)
        Me.Frame3.Controls.Add(Me.lblIR3)
        Me.Frame3.Controls.Add(Me.lblIR5)
        Me.Frame3.Controls.Add(Me.lbl3a)
        Me.Frame3.Controls.Add(Me.lbl3b)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_1)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_2)
        Me.Frame3.Controls.Add(Me.Label34)
        Me.Frame3.Controls.Add(Me.lbl_chord_A)
        Me.Frame3.Controls.Add(Me.Lbl_q_h_0)
        Me.Frame3.Controls.Add(Me.Lbl_q_h_1)
        Me.Frame3.Controls.Add(Me.Lbl_q_0)
        Me.Frame3.Controls.Add(Me.Lbl_q_1)
        Me.Frame3.Controls.Add(Me.Lbl_q_2)
        Me.Frame3.Controls.Add(Me.Lbl_q_3)
        Me.Frame3.Controls.Add(Me.Lbl_q_4)
        Me.Frame3.Controls.Add(Me.Lbl_q_5)
        Me.Frame3.Controls.Add(Me.lbl_sym_0)
        Me.Frame3.Controls.Add(Me.lbl_sym_1)
        Me.Frame3.Controls.Add(Me.lbl_sym_2)
        Me.Frame3.Controls.Add(Me.lbl_ir_0)
        Me.Frame3.Controls.Add(Me.lbl_ir_1)
        Me.Frame3.Controls.Add(Me.lbl_ir_2)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(3, 369)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(646, 136)
        Me.Frame3.TabIndex = 22
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "RESULTS"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(400, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 109)
        Me.Label9.TabIndex = 127
        Me.Label9.Text = "Label9"
        '
        'chkChordA
        '
        Me.chkChordA.BackColor = System.Drawing.SystemColors.Control
        Me.chkChordA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkChordA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChordA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChordA.Location = New System.Drawing.Point(186, 114)
        Me.chkChordA.Name = "chkChordA"
        Me.chkChordA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkChordA.Size = New System.Drawing.Size(124, 16)
        Me.chkChordA.TabIndex = 122
        Me.chkChordA.TabStop = False
        Me.chkChordA.Text = "Set A yourself"
        Me.chkChordA.UseVisualStyleBackColor = False
        '
        'txt_chord_A
        '
        Me.txt_chord_A.AcceptsReturn = True
        Me.txt_chord_A.BackColor = System.Drawing.Color.White
        Me.txt_chord_A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_chord_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_chord_A.Location = New System.Drawing.Point(126, 111)
        Me.txt_chord_A.MaxLength = 0
        Me.txt_chord_A.Name = "txt_chord_A"
        Me.txt_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_chord_A.Size = New System.Drawing.Size(49, 20)
        Me.txt_chord_A.TabIndex = 23
        Me.txt_chord_A.Text = " "
        Me.txt_chord_A.Visible = False
        '
        'img_tor
        '
        Me.img_tor.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_tor.Image = CType(resources.GetObject("img_tor.Image"), System.Drawing.Image)
        Me.img_tor.Location = New System.Drawing.Point(322, 42)
        Me.img_tor.Name = "img_tor"
        Me.img_tor.Size = New System.Drawing.Size(32, 21)
        Me.img_tor.TabIndex = 123
        Me.img_tor.TabStop = False
        '
        'img_beta
        '
        Me.img_beta.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_beta.Image = CType(resources.GetObject("img_beta.Image"), System.Drawing.Image)
        Me.img_beta.Location = New System.Drawing.Point(322, 66)
        Me.img_beta.Name = "img_beta"
        Me.img_beta.Size = New System.Drawing.Size(32, 18)
        Me.img_beta.TabIndex = 124
        Me.img_beta.TabStop = False
        '
        'img_gamma
        '
        Me.img_gamma.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_gamma.Image = CType(resources.GetObject("img_gamma.Image"), System.Drawing.Image)
        Me.img_gamma.Location = New System.Drawing.Point(322, 90)
        Me.img_gamma.Name = "img_gamma"
        Me.img_gamma.Size = New System.Drawing.Size(32, 17)
        Me.img_gamma.TabIndex = 125
        Me.img_gamma.TabStop = False
        '
        'lblIR2
        '
        Me.lblIR2.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR2.Location = New System.Drawing.Point(496, 74)
        Me.lblIR2.Name = "lblIR2"
        Me.lblIR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR2.Size = New System.Drawing.Size(41, 17)
        Me.lblIR2.TabIndex = 62
        Me.lblIR2.Text = " "
        '
        'lblIR4
        '
        Me.lblIR4.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR4.Location = New System.Drawing.Point(496, 98)
        Me.lblIR4.Name = "lblIR4"
        Me.lblIR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR4.Size = New System.Drawing.Size(41, 17)
        Me.lblIR4.TabIndex = 61
        Me.lblIR4.Text = " "
        '
        'lblIR1
        '
        Me.lblIR1.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR1.Location = New System.Drawing.Point(504, 42)
        Me.lblIR1.Name = "lblIR1"
        Me.lblIR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR1.Size = New System.Drawing.Size(41, 17)
        Me.lblIR1.TabIndex = 60
        Me.lblIR1.Text = " "
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(18, 50)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(97, 17)
        Me.Label29.TabIndex = 59
        Me.Label29.Text = "axial                       :"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(18, 66)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(97, 17)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "bending, in-plane   :   "
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(18, 82)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(97, 17)
        Me.Label31.TabIndex = 57
        Me.Label31.Text = "bending, out-plane :"
        '
        'lblvpAx
        '
        Me.lblvpAx.BackColor = System.Drawing.SystemColors.Control
        Me.lblvpAx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblvpAx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvpAx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblvpAx.Location = New System.Drawing.Point(122, 50)
        Me.lblvpAx.Name = "lblvpAx"
        Me.lblvpAx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblvpAx.Size = New System.Drawing.Size(41, 17)
        Me.lblvpAx.TabIndex = 56
        Me.lblvpAx.Text = " "
        '
        'lblvpip
        '
        Me.lblvpip.BackColor = System.Drawing.SystemColors.Control
        Me.lblvpip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblvpip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvpip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblvpip.Location = New System.Drawing.Point(122, 66)
        Me.lblvpip.Name = "lblvpip"
        Me.lblvpip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblvpip.Size = New System.Drawing.Size(41, 17)
        Me.lblvpip.TabIndex = 55
        Me.lblvpip.Text = " "
        '
        'lblvpop
        '
        Me.lblvpop.BackColor = System.Drawing.SystemColors.Control
        Me.lblvpop.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblvpop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvpop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblvpop.Location = New System.Drawing.Point(122, 82)
        Me.lblvpop.Name = "lblvpop"
        Me.lblvpop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblvpop.Size = New System.Drawing.Size(41, 17)
        Me.lblvpop.TabIndex = 54
        Me.lblvpop.Text = " "
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(122, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(97, 17)
        Me.Label35.TabIndex = 53
        Me.Label35.Text = "Stresses  (MPa)"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(122, 34)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(25, 17)
        Me.Label36.TabIndex = 52
        Me.Label36.Text = "vp"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(178, 34)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(25, 17)
        Me.Label32.TabIndex = 51
        Me.Label32.Text = "vpa"
        '
        'lblvpaAx
        '
        Me.lblvpaAx.BackColor = System.Drawing.SystemColors.Control
        Me.lblvpaAx.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblvpaAx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvpaAx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblvpaAx.Location = New System.Drawing.Point(178, 50)
        Me.lblvpaAx.Name = "lblvpaAx"
        Me.lblvpaAx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblvpaAx.Size = New System.Drawing.Size(41, 15)
        Me.lblvpaAx.TabIndex = 50
        Me.lblvpaAx.Text = " "
        '
        'lblvpaip
        '
        Me.lblvpaip.BackColor = System.Drawing.SystemColors.Control
        Me.lblvpaip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblvpaip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvpaip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblvpaip.Location = New System.Drawing.Point(178, 66)
        Me.lblvpaip.Name = "lblvpaip"
        Me.lblvpaip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblvpaip.Size = New System.Drawing.Size(41, 16)
        Me.lblvpaip.TabIndex = 49
        Me.lblvpaip.Text = " "
        '
        'lblvpaop
        '
        Me.lblvpaop.BackColor = System.Drawing.SystemColors.Control
        Me.lblvpaop.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblvpaop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvpaop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblvpaop.Location = New System.Drawing.Point(178, 82)
        Me.lblvpaop.Name = "lblvpaop"
        Me.lblvpaop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblvpaop.Size = New System.Drawing.Size(41, 16)
        Me.lblvpaop.TabIndex = 48
        Me.lblvpaop.Text = " "
        '
        'lblPass_Fail_0
        '
        Me.lblPass_Fail_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_0.Location = New System.Drawing.Point(616, 42)
        Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
        Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_0.Size = New System.Drawing.Size(13, 13)
        Me.lblPass_Fail_0.TabIndex = 47
        Me.lblPass_Fail_0.Text = " "
        Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(408, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(65, 17)
        Me.Label33.TabIndex = 46
        Me.Label33.Text = "Utilizations"
        '
        'lblIR3
        '
        Me.lblIR3.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR3.Location = New System.Drawing.Point(536, 74)
        Me.lblIR3.Name = "lblIR3"
        Me.lblIR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR3.Size = New System.Drawing.Size(41, 17)
        Me.lblIR3.TabIndex = 45
        Me.lblIR3.Text = " "
        '
        'lblIR5
        '
        Me.lblIR5.BackColor = System.Drawing.SystemColors.Control
        Me.lblIR5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR5.Location = New System.Drawing.Point(536, 98)
        Me.lblIR5.Name = "lblIR5"
        Me.lblIR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR5.Size = New System.Drawing.Size(41, 17)
        Me.lblIR5.TabIndex = 44
        Me.lblIR5.Text = " "
        '
        'lbl3a
        '
        Me.lbl3a.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3a.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl3a.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3a.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl3a.Location = New System.Drawing.Point(576, 74)
        Me.lbl3a.Name = "lbl3a"
        Me.lbl3a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl3a.Size = New System.Drawing.Size(33, 17)
        Me.lbl3a.TabIndex = 43
        Me.lbl3a.Text = " "
        '
        'lbl3b
        '
        Me.lbl3b.BackColor = System.Drawing.SystemColors.Control
        Me.lbl3b.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl3b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3b.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl3b.Location = New System.Drawing.Point(576, 98)
        Me.lbl3b.Name = "lbl3b"
        Me.lbl3b.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl3b.Size = New System.Drawing.Size(33, 17)
        Me.lbl3b.TabIndex = 42
        Me.lbl3b.Text = " "
        '
        'lblPass_Fail_1
        '
        Me.lblPass_Fail_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(616, 74)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(13, 13)
        Me.lblPass_Fail_1.TabIndex = 41
        Me.lblPass_Fail_1.Text = " "
        Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblPass_Fail_2
        '
        Me.lblPass_Fail_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(616, 98)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(13, 13)
        Me.lblPass_Fail_2.TabIndex = 40
        Me.lblPass_Fail_2.Text = " "
        Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(18, 114)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(113, 17)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "Chord stress factor  A"
        '
        'lbl_chord_A
        '
        Me.lbl_chord_A.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_chord_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_chord_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_chord_A.Location = New System.Drawing.Point(130, 114)
        Me.lbl_chord_A.Name = "lbl_chord_A"
        Me.lbl_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_chord_A.Size = New System.Drawing.Size(49, 17)
        Me.lbl_chord_A.TabIndex = 38
        Me.lbl_chord_A.Text = " "
        '
        'Lbl_q_h_0
        '
        Me.Lbl_q_h_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_h_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_h_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_h_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_h_0.Location = New System.Drawing.Point(234, 34)
        Me.Lbl_q_h_0.Name = "Lbl_q_h_0"
        Me.Lbl_q_h_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_h_0.Size = New System.Drawing.Size(22, 17)
        Me.Lbl_q_h_0.TabIndex = 37
        Me.Lbl_q_h_0.Text = "Qq"
        '
        'Lbl_q_h_1
        '
        Me.Lbl_q_h_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_h_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_h_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_h_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_h_1.Location = New System.Drawing.Point(274, 34)
        Me.Lbl_q_h_1.Name = "Lbl_q_h_1"
        Me.Lbl_q_h_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_h_1.Size = New System.Drawing.Size(23, 17)
        Me.Lbl_q_h_1.TabIndex = 36
        Me.Lbl_q_h_1.Text = "Qf"
        '
        'Lbl_q_0
        '
        Me.Lbl_q_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_0.Location = New System.Drawing.Point(234, 50)
        Me.Lbl_q_0.Name = "Lbl_q_0"
        Me.Lbl_q_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_0.Size = New System.Drawing.Size(33, 17)
        Me.Lbl_q_0.TabIndex = 35
        Me.Lbl_q_0.Text = " "
        '
        'Lbl_q_1
        '
        Me.Lbl_q_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_1.Location = New System.Drawing.Point(234, 66)
        Me.Lbl_q_1.Name = "Lbl_q_1"
        Me.Lbl_q_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_1.Size = New System.Drawing.Size(33, 17)
        Me.Lbl_q_1.TabIndex = 34
        Me.Lbl_q_1.Text = " "
        '
        'Lbl_q_2
        '
        Me.Lbl_q_2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_2.Location = New System.Drawing.Point(234, 82)
        Me.Lbl_q_2.Name = "Lbl_q_2"
        Me.Lbl_q_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_2.Size = New System.Drawing.Size(33, 17)
        Me.Lbl_q_2.TabIndex = 33
        Me.Lbl_q_2.Text = " "
        '
        'Lbl_q_3
        '
        Me.Lbl_q_3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_3.Location = New System.Drawing.Point(274, 50)
        Me.Lbl_q_3.Name = "Lbl_q_3"
        Me.Lbl_q_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_3.Size = New System.Drawing.Size(33, 17)
        Me.Lbl_q_3.TabIndex = 32
        Me.Lbl_q_3.Text = " "
        '
        'Lbl_q_4
        '
        Me.Lbl_q_4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_4.Location = New System.Drawing.Point(274, 66)
        Me.Lbl_q_4.Name = "Lbl_q_4"
        Me.Lbl_q_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_4.Size = New System.Drawing.Size(33, 17)
        Me.Lbl_q_4.TabIndex = 31
        Me.Lbl_q_4.Text = " "
        '
        'Lbl_q_5
        '
        Me.Lbl_q_5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_5.Location = New System.Drawing.Point(274, 82)
        Me.Lbl_q_5.Name = "Lbl_q_5"
        Me.Lbl_q_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_5.Size = New System.Drawing.Size(33, 17)
        Me.Lbl_q_5.TabIndex = 30
        Me.Lbl_q_5.Text = " "
        '
        'lbl_sym_0
        '
        Me.lbl_sym_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sym_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_0.Location = New System.Drawing.Point(357, 44)
        Me.lbl_sym_0.Name = "lbl_sym_0"
        Me.lbl_sym_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_0.Size = New System.Drawing.Size(29, 17)
        Me.lbl_sym_0.TabIndex = 29
        Me.lbl_sym_0.Text = " "
        '
        'lbl_sym_1
        '
        Me.lbl_sym_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sym_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_1.Location = New System.Drawing.Point(357, 66)
        Me.lbl_sym_1.Name = "lbl_sym_1"
        Me.lbl_sym_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_1.Size = New System.Drawing.Size(29, 17)
        Me.lbl_sym_1.TabIndex = 28
        Me.lbl_sym_1.Text = " "
        '
        'lbl_sym_2
        '
        Me.lbl_sym_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sym_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_2.Location = New System.Drawing.Point(357, 90)
        Me.lbl_sym_2.Name = "lbl_sym_2"
        Me.lbl_sym_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_2.Size = New System.Drawing.Size(29, 17)
        Me.lbl_sym_2.TabIndex = 27
        Me.lbl_sym_2.Text = " "
        '
        'lbl_ir_0
        '
        Me.lbl_ir_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ir_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ir_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ir_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ir_0.Location = New System.Drawing.Point(416, 42)
        Me.lbl_ir_0.Name = "lbl_ir_0"
        Me.lbl_ir_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ir_0.Size = New System.Drawing.Size(82, 33)
        Me.lbl_ir_0.TabIndex = 26
        Me.lbl_ir_0.Text = "Label21"
        '
        'lbl_ir_1
        '
        Me.lbl_ir_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ir_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ir_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ir_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ir_1.Location = New System.Drawing.Point(416, 74)
        Me.lbl_ir_1.Name = "lbl_ir_1"
        Me.lbl_ir_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ir_1.Size = New System.Drawing.Size(73, 17)
        Me.lbl_ir_1.TabIndex = 25
        Me.lbl_ir_1.Text = "Label21"
        '
        'lbl_ir_2
        '
        Me.lbl_ir_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ir_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ir_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ir_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ir_2.Location = New System.Drawing.Point(416, 98)
        Me.lbl_ir_2.Name = "lbl_ir_2"
        Me.lbl_ir_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ir_2.Size = New System.Drawing.Size(73, 17)
        Me.lbl_ir_2.TabIndex = 24
        Me.lbl_ir_2.Text = "Label21"
        '
        'cmd_X_chords
        '
        Me.cmd_X_chords.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_X_chords.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_X_chords.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_X_chords.Location = New System.Drawing.Point(423, 306)
        Me.cmd_X_chords.Name = "cmd_X_chords"
        Me.cmd_X_chords.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_X_chords.Size = New System.Drawing.Size(208, 23)
        Me.cmd_X_chords.TabIndex = 19
        Me.cmd_X_chords.Text = "Check load transfer across chords"
        Me.cmd_X_chords.UseVisualStyleBackColor = True
        '
        'lblmQuax
        '
        Me.lblmQuax.BackColor = System.Drawing.SystemColors.Control
        Me.lblmQuax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblmQuax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblmQuax.Location = New System.Drawing.Point(552, 353)
        Me.lblmQuax.Name = "lblmQuax"
        Me.lblmQuax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblmQuax.Size = New System.Drawing.Size(66, 19)
        Me.lblmQuax.TabIndex = 21
        Me.lblmQuax.Text = "lblmQuax"
        Me.lblmQuax.Visible = False
        '
        'lblPrintingFromXchord
        '
        Me.lblPrintingFromXchord.BackColor = System.Drawing.SystemColors.Control
        Me.lblPrintingFromXchord.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPrintingFromXchord.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPrintingFromXchord.Location = New System.Drawing.Point(606, 315)
        Me.lblPrintingFromXchord.Name = "lblPrintingFromXchord"
        Me.lblPrintingFromXchord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPrintingFromXchord.Size = New System.Drawing.Size(112, 16)
        Me.lblPrintingFromXchord.TabIndex = 20
        Me.lblPrintingFromXchord.Text = "lblPrintingFromXchord"
        Me.lblPrintingFromXchord.Visible = False
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.SystemColors.Control
        Me.lblerror.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblerror.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblerror.ForeColor = System.Drawing.Color.White
        Me.lblerror.Location = New System.Drawing.Point(399, 336)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblerror.Size = New System.Drawing.Size(248, 17)
        Me.lblerror.TabIndex = 18
        Me.lblerror.Text = " "
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'frmApiPunchWSD_2000
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(664, 606)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.fraMembers)
        Me.Controls.Add(Me.fraLoads)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmd_X_chords)
        Me.Controls.Add(Me.lblmQuax)
        Me.Controls.Add(Me.lblPrintingFromXchord)
        Me.Controls.Add(Me.lblerror)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(26, 63)
        Me.Name = "frmApiPunchWSD_2000"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "API WSD 21st Ed 2000 punch"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Pic_geom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.fraMembers.ResumeLayout(False)
        Me.fraMembers.PerformLayout()
        Me.fraLoads.ResumeLayout(False)
        Me.fraLoads.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.img_tor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_beta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_gamma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
