Namespace AISC_360_16_10
Partial Class frmAISC360_16_joints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAISC360_16_joints))
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.lblerror = New System.Windows.Forms.Label()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.fraInput = New System.Windows.Forms.GroupBox()
        Me.fraSectionSelection = New System.Windows.Forms.GroupBox()
        Me.optUserSection = New System.Windows.Forms.RadioButton()
        Me.optStandardSection = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlStandardSections = New System.Windows.Forms.Panel()
        Me.cboSectionBrace2 = New System.Windows.Forms.ComboBox()
        Me.cboSectionFile = New System.Windows.Forms.ComboBox()
        Me.cboSectionBrace1 = New System.Windows.Forms.ComboBox()
        Me.cboSectionChord = New System.Windows.Forms.ComboBox()
        Me.txtIn_Lend = New System.Windows.Forms.TextBox()
        Me.lbl_Lend = New System.Windows.Forms.Label()
        Me.chkCordIsFabricated = New System.Windows.Forms.CheckBox()
        Me.cmdHelpChordStress = New System.Windows.Forms.Button()
        Me.txtIn_07 = New System.Windows.Forms.TextBox()
        Me.txtIn_27 = New System.Windows.Forms.TextBox()
        Me.txtIn_28 = New System.Windows.Forms.TextBox()
        Me.txtIn_01 = New System.Windows.Forms.TextBox()
        Me.txtIn_02 = New System.Windows.Forms.TextBox()
        Me.txtIn_03 = New System.Windows.Forms.TextBox()
        Me.txtIn_14 = New System.Windows.Forms.TextBox()
        Me.txtIn_15 = New System.Windows.Forms.TextBox()
        Me.txtIn_21 = New System.Windows.Forms.TextBox()
        Me.txtIn_25 = New System.Windows.Forms.TextBox()
        Me.txtIn_11 = New System.Windows.Forms.TextBox()
        Me.txtIn_12 = New System.Windows.Forms.TextBox()
        Me.txtIn_13 = New System.Windows.Forms.TextBox()
        Me.txtIn_22 = New System.Windows.Forms.TextBox()
        Me.txtIn_23 = New System.Windows.Forms.TextBox()
        Me.txtIn_24 = New System.Windows.Forms.TextBox()
        Me.txtIn_04 = New System.Windows.Forms.TextBox()
        Me.txtIn_06 = New System.Windows.Forms.TextBox()
        Me.txtIn_16 = New System.Windows.Forms.TextBox()
        Me.txtIn_17 = New System.Windows.Forms.TextBox()
        Me.txtIn_18 = New System.Windows.Forms.TextBox()
        Me.txtIn_26 = New System.Windows.Forms.TextBox()
        Me.txtIn_gap = New System.Windows.Forms.TextBox()
        Me.txtIn_olap = New System.Windows.Forms.TextBox()
        Me.lblGen_0 = New System.Windows.Forms.Label()
        Me.lblGen_1 = New System.Windows.Forms.Label()
        Me.lblGen_2 = New System.Windows.Forms.Label()
        Me.lblGen_3 = New System.Windows.Forms.Label()
        Me.lblGen_6 = New System.Windows.Forms.Label()
        Me.lblGen_7 = New System.Windows.Forms.Label()
        Me.lblGen_8 = New System.Windows.Forms.Label()
        Me.lblBrace1 = New System.Windows.Forms.Label()
        Me.lblBrace2 = New System.Windows.Forms.Label()
        Me.lblGen_4 = New System.Windows.Forms.Label()
        Me.lblGen_5 = New System.Windows.Forms.Label()
        Me.lbl_gap = New System.Windows.Forms.Label()
        Me.lbl_olap = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblMop = New System.Windows.Forms.Label()
        Me.lblMip = New System.Windows.Forms.Label()
        Me.lblAxial = New System.Windows.Forms.Label()
        Me.lblRes_45 = New System.Windows.Forms.Label()
        Me.lblRes_44 = New System.Windows.Forms.Label()
        Me.lblRes_43 = New System.Windows.Forms.Label()
        Me.lblRes_42 = New System.Windows.Forms.Label()
        Me.lblRes_41 = New System.Windows.Forms.Label()
        Me.lblRes_40 = New System.Windows.Forms.Label()
        Me.lblRes_34 = New System.Windows.Forms.Label()
        Me.lblRes_33 = New System.Windows.Forms.Label()
        Me.lblRes_32 = New System.Windows.Forms.Label()
        Me.lblRes_31 = New System.Windows.Forms.Label()
        Me.lblRes_30 = New System.Windows.Forms.Label()
        Me.lblRes_24 = New System.Windows.Forms.Label()
        Me.lblRes_23 = New System.Windows.Forms.Label()
        Me.lblRes_22 = New System.Windows.Forms.Label()
        Me.lblRes_21 = New System.Windows.Forms.Label()
        Me.lblRes_20 = New System.Windows.Forms.Label()
        Me.lblRes_14 = New System.Windows.Forms.Label()
        Me.lblRes_13 = New System.Windows.Forms.Label()
        Me.lblRes_12 = New System.Windows.Forms.Label()
        Me.lblRes_11 = New System.Windows.Forms.Label()
        Me.lblRes_10 = New System.Windows.Forms.Label()
        Me.lblOut_10 = New System.Windows.Forms.Label()
        Me.lblOut_0 = New System.Windows.Forms.Label()
        Me.lblOut_1 = New System.Windows.Forms.Label()
        Me.lblOut_2 = New System.Windows.Forms.Label()
        Me.lblOut_3 = New System.Windows.Forms.Label()
        Me.lblOut_4 = New System.Windows.Forms.Label()
        Me.lblOut_5 = New System.Windows.Forms.Label()
        Me.lblOut_6 = New System.Windows.Forms.Label()
        Me.lblOut_7 = New System.Windows.Forms.Label()
        Me.lblOut_8 = New System.Windows.Forms.Label()
        Me.lblOut_9 = New System.Windows.Forms.Label()
        Me.lblPassFail_0 = New System.Windows.Forms.Label()
        Me.lblPassFail_1 = New System.Windows.Forms.Label()
        Me.lblPassFail_2 = New System.Windows.Forms.Label()
        Me.lblPassFail_3 = New System.Windows.Forms.Label()
        Me.lblPassFail_4 = New System.Windows.Forms.Label()
        Me.cmdViewCalcDetails = New System.Windows.Forms.Button()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optSectionRHS = New System.Windows.Forms.RadioButton()
        Me.optSectionCHS = New System.Windows.Forms.RadioButton()
        Me.picPlot = New System.Windows.Forms.PictureBox()
        Me.imgJoint_3 = New System.Windows.Forms.PictureBox()
        Me.imgJoint_2 = New System.Windows.Forms.PictureBox()
        Me.imgJoint_1 = New System.Windows.Forms.PictureBox()
        Me.imgJoint_0 = New System.Windows.Forms.PictureBox()
        Me.lblGen_16 = New System.Windows.Forms.Label()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecentfiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpChapterK = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optUnits_UK = New System.Windows.Forms.RadioButton()
        Me.optUnits_US = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.optDesignMethodASD = New System.Windows.Forms.RadioButton()
        Me.optDesignMethodLRFD = New System.Windows.Forms.RadioButton()
        Me.picCHS_Y = New System.Windows.Forms.PictureBox()
        Me.picCHS_X = New System.Windows.Forms.PictureBox()
        Me.picCHS_Kgap = New System.Windows.Forms.PictureBox()
        Me.picCHS_Kolap = New System.Windows.Forms.PictureBox()
        Me.optJoint_0 = New System.Windows.Forms.RadioButton()
        Me.optJoint_1 = New System.Windows.Forms.RadioButton()
        Me.optJoint_2 = New System.Windows.Forms.RadioButton()
        Me.optJoint_3 = New System.Windows.Forms.RadioButton()
        Me.optJoint_4 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lblUse_360_10 = New System.Windows.Forms.Label()
        Me.Frame7.SuspendLayout()
        Me.fraInput.SuspendLayout()
        Me.fraSectionSelection.SuspendLayout()
        Me.pnlStandardSections.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJoint_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJoint_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJoint_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJoint_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picCHS_Y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCHS_X, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCHS_Kgap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCHS_Kolap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.lblerror)
        Me.Frame7.Controls.Add(Me.txtMessages)
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(682, 311)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(280, 308)
        Me.Frame7.TabIndex = 106
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Messages"
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.Color.Red
        Me.lblerror.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblerror.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblerror.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblerror.ForeColor = System.Drawing.Color.White
        Me.lblerror.Location = New System.Drawing.Point(10, 281)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblerror.Size = New System.Drawing.Size(261, 19)
        Me.lblerror.TabIndex = 84
        Me.lblerror.Text = " "
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblerror.Visible = False
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(10, 20)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessages.Size = New System.Drawing.Size(261, 252)
        Me.txtMessages.TabIndex = 83
        '
        'fraInput
        '
        Me.fraInput.BackColor = System.Drawing.SystemColors.Control
        Me.fraInput.Controls.Add(Me.fraSectionSelection)
        Me.fraInput.Controls.Add(Me.Label6)
        Me.fraInput.Controls.Add(Me.Label1)
        Me.fraInput.Controls.Add(Me.pnlStandardSections)
        Me.fraInput.Controls.Add(Me.txtIn_Lend)
        Me.fraInput.Controls.Add(Me.lbl_Lend)
        Me.fraInput.Controls.Add(Me.chkCordIsFabricated)
        Me.fraInput.Controls.Add(Me.cmdHelpChordStress)
        Me.fraInput.Controls.Add(Me.txtIn_07)
        Me.fraInput.Controls.Add(Me.txtIn_27)
        Me.fraInput.Controls.Add(Me.txtIn_28)
        Me.fraInput.Controls.Add(Me.txtIn_01)
        Me.fraInput.Controls.Add(Me.txtIn_02)
        Me.fraInput.Controls.Add(Me.txtIn_03)
        Me.fraInput.Controls.Add(Me.txtIn_14)
        Me.fraInput.Controls.Add(Me.txtIn_15)
        Me.fraInput.Controls.Add(Me.txtIn_21)
        Me.fraInput.Controls.Add(Me.txtIn_25)
        Me.fraInput.Controls.Add(Me.txtIn_11)
        Me.fraInput.Controls.Add(Me.txtIn_12)
        Me.fraInput.Controls.Add(Me.txtIn_13)
        Me.fraInput.Controls.Add(Me.txtIn_22)
        Me.fraInput.Controls.Add(Me.txtIn_23)
        Me.fraInput.Controls.Add(Me.txtIn_24)
        Me.fraInput.Controls.Add(Me.txtIn_04)
        Me.fraInput.Controls.Add(Me.txtIn_06)
        Me.fraInput.Controls.Add(Me.txtIn_16)
        Me.fraInput.Controls.Add(Me.txtIn_17)
        Me.fraInput.Controls.Add(Me.txtIn_18)
        Me.fraInput.Controls.Add(Me.txtIn_26)
        Me.fraInput.Controls.Add(Me.txtIn_gap)
        Me.fraInput.Controls.Add(Me.txtIn_olap)
        Me.fraInput.Controls.Add(Me.lblGen_0)
        Me.fraInput.Controls.Add(Me.lblGen_1)
        Me.fraInput.Controls.Add(Me.lblGen_2)
        Me.fraInput.Controls.Add(Me.lblGen_3)
        Me.fraInput.Controls.Add(Me.lblGen_6)
        Me.fraInput.Controls.Add(Me.lblGen_7)
        Me.fraInput.Controls.Add(Me.lblGen_8)
        Me.fraInput.Controls.Add(Me.lblBrace1)
        Me.fraInput.Controls.Add(Me.lblBrace2)
        Me.fraInput.Controls.Add(Me.lblGen_4)
        Me.fraInput.Controls.Add(Me.lblGen_5)
        Me.fraInput.Controls.Add(Me.lbl_gap)
        Me.fraInput.Controls.Add(Me.lbl_olap)
        Me.fraInput.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraInput.Location = New System.Drawing.Point(8, 301)
        Me.fraInput.Name = "fraInput"
        Me.fraInput.Padding = New System.Windows.Forms.Padding(0)
        Me.fraInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraInput.Size = New System.Drawing.Size(655, 172)
        Me.fraInput.TabIndex = 105
        Me.fraInput.TabStop = False
        Me.fraInput.Text = "Member data and design loads (kN, kNm) "
        '
        'fraSectionSelection
        '
        Me.fraSectionSelection.Controls.Add(Me.optUserSection)
        Me.fraSectionSelection.Controls.Add(Me.optStandardSection)
        Me.fraSectionSelection.Controls.Add(Me.Label5)
        Me.fraSectionSelection.Location = New System.Drawing.Point(7, 20)
        Me.fraSectionSelection.Name = "fraSectionSelection"
        Me.fraSectionSelection.Size = New System.Drawing.Size(95, 149)
        Me.fraSectionSelection.TabIndex = 128
        Me.fraSectionSelection.TabStop = False
        '
        'optUserSection
        '
        Me.optUserSection.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optUserSection.Checked = True
        Me.optUserSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUserSection.Location = New System.Drawing.Point(11, 93)
        Me.optUserSection.Name = "optUserSection"
        Me.optUserSection.Size = New System.Drawing.Size(68, 17)
        Me.optUserSection.TabIndex = 125
        Me.optUserSection.TabStop = True
        Me.optUserSection.Text = "User"
        Me.optUserSection.UseVisualStyleBackColor = True
        '
        'optStandardSection
        '
        Me.optStandardSection.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optStandardSection.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optStandardSection.Location = New System.Drawing.Point(11, 70)
        Me.optStandardSection.Name = "optStandardSection"
        Me.optStandardSection.Size = New System.Drawing.Size(68, 17)
        Me.optStandardSection.TabIndex = 124
        Me.optStandardSection.Text = "Standard"
        Me.optStandardSection.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 39)
        Me.Label5.TabIndex = 126
        Me.Label5.Text = "Section type  (RHS only)"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.Label6.Location = New System.Drawing.Point(106, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(2, 140)
        Me.Label6.TabIndex = 127
        Me.Label6.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(394, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(43, 31)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "<=90 >=30"
        '
        'pnlStandardSections
        '
        Me.pnlStandardSections.Controls.Add(Me.cboSectionBrace2)
        Me.pnlStandardSections.Controls.Add(Me.cboSectionFile)
        Me.pnlStandardSections.Controls.Add(Me.cboSectionBrace1)
        Me.pnlStandardSections.Controls.Add(Me.cboSectionChord)
        Me.pnlStandardSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStandardSections.Location = New System.Drawing.Point(171, 26)
        Me.pnlStandardSections.Name = "pnlStandardSections"
        Me.pnlStandardSections.Size = New System.Drawing.Size(161, 100)
        Me.pnlStandardSections.TabIndex = 123
        '
        'cboSectionBrace2
        '
        Me.cboSectionBrace2.FormattingEnabled = True
        Me.cboSectionBrace2.Location = New System.Drawing.Point(1, 76)
        Me.cboSectionBrace2.Name = "cboSectionBrace2"
        Me.cboSectionBrace2.Size = New System.Drawing.Size(155, 21)
        Me.cboSectionBrace2.TabIndex = 122
        '
        'cboSectionFile
        '
        Me.cboSectionFile.BackColor = System.Drawing.SystemColors.Control
        Me.cboSectionFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSectionFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSectionFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSectionFile.Location = New System.Drawing.Point(0, 5)
        Me.cboSectionFile.Name = "cboSectionFile"
        Me.cboSectionFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSectionFile.Size = New System.Drawing.Size(155, 21)
        Me.cboSectionFile.TabIndex = 119
        Me.cboSectionFile.Text = "British"
        '
        'cboSectionBrace1
        '
        Me.cboSectionBrace1.FormattingEnabled = True
        Me.cboSectionBrace1.Location = New System.Drawing.Point(1, 54)
        Me.cboSectionBrace1.Name = "cboSectionBrace1"
        Me.cboSectionBrace1.Size = New System.Drawing.Size(155, 21)
        Me.cboSectionBrace1.TabIndex = 121
        '
        'cboSectionChord
        '
        Me.cboSectionChord.FormattingEnabled = True
        Me.cboSectionChord.Location = New System.Drawing.Point(1, 32)
        Me.cboSectionChord.Name = "cboSectionChord"
        Me.cboSectionChord.Size = New System.Drawing.Size(155, 21)
        Me.cboSectionChord.TabIndex = 120
        '
        'txtIn_Lend
        '
        Me.txtIn_Lend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_Lend.Location = New System.Drawing.Point(441, 133)
        Me.txtIn_Lend.Name = "txtIn_Lend"
        Me.txtIn_Lend.Size = New System.Drawing.Size(66, 20)
        Me.txtIn_Lend.TabIndex = 80
        '
        'lbl_Lend
        '
        Me.lbl_Lend.AutoSize = True
        Me.lbl_Lend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Lend.Location = New System.Drawing.Point(370, 136)
        Me.lbl_Lend.Name = "lbl_Lend"
        Me.lbl_Lend.Size = New System.Drawing.Size(59, 13)
        Me.lbl_Lend.TabIndex = 79
        Me.lbl_Lend.Text = "L end (mm)"
        '
        'chkCordIsFabricated
        '
        Me.chkCordIsFabricated.AutoSize = True
        Me.chkCordIsFabricated.BackColor = System.Drawing.SystemColors.Control
        Me.chkCordIsFabricated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCordIsFabricated.Location = New System.Drawing.Point(513, 17)
        Me.chkCordIsFabricated.Name = "chkCordIsFabricated"
        Me.chkCordIsFabricated.Size = New System.Drawing.Size(114, 17)
        Me.chkCordIsFabricated.TabIndex = 78
        Me.chkCordIsFabricated.Text = "Chord is fabricated"
        Me.chkCordIsFabricated.UseVisualStyleBackColor = False
        Me.chkCordIsFabricated.Visible = False
        '
        'cmdHelpChordStress
        '
        Me.cmdHelpChordStress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelpChordStress.Location = New System.Drawing.Point(578, 58)
        Me.cmdHelpChordStress.Name = "cmdHelpChordStress"
        Me.cmdHelpChordStress.Size = New System.Drawing.Size(40, 20)
        Me.cmdHelpChordStress.TabIndex = 77
        Me.cmdHelpChordStress.Text = "? U"
        Me.cmdHelpChordStress.UseVisualStyleBackColor = True
        '
        'txtIn_07
        '
        Me.txtIn_07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_07.Location = New System.Drawing.Point(507, 59)
        Me.txtIn_07.Name = "txtIn_07"
        Me.txtIn_07.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_07.TabIndex = 5
        '
        'txtIn_27
        '
        Me.txtIn_27.AcceptsReturn = True
        Me.txtIn_27.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_27.Location = New System.Drawing.Point(507, 102)
        Me.txtIn_27.MaxLength = 0
        Me.txtIn_27.Name = "txtIn_27"
        Me.txtIn_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_27.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_27.TabIndex = 20
        Me.txtIn_27.Text = " "
        '
        'txtIn_28
        '
        Me.txtIn_28.AcceptsReturn = True
        Me.txtIn_28.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_28.Location = New System.Drawing.Point(573, 102)
        Me.txtIn_28.MaxLength = 0
        Me.txtIn_28.Name = "txtIn_28"
        Me.txtIn_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_28.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_28.TabIndex = 21
        Me.txtIn_28.Text = " "
        '
        'txtIn_01
        '
        Me.txtIn_01.AcceptsReturn = True
        Me.txtIn_01.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_01.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_01.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_01.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_01.Location = New System.Drawing.Point(171, 60)
        Me.txtIn_01.MaxLength = 0
        Me.txtIn_01.Name = "txtIn_01"
        Me.txtIn_01.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_01.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_01.TabIndex = 0
        Me.txtIn_01.Text = " "
        '
        'txtIn_02
        '
        Me.txtIn_02.AcceptsReturn = True
        Me.txtIn_02.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_02.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_02.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_02.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_02.Location = New System.Drawing.Point(225, 60)
        Me.txtIn_02.MaxLength = 0
        Me.txtIn_02.Name = "txtIn_02"
        Me.txtIn_02.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_02.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_02.TabIndex = 1
        Me.txtIn_02.Text = " "
        '
        'txtIn_03
        '
        Me.txtIn_03.AcceptsReturn = True
        Me.txtIn_03.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_03.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_03.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_03.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_03.Location = New System.Drawing.Point(279, 60)
        Me.txtIn_03.MaxLength = 0
        Me.txtIn_03.Name = "txtIn_03"
        Me.txtIn_03.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_03.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_03.TabIndex = 2
        Me.txtIn_03.Text = " "
        '
        'txtIn_14
        '
        Me.txtIn_14.AcceptsReturn = True
        Me.txtIn_14.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_14.Location = New System.Drawing.Point(333, 81)
        Me.txtIn_14.MaxLength = 0
        Me.txtIn_14.Name = "txtIn_14"
        Me.txtIn_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_14.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_14.TabIndex = 9
        Me.txtIn_14.Text = " "
        '
        'txtIn_15
        '
        Me.txtIn_15.AcceptsReturn = True
        Me.txtIn_15.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_15.Location = New System.Drawing.Point(387, 81)
        Me.txtIn_15.MaxLength = 0
        Me.txtIn_15.Name = "txtIn_15"
        Me.txtIn_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_15.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_15.TabIndex = 10
        Me.txtIn_15.Text = " "
        '
        'txtIn_21
        '
        Me.txtIn_21.AcceptsReturn = True
        Me.txtIn_21.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_21.Location = New System.Drawing.Point(171, 102)
        Me.txtIn_21.MaxLength = 0
        Me.txtIn_21.Name = "txtIn_21"
        Me.txtIn_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_21.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_21.TabIndex = 14
        Me.txtIn_21.Text = " "
        '
        'txtIn_25
        '
        Me.txtIn_25.AcceptsReturn = True
        Me.txtIn_25.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_25.Location = New System.Drawing.Point(387, 102)
        Me.txtIn_25.MaxLength = 0
        Me.txtIn_25.Name = "txtIn_25"
        Me.txtIn_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_25.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_25.TabIndex = 18
        Me.txtIn_25.Text = " "
        '
        'txtIn_11
        '
        Me.txtIn_11.AcceptsReturn = True
        Me.txtIn_11.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_11.Location = New System.Drawing.Point(171, 81)
        Me.txtIn_11.MaxLength = 0
        Me.txtIn_11.Name = "txtIn_11"
        Me.txtIn_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_11.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_11.TabIndex = 6
        '
        'txtIn_12
        '
        Me.txtIn_12.AcceptsReturn = True
        Me.txtIn_12.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_12.Location = New System.Drawing.Point(225, 81)
        Me.txtIn_12.MaxLength = 0
        Me.txtIn_12.Name = "txtIn_12"
        Me.txtIn_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_12.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_12.TabIndex = 7
        Me.txtIn_12.Text = " "
        '
        'txtIn_13
        '
        Me.txtIn_13.AcceptsReturn = True
        Me.txtIn_13.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_13.Location = New System.Drawing.Point(279, 81)
        Me.txtIn_13.MaxLength = 0
        Me.txtIn_13.Name = "txtIn_13"
        Me.txtIn_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_13.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_13.TabIndex = 8
        Me.txtIn_13.Text = "  "
        '
        'txtIn_22
        '
        Me.txtIn_22.AcceptsReturn = True
        Me.txtIn_22.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_22.Location = New System.Drawing.Point(225, 102)
        Me.txtIn_22.MaxLength = 0
        Me.txtIn_22.Name = "txtIn_22"
        Me.txtIn_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_22.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_22.TabIndex = 15
        Me.txtIn_22.Text = " "
        '
        'txtIn_23
        '
        Me.txtIn_23.AcceptsReturn = True
        Me.txtIn_23.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_23.Location = New System.Drawing.Point(279, 102)
        Me.txtIn_23.MaxLength = 0
        Me.txtIn_23.Name = "txtIn_23"
        Me.txtIn_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_23.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_23.TabIndex = 16
        Me.txtIn_23.Text = " "
        '
        'txtIn_24
        '
        Me.txtIn_24.AcceptsReturn = True
        Me.txtIn_24.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_24.Location = New System.Drawing.Point(333, 102)
        Me.txtIn_24.MaxLength = 0
        Me.txtIn_24.Name = "txtIn_24"
        Me.txtIn_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_24.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_24.TabIndex = 17
        Me.txtIn_24.Text = " "
        '
        'txtIn_04
        '
        Me.txtIn_04.AcceptsReturn = True
        Me.txtIn_04.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_04.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_04.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_04.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_04.Location = New System.Drawing.Point(333, 60)
        Me.txtIn_04.MaxLength = 0
        Me.txtIn_04.Name = "txtIn_04"
        Me.txtIn_04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_04.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_04.TabIndex = 3
        Me.txtIn_04.Text = " "
        '
        'txtIn_06
        '
        Me.txtIn_06.AcceptsReturn = True
        Me.txtIn_06.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_06.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_06.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_06.Location = New System.Drawing.Point(441, 59)
        Me.txtIn_06.MaxLength = 0
        Me.txtIn_06.Name = "txtIn_06"
        Me.txtIn_06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_06.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_06.TabIndex = 4
        Me.txtIn_06.Text = " "
        '
        'txtIn_16
        '
        Me.txtIn_16.AcceptsReturn = True
        Me.txtIn_16.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_16.Location = New System.Drawing.Point(441, 81)
        Me.txtIn_16.MaxLength = 0
        Me.txtIn_16.Name = "txtIn_16"
        Me.txtIn_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_16.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_16.TabIndex = 11
        Me.txtIn_16.Text = " "
        '
        'txtIn_17
        '
        Me.txtIn_17.AcceptsReturn = True
        Me.txtIn_17.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_17.Location = New System.Drawing.Point(507, 81)
        Me.txtIn_17.MaxLength = 0
        Me.txtIn_17.Name = "txtIn_17"
        Me.txtIn_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_17.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_17.TabIndex = 12
        Me.txtIn_17.Text = " "
        '
        'txtIn_18
        '
        Me.txtIn_18.AcceptsReturn = True
        Me.txtIn_18.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_18.Location = New System.Drawing.Point(573, 81)
        Me.txtIn_18.MaxLength = 0
        Me.txtIn_18.Name = "txtIn_18"
        Me.txtIn_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_18.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_18.TabIndex = 13
        Me.txtIn_18.Text = " "
        '
        'txtIn_26
        '
        Me.txtIn_26.AcceptsReturn = True
        Me.txtIn_26.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_26.Location = New System.Drawing.Point(441, 102)
        Me.txtIn_26.MaxLength = 0
        Me.txtIn_26.Name = "txtIn_26"
        Me.txtIn_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_26.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_26.TabIndex = 19
        Me.txtIn_26.Text = " "
        '
        'txtIn_gap
        '
        Me.txtIn_gap.AcceptsReturn = True
        Me.txtIn_gap.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_gap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_gap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_gap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_gap.Location = New System.Drawing.Point(171, 133)
        Me.txtIn_gap.MaxLength = 0
        Me.txtIn_gap.Name = "txtIn_gap"
        Me.txtIn_gap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_gap.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_gap.TabIndex = 26
        Me.txtIn_gap.Text = " "
        '
        'txtIn_olap
        '
        Me.txtIn_olap.AcceptsReturn = True
        Me.txtIn_olap.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_olap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_olap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_olap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_olap.Location = New System.Drawing.Point(225, 133)
        Me.txtIn_olap.MaxLength = 0
        Me.txtIn_olap.Name = "txtIn_olap"
        Me.txtIn_olap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_olap.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_olap.TabIndex = 27
        Me.txtIn_olap.Text = " "
        '
        'lblGen_0
        '
        Me.lblGen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_0.Location = New System.Drawing.Point(114, 61)
        Me.lblGen_0.Name = "lblGen_0"
        Me.lblGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_0.Size = New System.Drawing.Size(42, 14)
        Me.lblGen_0.TabIndex = 76
        Me.lblGen_0.Text = "Chord"
        '
        'lblGen_1
        '
        Me.lblGen_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_1.Location = New System.Drawing.Point(173, 31)
        Me.lblGen_1.Name = "lblGen_1"
        Me.lblGen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_1.Size = New System.Drawing.Size(52, 14)
        Me.lblGen_1.TabIndex = 75
        Me.lblGen_1.Text = "H (mm)"
        Me.lblGen_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGen_2
        '
        Me.lblGen_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_2.Location = New System.Drawing.Point(232, 31)
        Me.lblGen_2.Name = "lblGen_2"
        Me.lblGen_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_2.Size = New System.Drawing.Size(43, 14)
        Me.lblGen_2.TabIndex = 74
        Me.lblGen_2.Text = "B (mm)"
        '
        'lblGen_3
        '
        Me.lblGen_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_3.Location = New System.Drawing.Point(289, 31)
        Me.lblGen_3.Name = "lblGen_3"
        Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_3.Size = New System.Drawing.Size(39, 14)
        Me.lblGen_3.TabIndex = 73
        Me.lblGen_3.Text = "T (mm)"
        '
        'lblGen_6
        '
        Me.lblGen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_6.Location = New System.Drawing.Point(438, 31)
        Me.lblGen_6.Name = "lblGen_6"
        Me.lblGen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_6.Size = New System.Drawing.Size(69, 30)
        Me.lblGen_6.TabIndex = 71
        Me.lblGen_6.Text = "Pr. comp. is +ve"
        '
        'lblGen_7
        '
        Me.lblGen_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_7.Location = New System.Drawing.Point(513, 31)
        Me.lblGen_7.Name = "lblGen_7"
        Me.lblGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_7.Size = New System.Drawing.Size(54, 27)
        Me.lblGen_7.TabIndex = 70
        Me.lblGen_7.Text = "Mr-ip"
        '
        'lblGen_8
        '
        Me.lblGen_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_8.Location = New System.Drawing.Point(575, 31)
        Me.lblGen_8.Name = "lblGen_8"
        Me.lblGen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_8.Size = New System.Drawing.Size(57, 27)
        Me.lblGen_8.TabIndex = 69
        Me.lblGen_8.Text = "Mr-op"
        '
        'lblBrace1
        '
        Me.lblBrace1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBrace1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrace1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrace1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBrace1.Location = New System.Drawing.Point(114, 84)
        Me.lblBrace1.Name = "lblBrace1"
        Me.lblBrace1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrace1.Size = New System.Drawing.Size(56, 14)
        Me.lblBrace1.TabIndex = 68
        Me.lblBrace1.Text = "Brace 1"
        '
        'lblBrace2
        '
        Me.lblBrace2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBrace2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrace2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrace2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBrace2.Location = New System.Drawing.Point(114, 105)
        Me.lblBrace2.Name = "lblBrace2"
        Me.lblBrace2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrace2.Size = New System.Drawing.Size(56, 14)
        Me.lblBrace2.TabIndex = 67
        Me.lblBrace2.Text = "Brace 2"
        '
        'lblGen_4
        '
        Me.lblGen_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_4.Location = New System.Drawing.Point(335, 31)
        Me.lblGen_4.Name = "lblGen_4"
        Me.lblGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_4.Size = New System.Drawing.Size(51, 14)
        Me.lblGen_4.TabIndex = 66
        Me.lblGen_4.Text = "Fy (MPa)"
        '
        'lblGen_5
        '
        Me.lblGen_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_5.Location = New System.Drawing.Point(394, 28)
        Me.lblGen_5.Name = "lblGen_5"
        Me.lblGen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_5.Size = New System.Drawing.Size(43, 15)
        Me.lblGen_5.TabIndex = 65
        Me.lblGen_5.Text = "Theta "
        Me.lblGen_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_gap
        '
        Me.lbl_gap.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gap.Location = New System.Drawing.Point(111, 136)
        Me.lbl_gap.Name = "lbl_gap"
        Me.lbl_gap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_gap.Size = New System.Drawing.Size(58, 14)
        Me.lbl_gap.TabIndex = 64
        Me.lbl_gap.Text = "Gap (mm)"
        '
        'lbl_olap
        '
        Me.lbl_olap.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_olap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_olap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_olap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_olap.Location = New System.Drawing.Point(165, 136)
        Me.lbl_olap.Name = "lbl_olap"
        Me.lbl_olap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_olap.Size = New System.Drawing.Size(62, 14)
        Me.lbl_olap.TabIndex = 63
        Me.lbl_olap.Text = "Overlap (%)"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.Label2)
        Me.Frame5.Controls.Add(Me.lblMop)
        Me.Frame5.Controls.Add(Me.lblMip)
        Me.Frame5.Controls.Add(Me.lblAxial)
        Me.Frame5.Controls.Add(Me.lblRes_45)
        Me.Frame5.Controls.Add(Me.lblRes_44)
        Me.Frame5.Controls.Add(Me.lblRes_43)
        Me.Frame5.Controls.Add(Me.lblRes_42)
        Me.Frame5.Controls.Add(Me.lblRes_41)
        Me.Frame5.Controls.Add(Me.lblRes_40)
        Me.Frame5.Controls.Add(Me.lblRes_34)
        Me.Frame5.Controls.Add(Me.lblRes_33)
        Me.Frame5.Controls.Add(Me.lblRes_32)
        Me.Frame5.Controls.Add(Me.lblRes_31)
        Me.Frame5.Controls.Add(Me.lblRes_30)
        Me.Frame5.Controls.Add(Me.lblRes_24)
        Me.Frame5.Controls.Add(Me.lblRes_23)
        Me.Frame5.Controls.Add(Me.lblRes_22)
        Me.Frame5.Controls.Add(Me.lblRes_21)
        Me.Frame5.Controls.Add(Me.lblRes_20)
        Me.Frame5.Controls.Add(Me.lblRes_14)
        Me.Frame5.Controls.Add(Me.lblRes_13)
        Me.Frame5.Controls.Add(Me.lblRes_12)
        Me.Frame5.Controls.Add(Me.lblRes_11)
        Me.Frame5.Controls.Add(Me.lblRes_10)
        Me.Frame5.Controls.Add(Me.lblOut_10)
        Me.Frame5.Controls.Add(Me.lblOut_0)
        Me.Frame5.Controls.Add(Me.lblOut_1)
        Me.Frame5.Controls.Add(Me.lblOut_2)
        Me.Frame5.Controls.Add(Me.lblOut_3)
        Me.Frame5.Controls.Add(Me.lblOut_4)
        Me.Frame5.Controls.Add(Me.lblOut_5)
        Me.Frame5.Controls.Add(Me.lblOut_6)
        Me.Frame5.Controls.Add(Me.lblOut_7)
        Me.Frame5.Controls.Add(Me.lblOut_8)
        Me.Frame5.Controls.Add(Me.lblOut_9)
        Me.Frame5.Controls.Add(Me.lblPassFail_0)
        Me.Frame5.Controls.Add(Me.lblPassFail_1)
        Me.Frame5.Controls.Add(Me.lblPassFail_2)
        Me.Frame5.Controls.Add(Me.lblPassFail_3)
        Me.Frame5.Controls.Add(Me.lblPassFail_4)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 479)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(655, 180)
        Me.Frame5.TabIndex = 104
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Results"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(315, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 14)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Code checks"
        '
        'lblMop
        '
        Me.lblMop.BackColor = System.Drawing.SystemColors.Control
        Me.lblMop.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMop.Location = New System.Drawing.Point(492, 20)
        Me.lblMop.Name = "lblMop"
        Me.lblMop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMop.Size = New System.Drawing.Size(46, 14)
        Me.lblMop.TabIndex = 90
        Me.lblMop.Text = "M.op"
        '
        'lblMip
        '
        Me.lblMip.BackColor = System.Drawing.SystemColors.Control
        Me.lblMip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMip.Location = New System.Drawing.Point(444, 20)
        Me.lblMip.Name = "lblMip"
        Me.lblMip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMip.Size = New System.Drawing.Size(46, 14)
        Me.lblMip.TabIndex = 89
        Me.lblMip.Text = "M.ip"
        '
        'lblAxial
        '
        Me.lblAxial.BackColor = System.Drawing.SystemColors.Control
        Me.lblAxial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAxial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAxial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAxial.Location = New System.Drawing.Point(394, 20)
        Me.lblAxial.Name = "lblAxial"
        Me.lblAxial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAxial.Size = New System.Drawing.Size(46, 14)
        Me.lblAxial.TabIndex = 88
        Me.lblAxial.Text = " Axial"
        '
        'lblRes_45
        '
        Me.lblRes_45.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_45.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_45.Location = New System.Drawing.Point(534, 164)
        Me.lblRes_45.Name = "lblRes_45"
        Me.lblRes_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_45.Size = New System.Drawing.Size(40, 14)
        Me.lblRes_45.TabIndex = 83
        Me.lblRes_45.Text = " "
        '
        'lblRes_44
        '
        Me.lblRes_44.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_44.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_44.Location = New System.Drawing.Point(409, 164)
        Me.lblRes_44.Name = "lblRes_44"
        Me.lblRes_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_44.Size = New System.Drawing.Size(123, 14)
        Me.lblRes_44.TabIndex = 82
        Me.lblRes_44.Text = " "
        Me.lblRes_44.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRes_43
        '
        Me.lblRes_43.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_43.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_43.Location = New System.Drawing.Point(157, 166)
        Me.lblRes_43.Name = "lblRes_43"
        Me.lblRes_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_43.Size = New System.Drawing.Size(40, 14)
        Me.lblRes_43.TabIndex = 81
        Me.lblRes_43.Text = " "
        '
        'lblRes_42
        '
        Me.lblRes_42.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_42.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_42.Location = New System.Drawing.Point(7, 166)
        Me.lblRes_42.Name = "lblRes_42"
        Me.lblRes_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_42.Size = New System.Drawing.Size(148, 14)
        Me.lblRes_42.TabIndex = 80
        Me.lblRes_42.Text = " "
        Me.lblRes_42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRes_41
        '
        Me.lblRes_41.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_41.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_41.Location = New System.Drawing.Point(438, 150)
        Me.lblRes_41.Name = "lblRes_41"
        Me.lblRes_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_41.Size = New System.Drawing.Size(104, 14)
        Me.lblRes_41.TabIndex = 79
        Me.lblRes_41.Text = " "
        '
        'lblRes_40
        '
        Me.lblRes_40.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_40.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_40.Location = New System.Drawing.Point(331, 127)
        Me.lblRes_40.Name = "lblRes_40"
        Me.lblRes_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_40.Size = New System.Drawing.Size(254, 14)
        Me.lblRes_40.TabIndex = 78
        Me.lblRes_40.Text = " "
        '
        'lblRes_34
        '
        Me.lblRes_34.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_34.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_34.Location = New System.Drawing.Point(545, 107)
        Me.lblRes_34.Name = "lblRes_34"
        Me.lblRes_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_34.Size = New System.Drawing.Size(40, 14)
        Me.lblRes_34.TabIndex = 77
        Me.lblRes_34.Text = " "
        '
        'lblRes_33
        '
        Me.lblRes_33.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_33.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_33.Location = New System.Drawing.Point(446, 107)
        Me.lblRes_33.Name = "lblRes_33"
        Me.lblRes_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_33.Size = New System.Drawing.Size(97, 14)
        Me.lblRes_33.TabIndex = 76
        Me.lblRes_33.Text = " "
        Me.lblRes_33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRes_32
        '
        Me.lblRes_32.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_32.Location = New System.Drawing.Point(394, 107)
        Me.lblRes_32.Name = "lblRes_32"
        Me.lblRes_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_32.Size = New System.Drawing.Size(46, 14)
        Me.lblRes_32.TabIndex = 75
        Me.lblRes_32.Text = " "
        '
        'lblRes_31
        '
        Me.lblRes_31.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_31.Location = New System.Drawing.Point(357, 107)
        Me.lblRes_31.Name = "lblRes_31"
        Me.lblRes_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_31.Size = New System.Drawing.Size(34, 14)
        Me.lblRes_31.TabIndex = 74
        Me.lblRes_31.Text = " "
        '
        'lblRes_30
        '
        Me.lblRes_30.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_30.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_30.Location = New System.Drawing.Point(356, 90)
        Me.lblRes_30.Name = "lblRes_30"
        Me.lblRes_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_30.Size = New System.Drawing.Size(230, 14)
        Me.lblRes_30.TabIndex = 73
        Me.lblRes_30.Text = " "
        '
        'lblRes_24
        '
        Me.lblRes_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_24.Location = New System.Drawing.Point(545, 65)
        Me.lblRes_24.Name = "lblRes_24"
        Me.lblRes_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_24.Size = New System.Drawing.Size(40, 14)
        Me.lblRes_24.TabIndex = 72
        Me.lblRes_24.Text = " "
        '
        'lblRes_23
        '
        Me.lblRes_23.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_23.Location = New System.Drawing.Point(493, 65)
        Me.lblRes_23.Name = "lblRes_23"
        Me.lblRes_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_23.Size = New System.Drawing.Size(46, 14)
        Me.lblRes_23.TabIndex = 71
        Me.lblRes_23.Text = " "
        '
        'lblRes_22
        '
        Me.lblRes_22.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_22.Location = New System.Drawing.Point(444, 65)
        Me.lblRes_22.Name = "lblRes_22"
        Me.lblRes_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_22.Size = New System.Drawing.Size(46, 14)
        Me.lblRes_22.TabIndex = 70
        Me.lblRes_22.Text = " "
        '
        'lblRes_21
        '
        Me.lblRes_21.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_21.Location = New System.Drawing.Point(394, 65)
        Me.lblRes_21.Name = "lblRes_21"
        Me.lblRes_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_21.Size = New System.Drawing.Size(46, 14)
        Me.lblRes_21.TabIndex = 69
        Me.lblRes_21.Text = " "
        '
        'lblRes_20
        '
        Me.lblRes_20.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_20.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_20.Location = New System.Drawing.Point(316, 66)
        Me.lblRes_20.Name = "lblRes_20"
        Me.lblRes_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_20.Size = New System.Drawing.Size(72, 14)
        Me.lblRes_20.TabIndex = 68
        Me.lblRes_20.Text = " "
        '
        'lblRes_14
        '
        Me.lblRes_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_14.Location = New System.Drawing.Point(545, 41)
        Me.lblRes_14.Name = "lblRes_14"
        Me.lblRes_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_14.Size = New System.Drawing.Size(40, 14)
        Me.lblRes_14.TabIndex = 67
        Me.lblRes_14.Text = " "
        '
        'lblRes_13
        '
        Me.lblRes_13.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_13.Location = New System.Drawing.Point(493, 41)
        Me.lblRes_13.Name = "lblRes_13"
        Me.lblRes_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_13.Size = New System.Drawing.Size(46, 14)
        Me.lblRes_13.TabIndex = 66
        Me.lblRes_13.Text = " "
        '
        'lblRes_12
        '
        Me.lblRes_12.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_12.Location = New System.Drawing.Point(445, 41)
        Me.lblRes_12.Name = "lblRes_12"
        Me.lblRes_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_12.Size = New System.Drawing.Size(46, 14)
        Me.lblRes_12.TabIndex = 65
        Me.lblRes_12.Text = " "
        '
        'lblRes_11
        '
        Me.lblRes_11.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_11.Location = New System.Drawing.Point(395, 41)
        Me.lblRes_11.Name = "lblRes_11"
        Me.lblRes_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_11.Size = New System.Drawing.Size(46, 14)
        Me.lblRes_11.TabIndex = 64
        Me.lblRes_11.Text = " "
        '
        'lblRes_10
        '
        Me.lblRes_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_10.Location = New System.Drawing.Point(316, 41)
        Me.lblRes_10.Name = "lblRes_10"
        Me.lblRes_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_10.Size = New System.Drawing.Size(73, 14)
        Me.lblRes_10.TabIndex = 63
        Me.lblRes_10.Text = " "
        '
        'lblOut_10
        '
        Me.lblOut_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_10.Location = New System.Drawing.Point(108, 152)
        Me.lblOut_10.Name = "lblOut_10"
        Me.lblOut_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_10.Size = New System.Drawing.Size(52, 14)
        Me.lblOut_10.TabIndex = 62
        Me.lblOut_10.Text = " "
        '
        'lblOut_0
        '
        Me.lblOut_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_0.Location = New System.Drawing.Point(9, 24)
        Me.lblOut_0.Name = "lblOut_0"
        Me.lblOut_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_0.Size = New System.Drawing.Size(160, 14)
        Me.lblOut_0.TabIndex = 61
        Me.lblOut_0.Text = " "
        '
        'lblOut_1
        '
        Me.lblOut_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_1.Location = New System.Drawing.Point(9, 42)
        Me.lblOut_1.Name = "lblOut_1"
        Me.lblOut_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_1.Size = New System.Drawing.Size(160, 14)
        Me.lblOut_1.TabIndex = 60
        Me.lblOut_1.Text = " "
        '
        'lblOut_2
        '
        Me.lblOut_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_2.Location = New System.Drawing.Point(9, 60)
        Me.lblOut_2.Name = "lblOut_2"
        Me.lblOut_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_2.Size = New System.Drawing.Size(160, 14)
        Me.lblOut_2.TabIndex = 59
        Me.lblOut_2.Text = " "
        '
        'lblOut_3
        '
        Me.lblOut_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_3.Location = New System.Drawing.Point(10, 78)
        Me.lblOut_3.Name = "lblOut_3"
        Me.lblOut_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_3.Size = New System.Drawing.Size(70, 14)
        Me.lblOut_3.TabIndex = 58
        Me.lblOut_3.Text = " "
        '
        'lblOut_4
        '
        Me.lblOut_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_4.Location = New System.Drawing.Point(103, 78)
        Me.lblOut_4.Name = "lblOut_4"
        Me.lblOut_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_4.Size = New System.Drawing.Size(66, 14)
        Me.lblOut_4.TabIndex = 57
        Me.lblOut_4.Text = " "
        '
        'lblOut_5
        '
        Me.lblOut_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_5.Location = New System.Drawing.Point(10, 98)
        Me.lblOut_5.Name = "lblOut_5"
        Me.lblOut_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_5.Size = New System.Drawing.Size(201, 14)
        Me.lblOut_5.TabIndex = 56
        Me.lblOut_5.Text = " "
        '
        'lblOut_6
        '
        Me.lblOut_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_6.Location = New System.Drawing.Point(10, 116)
        Me.lblOut_6.Name = "lblOut_6"
        Me.lblOut_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_6.Size = New System.Drawing.Size(201, 14)
        Me.lblOut_6.TabIndex = 55
        Me.lblOut_6.Text = " "
        '
        'lblOut_7
        '
        Me.lblOut_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_7.Location = New System.Drawing.Point(10, 134)
        Me.lblOut_7.Name = "lblOut_7"
        Me.lblOut_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_7.Size = New System.Drawing.Size(201, 14)
        Me.lblOut_7.TabIndex = 54
        Me.lblOut_7.Text = " "
        '
        'lblOut_8
        '
        Me.lblOut_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_8.Location = New System.Drawing.Point(10, 152)
        Me.lblOut_8.Name = "lblOut_8"
        Me.lblOut_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_8.Size = New System.Drawing.Size(38, 14)
        Me.lblOut_8.TabIndex = 53
        Me.lblOut_8.Text = " "
        '
        'lblOut_9
        '
        Me.lblOut_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_9.Location = New System.Drawing.Point(60, 152)
        Me.lblOut_9.Name = "lblOut_9"
        Me.lblOut_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_9.Size = New System.Drawing.Size(42, 14)
        Me.lblOut_9.TabIndex = 52
        Me.lblOut_9.Text = " "
        '
        'lblPassFail_0
        '
        Me.lblPassFail_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_0.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_0.Location = New System.Drawing.Point(592, 40)
        Me.lblPassFail_0.Name = "lblPassFail_0"
        Me.lblPassFail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_0.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_0.TabIndex = 51
        Me.lblPassFail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_0.Visible = False
        '
        'lblPassFail_1
        '
        Me.lblPassFail_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_1.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_1.Location = New System.Drawing.Point(592, 64)
        Me.lblPassFail_1.Name = "lblPassFail_1"
        Me.lblPassFail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_1.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_1.TabIndex = 50
        Me.lblPassFail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_1.Visible = False
        '
        'lblPassFail_2
        '
        Me.lblPassFail_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_2.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_2.Location = New System.Drawing.Point(592, 106)
        Me.lblPassFail_2.Name = "lblPassFail_2"
        Me.lblPassFail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_2.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_2.TabIndex = 49
        Me.lblPassFail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_2.Visible = False
        '
        'lblPassFail_3
        '
        Me.lblPassFail_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_3.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_3.Location = New System.Drawing.Point(204, 164)
        Me.lblPassFail_3.Name = "lblPassFail_3"
        Me.lblPassFail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_3.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_3.TabIndex = 48
        Me.lblPassFail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_3.Visible = False
        '
        'lblPassFail_4
        '
        Me.lblPassFail_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_4.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_4.Location = New System.Drawing.Point(592, 162)
        Me.lblPassFail_4.Name = "lblPassFail_4"
        Me.lblPassFail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_4.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_4.TabIndex = 47
        Me.lblPassFail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_4.Visible = False
        '
        'cmdViewCalcDetails
        '
        Me.cmdViewCalcDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewCalcDetails.Location = New System.Drawing.Point(682, 625)
        Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
        Me.cmdViewCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewCalcDetails.Size = New System.Drawing.Size(280, 34)
        Me.cmdViewCalcDetails.TabIndex = 103
        Me.cmdViewCalcDetails.Text = "View calculation details "
        Me.cmdViewCalcDetails.UseVisualStyleBackColor = True
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optSectionRHS)
        Me.Frame3.Controls.Add(Me.optSectionCHS)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(323, 84)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(226, 56)
        Me.Frame3.TabIndex = 101
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Sections shape"
        '
        'optSectionRHS
        '
        Me.optSectionRHS.Appearance = System.Windows.Forms.Appearance.Button
        Me.optSectionRHS.BackColor = System.Drawing.SystemColors.Control
        Me.optSectionRHS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSectionRHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSectionRHS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSectionRHS.Image = CType(resources.GetObject("optSectionRHS.Image"), System.Drawing.Image)
        Me.optSectionRHS.Location = New System.Drawing.Point(8, 19)
        Me.optSectionRHS.Name = "optSectionRHS"
        Me.optSectionRHS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSectionRHS.Size = New System.Drawing.Size(72, 27)
        Me.optSectionRHS.TabIndex = 85
        Me.optSectionRHS.TabStop = True
        Me.optSectionRHS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.optSectionRHS.UseVisualStyleBackColor = False
        '
        'optSectionCHS
        '
        Me.optSectionCHS.Appearance = System.Windows.Forms.Appearance.Button
        Me.optSectionCHS.BackColor = System.Drawing.SystemColors.Control
        Me.optSectionCHS.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSectionCHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSectionCHS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSectionCHS.Image = CType(resources.GetObject("optSectionCHS.Image"), System.Drawing.Image)
        Me.optSectionCHS.Location = New System.Drawing.Point(132, 19)
        Me.optSectionCHS.Name = "optSectionCHS"
        Me.optSectionCHS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSectionCHS.Size = New System.Drawing.Size(72, 27)
        Me.optSectionCHS.TabIndex = 44
        Me.optSectionCHS.TabStop = True
        Me.optSectionCHS.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.optSectionCHS.UseVisualStyleBackColor = False
        '
        'picPlot
        '
        Me.picPlot.BackColor = System.Drawing.Color.White
        Me.picPlot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPlot.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPlot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPlot.Location = New System.Drawing.Point(682, 29)
        Me.picPlot.Name = "picPlot"
        Me.picPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPlot.Size = New System.Drawing.Size(276, 276)
        Me.picPlot.TabIndex = 99
        Me.picPlot.TabStop = False
        '
        'imgJoint_3
        '
        Me.imgJoint_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_3.Image = CType(resources.GetObject("imgJoint_3.Image"), System.Drawing.Image)
        Me.imgJoint_3.Location = New System.Drawing.Point(12, 33)
        Me.imgJoint_3.Name = "imgJoint_3"
        Me.imgJoint_3.Size = New System.Drawing.Size(304, 249)
        Me.imgJoint_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_3.TabIndex = 107
        Me.imgJoint_3.TabStop = False
        Me.imgJoint_3.Visible = False
        '
        'imgJoint_2
        '
        Me.imgJoint_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_2.Image = CType(resources.GetObject("imgJoint_2.Image"), System.Drawing.Image)
        Me.imgJoint_2.Location = New System.Drawing.Point(12, 33)
        Me.imgJoint_2.Name = "imgJoint_2"
        Me.imgJoint_2.Size = New System.Drawing.Size(304, 249)
        Me.imgJoint_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_2.TabIndex = 108
        Me.imgJoint_2.TabStop = False
        Me.imgJoint_2.Visible = False
        '
        'imgJoint_1
        '
        Me.imgJoint_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_1.Image = CType(resources.GetObject("imgJoint_1.Image"), System.Drawing.Image)
        Me.imgJoint_1.Location = New System.Drawing.Point(12, 33)
        Me.imgJoint_1.Name = "imgJoint_1"
        Me.imgJoint_1.Size = New System.Drawing.Size(304, 249)
        Me.imgJoint_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_1.TabIndex = 109
        Me.imgJoint_1.TabStop = False
        Me.imgJoint_1.Visible = False
        '
        'imgJoint_0
        '
        Me.imgJoint_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_0.ErrorImage = CType(resources.GetObject("imgJoint_0.ErrorImage"), System.Drawing.Image)
        Me.imgJoint_0.Image = CType(resources.GetObject("imgJoint_0.Image"), System.Drawing.Image)
        Me.imgJoint_0.Location = New System.Drawing.Point(12, 33)
        Me.imgJoint_0.Name = "imgJoint_0"
        Me.imgJoint_0.Size = New System.Drawing.Size(304, 249)
        Me.imgJoint_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_0.TabIndex = 110
        Me.imgJoint_0.TabStop = False
        Me.imgJoint_0.Visible = False
        '
        'lblGen_16
        '
        Me.lblGen_16.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGen_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGen_16.Location = New System.Drawing.Point(652, -63)
        Me.lblGen_16.Name = "lblGen_16"
        Me.lblGen_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_16.Size = New System.Drawing.Size(206, 17)
        Me.lblGen_16.TabIndex = 100
        Me.lblGen_16.Text = "Joint geometry"
        Me.lblGen_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(970, 24)
        Me.MainMenu1.TabIndex = 112
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripMenuItem1, Me.mnuFileExit, Me.ToolStripMenuItem2, Me.mnuRecentfiles})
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
        'mnuRecentfiles
        '
        Me.mnuRecentfiles.Name = "mnuRecentfiles"
        Me.mnuRecentfiles.Size = New System.Drawing.Size(143, 22)
        Me.mnuRecentfiles.Text = "Recent files..."
        '
        'mnuPrintM
        '
        Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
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
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpChapterK, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'mnuHelpChapterK
        '
        Me.mnuHelpChapterK.Name = "mnuHelpChapterK"
        Me.mnuHelpChapterK.Size = New System.Drawing.Size(152, 22)
        Me.mnuHelpChapterK.Text = "Chapter K"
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
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optUnits_UK)
        Me.GroupBox1.Controls.Add(Me.optUnits_US)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(323, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(226, 46)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Units"
        '
        'optUnits_UK
        '
        Me.optUnits_UK.AutoSize = True
        Me.optUnits_UK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits_UK.Location = New System.Drawing.Point(104, 19)
        Me.optUnits_UK.Name = "optUnits_UK"
        Me.optUnits_UK.Size = New System.Drawing.Size(116, 17)
        Me.optUnits_UK.TabIndex = 1
        Me.optUnits_UK.TabStop = True
        Me.optUnits_UK.Text = "SI (mm, MPa, kNm)"
        Me.optUnits_UK.UseVisualStyleBackColor = True
        '
        'optUnits_US
        '
        Me.optUnits_US.AutoSize = True
        Me.optUnits_US.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits_US.Location = New System.Drawing.Point(8, 19)
        Me.optUnits_US.Name = "optUnits_US"
        Me.optUnits_US.Size = New System.Drawing.Size(89, 17)
        Me.optUnits_US.TabIndex = 0
        Me.optUnits_US.TabStop = True
        Me.optUnits_US.Text = "US (kip, inch)"
        Me.optUnits_US.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optDesignMethodASD)
        Me.GroupBox2.Controls.Add(Me.optDesignMethodLRFD)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(321, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(228, 47)
        Me.GroupBox2.TabIndex = 114
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Design method"
        '
        'optDesignMethodASD
        '
        Me.optDesignMethodASD.AutoSize = True
        Me.optDesignMethodASD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDesignMethodASD.Location = New System.Drawing.Point(134, 20)
        Me.optDesignMethodASD.Name = "optDesignMethodASD"
        Me.optDesignMethodASD.Size = New System.Drawing.Size(47, 17)
        Me.optDesignMethodASD.TabIndex = 1
        Me.optDesignMethodASD.TabStop = True
        Me.optDesignMethodASD.Text = "ASD"
        Me.optDesignMethodASD.UseVisualStyleBackColor = True
        '
        'optDesignMethodLRFD
        '
        Me.optDesignMethodLRFD.AutoSize = True
        Me.optDesignMethodLRFD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDesignMethodLRFD.Location = New System.Drawing.Point(10, 20)
        Me.optDesignMethodLRFD.Name = "optDesignMethodLRFD"
        Me.optDesignMethodLRFD.Size = New System.Drawing.Size(53, 17)
        Me.optDesignMethodLRFD.TabIndex = 0
        Me.optDesignMethodLRFD.TabStop = True
        Me.optDesignMethodLRFD.Text = "LRFD"
        Me.optDesignMethodLRFD.UseVisualStyleBackColor = True
        '
        'picCHS_Y
        '
        Me.picCHS_Y.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCHS_Y.Image = CType(resources.GetObject("picCHS_Y.Image"), System.Drawing.Image)
        Me.picCHS_Y.Location = New System.Drawing.Point(12, 33)
        Me.picCHS_Y.Name = "picCHS_Y"
        Me.picCHS_Y.Size = New System.Drawing.Size(304, 249)
        Me.picCHS_Y.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCHS_Y.TabIndex = 115
        Me.picCHS_Y.TabStop = False
        Me.picCHS_Y.Visible = False
        '
        'picCHS_X
        '
        Me.picCHS_X.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCHS_X.Image = CType(resources.GetObject("picCHS_X.Image"), System.Drawing.Image)
        Me.picCHS_X.Location = New System.Drawing.Point(12, 33)
        Me.picCHS_X.Name = "picCHS_X"
        Me.picCHS_X.Size = New System.Drawing.Size(304, 249)
        Me.picCHS_X.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCHS_X.TabIndex = 116
        Me.picCHS_X.TabStop = False
        Me.picCHS_X.Visible = False
        '
        'picCHS_Kgap
        '
        Me.picCHS_Kgap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCHS_Kgap.Image = CType(resources.GetObject("picCHS_Kgap.Image"), System.Drawing.Image)
        Me.picCHS_Kgap.Location = New System.Drawing.Point(12, 33)
        Me.picCHS_Kgap.Name = "picCHS_Kgap"
        Me.picCHS_Kgap.Size = New System.Drawing.Size(304, 249)
        Me.picCHS_Kgap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCHS_Kgap.TabIndex = 117
        Me.picCHS_Kgap.TabStop = False
        Me.picCHS_Kgap.Visible = False
        '
        'picCHS_Kolap
        '
        Me.picCHS_Kolap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCHS_Kolap.Image = CType(resources.GetObject("picCHS_Kolap.Image"), System.Drawing.Image)
        Me.picCHS_Kolap.Location = New System.Drawing.Point(12, 34)
        Me.picCHS_Kolap.Name = "picCHS_Kolap"
        Me.picCHS_Kolap.Size = New System.Drawing.Size(304, 249)
        Me.picCHS_Kolap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picCHS_Kolap.TabIndex = 118
        Me.picCHS_Kolap.TabStop = False
        Me.picCHS_Kolap.Visible = False
        '
        'optJoint_0
        '
        Me.optJoint_0.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_0.Checked = True
        Me.optJoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_0.Location = New System.Drawing.Point(11, 19)
        Me.optJoint_0.Name = "optJoint_0"
        Me.optJoint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_0.Size = New System.Drawing.Size(96, 19)
        Me.optJoint_0.TabIndex = 38
        Me.optJoint_0.TabStop = True
        Me.optJoint_0.Text = "T, Y"
        Me.optJoint_0.UseVisualStyleBackColor = False
        '
        'optJoint_1
        '
        Me.optJoint_1.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_1.Location = New System.Drawing.Point(135, 19)
        Me.optJoint_1.Name = "optJoint_1"
        Me.optJoint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_1.Size = New System.Drawing.Size(59, 19)
        Me.optJoint_1.TabIndex = 39
        Me.optJoint_1.TabStop = True
        Me.optJoint_1.Text = "X"
        Me.optJoint_1.UseVisualStyleBackColor = False
        '
        'optJoint_2
        '
        Me.optJoint_2.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_2.Location = New System.Drawing.Point(11, 44)
        Me.optJoint_2.Name = "optJoint_2"
        Me.optJoint_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_2.Size = New System.Drawing.Size(108, 19)
        Me.optJoint_2.TabIndex = 40
        Me.optJoint_2.TabStop = True
        Me.optJoint_2.Text = "K  gap"
        Me.optJoint_2.UseVisualStyleBackColor = False
        '
        'optJoint_3
        '
        Me.optJoint_3.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_3.Location = New System.Drawing.Point(135, 44)
        Me.optJoint_3.Name = "optJoint_3"
        Me.optJoint_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_3.Size = New System.Drawing.Size(91, 19)
        Me.optJoint_3.TabIndex = 41
        Me.optJoint_3.TabStop = True
        Me.optJoint_3.Text = "K  overlapped"
        Me.optJoint_3.UseVisualStyleBackColor = False
        '
        'optJoint_4
        '
        Me.optJoint_4.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_4.Location = New System.Drawing.Point(624, 176)
        Me.optJoint_4.Name = "optJoint_4"
        Me.optJoint_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_4.Size = New System.Drawing.Size(39, 15)
        Me.optJoint_4.TabIndex = 42
        Me.optJoint_4.TabStop = True
        Me.optJoint_4.Text = mtype_KT
        Me.optJoint_4.UseVisualStyleBackColor = False
        Me.optJoint_4.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblUse_360_10)
        Me.Frame1.Controls.Add(Me.optJoint_3)
        Me.Frame1.Controls.Add(Me.optJoint_2)
        Me.Frame1.Controls.Add(Me.optJoint_1)
        Me.Frame1.Controls.Add(Me.optJoint_0)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(320, 209)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(229, 74)
        Me.Frame1.TabIndex = 98
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Joint type"
        '
        'lblUse_360_10
        '
        Me.lblUse_360_10.AutoSize = True
        Me.lblUse_360_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUse_360_10.Location = New System.Drawing.Point(60, 22)
        Me.lblUse_360_10.Name = "lblUse_360_10"
        Me.lblUse_360_10.Size = New System.Drawing.Size(140, 13)
        Me.lblUse_360_10.TabIndex = 42
        Me.lblUse_360_10.Text = "Use 360-10 for T, Y, X joints"
        Me.lblUse_360_10.Visible = False
        '
        'frmAISC360_16_joints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(970, 674)
        Me.Controls.Add(Me.optJoint_4)
        Me.Controls.Add(Me.picCHS_Kolap)
        Me.Controls.Add(Me.picCHS_Kgap)
        Me.Controls.Add(Me.picCHS_X)
        Me.Controls.Add(Me.picCHS_Y)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.fraInput)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.cmdViewCalcDetails)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.picPlot)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.imgJoint_3)
        Me.Controls.Add(Me.imgJoint_2)
        Me.Controls.Add(Me.imgJoint_1)
        Me.Controls.Add(Me.imgJoint_0)
        Me.Controls.Add(Me.lblGen_16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAISC360_16_joints"
        Me.Text = "AISC 360-16 Section K"
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.fraInput.ResumeLayout(False)
        Me.fraInput.PerformLayout()
        Me.fraSectionSelection.ResumeLayout(False)
        Me.pnlStandardSections.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJoint_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJoint_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJoint_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJoint_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picCHS_Y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCHS_X, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCHS_Kgap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCHS_Kolap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
