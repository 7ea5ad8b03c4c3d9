Partial Class frmApiPunchWSD_2014
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmApiPunchWSD_2014))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtInput_16 = New System.Windows.Forms.TextBox
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuFile_3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintOutputM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintMSWord = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpProg = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuHelp_4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.optUnitsUS = New System.Windows.Forms.RadioButton
        Me.optUnitsSI = New System.Windows.Forms.RadioButton
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.fraStresses = New System.Windows.Forms.GroupBox
        Me.cmdCalcDetails = New System.Windows.Forms.Button
        Me.lbl_brace_f_0 = New System.Windows.Forms.Label
        Me.lbl_brace_f_1 = New System.Windows.Forms.Label
        Me.lbl_brace_f_2 = New System.Windows.Forms.Label
        Me.lblLine = New System.Windows.Forms.Label
        Me.lbl_stresses_4 = New System.Windows.Forms.Label
        Me.lbl_chord_f_2 = New System.Windows.Forms.Label
        Me.lbl_chord_f_1 = New System.Windows.Forms.Label
        Me.lbl_chord_f_0 = New System.Windows.Forms.Label
        Me.lbl_stresses_3 = New System.Windows.Forms.Label
        Me.lbl_stresses_2 = New System.Windows.Forms.Label
        Me.lbl_stresses_1 = New System.Windows.Forms.Label
        Me.lbl_stresses_0 = New System.Windows.Forms.Label
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.txtInput_4 = New System.Windows.Forms.TextBox
        Me.txtInput_5 = New System.Windows.Forms.TextBox
        Me.txtInput_6 = New System.Windows.Forms.TextBox
        Me.txtInput_10 = New System.Windows.Forms.TextBox
        Me.txtInput_11 = New System.Windows.Forms.TextBox
        Me.txtInput_12 = New System.Windows.Forms.TextBox
        Me.lblUnits_2 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblLoads_0 = New System.Windows.Forms.Label
        Me.lblLoads_1 = New System.Windows.Forms.Label
        Me.lblLoads_2 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblLoads_3 = New System.Windows.Forms.Label
        Me.lblLoads_4 = New System.Windows.Forms.Label
        Me.lblLoads_5 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.txtInput_0 = New System.Windows.Forms.TextBox
        Me.txtInput_1 = New System.Windows.Forms.TextBox
        Me.txtInput_2 = New System.Windows.Forms.TextBox
        Me.txtInput_7 = New System.Windows.Forms.TextBox
        Me.txtInput_8 = New System.Windows.Forms.TextBox
        Me.txtInput_9 = New System.Windows.Forms.TextBox
        Me.txtInput_3 = New System.Windows.Forms.TextBox
        Me.txtInput_15 = New System.Windows.Forms.TextBox
        Me.chkchordCan = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.optJoint_0 = New System.Windows.Forms.RadioButton
        Me.optJoint_1 = New System.Windows.Forms.RadioButton
        Me.optJoint_2 = New System.Windows.Forms.RadioButton
        Me.txtInput_13 = New System.Windows.Forms.TextBox
        Me.txtInput_14 = New System.Windows.Forms.TextBox
        Me.Pic_geom = New System.Windows.Forms.PictureBox
        Me.Label11_1 = New System.Windows.Forms.Label
        Me.lblUnits_1 = New System.Windows.Forms.Label
        Me.lblCan_1 = New System.Windows.Forms.Label
        Me.lblerror = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblGeneral_0 = New System.Windows.Forms.Label
        Me.lblGeneral_1 = New System.Windows.Forms.Label
        Me.lblGeneral_2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblGeneral_5 = New System.Windows.Forms.Label
        Me.lblGeneral_6 = New System.Windows.Forms.Label
        Me.lblGeneral_7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11_0 = New System.Windows.Forms.Label
        Me.lblCan_0 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.chkUserA = New System.Windows.Forms.CheckBox
        Me.txt_chord_A = New System.Windows.Forms.TextBox
        Me.lbl_sym_2 = New System.Windows.Forms.Label
        Me.lbl_sym_1 = New System.Windows.Forms.Label
        Me.lbl_sym_0 = New System.Windows.Forms.Label
        Me.Lbl_q_5 = New System.Windows.Forms.Label
        Me.Lbl_q_3 = New System.Windows.Forms.Label
        Me.Lbl_q_2 = New System.Windows.Forms.Label
        Me.Lbl_q_1 = New System.Windows.Forms.Label
        Me.Lbl_q_0 = New System.Windows.Forms.Label
        Me.Lbl_q_6 = New System.Windows.Forms.Label
        Me.Lbl_q_7 = New System.Windows.Forms.Label
        Me.img_tor = New System.Windows.Forms.PictureBox
        Me.img_beta = New System.Windows.Forms.PictureBox
        Me.img_gamma = New System.Windows.Forms.PictureBox
        Me.lbl_cap_0 = New System.Windows.Forms.Label
        Me.Label29_1 = New System.Windows.Forms.Label
        Me.lblGeneral_8 = New System.Windows.Forms.Label
        Me.lblIR2 = New System.Windows.Forms.Label
        Me.lblIR4 = New System.Windows.Forms.Label
        Me.lblIR1 = New System.Windows.Forms.Label
        Me.Label29_0 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lblPass_Fail_0 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblIR3 = New System.Windows.Forms.Label
        Me.lblIR5 = New System.Windows.Forms.Label
        Me.lblIR51 = New System.Windows.Forms.Label
        Me.lblPass_Fail_1 = New System.Windows.Forms.Label
        Me.lblPass_Fail_2 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lbl_chord_A = New System.Windows.Forms.Label
        Me.Lbl_q_h_0 = New System.Windows.Forms.Label
        Me.Lbl_q_h_1 = New System.Windows.Forms.Label
        Me.lblIR52 = New System.Windows.Forms.Label
        Me.lbl_cap_1 = New System.Windows.Forms.Label
        Me.lbl_cap_2 = New System.Windows.Forms.Label
        Me.lbl_cap_3 = New System.Windows.Forms.Label
        Me.lblPass_Fail_3 = New System.Windows.Forms.Label
        Me.lbl_ir_0 = New System.Windows.Forms.Label
        Me.lbl_ir_1 = New System.Windows.Forms.Label
        Me.lbl_ir_2 = New System.Windows.Forms.Label
        Me.lbl_ir_3 = New System.Windows.Forms.Label
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.MainMenu1.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.fraStresses.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Pic_geom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        CType(Me.img_tor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_beta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_gamma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtInput_16
        '
        Me.txtInput_16.AcceptsReturn = True
        Me.txtInput_16.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_16.Location = New System.Drawing.Point(492, 81)
        Me.txtInput_16.MaxLength = 0
        Me.txtInput_16.Name = "txtInput_16"
        Me.txtInput_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_16.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_16.TabIndex = 14
        Me.txtInput_16.Text = " "
        Me.ToolTip1.SetToolTip(Me.txtInput_16, " Usually 1.0 or 1.33 for 1/3 increase ")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintOutputM, Me.mnuExit, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(725, 24)
        Me.MainMenu1.TabIndex = 87
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me._mnuFile_3, Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(103, 22)
        Me.mnuFileOpen.Text = "Open"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(103, 22)
        Me.mnuFileSave.Text = "Save"
        '
        '_mnuFile_3
        '
        Me._mnuFile_3.Name = "_mnuFile_3"
        Me._mnuFile_3.Size = New System.Drawing.Size(100, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(103, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuPrintOutputM
        '
        Me.mnuPrintOutputM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview, Me.mnuPrintMSWord})
        Me.mnuPrintOutputM.Name = "mnuPrintOutputM"
        Me.mnuPrintOutputM.Size = New System.Drawing.Size(83, 20)
        Me.mnuPrintOutputM.Text = "Print output"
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
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(37, 20)
        Me.mnuExit.Text = "Exit"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuHelpProg, Me._mnuHelp_4, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        Me.mnuHelpM.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelp.Text = "Contents"
        Me.mnuHelp.Visible = False
        '
        'mnuHelpProg
        '
        Me.mnuHelpProg.Name = "mnuHelpProg"
        Me.mnuHelpProg.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpProg.Text = "Program"
        Me.mnuHelpProg.Visible = False
        '
        '_mnuHelp_4
        '
        Me._mnuHelp_4.Name = "_mnuHelp_4"
        Me._mnuHelp_4.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.optUnitsUS)
        Me.Frame6.Controls.Add(Me.optUnitsSI)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(3, 27)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(712, 34)
        Me.Frame6.TabIndex = 86
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Units"
        '
        'optUnitsUS
        '
        Me.optUnitsUS.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsUS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsUS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnitsUS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsUS.Location = New System.Drawing.Point(59, 11)
        Me.optUnitsUS.Name = "optUnitsUS"
        Me.optUnitsUS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsUS.Size = New System.Drawing.Size(130, 18)
        Me.optUnitsUS.TabIndex = 92
        Me.optUnitsUS.TabStop = True
        Me.optUnitsUS.Text = "US (kips, inches)"
        Me.optUnitsUS.UseVisualStyleBackColor = False
        '
        'optUnitsSI
        '
        Me.optUnitsSI.BackColor = System.Drawing.SystemColors.Control
        Me.optUnitsSI.Checked = True
        Me.optUnitsSI.Cursor = System.Windows.Forms.Cursors.Default
        Me.optUnitsSI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnitsSI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optUnitsSI.Location = New System.Drawing.Point(257, 12)
        Me.optUnitsSI.Name = "optUnitsSI"
        Me.optUnitsSI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optUnitsSI.Size = New System.Drawing.Size(151, 16)
        Me.optUnitsSI.TabIndex = 91
        Me.optUnitsSI.TabStop = True
        Me.optUnitsSI.Text = "SI (mm, MPa, kN, kNm)"
        Me.optUnitsSI.UseVisualStyleBackColor = False
        '
        'fraStresses
        '
        Me.fraStresses.BackColor = System.Drawing.SystemColors.Control
        Me.fraStresses.Controls.Add(Me.cmdCalcDetails)
        Me.fraStresses.Controls.Add(Me.lbl_brace_f_0)
        Me.fraStresses.Controls.Add(Me.lbl_brace_f_1)
        Me.fraStresses.Controls.Add(Me.lbl_brace_f_2)
        Me.fraStresses.Controls.Add(Me.lblLine)
        Me.fraStresses.Controls.Add(Me.lbl_stresses_4)
        Me.fraStresses.Controls.Add(Me.lbl_chord_f_2)
        Me.fraStresses.Controls.Add(Me.lbl_chord_f_1)
        Me.fraStresses.Controls.Add(Me.lbl_chord_f_0)
        Me.fraStresses.Controls.Add(Me.lbl_stresses_3)
        Me.fraStresses.Controls.Add(Me.lbl_stresses_2)
        Me.fraStresses.Controls.Add(Me.lbl_stresses_1)
        Me.fraStresses.Controls.Add(Me.lbl_stresses_0)
        Me.fraStresses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraStresses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraStresses.Location = New System.Drawing.Point(408, 258)
        Me.fraStresses.Name = "fraStresses"
        Me.fraStresses.Padding = New System.Windows.Forms.Padding(0)
        Me.fraStresses.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraStresses.Size = New System.Drawing.Size(316, 133)
        Me.fraStresses.TabIndex = 71
        Me.fraStresses.TabStop = False
        Me.fraStresses.Text = "Section stresses "
        '
        'cmdCalcDetails
        '
        Me.cmdCalcDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalcDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalcDetails.Location = New System.Drawing.Point(150, 103)
        Me.cmdCalcDetails.Name = "cmdCalcDetails"
        Me.cmdCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalcDetails.Size = New System.Drawing.Size(158, 24)
        Me.cmdCalcDetails.TabIndex = 84
        Me.cmdCalcDetails.Text = "View Calculation details"
        Me.cmdCalcDetails.UseVisualStyleBackColor = True
        '
        'lbl_brace_f_0
        '
        Me.lbl_brace_f_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_brace_f_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_brace_f_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_brace_f_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_brace_f_0.Location = New System.Drawing.Point(186, 37)
        Me.lbl_brace_f_0.Name = "lbl_brace_f_0"
        Me.lbl_brace_f_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_brace_f_0.Size = New System.Drawing.Size(82, 14)
        Me.lbl_brace_f_0.TabIndex = 105
        Me.lbl_brace_f_0.Text = " "
        '
        'lbl_brace_f_1
        '
        Me.lbl_brace_f_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_brace_f_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_brace_f_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_brace_f_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_brace_f_1.Location = New System.Drawing.Point(186, 56)
        Me.lbl_brace_f_1.Name = "lbl_brace_f_1"
        Me.lbl_brace_f_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_brace_f_1.Size = New System.Drawing.Size(82, 14)
        Me.lbl_brace_f_1.TabIndex = 104
        Me.lbl_brace_f_1.Text = " "
        '
        'lbl_brace_f_2
        '
        Me.lbl_brace_f_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_brace_f_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_brace_f_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_brace_f_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_brace_f_2.Location = New System.Drawing.Point(186, 74)
        Me.lbl_brace_f_2.Name = "lbl_brace_f_2"
        Me.lbl_brace_f_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_brace_f_2.Size = New System.Drawing.Size(82, 14)
        Me.lbl_brace_f_2.TabIndex = 103
        Me.lbl_brace_f_2.Text = " "
        '
        'lblLine
        '
        Me.lblLine.BackColor = System.Drawing.Color.Black
        Me.lblLine.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLine.Location = New System.Drawing.Point(21, 93)
        Me.lblLine.Name = "lblLine"
        Me.lblLine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLine.Size = New System.Drawing.Size(283, 1)
        Me.lblLine.TabIndex = 90
        Me.lblLine.Text = "Label2"
        '
        'lbl_stresses_4
        '
        Me.lbl_stresses_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_stresses_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_stresses_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_stresses_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_stresses_4.Location = New System.Drawing.Point(188, 19)
        Me.lbl_stresses_4.Name = "lbl_stresses_4"
        Me.lbl_stresses_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stresses_4.Size = New System.Drawing.Size(43, 17)
        Me.lbl_stresses_4.TabIndex = 79
        Me.lbl_stresses_4.Text = "Brace "
        '
        'lbl_chord_f_2
        '
        Me.lbl_chord_f_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_chord_f_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_chord_f_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_chord_f_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_chord_f_2.Location = New System.Drawing.Point(85, 74)
        Me.lbl_chord_f_2.Name = "lbl_chord_f_2"
        Me.lbl_chord_f_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_chord_f_2.Size = New System.Drawing.Size(82, 14)
        Me.lbl_chord_f_2.TabIndex = 78
        Me.lbl_chord_f_2.Text = " "
        '
        'lbl_chord_f_1
        '
        Me.lbl_chord_f_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_chord_f_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_chord_f_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_chord_f_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_chord_f_1.Location = New System.Drawing.Point(85, 56)
        Me.lbl_chord_f_1.Name = "lbl_chord_f_1"
        Me.lbl_chord_f_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_chord_f_1.Size = New System.Drawing.Size(82, 14)
        Me.lbl_chord_f_1.TabIndex = 77
        Me.lbl_chord_f_1.Text = " "
        '
        'lbl_chord_f_0
        '
        Me.lbl_chord_f_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_chord_f_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_chord_f_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_chord_f_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_chord_f_0.Location = New System.Drawing.Point(85, 37)
        Me.lbl_chord_f_0.Name = "lbl_chord_f_0"
        Me.lbl_chord_f_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_chord_f_0.Size = New System.Drawing.Size(82, 14)
        Me.lbl_chord_f_0.TabIndex = 76
        Me.lbl_chord_f_0.Text = " "
        '
        'lbl_stresses_3
        '
        Me.lbl_stresses_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_stresses_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_stresses_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_stresses_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_stresses_3.Location = New System.Drawing.Point(14, 74)
        Me.lbl_stresses_3.Name = "lbl_stresses_3"
        Me.lbl_stresses_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stresses_3.Size = New System.Drawing.Size(72, 14)
        Me.lbl_stresses_3.TabIndex = 75
        Me.lbl_stresses_3.Text = "out of plane"
        '
        'lbl_stresses_2
        '
        Me.lbl_stresses_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_stresses_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_stresses_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_stresses_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_stresses_2.Location = New System.Drawing.Point(14, 56)
        Me.lbl_stresses_2.Name = "lbl_stresses_2"
        Me.lbl_stresses_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stresses_2.Size = New System.Drawing.Size(58, 14)
        Me.lbl_stresses_2.TabIndex = 74
        Me.lbl_stresses_2.Text = "in plane"
        '
        'lbl_stresses_1
        '
        Me.lbl_stresses_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_stresses_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_stresses_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_stresses_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_stresses_1.Location = New System.Drawing.Point(14, 37)
        Me.lbl_stresses_1.Name = "lbl_stresses_1"
        Me.lbl_stresses_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stresses_1.Size = New System.Drawing.Size(58, 14)
        Me.lbl_stresses_1.TabIndex = 73
        Me.lbl_stresses_1.Text = "Axial"
        '
        'lbl_stresses_0
        '
        Me.lbl_stresses_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_stresses_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_stresses_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_stresses_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_stresses_0.Location = New System.Drawing.Point(86, 19)
        Me.lbl_stresses_0.Name = "lbl_stresses_0"
        Me.lbl_stresses_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_stresses_0.Size = New System.Drawing.Size(58, 17)
        Me.lbl_stresses_0.TabIndex = 72
        Me.lbl_stresses_0.Text = "Chord "
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtInput_4)
        Me.Frame4.Controls.Add(Me.txtInput_5)
        Me.Frame4.Controls.Add(Me.txtInput_6)
        Me.Frame4.Controls.Add(Me.txtInput_10)
        Me.Frame4.Controls.Add(Me.txtInput_11)
        Me.Frame4.Controls.Add(Me.txtInput_12)
        Me.Frame4.Controls.Add(Me.lblUnits_2)
        Me.Frame4.Controls.Add(Me.Label13)
        Me.Frame4.Controls.Add(Me.lblLoads_0)
        Me.Frame4.Controls.Add(Me.lblLoads_1)
        Me.Frame4.Controls.Add(Me.lblLoads_2)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.Controls.Add(Me.lblLoads_3)
        Me.Frame4.Controls.Add(Me.lblLoads_4)
        Me.Frame4.Controls.Add(Me.lblLoads_5)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(3, 258)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(400, 133)
        Me.Frame4.TabIndex = 2
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Design loads"
        '
        'txtInput_4
        '
        Me.txtInput_4.AcceptsReturn = True
        Me.txtInput_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_4.Location = New System.Drawing.Point(123, 60)
        Me.txtInput_4.MaxLength = 0
        Me.txtInput_4.Name = "txtInput_4"
        Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_4.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_4.TabIndex = 6
        '
        'txtInput_5
        '
        Me.txtInput_5.AcceptsReturn = True
        Me.txtInput_5.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_5.Location = New System.Drawing.Point(123, 81)
        Me.txtInput_5.MaxLength = 0
        Me.txtInput_5.Name = "txtInput_5"
        Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_5.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_5.TabIndex = 7
        Me.txtInput_5.Text = " "
        '
        'txtInput_6
        '
        Me.txtInput_6.AcceptsReturn = True
        Me.txtInput_6.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_6.Location = New System.Drawing.Point(123, 105)
        Me.txtInput_6.MaxLength = 0
        Me.txtInput_6.Name = "txtInput_6"
        Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_6.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_6.TabIndex = 8
        Me.txtInput_6.Text = "  "
        '
        'txtInput_10
        '
        Me.txtInput_10.AcceptsReturn = True
        Me.txtInput_10.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_10.Location = New System.Drawing.Point(314, 60)
        Me.txtInput_10.MaxLength = 0
        Me.txtInput_10.Name = "txtInput_10"
        Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_10.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_10.TabIndex = 9
        Me.txtInput_10.Text = " "
        '
        'txtInput_11
        '
        Me.txtInput_11.AcceptsReturn = True
        Me.txtInput_11.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_11.Location = New System.Drawing.Point(314, 82)
        Me.txtInput_11.MaxLength = 0
        Me.txtInput_11.Name = "txtInput_11"
        Me.txtInput_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_11.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_11.TabIndex = 10
        Me.txtInput_11.Text = " "
        '
        'txtInput_12
        '
        Me.txtInput_12.AcceptsReturn = True
        Me.txtInput_12.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_12.Location = New System.Drawing.Point(314, 105)
        Me.txtInput_12.MaxLength = 0
        Me.txtInput_12.Name = "txtInput_12"
        Me.txtInput_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_12.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_12.TabIndex = 11
        Me.txtInput_12.Text = " "
        '
        'lblUnits_2
        '
        Me.lblUnits_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnits_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits_2.Location = New System.Drawing.Point(12, 18)
        Me.lblUnits_2.Name = "lblUnits_2"
        Me.lblUnits_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits_2.Size = New System.Drawing.Size(286, 19)
        Me.lblUnits_2.TabIndex = 88
        Me.lblUnits_2.Text = "Loads are kN, kNm. compression is +ve"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(12, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "Chord"
        '
        'lblLoads_0
        '
        Me.lblLoads_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblLoads_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoads_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoads_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoads_0.Location = New System.Drawing.Point(12, 60)
        Me.lblLoads_0.Name = "lblLoads_0"
        Me.lblLoads_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoads_0.Size = New System.Drawing.Size(97, 19)
        Me.lblLoads_0.TabIndex = 69
        Me.lblLoads_0.Text = "axial load"
        '
        'lblLoads_1
        '
        Me.lblLoads_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblLoads_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoads_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoads_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoads_1.Location = New System.Drawing.Point(12, 87)
        Me.lblLoads_1.Name = "lblLoads_1"
        Me.lblLoads_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoads_1.Size = New System.Drawing.Size(91, 19)
        Me.lblLoads_1.TabIndex = 68
        Me.lblLoads_1.Text = "moment, in-plane "
        '
        'lblLoads_2
        '
        Me.lblLoads_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblLoads_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoads_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoads_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoads_2.Location = New System.Drawing.Point(12, 108)
        Me.lblLoads_2.Name = "lblLoads_2"
        Me.lblLoads_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoads_2.Size = New System.Drawing.Size(105, 19)
        Me.lblLoads_2.TabIndex = 67
        Me.lblLoads_2.Text = "moment, out-plane"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(209, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 66
        Me.Label17.Text = "Brace"
        '
        'lblLoads_3
        '
        Me.lblLoads_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblLoads_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoads_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoads_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoads_3.Location = New System.Drawing.Point(213, 63)
        Me.lblLoads_3.Name = "lblLoads_3"
        Me.lblLoads_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoads_3.Size = New System.Drawing.Size(97, 22)
        Me.lblLoads_3.TabIndex = 65
        Me.lblLoads_3.Text = "axial load"
        '
        'lblLoads_4
        '
        Me.lblLoads_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblLoads_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoads_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoads_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoads_4.Location = New System.Drawing.Point(213, 87)
        Me.lblLoads_4.Name = "lblLoads_4"
        Me.lblLoads_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoads_4.Size = New System.Drawing.Size(91, 22)
        Me.lblLoads_4.TabIndex = 64
        Me.lblLoads_4.Text = "moment, in-plane"
        '
        'lblLoads_5
        '
        Me.lblLoads_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblLoads_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLoads_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoads_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLoads_5.Location = New System.Drawing.Point(213, 108)
        Me.lblLoads_5.Name = "lblLoads_5"
        Me.lblLoads_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLoads_5.Size = New System.Drawing.Size(97, 19)
        Me.lblLoads_5.TabIndex = 63
        Me.lblLoads_5.Text = "moment, out-plane"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtInput_0)
        Me.Frame2.Controls.Add(Me.txtInput_1)
        Me.Frame2.Controls.Add(Me.txtInput_2)
        Me.Frame2.Controls.Add(Me.txtInput_7)
        Me.Frame2.Controls.Add(Me.txtInput_8)
        Me.Frame2.Controls.Add(Me.txtInput_9)
        Me.Frame2.Controls.Add(Me.txtInput_3)
        Me.Frame2.Controls.Add(Me.txtInput_16)
        Me.Frame2.Controls.Add(Me.txtInput_15)
        Me.Frame2.Controls.Add(Me.chkchordCan)
        Me.Frame2.Controls.Add(Me.Frame1)
        Me.Frame2.Controls.Add(Me.txtInput_13)
        Me.Frame2.Controls.Add(Me.txtInput_14)
        Me.Frame2.Controls.Add(Me.Pic_geom)
        Me.Frame2.Controls.Add(Me.Label11_1)
        Me.Frame2.Controls.Add(Me.lblUnits_1)
        Me.Frame2.Controls.Add(Me.lblCan_1)
        Me.Frame2.Controls.Add(Me.lblerror)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.lblGeneral_0)
        Me.Frame2.Controls.Add(Me.lblGeneral_1)
        Me.Frame2.Controls.Add(Me.lblGeneral_2)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.lblGeneral_5)
        Me.Frame2.Controls.Add(Me.lblGeneral_6)
        Me.Frame2.Controls.Add(Me.lblGeneral_7)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me.Label11_0)
        Me.Frame2.Controls.Add(Me.lblCan_0)
        Me.Frame2.Controls.Add(Me.Label21)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(3, 63)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(712, 190)
        Me.Frame2.TabIndex = 1
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Geometry "
        '
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(96, 57)
        Me.txtInput_0.MaxLength = 0
        Me.txtInput_0.Name = "txtInput_0"
        Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_0.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_0.TabIndex = 0
        Me.txtInput_0.Text = " "
        '
        'txtInput_1
        '
        Me.txtInput_1.AcceptsReturn = True
        Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_1.Location = New System.Drawing.Point(96, 78)
        Me.txtInput_1.MaxLength = 0
        Me.txtInput_1.Name = "txtInput_1"
        Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_1.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_1.TabIndex = 1
        Me.txtInput_1.Text = " "
        '
        'txtInput_2
        '
        Me.txtInput_2.AcceptsReturn = True
        Me.txtInput_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_2.Location = New System.Drawing.Point(96, 99)
        Me.txtInput_2.MaxLength = 0
        Me.txtInput_2.Name = "txtInput_2"
        Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_2.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_2.TabIndex = 2
        Me.txtInput_2.Text = " "
        '
        'txtInput_7
        '
        Me.txtInput_7.AcceptsReturn = True
        Me.txtInput_7.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_7.Location = New System.Drawing.Point(293, 54)
        Me.txtInput_7.MaxLength = 0
        Me.txtInput_7.Name = "txtInput_7"
        Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_7.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_7.TabIndex = 3
        Me.txtInput_7.Text = " "
        '
        'txtInput_8
        '
        Me.txtInput_8.AcceptsReturn = True
        Me.txtInput_8.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_8.Location = New System.Drawing.Point(293, 75)
        Me.txtInput_8.MaxLength = 0
        Me.txtInput_8.Name = "txtInput_8"
        Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_8.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_8.TabIndex = 4
        Me.txtInput_8.Text = " "
        '
        'txtInput_9
        '
        Me.txtInput_9.AcceptsReturn = True
        Me.txtInput_9.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_9.Location = New System.Drawing.Point(293, 96)
        Me.txtInput_9.MaxLength = 0
        Me.txtInput_9.Name = "txtInput_9"
        Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_9.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_9.TabIndex = 5
        Me.txtInput_9.Text = " "
        '
        'txtInput_3
        '
        Me.txtInput_3.AcceptsReturn = True
        Me.txtInput_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_3.Location = New System.Drawing.Point(96, 156)
        Me.txtInput_3.MaxLength = 0
        Me.txtInput_3.Name = "txtInput_3"
        Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_3.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_3.TabIndex = 0
        Me.txtInput_3.Text = " "
        Me.txtInput_3.Visible = False
        '
        'txtInput_15
        '
        Me.txtInput_15.AcceptsReturn = True
        Me.txtInput_15.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_15.Location = New System.Drawing.Point(243, 159)
        Me.txtInput_15.MaxLength = 0
        Me.txtInput_15.Name = "txtInput_15"
        Me.txtInput_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_15.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_15.TabIndex = 1
        Me.txtInput_15.Text = " "
        Me.txtInput_15.Visible = False
        '
        'chkchordCan
        '
        Me.chkchordCan.BackColor = System.Drawing.SystemColors.Control
        Me.chkchordCan.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkchordCan.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkchordCan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkchordCan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkchordCan.Location = New System.Drawing.Point(12, 129)
        Me.chkchordCan.Name = "chkchordCan"
        Me.chkchordCan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkchordCan.Size = New System.Drawing.Size(98, 21)
        Me.chkchordCan.TabIndex = 18
        Me.chkchordCan.TabStop = False
        Me.chkchordCan.Text = "Chord Can used"
        Me.chkchordCan.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optJoint_0)
        Me.Frame1.Controls.Add(Me.optJoint_1)
        Me.Frame1.Controls.Add(Me.optJoint_2)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(493, 105)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(68, 82)
        Me.Frame1.TabIndex = 17
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Joint type"
        '
        'optJoint_0
        '
        Me.optJoint_0.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_0.Location = New System.Drawing.Point(6, 15)
        Me.optJoint_0.Name = "optJoint_0"
        Me.optJoint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_0.Size = New System.Drawing.Size(52, 22)
        Me.optJoint_0.TabIndex = 108
        Me.optJoint_0.Text = "K"
        Me.optJoint_0.UseVisualStyleBackColor = False
        '
        'optJoint_1
        '
        Me.optJoint_1.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_1.Location = New System.Drawing.Point(6, 38)
        Me.optJoint_1.Name = "optJoint_1"
        Me.optJoint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_1.Size = New System.Drawing.Size(52, 15)
        Me.optJoint_1.TabIndex = 107
        Me.optJoint_1.Text = "T/Y"
        Me.optJoint_1.UseVisualStyleBackColor = False
        '
        'optJoint_2
        '
        Me.optJoint_2.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_2.Location = New System.Drawing.Point(6, 57)
        Me.optJoint_2.Name = "optJoint_2"
        Me.optJoint_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_2.Size = New System.Drawing.Size(40, 21)
        Me.optJoint_2.TabIndex = 106
        Me.optJoint_2.Text = "X "
        Me.optJoint_2.UseVisualStyleBackColor = False
        '
        'txtInput_13
        '
        Me.txtInput_13.AcceptsReturn = True
        Me.txtInput_13.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_13.Location = New System.Drawing.Point(492, 30)
        Me.txtInput_13.MaxLength = 0
        Me.txtInput_13.Name = "txtInput_13"
        Me.txtInput_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_13.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_13.TabIndex = 12
        Me.txtInput_13.Text = " "
        '
        'txtInput_14
        '
        Me.txtInput_14.AcceptsReturn = True
        Me.txtInput_14.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_14.Location = New System.Drawing.Point(492, 51)
        Me.txtInput_14.MaxLength = 0
        Me.txtInput_14.Name = "txtInput_14"
        Me.txtInput_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_14.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_14.TabIndex = 13
        Me.txtInput_14.Text = " 0"
        '
        'Pic_geom
        '
        Me.Pic_geom.BackColor = System.Drawing.Color.White
        Me.Pic_geom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_geom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_geom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_geom.Location = New System.Drawing.Point(566, 48)
        Me.Pic_geom.Name = "Pic_geom"
        Me.Pic_geom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_geom.Size = New System.Drawing.Size(135, 135)
        Me.Pic_geom.TabIndex = 48
        Me.Pic_geom.TabStop = False
        '
        'Label11_1
        '
        Me.Label11_1.BackColor = System.Drawing.SystemColors.Control
        Me.Label11_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11_1.Location = New System.Drawing.Point(387, 75)
        Me.Label11_1.Name = "Label11_1"
        Me.Label11_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11_1.Size = New System.Drawing.Size(110, 29)
        Me.Label11_1.TabIndex = 89
        Me.Label11_1.Text = "Allowable stress factor (usu 1 or 1.33)        "
        '
        'lblUnits_1
        '
        Me.lblUnits_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnits_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits_1.Location = New System.Drawing.Point(12, 18)
        Me.lblUnits_1.Name = "lblUnits_1"
        Me.lblUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits_1.Size = New System.Drawing.Size(118, 16)
        Me.lblUnits_1.TabIndex = 87
        Me.lblUnits_1.Text = "Units are mm, MPa"
        '
        'lblCan_1
        '
        Me.lblCan_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCan_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCan_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCan_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCan_1.Location = New System.Drawing.Point(177, 162)
        Me.lblCan_1.Name = "lblCan_1"
        Me.lblCan_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCan_1.Size = New System.Drawing.Size(81, 22)
        Me.lblCan_1.TabIndex = 85
        Me.lblCan_1.Text = "Lc (fig 4.3-2)"
        Me.lblCan_1.Visible = False
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.SystemColors.Control
        Me.lblerror.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblerror.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblerror.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblerror.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblerror.Location = New System.Drawing.Point(172, 126)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblerror.Size = New System.Drawing.Size(224, 28)
        Me.lblerror.TabIndex = 61
        Me.lblerror.Text = " "
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(11, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "Chord"
        '
        'lblGeneral_0
        '
        Me.lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_0.Location = New System.Drawing.Point(12, 59)
        Me.lblGeneral_0.Name = "lblGeneral_0"
        Me.lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_0.Size = New System.Drawing.Size(81, 17)
        Me.lblGeneral_0.TabIndex = 59
        Me.lblGeneral_0.Text = "diameter"
        '
        'lblGeneral_1
        '
        Me.lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_1.Location = New System.Drawing.Point(12, 84)
        Me.lblGeneral_1.Name = "lblGeneral_1"
        Me.lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_1.Size = New System.Drawing.Size(80, 17)
        Me.lblGeneral_1.TabIndex = 58
        Me.lblGeneral_1.Text = "thickness"
        '
        'lblGeneral_2
        '
        Me.lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_2.Location = New System.Drawing.Point(12, 107)
        Me.lblGeneral_2.Name = "lblGeneral_2"
        Me.lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_2.Size = New System.Drawing.Size(81, 14)
        Me.lblGeneral_2.TabIndex = 57
        Me.lblGeneral_2.Text = "Fyc "
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(212, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 17)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "Brace"
        '
        'lblGeneral_5
        '
        Me.lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_5.Location = New System.Drawing.Point(209, 56)
        Me.lblGeneral_5.Name = "lblGeneral_5"
        Me.lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_5.Size = New System.Drawing.Size(81, 17)
        Me.lblGeneral_5.TabIndex = 55
        Me.lblGeneral_5.Text = "diameter"
        '
        'lblGeneral_6
        '
        Me.lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_6.Location = New System.Drawing.Point(209, 80)
        Me.lblGeneral_6.Name = "lblGeneral_6"
        Me.lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_6.Size = New System.Drawing.Size(89, 17)
        Me.lblGeneral_6.TabIndex = 54
        Me.lblGeneral_6.Text = "thickness"
        '
        'lblGeneral_7
        '
        Me.lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_7.Location = New System.Drawing.Point(209, 104)
        Me.lblGeneral_7.Name = "lblGeneral_7"
        Me.lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_7.Size = New System.Drawing.Size(81, 17)
        Me.lblGeneral_7.TabIndex = 53
        Me.lblGeneral_7.Text = "Fyb"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(387, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(90, 19)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "brace angle (deg)"
        '
        'Label11_0
        '
        Me.Label11_0.BackColor = System.Drawing.SystemColors.Control
        Me.Label11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11_0.Location = New System.Drawing.Point(387, 54)
        Me.Label11_0.Name = "Label11_0"
        Me.Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11_0.Size = New System.Drawing.Size(89, 17)
        Me.Label11_0.TabIndex = 51
        Me.Label11_0.Text = "gap            "
        '
        'lblCan_0
        '
        Me.lblCan_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCan_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCan_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCan_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCan_0.Location = New System.Drawing.Point(15, 159)
        Me.lblCan_0.Name = "lblCan_0"
        Me.lblCan_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCan_0.Size = New System.Drawing.Size(82, 16)
        Me.lblCan_0.TabIndex = 50
        Me.lblCan_0.Text = "can thickness"
        Me.lblCan_0.Visible = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(566, 32)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(135, 17)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "Joint geometry"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.chkUserA)
        Me.Frame3.Controls.Add(Me.txt_chord_A)
        Me.Frame3.Controls.Add(Me.lbl_sym_2)
        Me.Frame3.Controls.Add(Me.lbl_sym_1)
        Me.Frame3.Controls.Add(Me.lbl_sym_0)
        Me.Frame3.Controls.Add(Me.Lbl_q_5)
        Me.Frame3.Controls.Add(Me.Lbl_q_3)
        Me.Frame3.Controls.Add(Me.Lbl_q_2)
        Me.Frame3.Controls.Add(Me.Lbl_q_1)
        Me.Frame3.Controls.Add(Me.Lbl_q_0)
        Me.Frame3.Controls.Add(Me.Lbl_q_6)
        Me.Frame3.Controls.Add(Me.Lbl_q_7)
        Me.Frame3.Controls.Add(Me.img_tor)
        Me.Frame3.Controls.Add(Me.img_beta)
        Me.Frame3.Controls.Add(Me.img_gamma)
        Me.Frame3.Controls.Add(Me.lbl_cap_0)
        Me.Frame3.Controls.Add(Me.Label29_1)
        Me.Frame3.Controls.Add(Me.lblGeneral_8)
        Me.Frame3.Controls.Add(Me.lblIR2)
        Me.Frame3.Controls.Add(Me.lblIR4)
        Me.Frame3.Controls.Add(Me.lblIR1)
        Me.Frame3.Controls.Add(Me.Label29_0)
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
        Me.Frame3.Controls.Add(Me.Lbl_q_h_0)
        Me.Frame3.Controls.Add(Me.Lbl_q_h_1)
        Me.Frame3.Controls.Add(Me.lblIR52)
        Me.Frame3.Controls.Add(Me.lbl_cap_1)
        Me.Frame3.Controls.Add(Me.lbl_cap_2)
        Me.Frame3.Controls.Add(Me.lbl_cap_3)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_3)
        Me.Frame3.Controls.Add(Me.lbl_ir_0)
        Me.Frame3.Controls.Add(Me.lbl_ir_1)
        Me.Frame3.Controls.Add(Me.lbl_ir_2)
        Me.Frame3.Controls.Add(Me.lbl_ir_3)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(3, 396)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(715, 136)
        Me.Frame3.TabIndex = 19
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "RESULTS"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(382, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1, 109)
        Me.Label9.TabIndex = 127
        Me.Label9.Text = "Label9"
        '
        'chkUserA
        '
        Me.chkUserA.BackColor = System.Drawing.SystemColors.Control
        Me.chkUserA.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUserA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUserA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUserA.Location = New System.Drawing.Point(191, 111)
        Me.chkUserA.Name = "chkUserA"
        Me.chkUserA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUserA.Size = New System.Drawing.Size(99, 18)
        Me.chkUserA.TabIndex = 83
        Me.chkUserA.Text = "Set A yourself"
        Me.chkUserA.UseVisualStyleBackColor = False
        Me.chkUserA.Visible = False
        '
        'txt_chord_A
        '
        Me.txt_chord_A.AcceptsReturn = True
        Me.txt_chord_A.BackColor = System.Drawing.Color.White
        Me.txt_chord_A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_chord_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_chord_A.Location = New System.Drawing.Point(131, 109)
        Me.txt_chord_A.MaxLength = 0
        Me.txt_chord_A.Name = "txt_chord_A"
        Me.txt_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_chord_A.Size = New System.Drawing.Size(49, 20)
        Me.txt_chord_A.TabIndex = 20
        Me.txt_chord_A.Text = " "
        Me.txt_chord_A.Visible = False
        '
        'lbl_sym_2
        '
        Me.lbl_sym_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sym_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_2.Location = New System.Drawing.Point(333, 85)
        Me.lbl_sym_2.Name = "lbl_sym_2"
        Me.lbl_sym_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_2.Size = New System.Drawing.Size(33, 17)
        Me.lbl_sym_2.TabIndex = 102
        Me.lbl_sym_2.Text = " "
        '
        'lbl_sym_1
        '
        Me.lbl_sym_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sym_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_1.Location = New System.Drawing.Point(333, 61)
        Me.lbl_sym_1.Name = "lbl_sym_1"
        Me.lbl_sym_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_1.Size = New System.Drawing.Size(33, 17)
        Me.lbl_sym_1.TabIndex = 101
        Me.lbl_sym_1.Text = " "
        '
        'lbl_sym_0
        '
        Me.lbl_sym_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_sym_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_0.Location = New System.Drawing.Point(333, 39)
        Me.lbl_sym_0.Name = "lbl_sym_0"
        Me.lbl_sym_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_0.Size = New System.Drawing.Size(33, 17)
        Me.lbl_sym_0.TabIndex = 100
        Me.lbl_sym_0.Text = " "
        '
        'Lbl_q_5
        '
        Me.Lbl_q_5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_5.Location = New System.Drawing.Point(251, 57)
        Me.Lbl_q_5.Name = "Lbl_q_5"
        Me.Lbl_q_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_5.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_q_5.TabIndex = 99
        Me.Lbl_q_5.Text = " "
        '
        'Lbl_q_3
        '
        Me.Lbl_q_3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_3.Location = New System.Drawing.Point(206, 86)
        Me.Lbl_q_3.Name = "Lbl_q_3"
        Me.Lbl_q_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_3.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_q_3.TabIndex = 98
        Me.Lbl_q_3.Text = " "
        '
        'Lbl_q_2
        '
        Me.Lbl_q_2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_2.Location = New System.Drawing.Point(206, 71)
        Me.Lbl_q_2.Name = "Lbl_q_2"
        Me.Lbl_q_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_2.Size = New System.Drawing.Size(35, 12)
        Me.Lbl_q_2.TabIndex = 97
        Me.Lbl_q_2.Text = " "
        '
        'Lbl_q_1
        '
        Me.Lbl_q_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_1.Location = New System.Drawing.Point(206, 56)
        Me.Lbl_q_1.Name = "Lbl_q_1"
        Me.Lbl_q_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_1.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_1.TabIndex = 96
        Me.Lbl_q_1.Text = " "
        '
        'Lbl_q_0
        '
        Me.Lbl_q_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_0.Location = New System.Drawing.Point(206, 42)
        Me.Lbl_q_0.Name = "Lbl_q_0"
        Me.Lbl_q_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_0.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_0.TabIndex = 95
        Me.Lbl_q_0.Text = " "
        '
        'Lbl_q_6
        '
        Me.Lbl_q_6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_6.Location = New System.Drawing.Point(251, 71)
        Me.Lbl_q_6.Name = "Lbl_q_6"
        Me.Lbl_q_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_6.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_6.TabIndex = 94
        Me.Lbl_q_6.Text = " "
        '
        'Lbl_q_7
        '
        Me.Lbl_q_7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_7.Location = New System.Drawing.Point(251, 86)
        Me.Lbl_q_7.Name = "Lbl_q_7"
        Me.Lbl_q_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_7.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_7.TabIndex = 93
        Me.Lbl_q_7.Text = " "
        '
        'img_tor
        '
        Me.img_tor.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_tor.Image = CType(resources.GetObject("img_tor.Image"), System.Drawing.Image)
        Me.img_tor.Location = New System.Drawing.Point(300, 39)
        Me.img_tor.Name = "img_tor"
        Me.img_tor.Size = New System.Drawing.Size(32, 19)
        Me.img_tor.TabIndex = 103
        Me.img_tor.TabStop = False
        '
        'img_beta
        '
        Me.img_beta.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_beta.Image = CType(resources.GetObject("img_beta.Image"), System.Drawing.Image)
        Me.img_beta.Location = New System.Drawing.Point(300, 63)
        Me.img_beta.Name = "img_beta"
        Me.img_beta.Size = New System.Drawing.Size(32, 18)
        Me.img_beta.TabIndex = 104
        Me.img_beta.TabStop = False
        '
        'img_gamma
        '
        Me.img_gamma.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_gamma.Image = CType(resources.GetObject("img_gamma.Image"), System.Drawing.Image)
        Me.img_gamma.Location = New System.Drawing.Point(300, 87)
        Me.img_gamma.Name = "img_gamma"
        Me.img_gamma.Size = New System.Drawing.Size(32, 19)
        Me.img_gamma.TabIndex = 105
        Me.img_gamma.TabStop = False
        '
        'lbl_cap_0
        '
        Me.lbl_cap_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cap_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_0.Location = New System.Drawing.Point(120, 42)
        Me.lbl_cap_0.Name = "lbl_cap_0"
        Me.lbl_cap_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_0.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_0.TabIndex = 82
        Me.lbl_cap_0.Text = " "
        '
        'Label29_1
        '
        Me.Label29_1.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29_1.Location = New System.Drawing.Point(15, 42)
        Me.Label29_1.Name = "Label29_1"
        Me.Label29_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29_1.Size = New System.Drawing.Size(98, 13)
        Me.Label29_1.TabIndex = 81
        Me.Label29_1.Text = "axial    tension        :"
        '
        'lblGeneral_8
        '
        Me.lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGeneral_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGeneral_8.Location = New System.Drawing.Point(120, 12)
        Me.lblGeneral_8.Name = "lblGeneral_8"
        Me.lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGeneral_8.Size = New System.Drawing.Size(82, 17)
        Me.lblGeneral_8.TabIndex = 80
        Me.lblGeneral_8.Text = "Pa,  Ma"
        '
        'lblIR2
        '
        Me.lblIR2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIR2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR2.Location = New System.Drawing.Point(531, 42)
        Me.lblIR2.Name = "lblIR2"
        Me.lblIR2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR2.Size = New System.Drawing.Size(42, 16)
        Me.lblIR2.TabIndex = 46
        Me.lblIR2.Text = " "
        '
        'lblIR4
        '
        Me.lblIR4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIR4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR4.Location = New System.Drawing.Point(616, 42)
        Me.lblIR4.Name = "lblIR4"
        Me.lblIR4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR4.Size = New System.Drawing.Size(54, 16)
        Me.lblIR4.TabIndex = 45
        Me.lblIR4.Text = " "
        '
        'lblIR1
        '
        Me.lblIR1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIR1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR1.Location = New System.Drawing.Point(486, 42)
        Me.lblIR1.Name = "lblIR1"
        Me.lblIR1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR1.Size = New System.Drawing.Size(42, 16)
        Me.lblIR1.TabIndex = 44
        Me.lblIR1.Text = " "
        '
        'Label29_0
        '
        Me.Label29_0.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29_0.Location = New System.Drawing.Point(15, 56)
        Me.Label29_0.Name = "Label29_0"
        Me.Label29_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29_0.Size = New System.Drawing.Size(98, 13)
        Me.Label29_0.TabIndex = 43
        Me.Label29_0.Text = "axial    compression :"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(15, 71)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(98, 15)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "bending, in-plane   :   "
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(15, 86)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(98, 15)
        Me.Label31.TabIndex = 41
        Me.Label31.Text = "bending, out-plane :"
        '
        'lblPass_Fail_0
        '
        Me.lblPass_Fail_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_0.Location = New System.Drawing.Point(676, 42)
        Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
        Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_0.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_0.TabIndex = 40
        Me.lblPass_Fail_0.Text = " "
        Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(401, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(85, 13)
        Me.Label33.TabIndex = 39
        Me.Label33.Text = "Interaction ratios"
        '
        'lblIR3
        '
        Me.lblIR3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIR3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR3.Location = New System.Drawing.Point(575, 42)
        Me.lblIR3.Name = "lblIR3"
        Me.lblIR3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR3.Size = New System.Drawing.Size(39, 16)
        Me.lblIR3.TabIndex = 38
        Me.lblIR3.Text = " "
        '
        'lblIR5
        '
        Me.lblIR5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIR5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR5.Location = New System.Drawing.Point(504, 105)
        Me.lblIR5.Name = "lblIR5"
        Me.lblIR5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR5.Size = New System.Drawing.Size(49, 19)
        Me.lblIR5.TabIndex = 37
        Me.lblIR5.Text = " "
        Me.lblIR5.Visible = False
        '
        'lblIR51
        '
        Me.lblIR51.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIR51.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR51.Location = New System.Drawing.Point(552, 105)
        Me.lblIR51.Name = "lblIR51"
        Me.lblIR51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR51.Size = New System.Drawing.Size(49, 19)
        Me.lblIR51.TabIndex = 36
        Me.lblIR51.Text = " "
        Me.lblIR51.Visible = False
        '
        'lblPass_Fail_1
        '
        Me.lblPass_Fail_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(654, 60)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_1.TabIndex = 35
        Me.lblPass_Fail_1.Text = " "
        Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPass_Fail_1.Visible = False
        '
        'lblPass_Fail_2
        '
        Me.lblPass_Fail_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(654, 83)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_2.TabIndex = 34
        Me.lblPass_Fail_2.Text = " "
        Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPass_Fail_2.Visible = False
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(22, 112)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(113, 14)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "Chord stress factor  A"
        Me.Label34.Visible = False
        '
        'lbl_chord_A
        '
        Me.lbl_chord_A.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_chord_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_chord_A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_chord_A.Location = New System.Drawing.Point(146, 112)
        Me.lbl_chord_A.Name = "lbl_chord_A"
        Me.lbl_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_chord_A.Size = New System.Drawing.Size(42, 14)
        Me.lbl_chord_A.TabIndex = 32
        Me.lbl_chord_A.Text = " "
        '
        'Lbl_q_h_0
        '
        Me.Lbl_q_h_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_h_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_h_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_h_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_h_0.Location = New System.Drawing.Point(210, 13)
        Me.Lbl_q_h_0.Name = "Lbl_q_h_0"
        Me.Lbl_q_h_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_h_0.Size = New System.Drawing.Size(26, 17)
        Me.Lbl_q_h_0.TabIndex = 31
        Me.Lbl_q_h_0.Text = "Qu"
        '
        'Lbl_q_h_1
        '
        Me.Lbl_q_h_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_h_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_h_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_q_h_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_h_1.Location = New System.Drawing.Point(258, 13)
        Me.Lbl_q_h_1.Name = "Lbl_q_h_1"
        Me.Lbl_q_h_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_h_1.Size = New System.Drawing.Size(26, 17)
        Me.Lbl_q_h_1.TabIndex = 30
        Me.Lbl_q_h_1.Text = "Qf"
        '
        'lblIR52
        '
        Me.lblIR52.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblIR52.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIR52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIR52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblIR52.Location = New System.Drawing.Point(609, 105)
        Me.lblIR52.Name = "lblIR52"
        Me.lblIR52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIR52.Size = New System.Drawing.Size(37, 19)
        Me.lblIR52.TabIndex = 29
        Me.lblIR52.Text = " "
        Me.lblIR52.Visible = False
        '
        'lbl_cap_1
        '
        Me.lbl_cap_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cap_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_1.Location = New System.Drawing.Point(120, 56)
        Me.lbl_cap_1.Name = "lbl_cap_1"
        Me.lbl_cap_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_1.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_1.TabIndex = 28
        Me.lbl_cap_1.Text = " "
        '
        'lbl_cap_2
        '
        Me.lbl_cap_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cap_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_2.Location = New System.Drawing.Point(120, 71)
        Me.lbl_cap_2.Name = "lbl_cap_2"
        Me.lbl_cap_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_2.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_2.TabIndex = 27
        Me.lbl_cap_2.Text = " "
        '
        'lbl_cap_3
        '
        Me.lbl_cap_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_cap_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_3.Location = New System.Drawing.Point(120, 86)
        Me.lbl_cap_3.Name = "lbl_cap_3"
        Me.lbl_cap_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_3.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_3.TabIndex = 26
        Me.lbl_cap_3.Text = " "
        '
        'lblPass_Fail_3
        '
        Me.lblPass_Fail_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_3.Location = New System.Drawing.Point(654, 109)
        Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
        Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_3.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_3.TabIndex = 25
        Me.lblPass_Fail_3.Text = " "
        Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPass_Fail_3.Visible = False
        '
        'lbl_ir_0
        '
        Me.lbl_ir_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_ir_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ir_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ir_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ir_0.Location = New System.Drawing.Point(400, 42)
        Me.lbl_ir_0.Name = "lbl_ir_0"
        Me.lbl_ir_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ir_0.Size = New System.Drawing.Size(76, 16)
        Me.lbl_ir_0.TabIndex = 24
        '
        'lbl_ir_1
        '
        Me.lbl_ir_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ir_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ir_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ir_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ir_1.Location = New System.Drawing.Point(400, 64)
        Me.lbl_ir_1.Name = "lbl_ir_1"
        Me.lbl_ir_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ir_1.Size = New System.Drawing.Size(98, 20)
        Me.lbl_ir_1.TabIndex = 23
        Me.lbl_ir_1.Text = "Label21"
        Me.lbl_ir_1.Visible = False
        '
        'lbl_ir_2
        '
        Me.lbl_ir_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ir_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ir_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ir_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ir_2.Location = New System.Drawing.Point(400, 86)
        Me.lbl_ir_2.Name = "lbl_ir_2"
        Me.lbl_ir_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ir_2.Size = New System.Drawing.Size(98, 20)
        Me.lbl_ir_2.TabIndex = 22
        Me.lbl_ir_2.Text = "Label21"
        Me.lbl_ir_2.Visible = False
        '
        'lbl_ir_3
        '
        Me.lbl_ir_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ir_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_ir_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ir_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_ir_3.Location = New System.Drawing.Point(399, 109)
        Me.lbl_ir_3.Name = "lbl_ir_3"
        Me.lbl_ir_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_ir_3.Size = New System.Drawing.Size(98, 20)
        Me.lbl_ir_3.TabIndex = 21
        Me.lbl_ir_3.Text = "Label21"
        Me.lbl_ir_3.Visible = False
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
        'frmApiPunchWSD_2014
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(725, 544)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.fraStresses)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(16, 100)
        Me.Name = "frmApiPunchWSD_2014"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "API WSD 22nd Ed 2014"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.fraStresses.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.Pic_geom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.img_tor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_beta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_gamma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
