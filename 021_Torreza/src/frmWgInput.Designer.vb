Partial Class frmWgInput
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWgInput))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCurrentClear = New System.Windows.Forms.Button()
        Me.lblErrorCurrentvvvvv = New System.Windows.Forms.Label()
        Me.cmdCurrentApply = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmdCurrentNewLevel = New System.Windows.Forms.Button()
        Me.cmdPlotCurrent = New System.Windows.Forms.Button()
        Me.picPlotCurrent = New System.Windows.Forms.PictureBox()
        Me.grdCurrent = New System.Windows.Forms.DataGridView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.barProgress = New System.Windows.Forms.ProgressBar()
        Me.fraCurrent = New System.Windows.Forms.GroupBox()
        Me.optCurrentNotApply = New System.Windows.Forms.RadioButton()
        Me.optCurrentApply = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtBlockageFactor = New System.Windows.Forms.TextBox()
        Me.imgWave_def = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdWGCurrentClear = New System.Windows.Forms.Button()
        Me.cmdWGCurrentApply = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdWGCurrentNewLevel = New System.Windows.Forms.Button()
        Me.cmdWGPlotCurrent = New System.Windows.Forms.Button()
        Me.picWGplotCurrent = New System.Windows.Forms.PictureBox()
        Me.grdWGCurrent = New System.Windows.Forms.DataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.txtWaveKinematicFactor = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.fraWaveTheory = New System.Windows.Forms.GroupBox()
        Me.picWaveLimits = New System.Windows.Forms.PictureBox()
        Me.lblTheory_2 = New System.Windows.Forms.Label()
        Me.lblTheory_1 = New System.Windows.Forms.Label()
        Me.lblTheory_0 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_10 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_9 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWaveHeight = New System.Windows.Forms.TextBox()
        Me.txtWavePeriod = New System.Windows.Forms.TextBox()
        Me.txtStillWaterDepth = New System.Windows.Forms.TextBox()
        Me.txtGridSpacingU = New System.Windows.Forms.TextBox()
        Me.txtGridSpacingV = New System.Windows.Forms.TextBox()
        Me.txtGridOrigin_U = New System.Windows.Forms.TextBox()
        Me.txtGridOrigin_V = New System.Windows.Forms.TextBox()
        Me.txtGridPointsU = New System.Windows.Forms.TextBox()
        Me.txtGridPointsV = New System.Windows.Forms.TextBox()
        Me.cmdWaveGridView = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_error = New System.Windows.Forms.Label()
        Me._lbl_gen_w_0 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_1 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_2 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_3 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_4 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me._lbl_gen_w_6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        CType(Me.picPlotCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCurrent.SuspendLayout()
        CType(Me.imgWave_def, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.picWGplotCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdWGCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraWaveTheory.SuspendLayout()
        CType(Me.picWaveLimits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdCurrentClear
        '
        Me.cmdCurrentClear.Location = New System.Drawing.Point(293, 239)
        Me.cmdCurrentClear.Name = "cmdCurrentClear"
        Me.cmdCurrentClear.Size = New System.Drawing.Size(106, 23)
        Me.cmdCurrentClear.TabIndex = 12
        Me.cmdCurrentClear.Text = "Clear current profile"
        Me.cmdCurrentClear.UseVisualStyleBackColor = True
        '
        'lblErrorCurrentvvvvv
        '
        Me.lblErrorCurrentvvvvv.Location = New System.Drawing.Point(0, 0)
        Me.lblErrorCurrentvvvvv.Name = "lblErrorCurrentvvvvv"
        Me.lblErrorCurrentvvvvv.Size = New System.Drawing.Size(100, 23)
        Me.lblErrorCurrentvvvvv.TabIndex = 0
        '
        'cmdCurrentApply
        '
        Me.cmdCurrentApply.Location = New System.Drawing.Point(440, 239)
        Me.cmdCurrentApply.Name = "cmdCurrentApply"
        Me.cmdCurrentApply.Size = New System.Drawing.Size(133, 23)
        Me.cmdCurrentApply.TabIndex = 10
        Me.cmdCurrentApply.Text = "Apply current profile"
        Me.cmdCurrentApply.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(209, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(183, 69)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Points in the wave above the highest level use the highest level current. Positive" & _
            " current velocity is applied in the wave direction (+ve u)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter levels in descend" & _
            "ing order."
        '
        'cmdCurrentNewLevel
        '
        Me.cmdCurrentNewLevel.Location = New System.Drawing.Point(212, 239)
        Me.cmdCurrentNewLevel.Name = "cmdCurrentNewLevel"
        Me.cmdCurrentNewLevel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCurrentNewLevel.TabIndex = 8
        Me.cmdCurrentNewLevel.Text = "New Level"
        Me.cmdCurrentNewLevel.UseVisualStyleBackColor = True
        '
        'cmdPlotCurrent
        '
        Me.cmdPlotCurrent.Location = New System.Drawing.Point(470, 205)
        Me.cmdPlotCurrent.Name = "cmdPlotCurrent"
        Me.cmdPlotCurrent.Size = New System.Drawing.Size(66, 23)
        Me.cmdPlotCurrent.TabIndex = 7
        Me.cmdPlotCurrent.Text = "Plot"
        Me.cmdPlotCurrent.UseVisualStyleBackColor = True
        '
        'picPlotCurrent
        '
        Me.picPlotCurrent.BackColor = System.Drawing.Color.White
        Me.picPlotCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlotCurrent.Location = New System.Drawing.Point(433, 41)
        Me.picPlotCurrent.Name = "picPlotCurrent"
        Me.picPlotCurrent.Size = New System.Drawing.Size(145, 158)
        Me.picPlotCurrent.TabIndex = 5
        Me.picPlotCurrent.TabStop = False
        '
        'grdCurrent
        '
        Me.grdCurrent.AccessibleDescription = "1"
        Me.grdCurrent.AllowUserToAddRows = False
        Me.grdCurrent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCurrent.Location = New System.Drawing.Point(212, 88)
        Me.grdCurrent.Name = "grdCurrent"
        Me.grdCurrent.Size = New System.Drawing.Size(186, 141)
        Me.grdCurrent.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 256)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Profile shape "
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 46)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Level is the distance above seabed as a fraction of the still water depth"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(6, 110)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(172, 142)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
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
        'barProgress
        '
        Me.barProgress.Location = New System.Drawing.Point(814, 343)
        Me.barProgress.Name = "barProgress"
        Me.barProgress.Size = New System.Drawing.Size(93, 10)
        Me.barProgress.TabIndex = 74
        Me.barProgress.Visible = False
        '
        'fraCurrent
        '
        Me.fraCurrent.BackColor = System.Drawing.SystemColors.Control
        Me.fraCurrent.Controls.Add(Me.optCurrentNotApply)
        Me.fraCurrent.Controls.Add(Me.optCurrentApply)
        Me.fraCurrent.Controls.Add(Me.Label2)
        Me.fraCurrent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCurrent.Location = New System.Drawing.Point(551, 327)
        Me.fraCurrent.Name = "fraCurrent"
        Me.fraCurrent.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCurrent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCurrent.Size = New System.Drawing.Size(224, 56)
        Me.fraCurrent.TabIndex = 69
        Me.fraCurrent.TabStop = False
        Me.fraCurrent.Text = "Current"
        '
        'optCurrentNotApply
        '
        Me.optCurrentNotApply.AutoSize = True
        Me.optCurrentNotApply.BackColor = System.Drawing.SystemColors.Control
        Me.optCurrentNotApply.Checked = True
        Me.optCurrentNotApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCurrentNotApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCurrentNotApply.Location = New System.Drawing.Point(117, 34)
        Me.optCurrentNotApply.Name = "optCurrentNotApply"
        Me.optCurrentNotApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCurrentNotApply.Size = New System.Drawing.Size(83, 17)
        Me.optCurrentNotApply.TabIndex = 33
        Me.optCurrentNotApply.TabStop = True
        Me.optCurrentNotApply.Text = "do not apply"
        Me.optCurrentNotApply.UseVisualStyleBackColor = False
        '
        'optCurrentApply
        '
        Me.optCurrentApply.AutoSize = True
        Me.optCurrentApply.BackColor = System.Drawing.SystemColors.Control
        Me.optCurrentApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCurrentApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCurrentApply.Location = New System.Drawing.Point(10, 34)
        Me.optCurrentApply.Name = "optCurrentApply"
        Me.optCurrentApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCurrentApply.Size = New System.Drawing.Size(86, 17)
        Me.optCurrentApply.TabIndex = 32
        Me.optCurrentApply.Text = "apply current"
        Me.optCurrentApply.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(7, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(214, 19)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "+ve current is in same direction as wave"
        '
        'txtBlockageFactor
        '
        Me.txtBlockageFactor.AcceptsReturn = True
        Me.txtBlockageFactor.BackColor = System.Drawing.SystemColors.Window
        Me.txtBlockageFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBlockageFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBlockageFactor.Location = New System.Drawing.Point(110, 155)
        Me.txtBlockageFactor.MaxLength = 0
        Me.txtBlockageFactor.Name = "txtBlockageFactor"
        Me.txtBlockageFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBlockageFactor.Size = New System.Drawing.Size(52, 20)
        Me.txtBlockageFactor.TabIndex = 48
        Me.txtBlockageFactor.Text = "1.0"
        '
        'imgWave_def
        '
        Me.imgWave_def.BackColor = System.Drawing.Color.White
        Me.imgWave_def.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgWave_def.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWave_def.Image = CType(resources.GetObject("imgWave_def.Image"), System.Drawing.Image)
        Me.imgWave_def.Location = New System.Drawing.Point(7, 189)
        Me.imgWave_def.Name = "imgWave_def"
        Me.imgWave_def.Size = New System.Drawing.Size(154, 104)
        Me.imgWave_def.TabIndex = 72
        Me.imgWave_def.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(405, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(515, 281)
        Me.TabControl1.TabIndex = 73
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.cmdWGCurrentClear)
        Me.TabPage2.Controls.Add(Me.cmdWGCurrentApply)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.cmdWGCurrentNewLevel)
        Me.TabPage2.Controls.Add(Me.cmdWGPlotCurrent)
        Me.TabPage2.Controls.Add(Me.picWGplotCurrent)
        Me.TabPage2.Controls.Add(Me.grdWGCurrent)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(507, 255)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Current profile"
        '
        'cmdWGCurrentClear
        '
        Me.cmdWGCurrentClear.Location = New System.Drawing.Point(215, 222)
        Me.cmdWGCurrentClear.Name = "cmdWGCurrentClear"
        Me.cmdWGCurrentClear.Size = New System.Drawing.Size(106, 23)
        Me.cmdWGCurrentClear.TabIndex = 21
        Me.cmdWGCurrentClear.Text = "Clear current profile"
        Me.cmdWGCurrentClear.UseVisualStyleBackColor = True
        '
        'cmdWGCurrentApply
        '
        Me.cmdWGCurrentApply.Location = New System.Drawing.Point(376, 222)
        Me.cmdWGCurrentApply.Name = "cmdWGCurrentApply"
        Me.cmdWGCurrentApply.Size = New System.Drawing.Size(116, 23)
        Me.cmdWGCurrentApply.TabIndex = 19
        Me.cmdWGCurrentApply.Text = "Apply current profile"
        Me.cmdWGCurrentApply.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 7)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(347, 43)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Points in the wave above the highest level use the highest level current. Positive" & _
            " current velocity is applied in the wave direction (+ve u)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter levels in descend" & _
            "ing order."
        '
        'cmdWGCurrentNewLevel
        '
        Me.cmdWGCurrentNewLevel.Location = New System.Drawing.Point(181, 222)
        Me.cmdWGCurrentNewLevel.Name = "cmdWGCurrentNewLevel"
        Me.cmdWGCurrentNewLevel.Size = New System.Drawing.Size(25, 23)
        Me.cmdWGCurrentNewLevel.TabIndex = 17
        Me.cmdWGCurrentNewLevel.Text = "New Level"
        Me.cmdWGCurrentNewLevel.UseVisualStyleBackColor = True
        Me.cmdWGCurrentNewLevel.Visible = False
        '
        'cmdWGPlotCurrent
        '
        Me.cmdWGPlotCurrent.Location = New System.Drawing.Point(383, 13)
        Me.cmdWGPlotCurrent.Name = "cmdWGPlotCurrent"
        Me.cmdWGPlotCurrent.Size = New System.Drawing.Size(66, 23)
        Me.cmdWGPlotCurrent.TabIndex = 16
        Me.cmdWGPlotCurrent.Text = "Plot"
        Me.cmdWGPlotCurrent.UseVisualStyleBackColor = True
        Me.cmdWGPlotCurrent.Visible = False
        '
        'picWGplotCurrent
        '
        Me.picWGplotCurrent.BackColor = System.Drawing.Color.White
        Me.picWGplotCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWGplotCurrent.Location = New System.Drawing.Point(367, 53)
        Me.picWGplotCurrent.Name = "picWGplotCurrent"
        Me.picWGplotCurrent.Size = New System.Drawing.Size(133, 158)
        Me.picWGplotCurrent.TabIndex = 15
        Me.picWGplotCurrent.TabStop = False
        '
        'grdWGCurrent
        '
        Me.grdWGCurrent.AccessibleDescription = "1"
        Me.grdWGCurrent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdWGCurrent.Location = New System.Drawing.Point(175, 53)
        Me.grdWGCurrent.Name = "grdWGCurrent"
        Me.grdWGCurrent.Size = New System.Drawing.Size(186, 158)
        Me.grdWGCurrent.TabIndex = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 54)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 195)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Profile shape "
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(7, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(146, 46)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Level is the distance above seabed as a fraction of the still water depth"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(5, 65)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(148, 123)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'txtWaveKinematicFactor
        '
        Me.txtWaveKinematicFactor.AcceptsReturn = True
        Me.txtWaveKinematicFactor.BackColor = System.Drawing.SystemColors.Window
        Me.txtWaveKinematicFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWaveKinematicFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWaveKinematicFactor.Location = New System.Drawing.Point(110, 112)
        Me.txtWaveKinematicFactor.MaxLength = 0
        Me.txtWaveKinematicFactor.Name = "txtWaveKinematicFactor"
        Me.txtWaveKinematicFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWaveKinematicFactor.Size = New System.Drawing.Size(52, 20)
        Me.txtWaveKinematicFactor.TabIndex = 47
        Me.txtWaveKinematicFactor.Text = "1.0"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(90, 38)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Current blockage factor"
        '
        'fraWaveTheory
        '
        Me.fraWaveTheory.AutoSize = True
        Me.fraWaveTheory.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.fraWaveTheory.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.fraWaveTheory.Controls.Add(Me.picWaveLimits)
        Me.fraWaveTheory.Controls.Add(Me.lblTheory_2)
        Me.fraWaveTheory.Controls.Add(Me.lblTheory_1)
        Me.fraWaveTheory.Controls.Add(Me.lblTheory_0)
        Me.fraWaveTheory.Controls.Add(Me._lbl_gen_w_10)
        Me.fraWaveTheory.Controls.Add(Me._lbl_gen_w_9)
        Me.fraWaveTheory.Controls.Add(Me._lbl_gen_w_8)
        Me.fraWaveTheory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraWaveTheory.Location = New System.Drawing.Point(182, 12)
        Me.fraWaveTheory.Name = "fraWaveTheory"
        Me.fraWaveTheory.Padding = New System.Windows.Forms.Padding(0)
        Me.fraWaveTheory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraWaveTheory.Size = New System.Drawing.Size(208, 278)
        Me.fraWaveTheory.TabIndex = 68
        Me.fraWaveTheory.TabStop = False
        Me.fraWaveTheory.Text = "Wave theory data"
        '
        'picWaveLimits
        '
        Me.picWaveLimits.BackColor = System.Drawing.Color.White
        Me.picWaveLimits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picWaveLimits.Cursor = System.Windows.Forms.Cursors.Default
        Me.picWaveLimits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picWaveLimits.Location = New System.Drawing.Point(9, 18)
        Me.picWaveLimits.Name = "picWaveLimits"
        Me.picWaveLimits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picWaveLimits.Size = New System.Drawing.Size(196, 193)
        Me.picWaveLimits.TabIndex = 24
        Me.picWaveLimits.TabStop = False
        '
        'lblTheory_2
        '
        Me.lblTheory_2.AutoSize = True
        Me.lblTheory_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblTheory_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTheory_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTheory_2.Location = New System.Drawing.Point(77, 252)
        Me.lblTheory_2.Name = "lblTheory_2"
        Me.lblTheory_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTheory_2.Size = New System.Drawing.Size(10, 13)
        Me.lblTheory_2.TabIndex = 30
        Me.lblTheory_2.Text = " "
        '
        'lblTheory_1
        '
        Me.lblTheory_1.AutoSize = True
        Me.lblTheory_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblTheory_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTheory_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTheory_1.Location = New System.Drawing.Point(77, 234)
        Me.lblTheory_1.Name = "lblTheory_1"
        Me.lblTheory_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTheory_1.Size = New System.Drawing.Size(10, 13)
        Me.lblTheory_1.TabIndex = 29
        Me.lblTheory_1.Text = " "
        '
        'lblTheory_0
        '
        Me.lblTheory_0.AutoSize = True
        Me.lblTheory_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblTheory_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTheory_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTheory_0.Location = New System.Drawing.Point(77, 216)
        Me.lblTheory_0.Name = "lblTheory_0"
        Me.lblTheory_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTheory_0.Size = New System.Drawing.Size(10, 13)
        Me.lblTheory_0.TabIndex = 28
        Me.lblTheory_0.Text = " "
        '
        '_lbl_gen_w_10
        '
        Me._lbl_gen_w_10.AutoSize = True
        Me._lbl_gen_w_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_10.Location = New System.Drawing.Point(15, 252)
        Me._lbl_gen_w_10.Name = "_lbl_gen_w_10"
        Me._lbl_gen_w_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_10.Size = New System.Drawing.Size(40, 13)
        Me._lbl_gen_w_10.TabIndex = 27
        Me._lbl_gen_w_10.Text = "Theory"
        '
        '_lbl_gen_w_9
        '
        Me._lbl_gen_w_9.AutoSize = True
        Me._lbl_gen_w_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_9.Location = New System.Drawing.Point(15, 234)
        Me._lbl_gen_w_9.Name = "_lbl_gen_w_9"
        Me._lbl_gen_w_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_9.Size = New System.Drawing.Size(45, 13)
        Me._lbl_gen_w_9.TabIndex = 26
        Me._lbl_gen_w_9.Text = "H/gT^2"
        '
        '_lbl_gen_w_8
        '
        Me._lbl_gen_w_8.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_8.Location = New System.Drawing.Point(15, 216)
        Me._lbl_gen_w_8.Name = "_lbl_gen_w_8"
        Me._lbl_gen_w_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_8.Size = New System.Drawing.Size(55, 18)
        Me._lbl_gen_w_8.TabIndex = 25
        Me._lbl_gen_w_8.Text = "D/gT^2"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(94, 31)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Wave kinematics factor"
        '
        'txtWaveHeight
        '
        Me.txtWaveHeight.AcceptsReturn = True
        Me.txtWaveHeight.BackColor = System.Drawing.Color.White
        Me.txtWaveHeight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWaveHeight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWaveHeight.Location = New System.Drawing.Point(109, 15)
        Me.txtWaveHeight.MaxLength = 0
        Me.txtWaveHeight.Name = "txtWaveHeight"
        Me.txtWaveHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWaveHeight.Size = New System.Drawing.Size(52, 20)
        Me.txtWaveHeight.TabIndex = 44
        Me.txtWaveHeight.Text = " "
        '
        'txtWavePeriod
        '
        Me.txtWavePeriod.AcceptsReturn = True
        Me.txtWavePeriod.BackColor = System.Drawing.SystemColors.Window
        Me.txtWavePeriod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWavePeriod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWavePeriod.Location = New System.Drawing.Point(109, 39)
        Me.txtWavePeriod.MaxLength = 0
        Me.txtWavePeriod.Name = "txtWavePeriod"
        Me.txtWavePeriod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWavePeriod.Size = New System.Drawing.Size(52, 20)
        Me.txtWavePeriod.TabIndex = 45
        Me.txtWavePeriod.Text = " "
        '
        'txtStillWaterDepth
        '
        Me.txtStillWaterDepth.AcceptsReturn = True
        Me.txtStillWaterDepth.BackColor = System.Drawing.SystemColors.Window
        Me.txtStillWaterDepth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStillWaterDepth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtStillWaterDepth.Location = New System.Drawing.Point(110, 64)
        Me.txtStillWaterDepth.MaxLength = 0
        Me.txtStillWaterDepth.Name = "txtStillWaterDepth"
        Me.txtStillWaterDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStillWaterDepth.Size = New System.Drawing.Size(52, 20)
        Me.txtStillWaterDepth.TabIndex = 46
        Me.txtStillWaterDepth.Text = " "
        '
        'txtGridSpacingU
        '
        Me.txtGridSpacingU.AcceptsReturn = True
        Me.txtGridSpacingU.BackColor = System.Drawing.SystemColors.Window
        Me.txtGridSpacingU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGridSpacingU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGridSpacingU.Location = New System.Drawing.Point(258, 339)
        Me.txtGridSpacingU.MaxLength = 0
        Me.txtGridSpacingU.Name = "txtGridSpacingU"
        Me.txtGridSpacingU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGridSpacingU.Size = New System.Drawing.Size(52, 20)
        Me.txtGridSpacingU.TabIndex = 51
        Me.txtGridSpacingU.Text = " "
        '
        'txtGridSpacingV
        '
        Me.txtGridSpacingV.AcceptsReturn = True
        Me.txtGridSpacingV.BackColor = System.Drawing.SystemColors.Window
        Me.txtGridSpacingV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGridSpacingV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGridSpacingV.Location = New System.Drawing.Point(258, 363)
        Me.txtGridSpacingV.MaxLength = 0
        Me.txtGridSpacingV.Name = "txtGridSpacingV"
        Me.txtGridSpacingV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGridSpacingV.Size = New System.Drawing.Size(52, 20)
        Me.txtGridSpacingV.TabIndex = 53
        Me.txtGridSpacingV.Text = " "
        '
        'txtGridOrigin_U
        '
        Me.txtGridOrigin_U.AcceptsReturn = True
        Me.txtGridOrigin_U.BackColor = System.Drawing.SystemColors.Window
        Me.txtGridOrigin_U.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGridOrigin_U.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGridOrigin_U.Location = New System.Drawing.Point(111, 339)
        Me.txtGridOrigin_U.MaxLength = 0
        Me.txtGridOrigin_U.Name = "txtGridOrigin_U"
        Me.txtGridOrigin_U.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGridOrigin_U.Size = New System.Drawing.Size(52, 20)
        Me.txtGridOrigin_U.TabIndex = 49
        Me.txtGridOrigin_U.Text = " "
        '
        'txtGridOrigin_V
        '
        Me.txtGridOrigin_V.AcceptsReturn = True
        Me.txtGridOrigin_V.BackColor = System.Drawing.SystemColors.Window
        Me.txtGridOrigin_V.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGridOrigin_V.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGridOrigin_V.Location = New System.Drawing.Point(110, 363)
        Me.txtGridOrigin_V.MaxLength = 0
        Me.txtGridOrigin_V.Name = "txtGridOrigin_V"
        Me.txtGridOrigin_V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGridOrigin_V.Size = New System.Drawing.Size(52, 20)
        Me.txtGridOrigin_V.TabIndex = 50
        Me.txtGridOrigin_V.Text = " "
        '
        'txtGridPointsU
        '
        Me.txtGridPointsU.AcceptsReturn = True
        Me.txtGridPointsU.BackColor = System.Drawing.SystemColors.Window
        Me.txtGridPointsU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGridPointsU.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGridPointsU.Location = New System.Drawing.Point(327, 339)
        Me.txtGridPointsU.MaxLength = 0
        Me.txtGridPointsU.Name = "txtGridPointsU"
        Me.txtGridPointsU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGridPointsU.Size = New System.Drawing.Size(46, 20)
        Me.txtGridPointsU.TabIndex = 52
        Me.txtGridPointsU.Text = " "
        '
        'txtGridPointsV
        '
        Me.txtGridPointsV.AcceptsReturn = True
        Me.txtGridPointsV.BackColor = System.Drawing.SystemColors.Window
        Me.txtGridPointsV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGridPointsV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGridPointsV.Location = New System.Drawing.Point(327, 363)
        Me.txtGridPointsV.MaxLength = 0
        Me.txtGridPointsV.Name = "txtGridPointsV"
        Me.txtGridPointsV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGridPointsV.Size = New System.Drawing.Size(46, 20)
        Me.txtGridPointsV.TabIndex = 55
        Me.txtGridPointsV.Text = " "
        '
        'cmdWaveGridView
        '
        Me.cmdWaveGridView.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWaveGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWaveGridView.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWaveGridView.Location = New System.Drawing.Point(812, 358)
        Me.cmdWaveGridView.Name = "cmdWaveGridView"
        Me.cmdWaveGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWaveGridView.Size = New System.Drawing.Size(97, 28)
        Me.cmdWaveGridView.TabIndex = 56
        Me.cmdWaveGridView.TabStop = False
        Me.cmdWaveGridView.Text = "View results"
        Me.cmdWaveGridView.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(389, 342)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(149, 43)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "(Definition diagram above shows 3 points in x direction and 4 in y direction)"
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(766, 294)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(154, 30)
        Me.lbl_error.TabIndex = 66
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        '_lbl_gen_w_0
        '
        Me._lbl_gen_w_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_0.Location = New System.Drawing.Point(6, 20)
        Me._lbl_gen_w_0.Name = "_lbl_gen_w_0"
        Me._lbl_gen_w_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_0.Size = New System.Drawing.Size(100, 16)
        Me._lbl_gen_w_0.TabIndex = 65
        Me._lbl_gen_w_0.Text = "Wave height      (m)"
        '
        '_lbl_gen_w_1
        '
        Me._lbl_gen_w_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_1.Location = New System.Drawing.Point(6, 45)
        Me._lbl_gen_w_1.Name = "_lbl_gen_w_1"
        Me._lbl_gen_w_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_1.Size = New System.Drawing.Size(100, 16)
        Me._lbl_gen_w_1.TabIndex = 64
        Me._lbl_gen_w_1.Text = "Period                (s)"
        '
        '_lbl_gen_w_2
        '
        Me._lbl_gen_w_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_2.Location = New System.Drawing.Point(6, 71)
        Me._lbl_gen_w_2.Name = "_lbl_gen_w_2"
        Me._lbl_gen_w_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_2.Size = New System.Drawing.Size(100, 16)
        Me._lbl_gen_w_2.TabIndex = 63
        Me._lbl_gen_w_2.Text = "Still water depth (m)"
        '
        '_lbl_gen_w_3
        '
        Me._lbl_gen_w_3.AutoSize = True
        Me._lbl_gen_w_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_3.Location = New System.Drawing.Point(179, 340)
        Me._lbl_gen_w_3.Name = "_lbl_gen_w_3"
        Me._lbl_gen_w_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_3.Size = New System.Drawing.Size(71, 13)
        Me._lbl_gen_w_3.TabIndex = 62
        Me._lbl_gen_w_3.Text = "Horizontal  (x)"
        '
        '_lbl_gen_w_4
        '
        Me._lbl_gen_w_4.AutoSize = True
        Me._lbl_gen_w_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_4.Location = New System.Drawing.Point(179, 366)
        Me._lbl_gen_w_4.Name = "_lbl_gen_w_4"
        Me._lbl_gen_w_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_4.Size = New System.Drawing.Size(68, 13)
        Me._lbl_gen_w_4.TabIndex = 61
        Me._lbl_gen_w_4.Text = "Vertical     (y)"
        '
        '_lbl_gen_w_5
        '
        Me._lbl_gen_w_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_5.Location = New System.Drawing.Point(6, 342)
        Me._lbl_gen_w_5.Name = "_lbl_gen_w_5"
        Me._lbl_gen_w_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_5.Size = New System.Drawing.Size(93, 12)
        Me._lbl_gen_w_5.TabIndex = 60
        Me._lbl_gen_w_5.Text = "u coordinate"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(234, 304)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(81, 26)
        Me.Label7.TabIndex = 59
        Me.Label7.Text = "Grid spacing (m)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(6, 316)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(145, 16)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Grid 'local x,y' origin (m)"
        '
        '_lbl_gen_w_6
        '
        Me._lbl_gen_w_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_gen_w_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_gen_w_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lbl_gen_w_6.Location = New System.Drawing.Point(6, 364)
        Me._lbl_gen_w_6.Name = "_lbl_gen_w_6"
        Me._lbl_gen_w_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_gen_w_6.Size = New System.Drawing.Size(95, 14)
        Me._lbl_gen_w_6.TabIndex = 57
        Me._lbl_gen_w_6.Text = "v coordinate"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(318, 304)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(80, 32)
        Me.Label10.TabIndex = 54
        Me.Label10.Text = "Number of points (2 min)"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmWgInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(935, 393)
        Me.Controls.Add(Me.barProgress)
        Me.Controls.Add(Me.fraCurrent)
        Me.Controls.Add(Me.txtBlockageFactor)
        Me.Controls.Add(Me.imgWave_def)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.txtWaveKinematicFactor)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.fraWaveTheory)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtWaveHeight)
        Me.Controls.Add(Me.txtWavePeriod)
        Me.Controls.Add(Me.txtStillWaterDepth)
        Me.Controls.Add(Me.txtGridSpacingU)
        Me.Controls.Add(Me.txtGridSpacingV)
        Me.Controls.Add(Me.txtGridOrigin_U)
        Me.Controls.Add(Me.txtGridOrigin_V)
        Me.Controls.Add(Me.txtGridPointsU)
        Me.Controls.Add(Me.txtGridPointsV)
        Me.Controls.Add(Me.cmdWaveGridView)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me._lbl_gen_w_0)
        Me.Controls.Add(Me._lbl_gen_w_1)
        Me.Controls.Add(Me._lbl_gen_w_2)
        Me.Controls.Add(Me._lbl_gen_w_3)
        Me.Controls.Add(Me._lbl_gen_w_4)
        Me.Controls.Add(Me._lbl_gen_w_5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me._lbl_gen_w_6)
        Me.Controls.Add(Me.Label10)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(52, 74)
        Me.Name = "frmWgInput"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "Wave Grid Input Data"
        CType(Me.picPlotCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCurrent.ResumeLayout(False)
        Me.fraCurrent.PerformLayout()
        CType(Me.imgWave_def, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.picWGplotCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdWGCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraWaveTheory.ResumeLayout(False)
        Me.fraWaveTheory.PerformLayout()
        CType(Me.picWaveLimits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
