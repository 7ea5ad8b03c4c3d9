Imports System.ComponentModel
Partial Class BSEN_19931_8_joints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BSEN_19931_8_joints))
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.txtMessages = New System.Windows.Forms.TextBox()
        Me.lblerror = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.chkOverlapWeld = New System.Windows.Forms.CheckBox()
        Me.txtIn_37 = New System.Windows.Forms.TextBox()
        Me.txtIn_38 = New System.Windows.Forms.TextBox()
        Me.txtIn_27 = New System.Windows.Forms.TextBox()
        Me.txtIn_28 = New System.Windows.Forms.TextBox()
        Me.txtIn_01 = New System.Windows.Forms.TextBox()
        Me.txtIn_02 = New System.Windows.Forms.TextBox()
        Me.txtIn_03 = New System.Windows.Forms.TextBox()
        Me.txtIn_14 = New System.Windows.Forms.TextBox()
        Me.txtIn_15 = New System.Windows.Forms.TextBox()
        Me.txtIn_21 = New System.Windows.Forms.TextBox()
        Me.txtIn_25 = New System.Windows.Forms.TextBox()
        Me.txtIn_31 = New System.Windows.Forms.TextBox()
        Me.txtIn_11 = New System.Windows.Forms.TextBox()
        Me.txtIn_12 = New System.Windows.Forms.TextBox()
        Me.txtIn_13 = New System.Windows.Forms.TextBox()
        Me.txtIn_22 = New System.Windows.Forms.TextBox()
        Me.txtIn_23 = New System.Windows.Forms.TextBox()
        Me.txtIn_24 = New System.Windows.Forms.TextBox()
        Me.txtIn_04 = New System.Windows.Forms.TextBox()
        Me.txtIn_32 = New System.Windows.Forms.TextBox()
        Me.txtIn_33 = New System.Windows.Forms.TextBox()
        Me.txtIn_34 = New System.Windows.Forms.TextBox()
        Me.txtIn_35 = New System.Windows.Forms.TextBox()
        Me.txtIn_06 = New System.Windows.Forms.TextBox()
        Me.txtIn_07 = New System.Windows.Forms.TextBox()
        Me.txtIn_16 = New System.Windows.Forms.TextBox()
        Me.txtIn_17 = New System.Windows.Forms.TextBox()
        Me.txtIn_18 = New System.Windows.Forms.TextBox()
        Me.txtIn_26 = New System.Windows.Forms.TextBox()
        Me.txtIn_36 = New System.Windows.Forms.TextBox()
        Me.txtIn_gap = New System.Windows.Forms.TextBox()
        Me.txtIn_olap = New System.Windows.Forms.TextBox()
        Me.lblGen_0 = New System.Windows.Forms.Label()
        Me.lblGen_1 = New System.Windows.Forms.Label()
        Me.lblGen_2 = New System.Windows.Forms.Label()
        Me.lblGen_3 = New System.Windows.Forms.Label()
        Me.lblBrace3 = New System.Windows.Forms.Label()
        Me.lblGen_6 = New System.Windows.Forms.Label()
        Me.lblGen_7 = New System.Windows.Forms.Label()
        Me.lblGen_8 = New System.Windows.Forms.Label()
        Me.lblBrace1 = New System.Windows.Forms.Label()
        Me.lblBrace2 = New System.Windows.Forms.Label()
        Me.lblGen_4 = New System.Windows.Forms.Label()
        Me.lblGen_5 = New System.Windows.Forms.Label()
        Me.lbl_gap = New System.Windows.Forms.Label()
        Me.lbl_olap = New System.Windows.Forms.Label()
        Me.cmdViewCalcDetails = New System.Windows.Forms.Button()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtReinforcement_0 = New System.Windows.Forms.TextBox()
        Me.txtReinforcement_2 = New System.Windows.Forms.TextBox()
        Me.lblReinforcement_0 = New System.Windows.Forms.Label()
        Me.lblReinforcement_1 = New System.Windows.Forms.Label()
        Me.lblReinforcement_2 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optBraceType_0 = New System.Windows.Forms.RadioButton()
        Me.optBraceType_1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.picPlot = New System.Windows.Forms.PictureBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optJoint_4 = New System.Windows.Forms.RadioButton()
        Me.optJoint_3 = New System.Windows.Forms.RadioButton()
        Me.optJoint_2 = New System.Windows.Forms.RadioButton()
        Me.optJoint_1 = New System.Windows.Forms.RadioButton()
        Me.optJoint_0 = New System.Windows.Forms.RadioButton()
        Me.imgJoint_3 = New System.Windows.Forms.PictureBox()
        Me.imgJoint_2 = New System.Windows.Forms.PictureBox()
        Me.imgJoint_1 = New System.Windows.Forms.PictureBox()
        Me.imgJoint_0 = New System.Windows.Forms.PictureBox()
        Me.lblGen_16 = New System.Windows.Forms.Label()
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
        Me._mnuHelp_3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.imgJoint_4 = New System.Windows.Forms.PictureBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.lblPassFail_4 = New System.Windows.Forms.Label()
        Me.lblPassFail_3 = New System.Windows.Forms.Label()
        Me.lblPassFail_2 = New System.Windows.Forms.Label()
        Me.lblPassFail_1 = New System.Windows.Forms.Label()
        Me.lblPassFail_0 = New System.Windows.Forms.Label()
        Me.lblOut_9 = New System.Windows.Forms.Label()
        Me.lblOut_8 = New System.Windows.Forms.Label()
        Me.lblOut_7 = New System.Windows.Forms.Label()
        Me.lblOut_6 = New System.Windows.Forms.Label()
        Me.lblOut_5 = New System.Windows.Forms.Label()
        Me.lblOut_4 = New System.Windows.Forms.Label()
        Me.lblOut_3 = New System.Windows.Forms.Label()
        Me.lblOut_2 = New System.Windows.Forms.Label()
        Me.lblOut_1 = New System.Windows.Forms.Label()
        Me.lblOut_0 = New System.Windows.Forms.Label()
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
        Me.cmdHelpChordStress = New System.Windows.Forms.Button()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.imgJoint_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJoint_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJoint_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJoint_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        CType(Me.imgJoint_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.txtMessages)
        Me.Frame7.Controls.Add(Me.lblerror)
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(568, 264)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(279, 350)
        Me.Frame7.TabIndex = 91
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Messages"
        '
        'txtMessages
        '
        Me.txtMessages.Location = New System.Drawing.Point(8, 19)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessages.Size = New System.Drawing.Size(265, 295)
        Me.txtMessages.TabIndex = 83
        '
        'lblerror
        '
        Me.lblerror.BackColor = System.Drawing.Color.Red
        Me.lblerror.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblerror.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblerror.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblerror.ForeColor = System.Drawing.Color.White
        Me.lblerror.Location = New System.Drawing.Point(18, 320)
        Me.lblerror.Name = "lblerror"
        Me.lblerror.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblerror.Size = New System.Drawing.Size(238, 19)
        Me.lblerror.TabIndex = 82
        Me.lblerror.Text = " "
        Me.lblerror.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblerror.Visible = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cmdHelpChordStress)
        Me.Frame6.Controls.Add(Me.chkOverlapWeld)
        Me.Frame6.Controls.Add(Me.txtIn_37)
        Me.Frame6.Controls.Add(Me.txtIn_38)
        Me.Frame6.Controls.Add(Me.txtIn_27)
        Me.Frame6.Controls.Add(Me.txtIn_28)
        Me.Frame6.Controls.Add(Me.txtIn_01)
        Me.Frame6.Controls.Add(Me.txtIn_02)
        Me.Frame6.Controls.Add(Me.txtIn_03)
        Me.Frame6.Controls.Add(Me.txtIn_14)
        Me.Frame6.Controls.Add(Me.txtIn_15)
        Me.Frame6.Controls.Add(Me.txtIn_21)
        Me.Frame6.Controls.Add(Me.txtIn_25)
        Me.Frame6.Controls.Add(Me.txtIn_31)
        Me.Frame6.Controls.Add(Me.txtIn_11)
        Me.Frame6.Controls.Add(Me.txtIn_12)
        Me.Frame6.Controls.Add(Me.txtIn_13)
        Me.Frame6.Controls.Add(Me.txtIn_22)
        Me.Frame6.Controls.Add(Me.txtIn_23)
        Me.Frame6.Controls.Add(Me.txtIn_24)
        Me.Frame6.Controls.Add(Me.txtIn_04)
        Me.Frame6.Controls.Add(Me.txtIn_32)
        Me.Frame6.Controls.Add(Me.txtIn_33)
        Me.Frame6.Controls.Add(Me.txtIn_34)
        Me.Frame6.Controls.Add(Me.txtIn_35)
        Me.Frame6.Controls.Add(Me.txtIn_06)
        Me.Frame6.Controls.Add(Me.txtIn_07)
        Me.Frame6.Controls.Add(Me.txtIn_16)
        Me.Frame6.Controls.Add(Me.txtIn_17)
        Me.Frame6.Controls.Add(Me.txtIn_18)
        Me.Frame6.Controls.Add(Me.txtIn_26)
        Me.Frame6.Controls.Add(Me.txtIn_36)
        Me.Frame6.Controls.Add(Me.txtIn_gap)
        Me.Frame6.Controls.Add(Me.txtIn_olap)
        Me.Frame6.Controls.Add(Me.lblGen_0)
        Me.Frame6.Controls.Add(Me.lblGen_1)
        Me.Frame6.Controls.Add(Me.lblGen_2)
        Me.Frame6.Controls.Add(Me.lblGen_3)
        Me.Frame6.Controls.Add(Me.lblBrace3)
        Me.Frame6.Controls.Add(Me.lblGen_6)
        Me.Frame6.Controls.Add(Me.lblGen_7)
        Me.Frame6.Controls.Add(Me.lblGen_8)
        Me.Frame6.Controls.Add(Me.lblBrace1)
        Me.Frame6.Controls.Add(Me.lblBrace2)
        Me.Frame6.Controls.Add(Me.lblGen_4)
        Me.Frame6.Controls.Add(Me.lblGen_5)
        Me.Frame6.Controls.Add(Me.lbl_gap)
        Me.Frame6.Controls.Add(Me.lbl_olap)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(12, 264)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(532, 178)
        Me.Frame6.TabIndex = 90
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Member data and design loads (kN, kNm) "
        '
        'chkOverlapWeld
        '
        Me.chkOverlapWeld.AutoSize = True
        Me.chkOverlapWeld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverlapWeld.Location = New System.Drawing.Point(248, 148)
        Me.chkOverlapWeld.Name = "chkOverlapWeld"
        Me.chkOverlapWeld.Size = New System.Drawing.Size(224, 17)
        Me.chkOverlapWeld.TabIndex = 77
        Me.chkOverlapWeld.Text = "Overlapped brace hidden seam  is welded"
        Me.chkOverlapWeld.UseVisualStyleBackColor = True
        Me.chkOverlapWeld.Visible = False
        '
        'txtIn_37
        '
        Me.txtIn_37.AcceptsReturn = True
        Me.txtIn_37.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_37.Location = New System.Drawing.Point(394, 122)
        Me.txtIn_37.MaxLength = 0
        Me.txtIn_37.Name = "txtIn_37"
        Me.txtIn_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_37.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_37.TabIndex = 28
        Me.txtIn_37.Text = " "
        '
        'txtIn_38
        '
        Me.txtIn_38.AcceptsReturn = True
        Me.txtIn_38.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_38.Location = New System.Drawing.Point(459, 122)
        Me.txtIn_38.MaxLength = 0
        Me.txtIn_38.Name = "txtIn_38"
        Me.txtIn_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_38.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_38.TabIndex = 29
        Me.txtIn_38.Text = " "
        '
        'txtIn_27
        '
        Me.txtIn_27.AcceptsReturn = True
        Me.txtIn_27.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_27.Location = New System.Drawing.Point(394, 101)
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
        Me.txtIn_28.Location = New System.Drawing.Point(459, 101)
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
        Me.txtIn_01.Location = New System.Drawing.Point(63, 59)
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
        Me.txtIn_02.Location = New System.Drawing.Point(117, 59)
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
        Me.txtIn_03.Location = New System.Drawing.Point(170, 59)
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
        Me.txtIn_14.Location = New System.Drawing.Point(223, 80)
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
        Me.txtIn_15.Location = New System.Drawing.Point(276, 80)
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
        Me.txtIn_21.Location = New System.Drawing.Point(63, 101)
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
        Me.txtIn_25.Location = New System.Drawing.Point(276, 101)
        Me.txtIn_25.MaxLength = 0
        Me.txtIn_25.Name = "txtIn_25"
        Me.txtIn_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_25.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_25.TabIndex = 18
        Me.txtIn_25.Text = " "
        '
        'txtIn_31
        '
        Me.txtIn_31.AcceptsReturn = True
        Me.txtIn_31.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_31.Location = New System.Drawing.Point(63, 122)
        Me.txtIn_31.MaxLength = 0
        Me.txtIn_31.Name = "txtIn_31"
        Me.txtIn_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_31.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_31.TabIndex = 22
        Me.txtIn_31.Text = " "
        '
        'txtIn_11
        '
        Me.txtIn_11.AcceptsReturn = True
        Me.txtIn_11.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_11.Location = New System.Drawing.Point(63, 80)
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
        Me.txtIn_12.Location = New System.Drawing.Point(117, 80)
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
        Me.txtIn_13.Location = New System.Drawing.Point(170, 80)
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
        Me.txtIn_22.Location = New System.Drawing.Point(117, 101)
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
        Me.txtIn_23.Location = New System.Drawing.Point(170, 101)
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
        Me.txtIn_24.Location = New System.Drawing.Point(223, 101)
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
        Me.txtIn_04.Location = New System.Drawing.Point(223, 59)
        Me.txtIn_04.MaxLength = 0
        Me.txtIn_04.Name = "txtIn_04"
        Me.txtIn_04.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_04.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_04.TabIndex = 3
        Me.txtIn_04.Text = " "
        '
        'txtIn_32
        '
        Me.txtIn_32.AcceptsReturn = True
        Me.txtIn_32.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_32.Location = New System.Drawing.Point(117, 122)
        Me.txtIn_32.MaxLength = 0
        Me.txtIn_32.Name = "txtIn_32"
        Me.txtIn_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_32.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_32.TabIndex = 23
        Me.txtIn_32.Text = " "
        '
        'txtIn_33
        '
        Me.txtIn_33.AcceptsReturn = True
        Me.txtIn_33.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_33.Location = New System.Drawing.Point(170, 122)
        Me.txtIn_33.MaxLength = 0
        Me.txtIn_33.Name = "txtIn_33"
        Me.txtIn_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_33.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_33.TabIndex = 24
        Me.txtIn_33.Text = " "
        '
        'txtIn_34
        '
        Me.txtIn_34.AcceptsReturn = True
        Me.txtIn_34.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_34.Location = New System.Drawing.Point(223, 122)
        Me.txtIn_34.MaxLength = 0
        Me.txtIn_34.Name = "txtIn_34"
        Me.txtIn_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_34.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_34.TabIndex = 25
        Me.txtIn_34.Text = " "
        '
        'txtIn_35
        '
        Me.txtIn_35.AcceptsReturn = True
        Me.txtIn_35.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_35.Location = New System.Drawing.Point(276, 122)
        Me.txtIn_35.MaxLength = 0
        Me.txtIn_35.Name = "txtIn_35"
        Me.txtIn_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_35.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_35.TabIndex = 26
        Me.txtIn_35.Text = " "
        '
        'txtIn_06
        '
        Me.txtIn_06.AcceptsReturn = True
        Me.txtIn_06.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_06.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_06.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_06.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_06.Location = New System.Drawing.Point(329, 59)
        Me.txtIn_06.MaxLength = 0
        Me.txtIn_06.Name = "txtIn_06"
        Me.txtIn_06.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_06.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_06.TabIndex = 4
        Me.txtIn_06.Text = " "
        '
        'txtIn_07
        '
        Me.txtIn_07.AcceptsReturn = True
        Me.txtIn_07.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_07.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_07.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_07.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_07.Location = New System.Drawing.Point(394, 59)
        Me.txtIn_07.MaxLength = 0
        Me.txtIn_07.Name = "txtIn_07"
        Me.txtIn_07.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_07.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_07.TabIndex = 5
        Me.txtIn_07.Text = " "
        '
        'txtIn_16
        '
        Me.txtIn_16.AcceptsReturn = True
        Me.txtIn_16.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_16.Location = New System.Drawing.Point(329, 80)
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
        Me.txtIn_17.Location = New System.Drawing.Point(394, 80)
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
        Me.txtIn_18.Location = New System.Drawing.Point(459, 80)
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
        Me.txtIn_26.Location = New System.Drawing.Point(329, 101)
        Me.txtIn_26.MaxLength = 0
        Me.txtIn_26.Name = "txtIn_26"
        Me.txtIn_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_26.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_26.TabIndex = 19
        Me.txtIn_26.Text = " "
        '
        'txtIn_36
        '
        Me.txtIn_36.AcceptsReturn = True
        Me.txtIn_36.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_36.Location = New System.Drawing.Point(329, 122)
        Me.txtIn_36.MaxLength = 0
        Me.txtIn_36.Name = "txtIn_36"
        Me.txtIn_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_36.Size = New System.Drawing.Size(65, 20)
        Me.txtIn_36.TabIndex = 27
        Me.txtIn_36.Text = " "
        '
        'txtIn_gap
        '
        Me.txtIn_gap.AcceptsReturn = True
        Me.txtIn_gap.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_gap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_gap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_gap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_gap.Location = New System.Drawing.Point(64, 146)
        Me.txtIn_gap.MaxLength = 0
        Me.txtIn_gap.Name = "txtIn_gap"
        Me.txtIn_gap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_gap.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_gap.TabIndex = 30
        Me.txtIn_gap.Text = " "
        '
        'txtIn_olap
        '
        Me.txtIn_olap.AcceptsReturn = True
        Me.txtIn_olap.BackColor = System.Drawing.SystemColors.Window
        Me.txtIn_olap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIn_olap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIn_olap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIn_olap.Location = New System.Drawing.Point(170, 146)
        Me.txtIn_olap.MaxLength = 0
        Me.txtIn_olap.Name = "txtIn_olap"
        Me.txtIn_olap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIn_olap.Size = New System.Drawing.Size(53, 20)
        Me.txtIn_olap.TabIndex = 31
        Me.txtIn_olap.Text = " "
        '
        'lblGen_0
        '
        Me.lblGen_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_0.Location = New System.Drawing.Point(6, 60)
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
        Me.lblGen_1.Location = New System.Drawing.Point(65, 30)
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
        Me.lblGen_2.Location = New System.Drawing.Point(124, 30)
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
        Me.lblGen_3.Location = New System.Drawing.Point(181, 30)
        Me.lblGen_3.Name = "lblGen_3"
        Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_3.Size = New System.Drawing.Size(39, 11)
        Me.lblGen_3.TabIndex = 73
        Me.lblGen_3.Text = "T (mm)"
        '
        'lblBrace3
        '
        Me.lblBrace3.BackColor = System.Drawing.SystemColors.Control
        Me.lblBrace3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrace3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrace3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBrace3.Location = New System.Drawing.Point(6, 125)
        Me.lblBrace3.Name = "lblBrace3"
        Me.lblBrace3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrace3.Size = New System.Drawing.Size(46, 14)
        Me.lblBrace3.TabIndex = 72
        Me.lblBrace3.Text = "Brace 3"
        '
        'lblGen_6
        '
        Me.lblGen_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_6.Location = New System.Drawing.Point(330, 30)
        Me.lblGen_6.Name = "lblGen_6"
        Me.lblGen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_6.Size = New System.Drawing.Size(69, 30)
        Me.lblGen_6.TabIndex = 71
        Me.lblGen_6.Text = "N.Ed comp. is +ve"
        '
        'lblGen_7
        '
        Me.lblGen_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_7.Location = New System.Drawing.Point(405, 30)
        Me.lblGen_7.Name = "lblGen_7"
        Me.lblGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_7.Size = New System.Drawing.Size(54, 27)
        Me.lblGen_7.TabIndex = 70
        Me.lblGen_7.Text = "Mip.Ed"
        '
        'lblGen_8
        '
        Me.lblGen_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_8.Location = New System.Drawing.Point(467, 30)
        Me.lblGen_8.Name = "lblGen_8"
        Me.lblGen_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_8.Size = New System.Drawing.Size(57, 27)
        Me.lblGen_8.TabIndex = 69
        Me.lblGen_8.Text = "Mop.Ed"
        '
        'lblBrace1
        '
        Me.lblBrace1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBrace1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrace1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrace1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBrace1.Location = New System.Drawing.Point(6, 83)
        Me.lblBrace1.Name = "lblBrace1"
        Me.lblBrace1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBrace1.Size = New System.Drawing.Size(55, 14)
        Me.lblBrace1.TabIndex = 68
        Me.lblBrace1.Text = "Brace 1"
        '
        'lblBrace2
        '
        Me.lblBrace2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBrace2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBrace2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrace2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblBrace2.Location = New System.Drawing.Point(6, 104)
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
        Me.lblGen_4.Location = New System.Drawing.Point(227, 30)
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
        Me.lblGen_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGen_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGen_5.Location = New System.Drawing.Point(284, 30)
        Me.lblGen_5.Name = "lblGen_5"
        Me.lblGen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_5.Size = New System.Drawing.Size(43, 44)
        Me.lblGen_5.TabIndex = 65
        Me.lblGen_5.Text = "Theta   <=90 >=30"
        '
        'lbl_gap
        '
        Me.lbl_gap.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_gap.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_gap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_gap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_gap.Location = New System.Drawing.Point(3, 149)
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
        Me.lbl_olap.Location = New System.Drawing.Point(104, 151)
        Me.lbl_olap.Name = "lbl_olap"
        Me.lbl_olap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_olap.Size = New System.Drawing.Size(62, 14)
        Me.lbl_olap.TabIndex = 63
        Me.lbl_olap.Text = "Overlap (%)"
        '
        'cmdViewCalcDetails
        '
        Me.cmdViewCalcDetails.BackColor = System.Drawing.SystemColors.Control
        Me.cmdViewCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdViewCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdViewCalcDetails.Location = New System.Drawing.Point(568, 630)
        Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
        Me.cmdViewCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdViewCalcDetails.Size = New System.Drawing.Size(279, 24)
        Me.cmdViewCalcDetails.TabIndex = 88
        Me.cmdViewCalcDetails.Text = "View calculation details "
        Me.cmdViewCalcDetails.UseVisualStyleBackColor = True
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtReinforcement_0)
        Me.Frame4.Controls.Add(Me.txtReinforcement_2)
        Me.Frame4.Controls.Add(Me.lblReinforcement_0)
        Me.Frame4.Controls.Add(Me.lblReinforcement_1)
        Me.Frame4.Controls.Add(Me.lblReinforcement_2)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(488, 31)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(143, 114)
        Me.Frame4.TabIndex = 87
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Chord reinforcement"
        '
        'txtReinforcement_0
        '
        Me.txtReinforcement_0.AcceptsReturn = True
        Me.txtReinforcement_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtReinforcement_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReinforcement_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReinforcement_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReinforcement_0.Location = New System.Drawing.Point(85, 15)
        Me.txtReinforcement_0.MaxLength = 0
        Me.txtReinforcement_0.Name = "txtReinforcement_0"
        Me.txtReinforcement_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReinforcement_0.Size = New System.Drawing.Size(43, 20)
        Me.txtReinforcement_0.TabIndex = 100
        Me.txtReinforcement_0.Text = " "
        '
        'txtReinforcement_2
        '
        Me.txtReinforcement_2.AcceptsReturn = True
        Me.txtReinforcement_2.BackColor = System.Drawing.SystemColors.Window
        Me.txtReinforcement_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReinforcement_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReinforcement_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReinforcement_2.Location = New System.Drawing.Point(85, 38)
        Me.txtReinforcement_2.MaxLength = 0
        Me.txtReinforcement_2.Name = "txtReinforcement_2"
        Me.txtReinforcement_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReinforcement_2.Size = New System.Drawing.Size(43, 20)
        Me.txtReinforcement_2.TabIndex = 101
        Me.txtReinforcement_2.Text = " "
        '
        'lblReinforcement_0
        '
        Me.lblReinforcement_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblReinforcement_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReinforcement_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforcement_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblReinforcement_0.Location = New System.Drawing.Point(7, 18)
        Me.lblReinforcement_0.Name = "lblReinforcement_0"
        Me.lblReinforcement_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReinforcement_0.Size = New System.Drawing.Size(79, 14)
        Me.lblReinforcement_0.TabIndex = 37
        Me.lblReinforcement_0.Text = "flange T (mm)"
        '
        'lblReinforcement_1
        '
        Me.lblReinforcement_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblReinforcement_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReinforcement_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforcement_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblReinforcement_1.Location = New System.Drawing.Point(7, 64)
        Me.lblReinforcement_1.Name = "lblReinforcement_1"
        Me.lblReinforcement_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReinforcement_1.Size = New System.Drawing.Size(129, 46)
        Me.lblReinforcement_1.TabIndex = 36
        Me.lblReinforcement_1.Text = "(widths of reinforcement are the chord Height or breadth as appropriate)"
        '
        'lblReinforcement_2
        '
        Me.lblReinforcement_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblReinforcement_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReinforcement_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReinforcement_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblReinforcement_2.Location = New System.Drawing.Point(7, 40)
        Me.lblReinforcement_2.Name = "lblReinforcement_2"
        Me.lblReinforcement_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReinforcement_2.Size = New System.Drawing.Size(79, 14)
        Me.lblReinforcement_2.TabIndex = 35
        Me.lblReinforcement_2.Text = "web    T  (mm)"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optBraceType_0)
        Me.Frame3.Controls.Add(Me.optBraceType_1)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(366, 149)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(114, 106)
        Me.Frame3.TabIndex = 86
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Braces shape"
        '
        'optBraceType_0
        '
        Me.optBraceType_0.Appearance = System.Windows.Forms.Appearance.Button
        Me.optBraceType_0.BackColor = System.Drawing.SystemColors.Control
        Me.optBraceType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBraceType_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraceType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBraceType_0.Image = CType(resources.GetObject("optBraceType_0.Image"), System.Drawing.Image)
        Me.optBraceType_0.Location = New System.Drawing.Point(8, 19)
        Me.optBraceType_0.Name = "optBraceType_0"
        Me.optBraceType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBraceType_0.Size = New System.Drawing.Size(72, 27)
        Me.optBraceType_0.TabIndex = 85
        Me.optBraceType_0.TabStop = True
        Me.optBraceType_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.optBraceType_0.UseVisualStyleBackColor = False
        '
        'optBraceType_1
        '
        Me.optBraceType_1.Appearance = System.Windows.Forms.Appearance.Button
        Me.optBraceType_1.BackColor = System.Drawing.SystemColors.Control
        Me.optBraceType_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBraceType_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBraceType_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBraceType_1.Image = CType(resources.GetObject("optBraceType_1.Image"), System.Drawing.Image)
        Me.optBraceType_1.Location = New System.Drawing.Point(8, 53)
        Me.optBraceType_1.Name = "optBraceType_1"
        Me.optBraceType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBraceType_1.Size = New System.Drawing.Size(72, 27)
        Me.optBraceType_1.TabIndex = 44
        Me.optBraceType_1.TabStop = True
        Me.optBraceType_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.optBraceType_1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(94, 17)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "(Chords are RHS)"
        '
        'picPlot
        '
        Me.picPlot.BackColor = System.Drawing.Color.White
        Me.picPlot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picPlot.Cursor = System.Windows.Forms.Cursors.Default
        Me.picPlot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picPlot.Location = New System.Drawing.Point(641, 51)
        Me.picPlot.Name = "picPlot"
        Me.picPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picPlot.Size = New System.Drawing.Size(206, 204)
        Me.picPlot.TabIndex = 84
        Me.picPlot.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optJoint_4)
        Me.Frame1.Controls.Add(Me.optJoint_3)
        Me.Frame1.Controls.Add(Me.optJoint_2)
        Me.Frame1.Controls.Add(Me.optJoint_1)
        Me.Frame1.Controls.Add(Me.optJoint_0)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(363, 28)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(117, 117)
        Me.Frame1.TabIndex = 83
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Joint type"
        '
        'optJoint_4
        '
        Me.optJoint_4.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_4.Location = New System.Drawing.Point(6, 98)
        Me.optJoint_4.Name = "optJoint_4"
        Me.optJoint_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_4.Size = New System.Drawing.Size(96, 15)
        Me.optJoint_4.TabIndex = 42
        Me.optJoint_4.TabStop = True
        Me.optJoint_4.Text = mtype_KT
        Me.optJoint_4.UseVisualStyleBackColor = False
        '
        'optJoint_3
        '
        Me.optJoint_3.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_3.Location = New System.Drawing.Point(6, 76)
        Me.optJoint_3.Name = "optJoint_3"
        Me.optJoint_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_3.Size = New System.Drawing.Size(108, 19)
        Me.optJoint_3.TabIndex = 41
        Me.optJoint_3.TabStop = True
        Me.optJoint_3.Text = "K  overlapped"
        Me.optJoint_3.UseVisualStyleBackColor = False
        '
        'optJoint_2
        '
        Me.optJoint_2.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_2.Location = New System.Drawing.Point(6, 55)
        Me.optJoint_2.Name = "optJoint_2"
        Me.optJoint_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_2.Size = New System.Drawing.Size(108, 19)
        Me.optJoint_2.TabIndex = 40
        Me.optJoint_2.TabStop = True
        Me.optJoint_2.Text = "K  gap"
        Me.optJoint_2.UseVisualStyleBackColor = False
        '
        'optJoint_1
        '
        Me.optJoint_1.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_1.Location = New System.Drawing.Point(6, 34)
        Me.optJoint_1.Name = "optJoint_1"
        Me.optJoint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_1.Size = New System.Drawing.Size(104, 19)
        Me.optJoint_1.TabIndex = 39
        Me.optJoint_1.TabStop = True
        Me.optJoint_1.Text = "X"
        Me.optJoint_1.UseVisualStyleBackColor = False
        '
        'optJoint_0
        '
        Me.optJoint_0.BackColor = System.Drawing.SystemColors.Control
        Me.optJoint_0.Checked = True
        Me.optJoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optJoint_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJoint_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optJoint_0.Location = New System.Drawing.Point(6, 15)
        Me.optJoint_0.Name = "optJoint_0"
        Me.optJoint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optJoint_0.Size = New System.Drawing.Size(96, 19)
        Me.optJoint_0.TabIndex = 38
        Me.optJoint_0.TabStop = True
        Me.optJoint_0.Text = "T, Y"
        Me.optJoint_0.UseVisualStyleBackColor = False
        '
        'imgJoint_3
        '
        Me.imgJoint_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_3.Image = CType(resources.GetObject("imgJoint_3.Image"), System.Drawing.Image)
        Me.imgJoint_3.Location = New System.Drawing.Point(13, 31)
        Me.imgJoint_3.Name = "imgJoint_3"
        Me.imgJoint_3.Size = New System.Drawing.Size(344, 224)
        Me.imgJoint_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_3.TabIndex = 92
        Me.imgJoint_3.TabStop = False
        Me.imgJoint_3.Visible = False
        '
        'imgJoint_2
        '
        Me.imgJoint_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_2.Image = CType(resources.GetObject("imgJoint_2.Image"), System.Drawing.Image)
        Me.imgJoint_2.Location = New System.Drawing.Point(13, 31)
        Me.imgJoint_2.Name = "imgJoint_2"
        Me.imgJoint_2.Size = New System.Drawing.Size(344, 224)
        Me.imgJoint_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_2.TabIndex = 93
        Me.imgJoint_2.TabStop = False
        Me.imgJoint_2.Visible = False
        '
        'imgJoint_1
        '
        Me.imgJoint_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_1.Image = CType(resources.GetObject("imgJoint_1.Image"), System.Drawing.Image)
        Me.imgJoint_1.Location = New System.Drawing.Point(13, 31)
        Me.imgJoint_1.Name = "imgJoint_1"
        Me.imgJoint_1.Size = New System.Drawing.Size(344, 224)
        Me.imgJoint_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_1.TabIndex = 94
        Me.imgJoint_1.TabStop = False
        Me.imgJoint_1.Visible = False
        '
        'imgJoint_0
        '
        Me.imgJoint_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_0.ErrorImage = CType(resources.GetObject("imgJoint_0.ErrorImage"), System.Drawing.Image)
        Me.imgJoint_0.Image = CType(resources.GetObject("imgJoint_0.Image"), System.Drawing.Image)
        Me.imgJoint_0.Location = New System.Drawing.Point(13, 31)
        Me.imgJoint_0.Name = "imgJoint_0"
        Me.imgJoint_0.Size = New System.Drawing.Size(344, 224)
        Me.imgJoint_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_0.TabIndex = 95
        Me.imgJoint_0.TabStop = False
        Me.imgJoint_0.Visible = False
        '
        'lblGen_16
        '
        Me.lblGen_16.BackColor = System.Drawing.SystemColors.Control
        Me.lblGen_16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGen_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGen_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGen_16.Location = New System.Drawing.Point(641, 35)
        Me.lblGen_16.Name = "lblGen_16"
        Me.lblGen_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGen_16.Size = New System.Drawing.Size(206, 17)
        Me.lblGen_16.TabIndex = 85
        Me.lblGen_16.Text = "Joint geometry"
        Me.lblGen_16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(862, 24)
        Me.MainMenu1.TabIndex = 96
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
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuHelp_3, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        '
        '_mnuHelp_3
        '
        Me._mnuHelp_3.Name = "_mnuHelp_3"
        Me._mnuHelp_3.Size = New System.Drawing.Size(104, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(107, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'imgJoint_4
        '
        Me.imgJoint_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgJoint_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgJoint_4.Image = CType(resources.GetObject("imgJoint_4.Image"), System.Drawing.Image)
        Me.imgJoint_4.Location = New System.Drawing.Point(12, 31)
        Me.imgJoint_4.Name = "imgJoint_4"
        Me.imgJoint_4.Size = New System.Drawing.Size(344, 224)
        Me.imgJoint_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgJoint_4.TabIndex = 97
        Me.imgJoint_4.TabStop = False
        Me.imgJoint_4.Visible = False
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
        'dlgOpen
        '
        Me.dlgOpen.FileName = "OpenFileDialog1"
        '
        'lblPassFail_4
        '
        Me.lblPassFail_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_4.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_4.Location = New System.Drawing.Point(505, 156)
        Me.lblPassFail_4.Name = "lblPassFail_4"
        Me.lblPassFail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_4.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_4.TabIndex = 47
        Me.lblPassFail_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_4.Visible = False
        '
        'lblPassFail_3
        '
        Me.lblPassFail_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_3.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_3.Location = New System.Drawing.Point(505, 136)
        Me.lblPassFail_3.Name = "lblPassFail_3"
        Me.lblPassFail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_3.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_3.TabIndex = 48
        Me.lblPassFail_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_3.Visible = False
        '
        'lblPassFail_2
        '
        Me.lblPassFail_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_2.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_2.Location = New System.Drawing.Point(505, 83)
        Me.lblPassFail_2.Name = "lblPassFail_2"
        Me.lblPassFail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_2.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_2.TabIndex = 49
        Me.lblPassFail_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_2.Visible = False
        '
        'lblPassFail_1
        '
        Me.lblPassFail_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_1.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_1.Location = New System.Drawing.Point(505, 62)
        Me.lblPassFail_1.Name = "lblPassFail_1"
        Me.lblPassFail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_1.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_1.TabIndex = 50
        Me.lblPassFail_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_1.Visible = False
        '
        'lblPassFail_0
        '
        Me.lblPassFail_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblPassFail_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPassFail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPassFail_0.ForeColor = System.Drawing.Color.White
        Me.lblPassFail_0.Location = New System.Drawing.Point(505, 41)
        Me.lblPassFail_0.Name = "lblPassFail_0"
        Me.lblPassFail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPassFail_0.Size = New System.Drawing.Size(16, 16)
        Me.lblPassFail_0.TabIndex = 51
        Me.lblPassFail_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblPassFail_0.Visible = False
        '
        'lblOut_9
        '
        Me.lblOut_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_9.Location = New System.Drawing.Point(10, 169)
        Me.lblOut_9.Name = "lblOut_9"
        Me.lblOut_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_9.Size = New System.Drawing.Size(201, 14)
        Me.lblOut_9.TabIndex = 52
        Me.lblOut_9.Text = " "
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
        Me.lblOut_8.Size = New System.Drawing.Size(201, 14)
        Me.lblOut_8.TabIndex = 53
        Me.lblOut_8.Text = " "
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
        Me.Frame5.Location = New System.Drawing.Point(13, 448)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(531, 210)
        Me.Frame5.TabIndex = 89
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Results"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(229, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 14)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "Code checks"
        '
        'lblMop
        '
        Me.lblMop.BackColor = System.Drawing.SystemColors.Control
        Me.lblMop.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMop.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMop.Location = New System.Drawing.Point(406, 24)
        Me.lblMop.Name = "lblMop"
        Me.lblMop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMop.Size = New System.Drawing.Size(46, 14)
        Me.lblMop.TabIndex = 86
        Me.lblMop.Text = "M.op"
        '
        'lblMip
        '
        Me.lblMip.BackColor = System.Drawing.SystemColors.Control
        Me.lblMip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMip.Location = New System.Drawing.Point(358, 24)
        Me.lblMip.Name = "lblMip"
        Me.lblMip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMip.Size = New System.Drawing.Size(46, 14)
        Me.lblMip.TabIndex = 85
        Me.lblMip.Text = "M.ip"
        '
        'lblAxial
        '
        Me.lblAxial.BackColor = System.Drawing.SystemColors.Control
        Me.lblAxial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAxial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAxial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblAxial.Location = New System.Drawing.Point(308, 24)
        Me.lblAxial.Name = "lblAxial"
        Me.lblAxial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAxial.Size = New System.Drawing.Size(46, 14)
        Me.lblAxial.TabIndex = 84
        Me.lblAxial.Text = " Axial"
        '
        'lblRes_45
        '
        Me.lblRes_45.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_45.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_45.Location = New System.Drawing.Point(458, 158)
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
        Me.lblRes_44.Location = New System.Drawing.Point(333, 158)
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
        Me.lblRes_43.Location = New System.Drawing.Point(458, 138)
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
        Me.lblRes_42.Location = New System.Drawing.Point(308, 138)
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
        Me.lblRes_41.Location = New System.Drawing.Point(351, 121)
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
        Me.lblRes_40.Location = New System.Drawing.Point(244, 104)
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
        Me.lblRes_34.Location = New System.Drawing.Point(458, 84)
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
        Me.lblRes_33.Location = New System.Drawing.Point(351, 84)
        Me.lblRes_33.Name = "lblRes_33"
        Me.lblRes_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_33.Size = New System.Drawing.Size(95, 14)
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
        Me.lblRes_32.Location = New System.Drawing.Point(278, 156)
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
        Me.lblRes_31.Location = New System.Drawing.Point(241, 156)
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
        Me.lblRes_30.Location = New System.Drawing.Point(250, 84)
        Me.lblRes_30.Name = "lblRes_30"
        Me.lblRes_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_30.Size = New System.Drawing.Size(98, 14)
        Me.lblRes_30.TabIndex = 73
        Me.lblRes_30.Text = " "
        '
        'lblRes_24
        '
        Me.lblRes_24.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_24.Location = New System.Drawing.Point(458, 63)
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
        Me.lblRes_23.Location = New System.Drawing.Point(406, 63)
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
        Me.lblRes_22.Location = New System.Drawing.Point(357, 63)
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
        Me.lblRes_21.Location = New System.Drawing.Point(307, 63)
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
        Me.lblRes_20.Location = New System.Drawing.Point(246, 63)
        Me.lblRes_20.Name = "lblRes_20"
        Me.lblRes_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_20.Size = New System.Drawing.Size(58, 14)
        Me.lblRes_20.TabIndex = 68
        Me.lblRes_20.Text = " "
        '
        'lblRes_14
        '
        Me.lblRes_14.BackColor = System.Drawing.SystemColors.Control
        Me.lblRes_14.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes_14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblRes_14.Location = New System.Drawing.Point(458, 41)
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
        Me.lblRes_13.Location = New System.Drawing.Point(406, 41)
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
        Me.lblRes_12.Location = New System.Drawing.Point(358, 41)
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
        Me.lblRes_11.Location = New System.Drawing.Point(308, 41)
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
        Me.lblRes_10.Location = New System.Drawing.Point(246, 41)
        Me.lblRes_10.Name = "lblRes_10"
        Me.lblRes_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes_10.Size = New System.Drawing.Size(59, 14)
        Me.lblRes_10.TabIndex = 63
        Me.lblRes_10.Text = " "
        '
        'lblOut_10
        '
        Me.lblOut_10.BackColor = System.Drawing.SystemColors.Control
        Me.lblOut_10.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblOut_10.Location = New System.Drawing.Point(10, 188)
        Me.lblOut_10.Name = "lblOut_10"
        Me.lblOut_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut_10.Size = New System.Drawing.Size(201, 14)
        Me.lblOut_10.TabIndex = 62
        Me.lblOut_10.Text = " "
        '
        'cmdHelpChordStress
        '
        Me.cmdHelpChordStress.Location = New System.Drawing.Point(475, 57)
        Me.cmdHelpChordStress.Name = "cmdHelpChordStress"
        Me.cmdHelpChordStress.Size = New System.Drawing.Size(24, 21)
        Me.cmdHelpChordStress.TabIndex = 78
        Me.cmdHelpChordStress.Text = "?"
        Me.cmdHelpChordStress.UseVisualStyleBackColor = True
        '
        'BSEN_19931_8_joints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 661)
        Me.Controls.Add(Me.imgJoint_4)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.cmdViewCalcDetails)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.picPlot)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.imgJoint_3)
        Me.Controls.Add(Me.imgJoint_2)
        Me.Controls.Add(Me.imgJoint_1)
        Me.Controls.Add(Me.imgJoint_0)
        Me.Controls.Add(Me.lblGen_16)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "BSEN_19931_8_joints"
        Me.Text = "Form1"
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me.picPlot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.imgJoint_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJoint_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJoint_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJoint_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.imgJoint_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
