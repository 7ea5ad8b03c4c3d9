Partial Class frmJointPunch1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJointPunch1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuFile_3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintOutputM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintMSWord = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuHelp_4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuResistanceFactors = New System.Windows.Forms.ToolStripMenuItem()
        Me.fraDetails = New System.Windows.Forms.GroupBox()
        Me.cmdCalcDetails = New System.Windows.Forms.Button()
        Me.txtCalcDetails = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_IRout_9 = New System.Windows.Forms.Label()
        Me.lbl_IRout_8 = New System.Windows.Forms.Label()
        Me.lbl_IRout_7 = New System.Windows.Forms.Label()
        Me.lbl_IRout_6 = New System.Windows.Forms.Label()
        Me.lbl_IRout_5 = New System.Windows.Forms.Label()
        Me.lbl_IRout_4 = New System.Windows.Forms.Label()
        Me.lbl_IRout_3 = New System.Windows.Forms.Label()
        Me.lbl_IRout_2 = New System.Windows.Forms.Label()
        Me.lbl_IRout_1 = New System.Windows.Forms.Label()
        Me.lbl_IRout_0 = New System.Windows.Forms.Label()
        Me.lbl_sym_2 = New System.Windows.Forms.Label()
        Me.lbl_sym_1 = New System.Windows.Forms.Label()
        Me.lbl_sym_0 = New System.Windows.Forms.Label()
        Me.lbl_IR_3 = New System.Windows.Forms.Label()
        Me.lbl_IR_2 = New System.Windows.Forms.Label()
        Me.lbl_IR_1 = New System.Windows.Forms.Label()
        Me.lbl_IR_0 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_3 = New System.Windows.Forms.Label()
        Me.lbl_cap_3 = New System.Windows.Forms.Label()
        Me.lbl_cap_2 = New System.Windows.Forms.Label()
        Me.lbl_cap_1 = New System.Windows.Forms.Label()
        Me.Lbl_q_5 = New System.Windows.Forms.Label()
        Me.Lbl_q_3 = New System.Windows.Forms.Label()
        Me.Lbl_q_2 = New System.Windows.Forms.Label()
        Me.Lbl_q_1 = New System.Windows.Forms.Label()
        Me.Lbl_q_0 = New System.Windows.Forms.Label()
        Me._Lbl_q_h_1 = New System.Windows.Forms.Label()
        Me._Lbl_q_h_0 = New System.Windows.Forms.Label()
        Me.lbl_chord_A = New System.Windows.Forms.Label()
        Me.lblPass_Fail_2 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_1 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.lblPass_Fail_0 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me._Label29_0 = New System.Windows.Forms.Label()
        Me._lblGeneral_8 = New System.Windows.Forms.Label()
        Me._Label29_1 = New System.Windows.Forms.Label()
        Me.Lbl_q_6 = New System.Windows.Forms.Label()
        Me.Lbl_q_7 = New System.Windows.Forms.Label()
        Me.lbl_cap_0 = New System.Windows.Forms.Label()
        Me.img_gamma = New System.Windows.Forms.PictureBox()
        Me.img_beta = New System.Windows.Forms.PictureBox()
        Me.img_tor = New System.Windows.Forms.PictureBox()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._lbl_Muj_2 = New System.Windows.Forms.Label()
        Me._lbl_Muj_1 = New System.Windows.Forms.Label()
        Me._lbl_Muj_0 = New System.Windows.Forms.Label()
        Me._lbl_stresses_4 = New System.Windows.Forms.Label()
        Me._lbl_Puj_2 = New System.Windows.Forms.Label()
        Me._lbl_Puj_1 = New System.Windows.Forms.Label()
        Me._lbl_Puj_0 = New System.Windows.Forms.Label()
        Me._lbl_stresses_3 = New System.Windows.Forms.Label()
        Me._lbl_stresses_2 = New System.Windows.Forms.Label()
        Me._lbl_stresses_1 = New System.Windows.Forms.Label()
        Me._lbl_stresses_0 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtInput_4 = New System.Windows.Forms.TextBox()
        Me.txtInput_5 = New System.Windows.Forms.TextBox()
        Me.txtInput_6 = New System.Windows.Forms.TextBox()
        Me.txtInput_10 = New System.Windows.Forms.TextBox()
        Me.txtInput_11 = New System.Windows.Forms.TextBox()
        Me.txtInput_12 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtInput_17 = New System.Windows.Forms.TextBox()
        Me.txtInput_16 = New System.Windows.Forms.TextBox()
        Me.txtInput_15 = New System.Windows.Forms.TextBox()
        Me.chkchordCan = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optJoint_3 = New System.Windows.Forms.RadioButton()
        Me.optJoint_0 = New System.Windows.Forms.RadioButton()
        Me.optJoint_1 = New System.Windows.Forms.RadioButton()
        Me.optJoint_2 = New System.Windows.Forms.RadioButton()
        Me.txtInput_0 = New System.Windows.Forms.TextBox()
        Me.txtInput_1 = New System.Windows.Forms.TextBox()
        Me.txtInput_2 = New System.Windows.Forms.TextBox()
        Me.txtInput_7 = New System.Windows.Forms.TextBox()
        Me.txtInput_8 = New System.Windows.Forms.TextBox()
        Me.txtInput_9 = New System.Windows.Forms.TextBox()
        Me.txtInput_13 = New System.Windows.Forms.TextBox()
        Me.txtInput_14 = New System.Windows.Forms.TextBox()
        Me.txtInput_3 = New System.Windows.Forms.TextBox()
        Me.Pic_geom = New System.Windows.Forms.PictureBox()
        Me.lblGammaZj = New System.Windows.Forms.Label()
        Me._lblGeneral_3 = New System.Windows.Forms.Label()
        Me.lblCan_1 = New System.Windows.Forms.Label()
        Me.lblerror = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._lblGeneral_0 = New System.Windows.Forms.Label()
        Me._lblGeneral_1 = New System.Windows.Forms.Label()
        Me._lblGeneral_2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._lblGeneral_5 = New System.Windows.Forms.Label()
        Me._lblGeneral_6 = New System.Windows.Forms.Label()
        Me._lblGeneral_7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me._Label11_0 = New System.Windows.Forms.Label()
        Me.lblCan_0 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.MainMenu1.SuspendLayout()
        Me.fraDetails.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.img_gamma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_beta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_tor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Pic_geom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintOutputM, Me.mnuHelpM, Me.mnuResistanceFactors})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(727, 24)
        Me.MainMenu1.TabIndex = 108
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me._mnuFile_3, Me.mnuFileExit, Me.ToolStripMenuItem1, Me.mnuMRU})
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
        'mnuMRU
        '
        Me.mnuMRU.Name = "mnuMRU"
        Me.mnuMRU.Size = New System.Drawing.Size(143, 22)
        Me.mnuMRU.Text = "Recent files..."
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
        Me.mnuPrintMSWord.Text = "To MS word"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuHelp_4, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        Me.mnuHelpM.Visible = False
        '
        '_mnuHelp_4
        '
        Me._mnuHelp_4.Name = "_mnuHelp_4"
        Me._mnuHelp_4.Size = New System.Drawing.Size(104, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'mnuResistanceFactors
        '
        Me.mnuResistanceFactors.Name = "mnuResistanceFactors"
        Me.mnuResistanceFactors.Size = New System.Drawing.Size(113, 20)
        Me.mnuResistanceFactors.Text = "Resistance factors"
        '
        'fraDetails
        '
        Me.fraDetails.BackColor = System.Drawing.SystemColors.Control
        Me.fraDetails.Controls.Add(Me.cmdCalcDetails)
        Me.fraDetails.Controls.Add(Me.txtCalcDetails)
        Me.fraDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDetails.Location = New System.Drawing.Point(384, 234)
        Me.fraDetails.Name = "fraDetails"
        Me.fraDetails.Padding = New System.Windows.Forms.Padding(0)
        Me.fraDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraDetails.Size = New System.Drawing.Size(331, 130)
        Me.fraDetails.TabIndex = 106
        Me.fraDetails.TabStop = False
        '
        'cmdCalcDetails
        '
        Me.cmdCalcDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalcDetails.Location = New System.Drawing.Point(63, 104)
        Me.cmdCalcDetails.Name = "cmdCalcDetails"
        Me.cmdCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalcDetails.Size = New System.Drawing.Size(172, 21)
        Me.cmdCalcDetails.TabIndex = 108
        Me.cmdCalcDetails.Text = "View calculation details"
        Me.cmdCalcDetails.UseVisualStyleBackColor = True
        '
        'txtCalcDetails
        '
        Me.txtCalcDetails.AcceptsReturn = True
        Me.txtCalcDetails.BackColor = System.Drawing.SystemColors.Window
        Me.txtCalcDetails.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCalcDetails.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCalcDetails.Location = New System.Drawing.Point(6, 12)
        Me.txtCalcDetails.MaxLength = 0
        Me.txtCalcDetails.Multiline = True
        Me.txtCalcDetails.Name = "txtCalcDetails"
        Me.txtCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCalcDetails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCalcDetails.Size = New System.Drawing.Size(313, 85)
        Me.txtCalcDetails.TabIndex = 107
        Me.txtCalcDetails.Text = "Text1"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.lbl_IRout_9)
        Me.Frame3.Controls.Add(Me.lbl_IRout_8)
        Me.Frame3.Controls.Add(Me.lbl_IRout_7)
        Me.Frame3.Controls.Add(Me.lbl_IRout_6)
        Me.Frame3.Controls.Add(Me.lbl_IRout_5)
        Me.Frame3.Controls.Add(Me.lbl_IRout_4)
        Me.Frame3.Controls.Add(Me.lbl_IRout_3)
        Me.Frame3.Controls.Add(Me.lbl_IRout_2)
        Me.Frame3.Controls.Add(Me.lbl_IRout_1)
        Me.Frame3.Controls.Add(Me.lbl_IRout_0)
        Me.Frame3.Controls.Add(Me.lbl_sym_2)
        Me.Frame3.Controls.Add(Me.lbl_sym_1)
        Me.Frame3.Controls.Add(Me.lbl_sym_0)
        Me.Frame3.Controls.Add(Me.lbl_IR_3)
        Me.Frame3.Controls.Add(Me.lbl_IR_2)
        Me.Frame3.Controls.Add(Me.lbl_IR_1)
        Me.Frame3.Controls.Add(Me.lbl_IR_0)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_3)
        Me.Frame3.Controls.Add(Me.lbl_cap_3)
        Me.Frame3.Controls.Add(Me.lbl_cap_2)
        Me.Frame3.Controls.Add(Me.lbl_cap_1)
        Me.Frame3.Controls.Add(Me.Lbl_q_5)
        Me.Frame3.Controls.Add(Me.Lbl_q_3)
        Me.Frame3.Controls.Add(Me.Lbl_q_2)
        Me.Frame3.Controls.Add(Me.Lbl_q_1)
        Me.Frame3.Controls.Add(Me.Lbl_q_0)
        Me.Frame3.Controls.Add(Me._Lbl_q_h_1)
        Me.Frame3.Controls.Add(Me._Lbl_q_h_0)
        Me.Frame3.Controls.Add(Me.lbl_chord_A)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_2)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_1)
        Me.Frame3.Controls.Add(Me.Label33)
        Me.Frame3.Controls.Add(Me.lblPass_Fail_0)
        Me.Frame3.Controls.Add(Me.Label31)
        Me.Frame3.Controls.Add(Me.Label30)
        Me.Frame3.Controls.Add(Me._Label29_0)
        Me.Frame3.Controls.Add(Me._lblGeneral_8)
        Me.Frame3.Controls.Add(Me._Label29_1)
        Me.Frame3.Controls.Add(Me.Lbl_q_6)
        Me.Frame3.Controls.Add(Me.Lbl_q_7)
        Me.Frame3.Controls.Add(Me.lbl_cap_0)
        Me.Frame3.Controls.Add(Me.img_gamma)
        Me.Frame3.Controls.Add(Me.img_beta)
        Me.Frame3.Controls.Add(Me.img_tor)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(3, 369)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(712, 136)
        Me.Frame3.TabIndex = 61
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "RESULTS"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(370, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 104)
        Me.Label2.TabIndex = 109
        '
        'lbl_IRout_9
        '
        Me.lbl_IRout_9.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_9.Location = New System.Drawing.Point(621, 63)
        Me.lbl_IRout_9.Name = "lbl_IRout_9"
        Me.lbl_IRout_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_9.Size = New System.Drawing.Size(55, 16)
        Me.lbl_IRout_9.TabIndex = 105
        '
        'lbl_IRout_8
        '
        Me.lbl_IRout_8.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_8.Location = New System.Drawing.Point(570, 63)
        Me.lbl_IRout_8.Name = "lbl_IRout_8"
        Me.lbl_IRout_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_8.Size = New System.Drawing.Size(43, 16)
        Me.lbl_IRout_8.TabIndex = 104
        '
        'lbl_IRout_7
        '
        Me.lbl_IRout_7.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_7.Location = New System.Drawing.Point(528, 63)
        Me.lbl_IRout_7.Name = "lbl_IRout_7"
        Me.lbl_IRout_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_7.Size = New System.Drawing.Size(40, 16)
        Me.lbl_IRout_7.TabIndex = 103
        '
        'lbl_IRout_6
        '
        Me.lbl_IRout_6.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_6.Location = New System.Drawing.Point(483, 63)
        Me.lbl_IRout_6.Name = "lbl_IRout_6"
        Me.lbl_IRout_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_6.Size = New System.Drawing.Size(43, 16)
        Me.lbl_IRout_6.TabIndex = 102
        '
        'lbl_IRout_5
        '
        Me.lbl_IRout_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_5.Location = New System.Drawing.Point(441, 63)
        Me.lbl_IRout_5.Name = "lbl_IRout_5"
        Me.lbl_IRout_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_5.Size = New System.Drawing.Size(40, 16)
        Me.lbl_IRout_5.TabIndex = 101
        '
        'lbl_IRout_4
        '
        Me.lbl_IRout_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_4.Location = New System.Drawing.Point(621, 39)
        Me.lbl_IRout_4.Name = "lbl_IRout_4"
        Me.lbl_IRout_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_4.Size = New System.Drawing.Size(55, 16)
        Me.lbl_IRout_4.TabIndex = 100
        '
        'lbl_IRout_3
        '
        Me.lbl_IRout_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_3.Location = New System.Drawing.Point(570, 39)
        Me.lbl_IRout_3.Name = "lbl_IRout_3"
        Me.lbl_IRout_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_3.Size = New System.Drawing.Size(43, 16)
        Me.lbl_IRout_3.TabIndex = 99
        '
        'lbl_IRout_2
        '
        Me.lbl_IRout_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_2.Location = New System.Drawing.Point(528, 39)
        Me.lbl_IRout_2.Name = "lbl_IRout_2"
        Me.lbl_IRout_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_2.Size = New System.Drawing.Size(40, 16)
        Me.lbl_IRout_2.TabIndex = 98
        '
        'lbl_IRout_1
        '
        Me.lbl_IRout_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_1.Location = New System.Drawing.Point(483, 39)
        Me.lbl_IRout_1.Name = "lbl_IRout_1"
        Me.lbl_IRout_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_1.Size = New System.Drawing.Size(43, 16)
        Me.lbl_IRout_1.TabIndex = 97
        '
        'lbl_IRout_0
        '
        Me.lbl_IRout_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IRout_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IRout_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_IRout_0.Location = New System.Drawing.Point(441, 39)
        Me.lbl_IRout_0.Name = "lbl_IRout_0"
        Me.lbl_IRout_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IRout_0.Size = New System.Drawing.Size(40, 16)
        Me.lbl_IRout_0.TabIndex = 96
        '
        'lbl_sym_2
        '
        Me.lbl_sym_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_2.Location = New System.Drawing.Point(330, 87)
        Me.lbl_sym_2.Name = "lbl_sym_2"
        Me.lbl_sym_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_2.Size = New System.Drawing.Size(33, 17)
        Me.lbl_sym_2.TabIndex = 95
        Me.lbl_sym_2.Text = " "
        '
        'lbl_sym_1
        '
        Me.lbl_sym_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_1.Location = New System.Drawing.Point(330, 63)
        Me.lbl_sym_1.Name = "lbl_sym_1"
        Me.lbl_sym_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_1.Size = New System.Drawing.Size(33, 17)
        Me.lbl_sym_1.TabIndex = 94
        Me.lbl_sym_1.Text = " "
        '
        'lbl_sym_0
        '
        Me.lbl_sym_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_sym_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_sym_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_sym_0.Location = New System.Drawing.Point(330, 39)
        Me.lbl_sym_0.Name = "lbl_sym_0"
        Me.lbl_sym_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_sym_0.Size = New System.Drawing.Size(33, 17)
        Me.lbl_sym_0.TabIndex = 93
        Me.lbl_sym_0.Text = " "
        '
        'lbl_IR_3
        '
        Me.lbl_IR_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IR_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IR_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_IR_3.Location = New System.Drawing.Point(399, 109)
        Me.lbl_IR_3.Name = "lbl_IR_3"
        Me.lbl_IR_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IR_3.Size = New System.Drawing.Size(98, 17)
        Me.lbl_IR_3.TabIndex = 92
        Me.lbl_IR_3.Text = "Label21"
        Me.lbl_IR_3.Visible = False
        '
        'lbl_IR_2
        '
        Me.lbl_IR_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IR_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IR_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_IR_2.Location = New System.Drawing.Point(502, 110)
        Me.lbl_IR_2.Name = "lbl_IR_2"
        Me.lbl_IR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IR_2.Size = New System.Drawing.Size(80, 16)
        Me.lbl_IR_2.TabIndex = 91
        Me.lbl_IR_2.Visible = False
        '
        'lbl_IR_1
        '
        Me.lbl_IR_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IR_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IR_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_IR_1.Location = New System.Drawing.Point(387, 63)
        Me.lbl_IR_1.Name = "lbl_IR_1"
        Me.lbl_IR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IR_1.Size = New System.Drawing.Size(50, 17)
        Me.lbl_IR_1.TabIndex = 90
        '
        'lbl_IR_0
        '
        Me.lbl_IR_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_IR_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_IR_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_IR_0.Location = New System.Drawing.Point(387, 39)
        Me.lbl_IR_0.Name = "lbl_IR_0"
        Me.lbl_IR_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_IR_0.Size = New System.Drawing.Size(49, 16)
        Me.lbl_IR_0.TabIndex = 89
        '
        'lblPass_Fail_3
        '
        Me.lblPass_Fail_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_3.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_3.Location = New System.Drawing.Point(687, 114)
        Me.lblPass_Fail_3.Name = "lblPass_Fail_3"
        Me.lblPass_Fail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_3.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_3.TabIndex = 88
        Me.lblPass_Fail_3.Text = " "
        Me.lblPass_Fail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPass_Fail_3.Visible = False
        '
        'lbl_cap_3
        '
        Me.lbl_cap_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_3.Location = New System.Drawing.Point(120, 86)
        Me.lbl_cap_3.Name = "lbl_cap_3"
        Me.lbl_cap_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_3.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_3.TabIndex = 87
        Me.lbl_cap_3.Text = " "
        '
        'lbl_cap_2
        '
        Me.lbl_cap_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_2.Location = New System.Drawing.Point(120, 71)
        Me.lbl_cap_2.Name = "lbl_cap_2"
        Me.lbl_cap_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_2.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_2.TabIndex = 86
        Me.lbl_cap_2.Text = " "
        '
        'lbl_cap_1
        '
        Me.lbl_cap_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_1.Location = New System.Drawing.Point(120, 56)
        Me.lbl_cap_1.Name = "lbl_cap_1"
        Me.lbl_cap_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_1.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_1.TabIndex = 85
        Me.lbl_cap_1.Text = " "
        '
        'Lbl_q_5
        '
        Me.Lbl_q_5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_5.Location = New System.Drawing.Point(251, 56)
        Me.Lbl_q_5.Name = "Lbl_q_5"
        Me.Lbl_q_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_5.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_5.TabIndex = 84
        Me.Lbl_q_5.Text = " "
        '
        'Lbl_q_3
        '
        Me.Lbl_q_3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_3.Location = New System.Drawing.Point(206, 86)
        Me.Lbl_q_3.Name = "Lbl_q_3"
        Me.Lbl_q_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_3.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_3.TabIndex = 83
        Me.Lbl_q_3.Text = " "
        '
        'Lbl_q_2
        '
        Me.Lbl_q_2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_2.Location = New System.Drawing.Point(206, 71)
        Me.Lbl_q_2.Name = "Lbl_q_2"
        Me.Lbl_q_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_2.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_2.TabIndex = 82
        Me.Lbl_q_2.Text = " "
        '
        'Lbl_q_1
        '
        Me.Lbl_q_1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_1.Location = New System.Drawing.Point(206, 56)
        Me.Lbl_q_1.Name = "Lbl_q_1"
        Me.Lbl_q_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_1.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_1.TabIndex = 81
        Me.Lbl_q_1.Text = " "
        '
        'Lbl_q_0
        '
        Me.Lbl_q_0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_0.Location = New System.Drawing.Point(206, 42)
        Me.Lbl_q_0.Name = "Lbl_q_0"
        Me.Lbl_q_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_0.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_0.TabIndex = 80
        Me.Lbl_q_0.Text = " "
        '
        '_Lbl_q_h_1
        '
        Me._Lbl_q_h_1.BackColor = System.Drawing.SystemColors.Control
        Me._Lbl_q_h_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_q_h_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Lbl_q_h_1.Location = New System.Drawing.Point(258, 15)
        Me._Lbl_q_h_1.Name = "_Lbl_q_h_1"
        Me._Lbl_q_h_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_q_h_1.Size = New System.Drawing.Size(25, 19)
        Me._Lbl_q_h_1.TabIndex = 79
        Me._Lbl_q_h_1.Text = "Qf"
        '
        '_Lbl_q_h_0
        '
        Me._Lbl_q_h_0.BackColor = System.Drawing.SystemColors.Control
        Me._Lbl_q_h_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Lbl_q_h_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Lbl_q_h_0.Location = New System.Drawing.Point(210, 15)
        Me._Lbl_q_h_0.Name = "_Lbl_q_h_0"
        Me._Lbl_q_h_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Lbl_q_h_0.Size = New System.Drawing.Size(25, 19)
        Me._Lbl_q_h_0.TabIndex = 78
        Me._Lbl_q_h_0.Text = "Qu"
        '
        'lbl_chord_A
        '
        Me.lbl_chord_A.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_chord_A.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_chord_A.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_chord_A.Location = New System.Drawing.Point(146, 112)
        Me.lbl_chord_A.Name = "lbl_chord_A"
        Me.lbl_chord_A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_chord_A.Size = New System.Drawing.Size(42, 14)
        Me.lbl_chord_A.TabIndex = 77
        Me.lbl_chord_A.Text = " "
        Me.lbl_chord_A.Visible = False
        '
        'lblPass_Fail_2
        '
        Me.lblPass_Fail_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_2.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_2.Location = New System.Drawing.Point(684, 102)
        Me.lblPass_Fail_2.Name = "lblPass_Fail_2"
        Me.lblPass_Fail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_2.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_2.TabIndex = 75
        Me.lblPass_Fail_2.Text = " "
        Me.lblPass_Fail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPass_Fail_2.Visible = False
        '
        'lblPass_Fail_1
        '
        Me.lblPass_Fail_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_1.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_1.Location = New System.Drawing.Point(681, 63)
        Me.lblPass_Fail_1.Name = "lblPass_Fail_1"
        Me.lblPass_Fail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_1.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_1.TabIndex = 74
        Me.lblPass_Fail_1.Text = " "
        Me.lblPass_Fail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPass_Fail_1.Visible = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(387, 18)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(142, 19)
        Me.Label33.TabIndex = 73
        Me.Label33.Text = "14.3.6 Strength check"
        '
        'lblPass_Fail_0
        '
        Me.lblPass_Fail_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPass_Fail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPass_Fail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPass_Fail_0.ForeColor = System.Drawing.Color.White
        Me.lblPass_Fail_0.Location = New System.Drawing.Point(681, 39)
        Me.lblPass_Fail_0.Name = "lblPass_Fail_0"
        Me.lblPass_Fail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPass_Fail_0.Size = New System.Drawing.Size(16, 16)
        Me.lblPass_Fail_0.TabIndex = 72
        Me.lblPass_Fail_0.Text = " "
        Me.lblPass_Fail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPass_Fail_0.Visible = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(15, 86)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(98, 14)
        Me.Label31.TabIndex = 71
        Me.Label31.Text = "bending, out-plane  :"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label30.Location = New System.Drawing.Point(15, 71)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(98, 14)
        Me.Label30.TabIndex = 70
        Me.Label30.Text = "bending, in-plane    :   "
        '
        '_Label29_0
        '
        Me._Label29_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label29_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label29_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label29_0.Location = New System.Drawing.Point(15, 56)
        Me._Label29_0.Name = "_Label29_0"
        Me._Label29_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label29_0.Size = New System.Drawing.Size(98, 13)
        Me._Label29_0.TabIndex = 69
        Me._Label29_0.Text = "axial    compression :"
        '
        '_lblGeneral_8
        '
        Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_8.Location = New System.Drawing.Point(126, 15)
        Me._lblGeneral_8.Name = "_lblGeneral_8"
        Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_8.Size = New System.Drawing.Size(55, 19)
        Me._lblGeneral_8.TabIndex = 68
        Me._lblGeneral_8.Text = "Pd,  Md"
        '
        '_Label29_1
        '
        Me._Label29_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label29_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label29_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label29_1.Location = New System.Drawing.Point(15, 42)
        Me._Label29_1.Name = "_Label29_1"
        Me._Label29_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label29_1.Size = New System.Drawing.Size(98, 13)
        Me._Label29_1.TabIndex = 67
        Me._Label29_1.Text = "axial    tension         :"
        '
        'Lbl_q_6
        '
        Me.Lbl_q_6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_6.Location = New System.Drawing.Point(251, 71)
        Me.Lbl_q_6.Name = "Lbl_q_6"
        Me.Lbl_q_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_6.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_6.TabIndex = 66
        Me.Lbl_q_6.Text = " "
        '
        'Lbl_q_7
        '
        Me.Lbl_q_7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_q_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_q_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl_q_7.Location = New System.Drawing.Point(251, 86)
        Me.Lbl_q_7.Name = "Lbl_q_7"
        Me.Lbl_q_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl_q_7.Size = New System.Drawing.Size(35, 13)
        Me.Lbl_q_7.TabIndex = 65
        Me.Lbl_q_7.Text = " "
        '
        'lbl_cap_0
        '
        Me.lbl_cap_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cap_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cap_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cap_0.Location = New System.Drawing.Point(120, 42)
        Me.lbl_cap_0.Name = "lbl_cap_0"
        Me.lbl_cap_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cap_0.Size = New System.Drawing.Size(69, 13)
        Me.lbl_cap_0.TabIndex = 64
        Me.lbl_cap_0.Text = " "
        '
        'img_gamma
        '
        Me.img_gamma.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_gamma.Image = CType(resources.GetObject("img_gamma.Image"), System.Drawing.Image)
        Me.img_gamma.Location = New System.Drawing.Point(300, 87)
        Me.img_gamma.Name = "img_gamma"
        Me.img_gamma.Size = New System.Drawing.Size(32, 17)
        Me.img_gamma.TabIndex = 106
        Me.img_gamma.TabStop = False
        Me.img_gamma.Visible = False
        '
        'img_beta
        '
        Me.img_beta.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_beta.Image = CType(resources.GetObject("img_beta.Image"), System.Drawing.Image)
        Me.img_beta.Location = New System.Drawing.Point(300, 63)
        Me.img_beta.Name = "img_beta"
        Me.img_beta.Size = New System.Drawing.Size(32, 21)
        Me.img_beta.TabIndex = 107
        Me.img_beta.TabStop = False
        Me.img_beta.Visible = False
        '
        'img_tor
        '
        Me.img_tor.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_tor.Image = CType(resources.GetObject("img_tor.Image"), System.Drawing.Image)
        Me.img_tor.Location = New System.Drawing.Point(300, 39)
        Me.img_tor.Name = "img_tor"
        Me.img_tor.Size = New System.Drawing.Size(32, 21)
        Me.img_tor.TabIndex = 108
        Me.img_tor.TabStop = False
        Me.img_tor.Visible = False
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame5.Controls.Add(Me.Label3)
        Me.Frame5.Controls.Add(Me._lbl_Muj_2)
        Me.Frame5.Controls.Add(Me._lbl_Muj_1)
        Me.Frame5.Controls.Add(Me._lbl_Muj_0)
        Me.Frame5.Controls.Add(Me._lbl_stresses_4)
        Me.Frame5.Controls.Add(Me._lbl_Puj_2)
        Me.Frame5.Controls.Add(Me._lbl_Puj_1)
        Me.Frame5.Controls.Add(Me._lbl_Puj_0)
        Me.Frame5.Controls.Add(Me._lbl_stresses_3)
        Me.Frame5.Controls.Add(Me._lbl_stresses_2)
        Me.Frame5.Controls.Add(Me._lbl_stresses_1)
        Me.Frame5.Controls.Add(Me._lbl_stresses_0)
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(744, 111)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(316, 140)
        Me.Frame5.TabIndex = 45
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Joint representative strengths"
        Me.Frame5.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(15, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(272, 2)
        Me.Label3.TabIndex = 110
        '
        '_lbl_Muj_2
        '
        Me._lbl_Muj_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Muj_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Muj_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Muj_2.Location = New System.Drawing.Point(186, 74)
        Me._lbl_Muj_2.Name = "_lbl_Muj_2"
        Me._lbl_Muj_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Muj_2.Size = New System.Drawing.Size(82, 14)
        Me._lbl_Muj_2.TabIndex = 56
        Me._lbl_Muj_2.Text = " "
        '
        '_lbl_Muj_1
        '
        Me._lbl_Muj_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Muj_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Muj_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Muj_1.Location = New System.Drawing.Point(186, 56)
        Me._lbl_Muj_1.Name = "_lbl_Muj_1"
        Me._lbl_Muj_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Muj_1.Size = New System.Drawing.Size(82, 14)
        Me._lbl_Muj_1.TabIndex = 55
        Me._lbl_Muj_1.Text = " "
        '
        '_lbl_Muj_0
        '
        Me._lbl_Muj_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Muj_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Muj_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Muj_0.Location = New System.Drawing.Point(186, 37)
        Me._lbl_Muj_0.Name = "_lbl_Muj_0"
        Me._lbl_Muj_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Muj_0.Size = New System.Drawing.Size(82, 14)
        Me._lbl_Muj_0.TabIndex = 54
        Me._lbl_Muj_0.Text = " "
        '
        '_lbl_stresses_4
        '
        Me._lbl_stresses_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_stresses_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_stresses_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_stresses_4.Location = New System.Drawing.Point(188, 19)
        Me._lbl_stresses_4.Name = "_lbl_stresses_4"
        Me._lbl_stresses_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_stresses_4.Size = New System.Drawing.Size(55, 17)
        Me._lbl_stresses_4.TabIndex = 53
        Me._lbl_stresses_4.Text = "Moment"
        '
        '_lbl_Puj_2
        '
        Me._lbl_Puj_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Puj_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Puj_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Puj_2.Location = New System.Drawing.Point(85, 74)
        Me._lbl_Puj_2.Name = "_lbl_Puj_2"
        Me._lbl_Puj_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Puj_2.Size = New System.Drawing.Size(82, 14)
        Me._lbl_Puj_2.TabIndex = 52
        Me._lbl_Puj_2.Text = " "
        '
        '_lbl_Puj_1
        '
        Me._lbl_Puj_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Puj_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Puj_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Puj_1.Location = New System.Drawing.Point(85, 56)
        Me._lbl_Puj_1.Name = "_lbl_Puj_1"
        Me._lbl_Puj_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Puj_1.Size = New System.Drawing.Size(82, 14)
        Me._lbl_Puj_1.TabIndex = 51
        Me._lbl_Puj_1.Text = " "
        '
        '_lbl_Puj_0
        '
        Me._lbl_Puj_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_Puj_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_Puj_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_Puj_0.Location = New System.Drawing.Point(85, 37)
        Me._lbl_Puj_0.Name = "_lbl_Puj_0"
        Me._lbl_Puj_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_Puj_0.Size = New System.Drawing.Size(82, 14)
        Me._lbl_Puj_0.TabIndex = 50
        Me._lbl_Puj_0.Text = " "
        '
        '_lbl_stresses_3
        '
        Me._lbl_stresses_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_stresses_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_stresses_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_stresses_3.Location = New System.Drawing.Point(13, 74)
        Me._lbl_stresses_3.Name = "_lbl_stresses_3"
        Me._lbl_stresses_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_stresses_3.Size = New System.Drawing.Size(67, 14)
        Me._lbl_stresses_3.TabIndex = 49
        Me._lbl_stresses_3.Text = "out of plane"
        '
        '_lbl_stresses_2
        '
        Me._lbl_stresses_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_stresses_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_stresses_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_stresses_2.Location = New System.Drawing.Point(13, 56)
        Me._lbl_stresses_2.Name = "_lbl_stresses_2"
        Me._lbl_stresses_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_stresses_2.Size = New System.Drawing.Size(65, 14)
        Me._lbl_stresses_2.TabIndex = 48
        Me._lbl_stresses_2.Text = "in plane"
        '
        '_lbl_stresses_1
        '
        Me._lbl_stresses_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_stresses_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_stresses_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_stresses_1.Location = New System.Drawing.Point(13, 37)
        Me._lbl_stresses_1.Name = "_lbl_stresses_1"
        Me._lbl_stresses_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_stresses_1.Size = New System.Drawing.Size(65, 14)
        Me._lbl_stresses_1.TabIndex = 47
        Me._lbl_stresses_1.Text = "Axial"
        '
        '_lbl_stresses_0
        '
        Me._lbl_stresses_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_stresses_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_stresses_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_stresses_0.Location = New System.Drawing.Point(99, 19)
        Me._lbl_stresses_0.Name = "_lbl_stresses_0"
        Me._lbl_stresses_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_stresses_0.Size = New System.Drawing.Size(49, 17)
        Me._lbl_stresses_0.TabIndex = 46
        Me._lbl_stresses_0.Text = "Axial "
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
        Me.Frame4.Controls.Add(Me.Label13)
        Me.Frame4.Controls.Add(Me.Label14)
        Me.Frame4.Controls.Add(Me.Label15)
        Me.Frame4.Controls.Add(Me.Label16)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(3, 234)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(382, 130)
        Me.Frame4.TabIndex = 39
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Design loads (limit state) "
        '
        'txtInput_4
        '
        Me.txtInput_4.AcceptsReturn = True
        Me.txtInput_4.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_4.Location = New System.Drawing.Point(153, 41)
        Me.txtInput_4.MaxLength = 0
        Me.txtInput_4.Name = "txtInput_4"
        Me.txtInput_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_4.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_4.TabIndex = 12
        '
        'txtInput_5
        '
        Me.txtInput_5.AcceptsReturn = True
        Me.txtInput_5.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_5.Location = New System.Drawing.Point(153, 70)
        Me.txtInput_5.MaxLength = 0
        Me.txtInput_5.Name = "txtInput_5"
        Me.txtInput_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_5.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_5.TabIndex = 13
        Me.txtInput_5.Text = " "
        '
        'txtInput_6
        '
        Me.txtInput_6.AcceptsReturn = True
        Me.txtInput_6.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_6.Location = New System.Drawing.Point(153, 99)
        Me.txtInput_6.MaxLength = 0
        Me.txtInput_6.Name = "txtInput_6"
        Me.txtInput_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_6.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_6.TabIndex = 14
        Me.txtInput_6.Text = "  "
        '
        'txtInput_10
        '
        Me.txtInput_10.AcceptsReturn = True
        Me.txtInput_10.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_10.Location = New System.Drawing.Point(242, 41)
        Me.txtInput_10.MaxLength = 0
        Me.txtInput_10.Name = "txtInput_10"
        Me.txtInput_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_10.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_10.TabIndex = 15
        Me.txtInput_10.Text = " "
        '
        'txtInput_11
        '
        Me.txtInput_11.AcceptsReturn = True
        Me.txtInput_11.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_11.Location = New System.Drawing.Point(242, 70)
        Me.txtInput_11.MaxLength = 0
        Me.txtInput_11.Name = "txtInput_11"
        Me.txtInput_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_11.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_11.TabIndex = 16
        Me.txtInput_11.Text = " "
        '
        'txtInput_12
        '
        Me.txtInput_12.AcceptsReturn = True
        Me.txtInput_12.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_12.Location = New System.Drawing.Point(242, 99)
        Me.txtInput_12.MaxLength = 0
        Me.txtInput_12.Name = "txtInput_12"
        Me.txtInput_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_12.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_12.TabIndex = 17
        Me.txtInput_12.Text = " "
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(168, 21)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Chord"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(12, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(136, 29)
        Me.Label14.TabIndex = 43
        Me.Label14.Text = "Axial load                   (kN)  compression is +ve"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(12, 74)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(137, 16)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Moment, in-plane     (kN-m)"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label16.Location = New System.Drawing.Point(12, 103)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(137, 16)
        Me.Label16.TabIndex = 41
        Me.Label16.Text = "Moment, out-plane   (kN-m)"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label17.Location = New System.Drawing.Point(260, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Brace"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtInput_17)
        Me.Frame2.Controls.Add(Me.txtInput_16)
        Me.Frame2.Controls.Add(Me.txtInput_15)
        Me.Frame2.Controls.Add(Me.chkchordCan)
        Me.Frame2.Controls.Add(Me.Frame1)
        Me.Frame2.Controls.Add(Me.txtInput_0)
        Me.Frame2.Controls.Add(Me.txtInput_1)
        Me.Frame2.Controls.Add(Me.txtInput_2)
        Me.Frame2.Controls.Add(Me.txtInput_7)
        Me.Frame2.Controls.Add(Me.txtInput_8)
        Me.Frame2.Controls.Add(Me.txtInput_9)
        Me.Frame2.Controls.Add(Me.txtInput_13)
        Me.Frame2.Controls.Add(Me.txtInput_14)
        Me.Frame2.Controls.Add(Me.txtInput_3)
        Me.Frame2.Controls.Add(Me.Pic_geom)
        Me.Frame2.Controls.Add(Me.lblGammaZj)
        Me.Frame2.Controls.Add(Me._lblGeneral_3)
        Me.Frame2.Controls.Add(Me.lblCan_1)
        Me.Frame2.Controls.Add(Me.lblerror)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me._lblGeneral_0)
        Me.Frame2.Controls.Add(Me._lblGeneral_1)
        Me.Frame2.Controls.Add(Me._lblGeneral_2)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me._lblGeneral_5)
        Me.Frame2.Controls.Add(Me._lblGeneral_6)
        Me.Frame2.Controls.Add(Me._lblGeneral_7)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.Controls.Add(Me._Label11_0)
        Me.Frame2.Controls.Add(Me.lblCan_0)
        Me.Frame2.Controls.Add(Me.Label21)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(3, 27)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(712, 202)
        Me.Frame2.TabIndex = 20
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Geometry "
        '
        'txtInput_17
        '
        Me.txtInput_17.AcceptsReturn = True
        Me.txtInput_17.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_17.Location = New System.Drawing.Point(287, 129)
        Me.txtInput_17.MaxLength = 0
        Me.txtInput_17.Name = "txtInput_17"
        Me.txtInput_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_17.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_17.TabIndex = 9
        Me.txtInput_17.Text = "1.17"
        '
        'txtInput_16
        '
        Me.txtInput_16.AcceptsReturn = True
        Me.txtInput_16.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_16.Location = New System.Drawing.Point(287, 105)
        Me.txtInput_16.MaxLength = 0
        Me.txtInput_16.Name = "txtInput_16"
        Me.txtInput_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_16.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_16.TabIndex = 8
        Me.txtInput_16.Text = "1.0"
        '
        'txtInput_15
        '
        Me.txtInput_15.AcceptsReturn = True
        Me.txtInput_15.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_15.Location = New System.Drawing.Point(105, 164)
        Me.txtInput_15.MaxLength = 0
        Me.txtInput_15.Name = "txtInput_15"
        Me.txtInput_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_15.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_15.TabIndex = 4
        Me.txtInput_15.Text = " "
        Me.txtInput_15.Visible = False
        '
        'chkchordCan
        '
        Me.chkchordCan.BackColor = System.Drawing.SystemColors.Control
        Me.chkchordCan.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkchordCan.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkchordCan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkchordCan.Location = New System.Drawing.Point(6, 108)
        Me.chkchordCan.Name = "chkchordCan"
        Me.chkchordCan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkchordCan.Size = New System.Drawing.Size(112, 21)
        Me.chkchordCan.TabIndex = 19
        Me.chkchordCan.TabStop = False
        Me.chkchordCan.Text = "Chord Can used"
        Me.chkchordCan.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optJoint_3)
        Me.Frame1.Controls.Add(Me.optJoint_0)
        Me.Frame1.Controls.Add(Me.optJoint_1)
        Me.Frame1.Controls.Add(Me.optJoint_2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(379, 83)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(155, 75)
        Me.Frame1.TabIndex = 118
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Joint type"
        '
        'optJoint_3
        '
        Me.optJoint_3.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optJoint_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_3.Location = New System.Drawing.Point(8, 41)
        Me.optJoint_3.Name = "optJoint_3"
        Me.optJoint_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_3.Size = New System.Drawing.Size(36, 29)
        Me.optJoint_3.TabIndex = 57
        Me.optJoint_3.Text = "Combined"
        Me.optJoint_3.UseVisualStyleBackColor = False
        Me.optJoint_3.Visible = False
        '
        'optJoint_0
        '
        Me.optJoint_0.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optJoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_0.Location = New System.Drawing.Point(96, 13)
        Me.optJoint_0.Name = "optJoint_0"
        Me.optJoint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_0.Size = New System.Drawing.Size(46, 16)
        Me.optJoint_0.TabIndex = 24
        Me.optJoint_0.Text = "K"
        Me.optJoint_0.UseVisualStyleBackColor = False
        '
        'optJoint_1
        '
        Me.optJoint_1.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optJoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_1.Location = New System.Drawing.Point(93, 32)
        Me.optJoint_1.Name = "optJoint_1"
        Me.optJoint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_1.Size = New System.Drawing.Size(50, 16)
        Me.optJoint_1.TabIndex = 23
        Me.optJoint_1.Text = "T/ Y"
        Me.optJoint_1.UseVisualStyleBackColor = False
        '
        'optJoint_2
        '
        Me.optJoint_2.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optJoint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_2.Location = New System.Drawing.Point(97, 51)
        Me.optJoint_2.Name = "optJoint_2"
        Me.optJoint_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_2.Size = New System.Drawing.Size(46, 16)
        Me.optJoint_2.TabIndex = 22
        Me.optJoint_2.Text = "X"
        Me.optJoint_2.UseVisualStyleBackColor = False
        '
        'txtInput_0
        '
        Me.txtInput_0.AcceptsReturn = True
        Me.txtInput_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_0.Location = New System.Drawing.Point(105, 33)
        Me.txtInput_0.MaxLength = 0
        Me.txtInput_0.Name = "txtInput_0"
        Me.txtInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_0.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_0.TabIndex = 0
        Me.txtInput_0.Text = " "
        '
        'txtInput_1
        '
        Me.txtInput_1.AcceptsReturn = True
        Me.txtInput_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_1.Location = New System.Drawing.Point(105, 57)
        Me.txtInput_1.MaxLength = 0
        Me.txtInput_1.Name = "txtInput_1"
        Me.txtInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_1.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_1.TabIndex = 1
        Me.txtInput_1.Text = " "
        '
        'txtInput_2
        '
        Me.txtInput_2.AcceptsReturn = True
        Me.txtInput_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_2.Location = New System.Drawing.Point(105, 81)
        Me.txtInput_2.MaxLength = 0
        Me.txtInput_2.Name = "txtInput_2"
        Me.txtInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_2.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_2.TabIndex = 2
        Me.txtInput_2.Text = " "
        '
        'txtInput_7
        '
        Me.txtInput_7.AcceptsReturn = True
        Me.txtInput_7.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_7.Location = New System.Drawing.Point(287, 33)
        Me.txtInput_7.MaxLength = 0
        Me.txtInput_7.Name = "txtInput_7"
        Me.txtInput_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_7.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_7.TabIndex = 5
        Me.txtInput_7.Text = " "
        '
        'txtInput_8
        '
        Me.txtInput_8.AcceptsReturn = True
        Me.txtInput_8.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_8.Location = New System.Drawing.Point(287, 57)
        Me.txtInput_8.MaxLength = 0
        Me.txtInput_8.Name = "txtInput_8"
        Me.txtInput_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_8.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_8.TabIndex = 6
        Me.txtInput_8.Text = " "
        '
        'txtInput_9
        '
        Me.txtInput_9.AcceptsReturn = True
        Me.txtInput_9.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_9.Location = New System.Drawing.Point(287, 81)
        Me.txtInput_9.MaxLength = 0
        Me.txtInput_9.Name = "txtInput_9"
        Me.txtInput_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_9.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_9.TabIndex = 7
        Me.txtInput_9.Text = " "
        '
        'txtInput_13
        '
        Me.txtInput_13.AcceptsReturn = True
        Me.txtInput_13.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_13.Location = New System.Drawing.Point(470, 32)
        Me.txtInput_13.MaxLength = 0
        Me.txtInput_13.Name = "txtInput_13"
        Me.txtInput_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_13.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_13.TabIndex = 10
        Me.txtInput_13.Text = " "
        '
        'txtInput_14
        '
        Me.txtInput_14.AcceptsReturn = True
        Me.txtInput_14.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_14.Location = New System.Drawing.Point(470, 59)
        Me.txtInput_14.MaxLength = 0
        Me.txtInput_14.Name = "txtInput_14"
        Me.txtInput_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_14.Size = New System.Drawing.Size(65, 20)
        Me.txtInput_14.TabIndex = 11
        Me.txtInput_14.Text = " "
        '
        'txtInput_3
        '
        Me.txtInput_3.AcceptsReturn = True
        Me.txtInput_3.BackColor = System.Drawing.SystemColors.Window
        Me.txtInput_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtInput_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtInput_3.Location = New System.Drawing.Point(105, 129)
        Me.txtInput_3.MaxLength = 0
        Me.txtInput_3.Name = "txtInput_3"
        Me.txtInput_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtInput_3.Size = New System.Drawing.Size(67, 20)
        Me.txtInput_3.TabIndex = 3
        Me.txtInput_3.Text = " "
        Me.txtInput_3.Visible = False
        '
        'Pic_geom
        '
        Me.Pic_geom.BackColor = System.Drawing.Color.White
        Me.Pic_geom.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pic_geom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pic_geom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pic_geom.Location = New System.Drawing.Point(560, 28)
        Me.Pic_geom.Name = "Pic_geom"
        Me.Pic_geom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pic_geom.Size = New System.Drawing.Size(129, 129)
        Me.Pic_geom.TabIndex = 21
        Me.Pic_geom.TabStop = False
        '
        'lblGammaZj
        '
        Me.lblGammaZj.BackColor = System.Drawing.SystemColors.Control
        Me.lblGammaZj.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGammaZj.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGammaZj.Location = New System.Drawing.Point(198, 132)
        Me.lblGammaZj.Name = "lblGammaZj"
        Me.lblGammaZj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGammaZj.Size = New System.Drawing.Size(83, 19)
        Me.lblGammaZj.TabIndex = 60
        Me.lblGammaZj.Text = "gamma Zj"
        '
        '_lblGeneral_3
        '
        Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_3.Location = New System.Drawing.Point(198, 108)
        Me._lblGeneral_3.Name = "_lblGeneral_3"
        Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_3.Size = New System.Drawing.Size(82, 19)
        Me._lblGeneral_3.TabIndex = 59
        Me._lblGeneral_3.Text = "Ub   (14.3-13)"
        '
        'lblCan_1
        '
        Me.lblCan_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCan_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCan_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCan_1.Location = New System.Drawing.Point(9, 154)
        Me.lblCan_1.Name = "lblCan_1"
        Me.lblCan_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCan_1.Size = New System.Drawing.Size(94, 40)
        Me.lblCan_1.TabIndex = 58
        Me.lblCan_1.Text = "can effective length           (mm)  (fig 14.3-1)"
        Me.lblCan_1.Visible = False
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.SystemColors.Control
        Me.lblerror.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblerror.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblerror.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblerror.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblerror.Location = New System.Drawing.Point(381, 165)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblerror.Size = New System.Drawing.Size(308, 31)
        Me.lblerror.TabIndex = 38
        Me.lblerror.Text = " "
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 16)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Chord"
        '
        '_lblGeneral_0
        '
        Me._lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_0.Location = New System.Drawing.Point(9, 39)
        Me._lblGeneral_0.Name = "_lblGeneral_0"
        Me._lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_0.Size = New System.Drawing.Size(94, 19)
        Me._lblGeneral_0.TabIndex = 36
        Me._lblGeneral_0.Text = "diameter     (mm)"
        '
        '_lblGeneral_1
        '
        Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_1.Location = New System.Drawing.Point(9, 63)
        Me._lblGeneral_1.Name = "_lblGeneral_1"
        Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_1.Size = New System.Drawing.Size(91, 19)
        Me._lblGeneral_1.TabIndex = 35
        Me._lblGeneral_1.Text = "thickness   (mm)"
        '
        '_lblGeneral_2
        '
        Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_2.Location = New System.Drawing.Point(9, 87)
        Me._lblGeneral_2.Name = "_lblGeneral_2"
        Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_2.Size = New System.Drawing.Size(82, 16)
        Me._lblGeneral_2.TabIndex = 34
        Me._lblGeneral_2.Text = "Fyc           (MPa)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(198, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(67, 16)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Brace"
        '
        '_lblGeneral_5
        '
        Me._lblGeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_5.Location = New System.Drawing.Point(198, 36)
        Me._lblGeneral_5.Name = "_lblGeneral_5"
        Me._lblGeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_5.Size = New System.Drawing.Size(88, 19)
        Me._lblGeneral_5.TabIndex = 32
        Me._lblGeneral_5.Text = "diameter     (mm)"
        '
        '_lblGeneral_6
        '
        Me._lblGeneral_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_6.Location = New System.Drawing.Point(198, 60)
        Me._lblGeneral_6.Name = "_lblGeneral_6"
        Me._lblGeneral_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_6.Size = New System.Drawing.Size(91, 19)
        Me._lblGeneral_6.TabIndex = 31
        Me._lblGeneral_6.Text = "thickness   (mm)"
        '
        '_lblGeneral_7
        '
        Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblGeneral_7.Location = New System.Drawing.Point(198, 84)
        Me._lblGeneral_7.Name = "_lblGeneral_7"
        Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGeneral_7.Size = New System.Drawing.Size(92, 19)
        Me._lblGeneral_7.TabIndex = 30
        Me._lblGeneral_7.Text = "Fyb           (MPa)"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(380, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Geometry"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(380, 33)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(81, 28)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "brace angle (deg)"
        '
        '_Label11_0
        '
        Me._Label11_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label11_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label11_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._Label11_0.Location = New System.Drawing.Point(380, 63)
        Me._Label11_0.Name = "_Label11_0"
        Me._Label11_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label11_0.Size = New System.Drawing.Size(89, 17)
        Me._Label11_0.TabIndex = 27
        Me._Label11_0.Text = "gap             (mm)"
        '
        'lblCan_0
        '
        Me.lblCan_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCan_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCan_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblCan_0.Location = New System.Drawing.Point(9, 132)
        Me.lblCan_0.Name = "lblCan_0"
        Me.lblCan_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCan_0.Size = New System.Drawing.Size(91, 13)
        Me.lblCan_0.TabIndex = 26
        Me.lblCan_0.Text = "can thickness (mm)"
        Me.lblCan_0.Visible = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(560, 11)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(129, 17)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Joint geometry"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'frmJointPunch1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(727, 509)
        Me.Controls.Add(Me.fraDetails)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(16, 100)
        Me.Name = "frmJointPunch1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " BS EN 19902"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraDetails.ResumeLayout(False)
        Me.fraDetails.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me.img_gamma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_beta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_tor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.Pic_geom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
