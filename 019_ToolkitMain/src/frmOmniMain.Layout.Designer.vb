Partial Class frmOmniMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOmniMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLegalDisclaimer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpLicenceServer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuValidation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckupdatesM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckUpdatesNow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCheckUpdatesOnStartUp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDirectories = New System.Windows.Forms.ToolStripMenuItem
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblAoption_7 = New System.Windows.Forms.Label
        Me.cmdAOptions_7 = New System.Windows.Forms.Button
        Me.lblAoption_0 = New System.Windows.Forms.Label
        Me.lblAoption_5 = New System.Windows.Forms.Label
        Me.cmdAOptions_5 = New System.Windows.Forms.Button
        Me.lblAoption_4 = New System.Windows.Forms.Label
        Me.cmdAOptions_6 = New System.Windows.Forms.Button
        Me.cmdAOptions_4 = New System.Windows.Forms.Button
        Me.cmdAOptions_2 = New System.Windows.Forms.Button
        Me.lblAoption_1 = New System.Windows.Forms.Label
        Me.cmdAOptions_0 = New System.Windows.Forms.Button
        Me.lblAoption_6 = New System.Windows.Forms.Label
        Me.cmdAOptions_1 = New System.Windows.Forms.Button
        Me.lblAoption_3 = New System.Windows.Forms.Label
        Me.lblAoption_2 = New System.Windows.Forms.Label
        Me.cmdAOptions_3 = New System.Windows.Forms.Button
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame4 = New System.Windows.Forms.GroupBox
        Me.cmdBoption_4 = New System.Windows.Forms.Button
        Me.cmdBoption_0 = New System.Windows.Forms.Button
        Me.cmdBoption_1 = New System.Windows.Forms.Button
        Me.cmdBoption_2 = New System.Windows.Forms.Button
        Me.cmdBoption_3 = New System.Windows.Forms.Button
        Me.imgBoption_4 = New System.Windows.Forms.PictureBox
        Me.lblBoption_4 = New System.Windows.Forms.Label
        Me.lblBoption_3 = New System.Windows.Forms.Label
        Me.lblBoption_2 = New System.Windows.Forms.Label
        Me.lblBoption_1 = New System.Windows.Forms.Label
        Me.lblBoption_0 = New System.Windows.Forms.Label
        Me.imgBoption_0 = New System.Windows.Forms.PictureBox
        Me.imgBoption_1 = New System.Windows.Forms.PictureBox
        Me.imgBoption_2 = New System.Windows.Forms.PictureBox
        Me.imgBoption_3 = New System.Windows.Forms.PictureBox
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame5 = New System.Windows.Forms.GroupBox
        Me.lblCoption_9 = New System.Windows.Forms.Label
        Me.cmdCoption_9 = New System.Windows.Forms.Button
        Me.lblLine1 = New System.Windows.Forms.Label
        Me.cmdCoption_8 = New System.Windows.Forms.Button
        Me.cmdCoption_7 = New System.Windows.Forms.Button
        Me.cmdCoption_6 = New System.Windows.Forms.Button
        Me.cmdCoption_5 = New System.Windows.Forms.Button
        Me.cmdCoption_0 = New System.Windows.Forms.Button
        Me.cmdCoption_1 = New System.Windows.Forms.Button
        Me.cmdCoption_2 = New System.Windows.Forms.Button
        Me.cmdCoption_3 = New System.Windows.Forms.Button
        Me.cmdCoption_4 = New System.Windows.Forms.Button
        Me.lblCoption_8 = New System.Windows.Forms.Label
        Me.lblCoption_7 = New System.Windows.Forms.Label
        Me.lblCoption_6 = New System.Windows.Forms.Label
        Me.lblCoption_5 = New System.Windows.Forms.Label
        Me.lblCoption_4 = New System.Windows.Forms.Label
        Me.lblCoption_3 = New System.Windows.Forms.Label
        Me.lblCoption_2 = New System.Windows.Forms.Label
        Me.lblCoption_1 = New System.Windows.Forms.Label
        Me.lblCoption_0 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.cmdDoption_0 = New System.Windows.Forms.Button
        Me.cmdDOption_5 = New System.Windows.Forms.Button
        Me.cmdDOption_3 = New System.Windows.Forms.Button
        Me.cmdDOption_1 = New System.Windows.Forms.Button
        Me.cmdDOption_2 = New System.Windows.Forms.Button
        Me.lblDoption_5 = New System.Windows.Forms.Label
        Me.imgDOption_5 = New System.Windows.Forms.PictureBox
        Me.lblDoption_3 = New System.Windows.Forms.Label
        Me.lblDoption_2 = New System.Windows.Forms.Label
        Me.lblDoption_1 = New System.Windows.Forms.Label
        Me.lblDoption_0 = New System.Windows.Forms.Label
        Me.imgDOption_3 = New System.Windows.Forms.PictureBox
        Me.imgDOption_2 = New System.Windows.Forms.PictureBox
        Me.imgDOption_1 = New System.Windows.Forms.PictureBox
        Me.imgDOption_0 = New System.Windows.Forms.PictureBox
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
        Me.Frame6 = New System.Windows.Forms.GroupBox
        Me.cmdFoption_2 = New System.Windows.Forms.Button
        Me.cmdFoption_1 = New System.Windows.Forms.Button
        Me.cmdFoption_0 = New System.Windows.Forms.Button
        Me.lblFoption_2 = New System.Windows.Forms.Label
        Me.imgFoption_2 = New System.Windows.Forms.PictureBox
        Me.lblFoption_1 = New System.Windows.Forms.Label
        Me.imgFoption_1 = New System.Windows.Forms.PictureBox
        Me.imgFoption_0 = New System.Windows.Forms.PictureBox
        Me.lblFoption_0 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage
        Me.Frame7 = New System.Windows.Forms.GroupBox
        Me.LinkLabel_GWZR = New System.Windows.Forms.LinkLabel
        Me.cmdGoption_0 = New System.Windows.Forms.Button
        Me.cmdGoption_1 = New System.Windows.Forms.Button
        Me.imgGoption_0 = New System.Windows.Forms.PictureBox
        Me.lblGoption_0 = New System.Windows.Forms.Label
        Me.lblDemos = New System.Windows.Forms.Label
        Me.imgGoption_1 = New System.Windows.Forms.PictureBox
        Me.lblGoption_1 = New System.Windows.Forms.Label
        Me.lblLicenceWarning = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        CType(Me.imgBoption_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoption_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoption_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoption_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoption_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.imgDOption_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDOption_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDOption_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDOption_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDOption_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage5.SuspendLayout()
        Me.Frame6.SuspendLayout()
        CType(Me.imgFoption_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFoption_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFoption_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage6.SuspendLayout()
        Me.Frame7.SuspendLayout()
        CType(Me.imgGoption_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGoption_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.GripMargin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExit, Me.mnuLegalDisclaimer, Me.mnuHelpM, Me.mnuValidation, Me.mnuCheckupdatesM, Me.mnuDirectories})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1136, 44)
        Me.MainMenu1.TabIndex = 49
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(71, 36)
        Me.mnuExit.Text = "Exit"
        '
        'mnuLegalDisclaimer
        '
        Me.mnuLegalDisclaimer.Name = "mnuLegalDisclaimer"
        Me.mnuLegalDisclaimer.Size = New System.Drawing.Size(204, 36)
        Me.mnuLegalDisclaimer.Text = "Legal disclaimer"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout, Me.mnuHelpLicenceServer})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(84, 36)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Image = CType(resources.GetObject("mnuHelpAbout.Image"), System.Drawing.Image)
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(297, 44)
        Me.mnuHelpAbout.Text = "About"
        '
        'mnuHelpLicenceServer
        '
        Me.mnuHelpLicenceServer.Image = CType(resources.GetObject("mnuHelpLicenceServer.Image"), System.Drawing.Image)
        Me.mnuHelpLicenceServer.Name = "mnuHelpLicenceServer"
        Me.mnuHelpLicenceServer.Size = New System.Drawing.Size(297, 44)
        Me.mnuHelpLicenceServer.Text = "Licence server"
        Me.mnuHelpLicenceServer.Visible = False
        '
        'mnuValidation
        '
        Me.mnuValidation.Name = "mnuValidation"
        Me.mnuValidation.Size = New System.Drawing.Size(246, 36)
        Me.mnuValidation.Text = "Validation examples"
        '
        'mnuCheckupdatesM
        '
        Me.mnuCheckupdatesM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCheckUpdatesNow, Me.mnuCheckUpdatesOnStartUp})
        Me.mnuCheckupdatesM.Name = "mnuCheckupdatesM"
        Me.mnuCheckupdatesM.Size = New System.Drawing.Size(235, 36)
        Me.mnuCheckupdatesM.Text = "Check for updates "
        '
        'mnuCheckUpdatesNow
        '
        Me.mnuCheckUpdatesNow.Name = "mnuCheckUpdatesNow"
        Me.mnuCheckUpdatesNow.Size = New System.Drawing.Size(359, 44)
        Me.mnuCheckUpdatesNow.Text = "Check now"
        '
        'mnuCheckUpdatesOnStartUp
        '
        Me.mnuCheckUpdatesOnStartUp.Checked = True
        Me.mnuCheckUpdatesOnStartUp.CheckOnClick = True
        Me.mnuCheckUpdatesOnStartUp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuCheckUpdatesOnStartUp.Name = "mnuCheckUpdatesOnStartUp"
        Me.mnuCheckUpdatesOnStartUp.Size = New System.Drawing.Size(359, 44)
        Me.mnuCheckUpdatesOnStartUp.Text = "Check on start up"
        '
        'mnuDirectories
        '
        Me.mnuDirectories.Name = "mnuDirectories"
        Me.mnuDirectories.Size = New System.Drawing.Size(148, 36)
        Me.mnuDirectories.Text = "Directories"
        Me.mnuDirectories.Visible = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 24)
        Me.SSTab1.Location = New System.Drawing.Point(6, 79)
        Me.SSTab1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 2
        Me.SSTab1.Size = New System.Drawing.Size(1114, 648)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.GroupBox1)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(8, 32)
        Me._SSTab1_TabPage0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(1098, 608)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Analysis tools"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.GroupBox1.Controls.Add(Me.lblAoption_7)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_7)
        Me.GroupBox1.Controls.Add(Me.lblAoption_0)
        Me.GroupBox1.Controls.Add(Me.lblAoption_5)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_5)
        Me.GroupBox1.Controls.Add(Me.lblAoption_4)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_6)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_4)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_2)
        Me.GroupBox1.Controls.Add(Me.lblAoption_1)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_0)
        Me.GroupBox1.Controls.Add(Me.lblAoption_6)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_1)
        Me.GroupBox1.Controls.Add(Me.lblAoption_3)
        Me.GroupBox1.Controls.Add(Me.lblAoption_2)
        Me.GroupBox1.Controls.Add(Me.cmdAOptions_3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(1098, 577)
        Me.GroupBox1.TabIndex = 74
        Me.GroupBox1.TabStop = False
        '
        'lblAoption_7
        '
        Me.lblAoption_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_7.Location = New System.Drawing.Point(756, 367)
        Me.lblAoption_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_7.Name = "lblAoption_7"
        Me.lblAoption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_7.Size = New System.Drawing.Size(330, 62)
        Me.lblAoption_7.TabIndex = 75
        Me.lblAoption_7.Text = "Multi span analysis for continuous beams; deck stringers etc."
        '
        'cmdAOptions_7
        '
        Me.cmdAOptions_7.AutoSize = True
        Me.cmdAOptions_7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdAOptions_7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_7.Image = CType(resources.GetObject("cmdAOptions_7.Image"), System.Drawing.Image)
        Me.cmdAOptions_7.Location = New System.Drawing.Point(646, 360)
        Me.cmdAOptions_7.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_7.Name = "cmdAOptions_7"
        Me.cmdAOptions_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_7.Size = New System.Drawing.Size(38, 38)
        Me.cmdAOptions_7.TabIndex = 74
        Me.cmdAOptions_7.UseVisualStyleBackColor = True
        '
        'lblAoption_0
        '
        Me.lblAoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_0.Location = New System.Drawing.Point(130, 46)
        Me.lblAoption_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_0.Name = "lblAoption_0"
        Me.lblAoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_0.Size = New System.Drawing.Size(332, 54)
        Me.lblAoption_0.TabIndex = 22
        Me.lblAoption_0.Text = "Ring analysis using either Roark's formulae or a 2D analysis."
        '
        'lblAoption_5
        '
        Me.lblAoption_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_5.Location = New System.Drawing.Point(756, 137)
        Me.lblAoption_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_5.Name = "lblAoption_5"
        Me.lblAoption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_5.Size = New System.Drawing.Size(296, 100)
        Me.lblAoption_5.TabIndex = 47
        Me.lblAoption_5.Text = "Blast analysis. Uses equivalent SDOF numerical methods to get response of beams t" & _
            "o dynamic loads"
        '
        'cmdAOptions_5
        '
        Me.cmdAOptions_5.AutoSize = True
        Me.cmdAOptions_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_5.Image = CType(resources.GetObject("cmdAOptions_5.Image"), System.Drawing.Image)
        Me.cmdAOptions_5.Location = New System.Drawing.Point(646, 144)
        Me.cmdAOptions_5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_5.Name = "cmdAOptions_5"
        Me.cmdAOptions_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_5.Size = New System.Drawing.Size(76, 73)
        Me.cmdAOptions_5.TabIndex = 46
        Me.cmdAOptions_5.UseVisualStyleBackColor = True
        '
        'lblAoption_4
        '
        Me.lblAoption_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_4.Location = New System.Drawing.Point(756, 48)
        Me.lblAoption_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_4.Name = "lblAoption_4"
        Me.lblAoption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_4.Size = New System.Drawing.Size(302, 54)
        Me.lblAoption_4.TabIndex = 27
        Me.lblAoption_4.Text = "Checks Anode connections for wave load and pile driving fatigue."
        '
        'cmdAOptions_6
        '
        Me.cmdAOptions_6.AutoSize = True
        Me.cmdAOptions_6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmdAOptions_6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_6.Image = CType(resources.GetObject("cmdAOptions_6.Image"), System.Drawing.Image)
        Me.cmdAOptions_6.Location = New System.Drawing.Point(646, 250)
        Me.cmdAOptions_6.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_6.Name = "cmdAOptions_6"
        Me.cmdAOptions_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_6.Size = New System.Drawing.Size(38, 37)
        Me.cmdAOptions_6.TabIndex = 72
        Me.cmdAOptions_6.UseVisualStyleBackColor = True
        '
        'cmdAOptions_4
        '
        Me.cmdAOptions_4.AutoSize = True
        Me.cmdAOptions_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_4.Image = CType(resources.GetObject("cmdAOptions_4.Image"), System.Drawing.Image)
        Me.cmdAOptions_4.Location = New System.Drawing.Point(646, 38)
        Me.cmdAOptions_4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_4.Name = "cmdAOptions_4"
        Me.cmdAOptions_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_4.Size = New System.Drawing.Size(76, 73)
        Me.cmdAOptions_4.TabIndex = 26
        Me.cmdAOptions_4.UseVisualStyleBackColor = True
        '
        'cmdAOptions_2
        '
        Me.cmdAOptions_2.AutoSize = True
        Me.cmdAOptions_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_2.Image = CType(resources.GetObject("cmdAOptions_2.Image"), System.Drawing.Image)
        Me.cmdAOptions_2.Location = New System.Drawing.Point(28, 250)
        Me.cmdAOptions_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_2.Name = "cmdAOptions_2"
        Me.cmdAOptions_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_2.Size = New System.Drawing.Size(76, 73)
        Me.cmdAOptions_2.TabIndex = 2
        Me.cmdAOptions_2.UseVisualStyleBackColor = True
        '
        'lblAoption_1
        '
        Me.lblAoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_1.Location = New System.Drawing.Point(130, 167)
        Me.lblAoption_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_1.Name = "lblAoption_1"
        Me.lblAoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_1.Size = New System.Drawing.Size(302, 31)
        Me.lblAoption_1.TabIndex = 24
        Me.lblAoption_1.Text = "Roark plate loading cases."
        '
        'cmdAOptions_0
        '
        Me.cmdAOptions_0.AutoSize = True
        Me.cmdAOptions_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_0.Image = CType(resources.GetObject("cmdAOptions_0.Image"), System.Drawing.Image)
        Me.cmdAOptions_0.Location = New System.Drawing.Point(28, 38)
        Me.cmdAOptions_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_0.Name = "cmdAOptions_0"
        Me.cmdAOptions_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_0.Size = New System.Drawing.Size(76, 73)
        Me.cmdAOptions_0.TabIndex = 5
        Me.cmdAOptions_0.UseVisualStyleBackColor = True
        '
        'lblAoption_6
        '
        Me.lblAoption_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_6.Location = New System.Drawing.Point(756, 260)
        Me.lblAoption_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_6.Name = "lblAoption_6"
        Me.lblAoption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_6.Size = New System.Drawing.Size(296, 62)
        Me.lblAoption_6.TabIndex = 73
        Me.lblAoption_6.Text = "Vortex induced vibration in air to DNV-RP-C205"
        '
        'cmdAOptions_1
        '
        Me.cmdAOptions_1.AutoSize = True
        Me.cmdAOptions_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_1.Image = CType(resources.GetObject("cmdAOptions_1.Image"), System.Drawing.Image)
        Me.cmdAOptions_1.Location = New System.Drawing.Point(28, 144)
        Me.cmdAOptions_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_1.Name = "cmdAOptions_1"
        Me.cmdAOptions_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_1.Size = New System.Drawing.Size(76, 73)
        Me.cmdAOptions_1.TabIndex = 3
        Me.cmdAOptions_1.UseVisualStyleBackColor = True
        '
        'lblAoption_3
        '
        Me.lblAoption_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_3.Location = New System.Drawing.Point(130, 352)
        Me.lblAoption_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_3.Name = "lblAoption_3"
        Me.lblAoption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_3.Size = New System.Drawing.Size(278, 112)
        Me.lblAoption_3.TabIndex = 23
        Me.lblAoption_3.Text = "A 2D frame analysis with wave load generator OR calculates wave particle motion d" & _
            "ata."
        '
        'lblAoption_2
        '
        Me.lblAoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblAoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAoption_2.Location = New System.Drawing.Point(130, 260)
        Me.lblAoption_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblAoption_2.Name = "lblAoption_2"
        Me.lblAoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAoption_2.Size = New System.Drawing.Size(302, 54)
        Me.lblAoption_2.TabIndex = 21
        Me.lblAoption_2.Text = "2-D frame analysis. Includes code checking to AISC/API and BS5950"
        '
        'cmdAOptions_3
        '
        Me.cmdAOptions_3.AutoSize = True
        Me.cmdAOptions_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAOptions_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAOptions_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAOptions_3.Image = CType(resources.GetObject("cmdAOptions_3.Image"), System.Drawing.Image)
        Me.cmdAOptions_3.Location = New System.Drawing.Point(28, 360)
        Me.cmdAOptions_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdAOptions_3.Name = "cmdAOptions_3"
        Me.cmdAOptions_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAOptions_3.Size = New System.Drawing.Size(76, 73)
        Me.cmdAOptions_3.TabIndex = 4
        Me.cmdAOptions_3.UseVisualStyleBackColor = True
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.Frame4)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(8, 32)
        Me._SSTab1_TabPage1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(1098, 608)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Code checks - WSD"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdBoption_4)
        Me.Frame4.Controls.Add(Me.cmdBoption_0)
        Me.Frame4.Controls.Add(Me.cmdBoption_1)
        Me.Frame4.Controls.Add(Me.cmdBoption_2)
        Me.Frame4.Controls.Add(Me.cmdBoption_3)
        Me.Frame4.Controls.Add(Me.imgBoption_4)
        Me.Frame4.Controls.Add(Me.lblBoption_4)
        Me.Frame4.Controls.Add(Me.lblBoption_3)
        Me.Frame4.Controls.Add(Me.lblBoption_2)
        Me.Frame4.Controls.Add(Me.lblBoption_1)
        Me.Frame4.Controls.Add(Me.lblBoption_0)
        Me.Frame4.Controls.Add(Me.imgBoption_0)
        Me.Frame4.Controls.Add(Me.imgBoption_1)
        Me.Frame4.Controls.Add(Me.imgBoption_2)
        Me.Frame4.Controls.Add(Me.imgBoption_3)
        Me.Frame4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(0, 0)
        Me.Frame4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(1098, 577)
        Me.Frame4.TabIndex = 16
        Me.Frame4.TabStop = False
        '
        'cmdBoption_4
        '
        Me.cmdBoption_4.AutoSize = True
        Me.cmdBoption_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBoption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBoption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBoption_4.Image = CType(resources.GetObject("cmdBoption_4.Image"), System.Drawing.Image)
        Me.cmdBoption_4.Location = New System.Drawing.Point(432, 481)
        Me.cmdBoption_4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBoption_4.Name = "cmdBoption_4"
        Me.cmdBoption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBoption_4.Size = New System.Drawing.Size(76, 73)
        Me.cmdBoption_4.TabIndex = 53
        Me.cmdBoption_4.UseVisualStyleBackColor = True
        Me.cmdBoption_4.Visible = False
        '
        'cmdBoption_0
        '
        Me.cmdBoption_0.AutoSize = True
        Me.cmdBoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBoption_0.Image = CType(resources.GetObject("cmdBoption_0.Image"), System.Drawing.Image)
        Me.cmdBoption_0.Location = New System.Drawing.Point(368, 38)
        Me.cmdBoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBoption_0.Name = "cmdBoption_0"
        Me.cmdBoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBoption_0.Size = New System.Drawing.Size(76, 73)
        Me.cmdBoption_0.TabIndex = 20
        Me.cmdBoption_0.UseVisualStyleBackColor = True
        '
        'cmdBoption_1
        '
        Me.cmdBoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBoption_1.Image = CType(resources.GetObject("cmdBoption_1.Image"), System.Drawing.Image)
        Me.cmdBoption_1.Location = New System.Drawing.Point(368, 240)
        Me.cmdBoption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBoption_1.Name = "cmdBoption_1"
        Me.cmdBoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBoption_1.Size = New System.Drawing.Size(76, 73)
        Me.cmdBoption_1.TabIndex = 19
        Me.cmdBoption_1.UseVisualStyleBackColor = False
        '
        'cmdBoption_2
        '
        Me.cmdBoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBoption_2.Image = CType(resources.GetObject("cmdBoption_2.Image"), System.Drawing.Image)
        Me.cmdBoption_2.Location = New System.Drawing.Point(368, 144)
        Me.cmdBoption_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBoption_2.Name = "cmdBoption_2"
        Me.cmdBoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBoption_2.Size = New System.Drawing.Size(76, 73)
        Me.cmdBoption_2.TabIndex = 18
        Me.cmdBoption_2.UseVisualStyleBackColor = False
        '
        'cmdBoption_3
        '
        Me.cmdBoption_3.AutoSize = True
        Me.cmdBoption_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBoption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBoption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBoption_3.Image = CType(resources.GetObject("cmdBoption_3.Image"), System.Drawing.Image)
        Me.cmdBoption_3.Location = New System.Drawing.Point(368, 346)
        Me.cmdBoption_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdBoption_3.Name = "cmdBoption_3"
        Me.cmdBoption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBoption_3.Size = New System.Drawing.Size(76, 73)
        Me.cmdBoption_3.TabIndex = 17
        Me.cmdBoption_3.UseVisualStyleBackColor = True
        '
        'imgBoption_4
        '
        Me.imgBoption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBoption_4.Image = CType(resources.GetObject("imgBoption_4.Image"), System.Drawing.Image)
        Me.imgBoption_4.Location = New System.Drawing.Point(202, 465)
        Me.imgBoption_4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgBoption_4.Name = "imgBoption_4"
        Me.imgBoption_4.Size = New System.Drawing.Size(64, 62)
        Me.imgBoption_4.TabIndex = 54
        Me.imgBoption_4.TabStop = False
        Me.imgBoption_4.Visible = False
        '
        'lblBoption_4
        '
        Me.lblBoption_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoption_4.Location = New System.Drawing.Point(538, 490)
        Me.lblBoption_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblBoption_4.Name = "lblBoption_4"
        Me.lblBoption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoption_4.Size = New System.Drawing.Size(386, 60)
        Me.lblBoption_4.TabIndex = 54
        Me.lblBoption_4.Text = "API RP 2A  21st Ed. Supp 3: 2007   ANSI/AISC 360-10 (ASD)."
        Me.lblBoption_4.Visible = False
        '
        'lblBoption_3
        '
        Me.lblBoption_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoption_3.Location = New System.Drawing.Point(474, 354)
        Me.lblBoption_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblBoption_3.Name = "lblBoption_3"
        Me.lblBoption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoption_3.Size = New System.Drawing.Size(302, 54)
        Me.lblBoption_3.TabIndex = 35
        Me.lblBoption_3.Text = "BS 2853 runway beam code checks."
        '
        'lblBoption_2
        '
        Me.lblBoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoption_2.Location = New System.Drawing.Point(474, 156)
        Me.lblBoption_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblBoption_2.Name = "lblBoption_2"
        Me.lblBoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoption_2.Size = New System.Drawing.Size(358, 54)
        Me.lblBoption_2.TabIndex = 34
        Me.lblBoption_2.Text = "API RP 2A  WSD 22nd Ed 2014.  AISC 1989/2001."
        '
        'lblBoption_1
        '
        Me.lblBoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoption_1.Location = New System.Drawing.Point(474, 265)
        Me.lblBoption_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblBoption_1.Name = "lblBoption_1"
        Me.lblBoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoption_1.Size = New System.Drawing.Size(358, 42)
        Me.lblBoption_1.TabIndex = 33
        Me.lblBoption_1.Text = "AISC 360 LRFD and ASD"
        '
        'lblBoption_0
        '
        Me.lblBoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblBoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBoption_0.Location = New System.Drawing.Point(474, 50)
        Me.lblBoption_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblBoption_0.Name = "lblBoption_0"
        Me.lblBoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBoption_0.Size = New System.Drawing.Size(326, 60)
        Me.lblBoption_0.TabIndex = 32
        Me.lblBoption_0.Text = "API RP 2A  WSD 21st Ed 2000.  AISC 1989/2001."
        '
        'imgBoption_0
        '
        Me.imgBoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBoption_0.Image = CType(resources.GetObject("imgBoption_0.Image"), System.Drawing.Image)
        Me.imgBoption_0.Location = New System.Drawing.Point(30, 363)
        Me.imgBoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgBoption_0.Name = "imgBoption_0"
        Me.imgBoption_0.Size = New System.Drawing.Size(64, 62)
        Me.imgBoption_0.TabIndex = 55
        Me.imgBoption_0.TabStop = False
        Me.imgBoption_0.Visible = False
        '
        'imgBoption_1
        '
        Me.imgBoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBoption_1.Image = CType(resources.GetObject("imgBoption_1.Image"), System.Drawing.Image)
        Me.imgBoption_1.Location = New System.Drawing.Point(994, 383)
        Me.imgBoption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgBoption_1.Name = "imgBoption_1"
        Me.imgBoption_1.Size = New System.Drawing.Size(64, 62)
        Me.imgBoption_1.TabIndex = 56
        Me.imgBoption_1.TabStop = False
        Me.imgBoption_1.Visible = False
        '
        'imgBoption_2
        '
        Me.imgBoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBoption_2.Image = CType(resources.GetObject("imgBoption_2.Image"), System.Drawing.Image)
        Me.imgBoption_2.Location = New System.Drawing.Point(994, 488)
        Me.imgBoption_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgBoption_2.Name = "imgBoption_2"
        Me.imgBoption_2.Size = New System.Drawing.Size(64, 62)
        Me.imgBoption_2.TabIndex = 57
        Me.imgBoption_2.TabStop = False
        Me.imgBoption_2.Visible = False
        '
        'imgBoption_3
        '
        Me.imgBoption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgBoption_3.Image = CType(resources.GetObject("imgBoption_3.Image"), System.Drawing.Image)
        Me.imgBoption_3.Location = New System.Drawing.Point(70, 465)
        Me.imgBoption_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgBoption_3.Name = "imgBoption_3"
        Me.imgBoption_3.Size = New System.Drawing.Size(64, 62)
        Me.imgBoption_3.TabIndex = 58
        Me.imgBoption_3.TabStop = False
        Me.imgBoption_3.Visible = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Frame5)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(8, 32)
        Me._SSTab1_TabPage2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(1098, 608)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Code checks - LRFD"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.lblCoption_9)
        Me.Frame5.Controls.Add(Me.cmdCoption_9)
        Me.Frame5.Controls.Add(Me.lblLine1)
        Me.Frame5.Controls.Add(Me.cmdCoption_8)
        Me.Frame5.Controls.Add(Me.cmdCoption_7)
        Me.Frame5.Controls.Add(Me.cmdCoption_6)
        Me.Frame5.Controls.Add(Me.cmdCoption_5)
        Me.Frame5.Controls.Add(Me.cmdCoption_0)
        Me.Frame5.Controls.Add(Me.cmdCoption_1)
        Me.Frame5.Controls.Add(Me.cmdCoption_2)
        Me.Frame5.Controls.Add(Me.cmdCoption_3)
        Me.Frame5.Controls.Add(Me.cmdCoption_4)
        Me.Frame5.Controls.Add(Me.lblCoption_8)
        Me.Frame5.Controls.Add(Me.lblCoption_7)
        Me.Frame5.Controls.Add(Me.lblCoption_6)
        Me.Frame5.Controls.Add(Me.lblCoption_5)
        Me.Frame5.Controls.Add(Me.lblCoption_4)
        Me.Frame5.Controls.Add(Me.lblCoption_3)
        Me.Frame5.Controls.Add(Me.lblCoption_2)
        Me.Frame5.Controls.Add(Me.lblCoption_1)
        Me.Frame5.Controls.Add(Me.lblCoption_0)
        Me.Frame5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(0, 0)
        Me.Frame5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(1098, 577)
        Me.Frame5.TabIndex = 6
        Me.Frame5.TabStop = False
        '
        'lblCoption_9
        '
        Me.lblCoption_9.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_9.Location = New System.Drawing.Point(132, 273)
        Me.lblCoption_9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_9.Name = "lblCoption_9"
        Me.lblCoption_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_9.Size = New System.Drawing.Size(314, 35)
        Me.lblCoption_9.TabIndex = 86
        Me.lblCoption_9.Text = "Canadian steel design S16-09"
        '
        'cmdCoption_9
        '
        Me.cmdCoption_9.AutoSize = True
        Me.cmdCoption_9.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_9.Image = CType(resources.GetObject("cmdCoption_9.Image"), System.Drawing.Image)
        Me.cmdCoption_9.Location = New System.Drawing.Point(30, 252)
        Me.cmdCoption_9.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_9.Name = "cmdCoption_9"
        Me.cmdCoption_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_9.Size = New System.Drawing.Size(80, 73)
        Me.cmdCoption_9.TabIndex = 85
        Me.cmdCoption_9.UseVisualStyleBackColor = True
        '
        'lblLine1
        '
        Me.lblLine1.BackColor = System.Drawing.Color.Black
        Me.lblLine1.Location = New System.Drawing.Point(538, 475)
        Me.lblLine1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(20, 40)
        Me.lblLine1.TabIndex = 84
        Me.lblLine1.Visible = False
        '
        'cmdCoption_8
        '
        Me.cmdCoption_8.AutoSize = True
        Me.cmdCoption_8.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_8.Image = CType(resources.GetObject("cmdCoption_8.Image"), System.Drawing.Image)
        Me.cmdCoption_8.Location = New System.Drawing.Point(632, 38)
        Me.cmdCoption_8.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_8.Name = "cmdCoption_8"
        Me.cmdCoption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_8.Size = New System.Drawing.Size(76, 73)
        Me.cmdCoption_8.TabIndex = 74
        Me.cmdCoption_8.UseVisualStyleBackColor = True
        '
        'cmdCoption_7
        '
        Me.cmdCoption_7.AutoSize = True
        Me.cmdCoption_7.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_7.Image = CType(resources.GetObject("cmdCoption_7.Image"), System.Drawing.Image)
        Me.cmdCoption_7.Location = New System.Drawing.Point(30, 487)
        Me.cmdCoption_7.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_7.Name = "cmdCoption_7"
        Me.cmdCoption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_7.Size = New System.Drawing.Size(76, 73)
        Me.cmdCoption_7.TabIndex = 70
        Me.cmdCoption_7.UseVisualStyleBackColor = True
        Me.cmdCoption_7.Visible = False
        '
        'cmdCoption_6
        '
        Me.cmdCoption_6.AutoSize = True
        Me.cmdCoption_6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_6.Image = CType(resources.GetObject("cmdCoption_6.Image"), System.Drawing.Image)
        Me.cmdCoption_6.Location = New System.Drawing.Point(30, 390)
        Me.cmdCoption_6.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_6.Name = "cmdCoption_6"
        Me.cmdCoption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_6.Size = New System.Drawing.Size(76, 73)
        Me.cmdCoption_6.TabIndex = 55
        Me.cmdCoption_6.UseVisualStyleBackColor = True
        Me.cmdCoption_6.Visible = False
        '
        'cmdCoption_5
        '
        Me.cmdCoption_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_5.Image = CType(resources.GetObject("cmdCoption_5.Image"), System.Drawing.Image)
        Me.cmdCoption_5.Location = New System.Drawing.Point(30, 38)
        Me.cmdCoption_5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_5.Name = "cmdCoption_5"
        Me.cmdCoption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_5.Size = New System.Drawing.Size(76, 73)
        Me.cmdCoption_5.TabIndex = 49
        Me.cmdCoption_5.UseVisualStyleBackColor = True
        '
        'cmdCoption_0
        '
        Me.cmdCoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_0.Image = CType(resources.GetObject("cmdCoption_0.Image"), System.Drawing.Image)
        Me.cmdCoption_0.Location = New System.Drawing.Point(30, 144)
        Me.cmdCoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_0.Name = "cmdCoption_0"
        Me.cmdCoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_0.Size = New System.Drawing.Size(76, 73)
        Me.cmdCoption_0.TabIndex = 11
        Me.cmdCoption_0.UseVisualStyleBackColor = True
        '
        'cmdCoption_1
        '
        Me.cmdCoption_1.AutoSize = True
        Me.cmdCoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_1.Image = CType(resources.GetObject("cmdCoption_1.Image"), System.Drawing.Image)
        Me.cmdCoption_1.Location = New System.Drawing.Point(636, 144)
        Me.cmdCoption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_1.Name = "cmdCoption_1"
        Me.cmdCoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_1.Size = New System.Drawing.Size(76, 73)
        Me.cmdCoption_1.TabIndex = 10
        Me.cmdCoption_1.UseVisualStyleBackColor = True
        '
        'cmdCoption_2
        '
        Me.cmdCoption_2.AutoSize = True
        Me.cmdCoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_2.Image = CType(resources.GetObject("cmdCoption_2.Image"), System.Drawing.Image)
        Me.cmdCoption_2.Location = New System.Drawing.Point(636, 252)
        Me.cmdCoption_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_2.Name = "cmdCoption_2"
        Me.cmdCoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_2.Size = New System.Drawing.Size(80, 73)
        Me.cmdCoption_2.TabIndex = 9
        Me.cmdCoption_2.UseVisualStyleBackColor = True
        '
        'cmdCoption_3
        '
        Me.cmdCoption_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_3.Location = New System.Drawing.Point(478, 506)
        Me.cmdCoption_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_3.Name = "cmdCoption_3"
        Me.cmdCoption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_3.Size = New System.Drawing.Size(20, 42)
        Me.cmdCoption_3.TabIndex = 8
        Me.cmdCoption_3.UseVisualStyleBackColor = True
        Me.cmdCoption_3.Visible = False
        '
        'cmdCoption_4
        '
        Me.cmdCoption_4.AutoSize = True
        Me.cmdCoption_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCoption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCoption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCoption_4.Image = CType(resources.GetObject("cmdCoption_4.Image"), System.Drawing.Image)
        Me.cmdCoption_4.Location = New System.Drawing.Point(636, 360)
        Me.cmdCoption_4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdCoption_4.Name = "cmdCoption_4"
        Me.cmdCoption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCoption_4.Size = New System.Drawing.Size(80, 71)
        Me.cmdCoption_4.TabIndex = 7
        Me.cmdCoption_4.UseVisualStyleBackColor = True
        '
        'lblCoption_8
        '
        Me.lblCoption_8.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_8.Location = New System.Drawing.Point(738, 48)
        Me.lblCoption_8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_8.Name = "lblCoption_8"
        Me.lblCoption_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_8.Size = New System.Drawing.Size(224, 65)
        Me.lblCoption_8.TabIndex = 75
        Me.lblCoption_8.Text = "BS EN 1993-1-1:2005  (Eurocode 3)"
        '
        'lblCoption_7
        '
        Me.lblCoption_7.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_7.Location = New System.Drawing.Point(132, 488)
        Me.lblCoption_7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_7.Name = "lblCoption_7"
        Me.lblCoption_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_7.Size = New System.Drawing.Size(314, 60)
        Me.lblCoption_7.TabIndex = 71
        Me.lblCoption_7.Text = "NORSOK N-004 Rev2: 2004 BS EN 1993-1-1:2005 (EC 3)"
        Me.lblCoption_7.Visible = False
        '
        'lblCoption_6
        '
        Me.lblCoption_6.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_6.Location = New System.Drawing.Point(132, 402)
        Me.lblCoption_6.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_6.Name = "lblCoption_6"
        Me.lblCoption_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_6.Size = New System.Drawing.Size(384, 54)
        Me.lblCoption_6.TabIndex = 56
        Me.lblCoption_6.Text = "API RP 2A - LRFD 1st Ed 1993/2003  ANSI/AISC 360-10 (LRFD)."
        Me.lblCoption_6.Visible = False
        '
        'lblCoption_5
        '
        Me.lblCoption_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_5.Location = New System.Drawing.Point(132, 48)
        Me.lblCoption_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_5.Name = "lblCoption_5"
        Me.lblCoption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_5.Size = New System.Drawing.Size(314, 58)
        Me.lblCoption_5.TabIndex = 50
        Me.lblCoption_5.Text = "NORSOK N-004 Rev 3: 2013 BS EN 1993-1-1:2005 (EC3)"
        '
        'lblCoption_4
        '
        Me.lblCoption_4.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_4.Location = New System.Drawing.Point(738, 369)
        Me.lblCoption_4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_4.Name = "lblCoption_4"
        Me.lblCoption_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_4.Size = New System.Drawing.Size(280, 50)
        Me.lblCoption_4.TabIndex = 40
        Me.lblCoption_4.Text = "Design of stiffened panels to DNV-RP-C201, 2010"
        '
        'lblCoption_3
        '
        Me.lblCoption_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_3.Location = New System.Drawing.Point(472, 481)
        Me.lblCoption_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_3.Name = "lblCoption_3"
        Me.lblCoption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_3.Size = New System.Drawing.Size(30, 54)
        Me.lblCoption_3.TabIndex = 39
        Me.lblCoption_3.Text = "BS 5950 Part 1:2000"
        Me.lblCoption_3.Visible = False
        '
        'lblCoption_2
        '
        Me.lblCoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_2.Location = New System.Drawing.Point(738, 273)
        Me.lblCoption_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_2.Name = "lblCoption_2"
        Me.lblCoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_2.Size = New System.Drawing.Size(346, 31)
        Me.lblCoption_2.TabIndex = 38
        Me.lblCoption_2.Text = "Runway beam to BS EN 1993-6"
        '
        'lblCoption_1
        '
        Me.lblCoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_1.Location = New System.Drawing.Point(744, 154)
        Me.lblCoption_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_1.Name = "lblCoption_1"
        Me.lblCoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_1.Size = New System.Drawing.Size(314, 54)
        Me.lblCoption_1.TabIndex = 37
        Me.lblCoption_1.Text = "BS EN ISO 19902:2007            BS EN 1993-1-1:2005  (EC3)  "
        '
        'lblCoption_0
        '
        Me.lblCoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblCoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCoption_0.Location = New System.Drawing.Point(132, 169)
        Me.lblCoption_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblCoption_0.Name = "lblCoption_0"
        Me.lblCoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCoption_0.Size = New System.Drawing.Size(314, 35)
        Me.lblCoption_0.TabIndex = 36
        Me.lblCoption_0.Text = "AISC 360 LRFD and ASD"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me.Frame3)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(8, 32)
        Me._SSTab1_TabPage3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(1098, 608)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = " Utilities "
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdDoption_0)
        Me.Frame3.Controls.Add(Me.cmdDOption_5)
        Me.Frame3.Controls.Add(Me.cmdDOption_3)
        Me.Frame3.Controls.Add(Me.cmdDOption_1)
        Me.Frame3.Controls.Add(Me.cmdDOption_2)
        Me.Frame3.Controls.Add(Me.lblDoption_5)
        Me.Frame3.Controls.Add(Me.imgDOption_5)
        Me.Frame3.Controls.Add(Me.lblDoption_3)
        Me.Frame3.Controls.Add(Me.lblDoption_2)
        Me.Frame3.Controls.Add(Me.lblDoption_1)
        Me.Frame3.Controls.Add(Me.lblDoption_0)
        Me.Frame3.Controls.Add(Me.imgDOption_3)
        Me.Frame3.Controls.Add(Me.imgDOption_2)
        Me.Frame3.Controls.Add(Me.imgDOption_1)
        Me.Frame3.Controls.Add(Me.imgDOption_0)
        Me.Frame3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 0)
        Me.Frame3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(1098, 577)
        Me.Frame3.TabIndex = 12
        Me.Frame3.TabStop = False
        '
        'cmdDoption_0
        '
        Me.cmdDoption_0.AutoSize = True
        Me.cmdDoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDoption_0.Image = CType(resources.GetObject("cmdDoption_0.Image"), System.Drawing.Image)
        Me.cmdDoption_0.Location = New System.Drawing.Point(360, 38)
        Me.cmdDoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdDoption_0.Name = "cmdDoption_0"
        Me.cmdDoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDoption_0.Size = New System.Drawing.Size(76, 73)
        Me.cmdDoption_0.TabIndex = 58
        Me.cmdDoption_0.UseVisualStyleBackColor = True
        '
        'cmdDOption_5
        '
        Me.cmdDOption_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDOption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDOption_5.Location = New System.Drawing.Point(768, 440)
        Me.cmdDOption_5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdDOption_5.Name = "cmdDOption_5"
        Me.cmdDOption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDOption_5.Size = New System.Drawing.Size(44, 42)
        Me.cmdDOption_5.TabIndex = 51
        Me.cmdDOption_5.UseVisualStyleBackColor = True
        Me.cmdDOption_5.Visible = False
        '
        'cmdDOption_3
        '
        Me.cmdDOption_3.AutoSize = True
        Me.cmdDOption_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDOption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDOption_3.Image = CType(resources.GetObject("cmdDOption_3.Image"), System.Drawing.Image)
        Me.cmdDOption_3.Location = New System.Drawing.Point(360, 356)
        Me.cmdDOption_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdDOption_3.Name = "cmdDOption_3"
        Me.cmdDOption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDOption_3.Size = New System.Drawing.Size(76, 73)
        Me.cmdDOption_3.TabIndex = 25
        Me.cmdDOption_3.UseVisualStyleBackColor = True
        '
        'cmdDOption_1
        '
        Me.cmdDOption_1.AutoSize = True
        Me.cmdDOption_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDOption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDOption_1.Image = CType(resources.GetObject("cmdDOption_1.Image"), System.Drawing.Image)
        Me.cmdDOption_1.Location = New System.Drawing.Point(360, 144)
        Me.cmdDOption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdDOption_1.Name = "cmdDOption_1"
        Me.cmdDOption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDOption_1.Size = New System.Drawing.Size(76, 73)
        Me.cmdDOption_1.TabIndex = 15
        Me.cmdDOption_1.UseVisualStyleBackColor = True
        '
        'cmdDOption_2
        '
        Me.cmdDOption_2.AutoSize = True
        Me.cmdDOption_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDOption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDOption_2.Image = CType(resources.GetObject("cmdDOption_2.Image"), System.Drawing.Image)
        Me.cmdDOption_2.Location = New System.Drawing.Point(360, 250)
        Me.cmdDOption_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdDOption_2.Name = "cmdDOption_2"
        Me.cmdDOption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDOption_2.Size = New System.Drawing.Size(76, 73)
        Me.cmdDOption_2.TabIndex = 14
        Me.cmdDOption_2.UseVisualStyleBackColor = True
        '
        'lblDoption_5
        '
        Me.lblDoption_5.BackColor = System.Drawing.SystemColors.Control
        Me.lblDoption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoption_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDoption_5.Location = New System.Drawing.Point(900, 427)
        Me.lblDoption_5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDoption_5.Name = "lblDoption_5"
        Me.lblDoption_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoption_5.Size = New System.Drawing.Size(70, 75)
        Me.lblDoption_5.TabIndex = 52
        Me.lblDoption_5.Text = "Extract member forces and joint connectivity data from STAAD analysis."
        Me.lblDoption_5.Visible = False
        '
        'imgDOption_5
        '
        Me.imgDOption_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDOption_5.Image = CType(resources.GetObject("imgDOption_5.Image"), System.Drawing.Image)
        Me.imgDOption_5.Location = New System.Drawing.Point(824, 440)
        Me.imgDOption_5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgDOption_5.Name = "imgDOption_5"
        Me.imgDOption_5.Size = New System.Drawing.Size(64, 62)
        Me.imgDOption_5.TabIndex = 53
        Me.imgDOption_5.TabStop = False
        Me.imgDOption_5.Visible = False
        '
        'lblDoption_3
        '
        Me.lblDoption_3.BackColor = System.Drawing.SystemColors.Control
        Me.lblDoption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoption_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDoption_3.Location = New System.Drawing.Point(468, 363)
        Me.lblDoption_3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDoption_3.Name = "lblDoption_3"
        Me.lblDoption_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoption_3.Size = New System.Drawing.Size(344, 65)
        Me.lblDoption_3.TabIndex = 31
        Me.lblDoption_3.Text = "Calculates the geometry of typical framing patterns. "
        '
        'lblDoption_2
        '
        Me.lblDoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblDoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDoption_2.Location = New System.Drawing.Point(468, 260)
        Me.lblDoption_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDoption_2.Name = "lblDoption_2"
        Me.lblDoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoption_2.Size = New System.Drawing.Size(344, 54)
        Me.lblDoption_2.TabIndex = 30
        Me.lblDoption_2.Text = "Converts typical units, metric and imperial."
        '
        'lblDoption_1
        '
        Me.lblDoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblDoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDoption_1.Location = New System.Drawing.Point(468, 144)
        Me.lblDoption_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDoption_1.Name = "lblDoption_1"
        Me.lblDoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoption_1.Size = New System.Drawing.Size(344, 83)
        Me.lblDoption_1.TabIndex = 29
        Me.lblDoption_1.Text = "Calculates properties of complex sections by adding various element shapes"
        '
        'lblDoption_0
        '
        Me.lblDoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblDoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDoption_0.Location = New System.Drawing.Point(468, 44)
        Me.lblDoption_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDoption_0.Name = "lblDoption_0"
        Me.lblDoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDoption_0.Size = New System.Drawing.Size(344, 83)
        Me.lblDoption_0.TabIndex = 28
        Me.lblDoption_0.Text = "Calculates section properties of typical section shapes. Also contains standard s" & _
            "ections data."
        '
        'imgDOption_3
        '
        Me.imgDOption_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDOption_3.Image = CType(resources.GetObject("imgDOption_3.Image"), System.Drawing.Image)
        Me.imgDOption_3.Location = New System.Drawing.Point(52, 304)
        Me.imgDOption_3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgDOption_3.Name = "imgDOption_3"
        Me.imgDOption_3.Size = New System.Drawing.Size(64, 62)
        Me.imgDOption_3.TabIndex = 54
        Me.imgDOption_3.TabStop = False
        Me.imgDOption_3.Visible = False
        '
        'imgDOption_2
        '
        Me.imgDOption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDOption_2.Image = CType(resources.GetObject("imgDOption_2.Image"), System.Drawing.Image)
        Me.imgDOption_2.Location = New System.Drawing.Point(52, 223)
        Me.imgDOption_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgDOption_2.Name = "imgDOption_2"
        Me.imgDOption_2.Size = New System.Drawing.Size(64, 62)
        Me.imgDOption_2.TabIndex = 55
        Me.imgDOption_2.TabStop = False
        Me.imgDOption_2.Visible = False
        '
        'imgDOption_1
        '
        Me.imgDOption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDOption_1.Image = CType(resources.GetObject("imgDOption_1.Image"), System.Drawing.Image)
        Me.imgDOption_1.Location = New System.Drawing.Point(52, 137)
        Me.imgDOption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgDOption_1.Name = "imgDOption_1"
        Me.imgDOption_1.Size = New System.Drawing.Size(64, 62)
        Me.imgDOption_1.TabIndex = 56
        Me.imgDOption_1.TabStop = False
        Me.imgDOption_1.Visible = False
        '
        'imgDOption_0
        '
        Me.imgDOption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDOption_0.Image = CType(resources.GetObject("imgDOption_0.Image"), System.Drawing.Image)
        Me.imgDOption_0.Location = New System.Drawing.Point(52, 52)
        Me.imgDOption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgDOption_0.Name = "imgDOption_0"
        Me.imgDOption_0.Size = New System.Drawing.Size(64, 62)
        Me.imgDOption_0.TabIndex = 57
        Me.imgDOption_0.TabStop = False
        Me.imgDOption_0.Visible = False
        '
        '_SSTab1_TabPage5
        '
        Me._SSTab1_TabPage5.Controls.Add(Me.Frame6)
        Me._SSTab1_TabPage5.Location = New System.Drawing.Point(8, 32)
        Me._SSTab1_TabPage5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
        Me._SSTab1_TabPage5.Size = New System.Drawing.Size(1098, 608)
        Me._SSTab1_TabPage5.TabIndex = 5
        Me._SSTab1_TabPage5.Text = "Foundations"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cmdFoption_2)
        Me.Frame6.Controls.Add(Me.cmdFoption_1)
        Me.Frame6.Controls.Add(Me.cmdFoption_0)
        Me.Frame6.Controls.Add(Me.lblFoption_2)
        Me.Frame6.Controls.Add(Me.imgFoption_2)
        Me.Frame6.Controls.Add(Me.lblFoption_1)
        Me.Frame6.Controls.Add(Me.imgFoption_1)
        Me.Frame6.Controls.Add(Me.imgFoption_0)
        Me.Frame6.Controls.Add(Me.lblFoption_0)
        Me.Frame6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(0, 0)
        Me.Frame6.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(1098, 577)
        Me.Frame6.TabIndex = 57
        Me.Frame6.TabStop = False
        '
        'cmdFoption_2
        '
        Me.cmdFoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFoption_2.Location = New System.Drawing.Point(306, 271)
        Me.cmdFoption_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdFoption_2.Name = "cmdFoption_2"
        Me.cmdFoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFoption_2.Size = New System.Drawing.Size(44, 42)
        Me.cmdFoption_2.TabIndex = 62
        Me.cmdFoption_2.UseVisualStyleBackColor = True
        Me.cmdFoption_2.Visible = False
        '
        'cmdFoption_1
        '
        Me.cmdFoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFoption_1.Location = New System.Drawing.Point(306, 169)
        Me.cmdFoption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdFoption_1.Name = "cmdFoption_1"
        Me.cmdFoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFoption_1.Size = New System.Drawing.Size(44, 42)
        Me.cmdFoption_1.TabIndex = 60
        Me.cmdFoption_1.UseVisualStyleBackColor = True
        Me.cmdFoption_1.Visible = False
        '
        'cmdFoption_0
        '
        Me.cmdFoption_0.AutoSize = True
        Me.cmdFoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFoption_0.Image = CType(resources.GetObject("cmdFoption_0.Image"), System.Drawing.Image)
        Me.cmdFoption_0.Location = New System.Drawing.Point(398, 56)
        Me.cmdFoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdFoption_0.Name = "cmdFoption_0"
        Me.cmdFoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFoption_0.Size = New System.Drawing.Size(76, 73)
        Me.cmdFoption_0.TabIndex = 59
        Me.cmdFoption_0.UseVisualStyleBackColor = True
        '
        'lblFoption_2
        '
        Me.lblFoption_2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFoption_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFoption_2.Location = New System.Drawing.Point(504, 265)
        Me.lblFoption_2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblFoption_2.Name = "lblFoption_2"
        Me.lblFoption_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFoption_2.Size = New System.Drawing.Size(332, 50)
        Me.lblFoption_2.TabIndex = 63
        Me.lblFoption_2.Text = "Post processes an ASAS SPLINTER output file."
        Me.lblFoption_2.Visible = False
        '
        'imgFoption_2
        '
        Me.imgFoption_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFoption_2.Image = CType(resources.GetObject("imgFoption_2.Image"), System.Drawing.Image)
        Me.imgFoption_2.Location = New System.Drawing.Point(396, 265)
        Me.imgFoption_2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgFoption_2.Name = "imgFoption_2"
        Me.imgFoption_2.Size = New System.Drawing.Size(64, 62)
        Me.imgFoption_2.TabIndex = 64
        Me.imgFoption_2.TabStop = False
        Me.imgFoption_2.Visible = False
        '
        'lblFoption_1
        '
        Me.lblFoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblFoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFoption_1.Location = New System.Drawing.Point(498, 162)
        Me.lblFoption_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblFoption_1.Name = "lblFoption_1"
        Me.lblFoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFoption_1.Size = New System.Drawing.Size(336, 75)
        Me.lblFoption_1.TabIndex = 61
        Me.lblFoption_1.Text = "Calculates factor of safety for pad foundations using various methods."
        Me.lblFoption_1.Visible = False
        '
        'imgFoption_1
        '
        Me.imgFoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFoption_1.Image = CType(resources.GetObject("imgFoption_1.Image"), System.Drawing.Image)
        Me.imgFoption_1.Location = New System.Drawing.Point(398, 156)
        Me.imgFoption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgFoption_1.Name = "imgFoption_1"
        Me.imgFoption_1.Size = New System.Drawing.Size(64, 62)
        Me.imgFoption_1.TabIndex = 65
        Me.imgFoption_1.TabStop = False
        Me.imgFoption_1.Visible = False
        '
        'imgFoption_0
        '
        Me.imgFoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgFoption_0.Image = CType(resources.GetObject("imgFoption_0.Image"), System.Drawing.Image)
        Me.imgFoption_0.Location = New System.Drawing.Point(398, 383)
        Me.imgFoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgFoption_0.Name = "imgFoption_0"
        Me.imgFoption_0.Size = New System.Drawing.Size(64, 62)
        Me.imgFoption_0.TabIndex = 66
        Me.imgFoption_0.TabStop = False
        Me.imgFoption_0.Visible = False
        '
        'lblFoption_0
        '
        Me.lblFoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblFoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFoption_0.Location = New System.Drawing.Point(498, 52)
        Me.lblFoption_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblFoption_0.Name = "lblFoption_0"
        Me.lblFoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFoption_0.Size = New System.Drawing.Size(272, 77)
        Me.lblFoption_0.TabIndex = 58
        Me.lblFoption_0.Text = "Calculate the response of slab and piled foundations to dynamic loading"
        '
        '_SSTab1_TabPage6
        '
        Me._SSTab1_TabPage6.Controls.Add(Me.Frame7)
        Me._SSTab1_TabPage6.Location = New System.Drawing.Point(8, 32)
        Me._SSTab1_TabPage6.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(1098, 608)
        Me._SSTab1_TabPage6.TabIndex = 6
        Me._SSTab1_TabPage6.Text = "Translations"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.LinkLabel_GWZR)
        Me.Frame7.Controls.Add(Me.cmdGoption_0)
        Me.Frame7.Controls.Add(Me.cmdGoption_1)
        Me.Frame7.Controls.Add(Me.imgGoption_0)
        Me.Frame7.Controls.Add(Me.lblGoption_0)
        Me.Frame7.Controls.Add(Me.lblDemos)
        Me.Frame7.Controls.Add(Me.imgGoption_1)
        Me.Frame7.Controls.Add(Me.lblGoption_1)
        Me.Frame7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(0, 0)
        Me.Frame7.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(1098, 577)
        Me.Frame7.TabIndex = 64
        Me.Frame7.TabStop = False
        '
        'LinkLabel_GWZR
        '
        Me.LinkLabel_GWZR.AutoSize = True
        Me.LinkLabel_GWZR.Location = New System.Drawing.Point(696, 52)
        Me.LinkLabel_GWZR.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LinkLabel_GWZR.Name = "LinkLabel_GWZR"
        Me.LinkLabel_GWZR.Size = New System.Drawing.Size(325, 25)
        Me.LinkLabel_GWZR.TabIndex = 79
        Me.LinkLabel_GWZR.TabStop = True
        Me.LinkLabel_GWZR.Text = "GWRZ translation installation file"
        '
        'cmdGoption_0
        '
        Me.cmdGoption_0.AutoSize = True
        Me.cmdGoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGoption_0.Image = CType(resources.GetObject("cmdGoption_0.Image"), System.Drawing.Image)
        Me.cmdGoption_0.Location = New System.Drawing.Point(368, 215)
        Me.cmdGoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdGoption_0.Name = "cmdGoption_0"
        Me.cmdGoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGoption_0.Size = New System.Drawing.Size(104, 79)
        Me.cmdGoption_0.TabIndex = 66
        Me.cmdGoption_0.UseVisualStyleBackColor = True
        '
        'cmdGoption_1
        '
        Me.cmdGoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGoption_1.Location = New System.Drawing.Point(242, 465)
        Me.cmdGoption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.cmdGoption_1.Name = "cmdGoption_1"
        Me.cmdGoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGoption_1.Size = New System.Drawing.Size(104, 42)
        Me.cmdGoption_1.TabIndex = 65
        Me.cmdGoption_1.Text = "SQWZY"
        Me.cmdGoption_1.UseVisualStyleBackColor = True
        Me.cmdGoption_1.Visible = False
        '
        'imgGoption_0
        '
        Me.imgGoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGoption_0.Image = CType(resources.GetObject("imgGoption_0.Image"), System.Drawing.Image)
        Me.imgGoption_0.Location = New System.Drawing.Point(510, 379)
        Me.imgGoption_0.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgGoption_0.Name = "imgGoption_0"
        Me.imgGoption_0.Size = New System.Drawing.Size(64, 62)
        Me.imgGoption_0.TabIndex = 77
        Me.imgGoption_0.TabStop = False
        Me.imgGoption_0.Visible = False
        '
        'lblGoption_0
        '
        Me.lblGoption_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblGoption_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGoption_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGoption_0.Location = New System.Drawing.Point(504, 225)
        Me.lblGoption_0.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblGoption_0.Name = "lblGoption_0"
        Me.lblGoption_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGoption_0.Size = New System.Drawing.Size(398, 54)
        Me.lblGoption_0.TabIndex = 69
        Me.lblGoption_0.Text = "GWZR. Translate structural analysis data files between analysis programmes"
        '
        'lblDemos
        '
        Me.lblDemos.BackColor = System.Drawing.SystemColors.Control
        Me.lblDemos.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDemos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDemos.Location = New System.Drawing.Point(12, 52)
        Me.lblDemos.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblDemos.Name = "lblDemos"
        Me.lblDemos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDemos.Size = New System.Drawing.Size(672, 119)
        Me.lblDemos.TabIndex = 68
        Me.lblDemos.Text = "A demonstration version of GWZR can be downloaded from this link:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Save the downloaded zip file," & _
            " extract and double click on setup.exe. GWZR will then install."
        '
        'imgGoption_1
        '
        Me.imgGoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgGoption_1.Image = CType(resources.GetObject("imgGoption_1.Image"), System.Drawing.Image)
        Me.imgGoption_1.Location = New System.Drawing.Point(406, 446)
        Me.imgGoption_1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.imgGoption_1.Name = "imgGoption_1"
        Me.imgGoption_1.Size = New System.Drawing.Size(64, 62)
        Me.imgGoption_1.TabIndex = 78
        Me.imgGoption_1.TabStop = False
        Me.imgGoption_1.Visible = False
        '
        'lblGoption_1
        '
        Me.lblGoption_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblGoption_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGoption_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGoption_1.Location = New System.Drawing.Point(482, 446)
        Me.lblGoption_1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblGoption_1.Name = "lblGoption_1"
        Me.lblGoption_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGoption_1.Size = New System.Drawing.Size(440, 77)
        Me.lblGoption_1.TabIndex = 67
        Me.lblGoption_1.Text = "Translate structural analysis data files between CAESAR pipe stress analysis appli" & _
            "cation and ABAQUS"
        Me.lblGoption_1.Visible = False
        '
        'lblLicenceWarning
        '
        Me.lblLicenceWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblLicenceWarning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLicenceWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLicenceWarning.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLicenceWarning.Location = New System.Drawing.Point(0, 46)
        Me.lblLicenceWarning.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.lblLicenceWarning.Name = "lblLicenceWarning"
        Me.lblLicenceWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLicenceWarning.Size = New System.Drawing.Size(1132, 29)
        Me.lblLicenceWarning.TabIndex = 48
        Me.lblLicenceWarning.Text = "Licence expires within 14 days"
        Me.lblLicenceWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblLicenceWarning.Visible = False
        '
        'frmOmniMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1136, 733)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.lblLicenceWarning)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(117, 118)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOmniMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Toolkit (.NET) "
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        CType(Me.imgBoption_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoption_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoption_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoption_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoption_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        CType(Me.imgDOption_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDOption_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDOption_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDOption_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDOption_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        CType(Me.imgFoption_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFoption_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFoption_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        CType(Me.imgGoption_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGoption_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
