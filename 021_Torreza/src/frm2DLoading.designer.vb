Partial Class frm2DLoading
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm2DLoading))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_analyse = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewAnalysisOutputFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBar = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewNodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewMembers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewSupports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewStructure = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCalculator = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me._mnuHTMLhelp_1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem
        Me.tabLoads = New System.Windows.Forms.TabControl
        Me.TabPageTorreZas = New System.Windows.Forms.TabPage
        Me.picGrowthApplied = New System.Windows.Forms.PictureBox
        Me.lblGrowthApplied = New System.Windows.Forms.Label
        Me.picCurrentApplied = New System.Windows.Forms.PictureBox
        Me.lblCurrentApplied = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.grdTorreZaData = New System.Windows.Forms.DataGridView
        Me.cmdGenerateTorreZas = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLoadFactor_W = New System.Windows.Forms.TextBox
        Me.txtLoadFactor_D1 = New System.Windows.Forms.TextBox
        Me._lblgeneral_4 = New System.Windows.Forms.Label
        Me._lblgeneral_2 = New System.Windows.Forms.Label
        Me.chkIncludeBuoyancy = New System.Windows.Forms.CheckBox
        Me.chkIncludeSelfWeight = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtCurrentVelFactor = New System.Windows.Forms.TextBox
        Me.txtSeaBed_Ycoord = New System.Windows.Forms.TextBox
        Me.txtCrest_Xcoord = New System.Windows.Forms.TextBox
        Me.txtStillWaterDepth = New System.Windows.Forms.TextBox
        Me.txtWavePeriod = New System.Windows.Forms.TextBox
        Me.txtWaveHeight = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPageNodeLoads = New System.Windows.Forms.TabPage
        Me.cmdClearNodeLoads = New System.Windows.Forms.Button
        Me._lblgeneral_0 = New System.Windows.Forms.Label
        Me.grid_node_loads = New System.Windows.Forms.DataGridView
        Me._img_node_load_0 = New System.Windows.Forms.PictureBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmdCurrentClear = New System.Windows.Forms.Button
        Me.lblErrorCurrent = New System.Windows.Forms.Label
        Me.cmdCurrentApply = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.picPlotCurrent = New System.Windows.Forms.PictureBox
        Me.grdCurrent = New System.Windows.Forms.DataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.cmdGrowthApply = New System.Windows.Forms.Button
        Me.lblErrorGrowth = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdMG_Clear = New System.Windows.Forms.Button
        Me.picPlotMG = New System.Windows.Forms.PictureBox
        Me.grdMarineGrowth = New System.Windows.Forms.DataGridView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmd_to_geometry = New System.Windows.Forms.Button
        Me.lbl_error = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.tabLoads.SuspendLayout()
        Me.TabPageTorreZas.SuspendLayout()
        CType(Me.picGrowthApplied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurrentApplied, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdTorreZaData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageNodeLoads.SuspendLayout()
        CType(Me.grid_node_loads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._img_node_load_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.picPlotCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.picPlotMG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMarineGrowth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_analyse
        '
        Me.cmd_analyse.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_analyse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_analyse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_analyse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_analyse.Location = New System.Drawing.Point(507, 453)
        Me.cmd_analyse.Name = "cmd_analyse"
        Me.cmd_analyse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_analyse.Size = New System.Drawing.Size(120, 25)
        Me.cmd_analyse.TabIndex = 2
        Me.cmd_analyse.Text = "Analyse frame >>"
        Me.ToolTip1.SetToolTip(Me.cmd_analyse, "Input data will automatically be saved in file:  c:\ temp\tk_safe.dat")
        Me.cmd_analyse.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuViewM, Me.mnuViewStructure, Me.mnuCalculator, Me.mnuHelpM, Me.mnu_exit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(690, 24)
        Me.MainMenu1.TabIndex = 25
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave, Me.mnuViewAnalysisOutputFile, Me.mnuBar, Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(201, 22)
        Me.mnuFileSave.Text = "Save structure file"
        '
        'mnuViewAnalysisOutputFile
        '
        Me.mnuViewAnalysisOutputFile.Image = CType(resources.GetObject("mnuViewAnalysisOutputFile.Image"), System.Drawing.Image)
        Me.mnuViewAnalysisOutputFile.Name = "mnuViewAnalysisOutputFile"
        Me.mnuViewAnalysisOutputFile.Size = New System.Drawing.Size(201, 22)
        Me.mnuViewAnalysisOutputFile.Text = "View analysis output file"
        Me.mnuViewAnalysisOutputFile.Visible = False
        '
        'mnuBar
        '
        Me.mnuBar.Name = "mnuBar"
        Me.mnuBar.Size = New System.Drawing.Size(198, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(201, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'mnuViewM
        '
        Me.mnuViewM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewNodes, Me.mnuViewMembers, Me.mnuViewSupports})
        Me.mnuViewM.Name = "mnuViewM"
        Me.mnuViewM.Size = New System.Drawing.Size(100, 20)
        Me.mnuViewM.Text = "View properties"
        '
        'mnuViewNodes
        '
        Me.mnuViewNodes.Name = "mnuViewNodes"
        Me.mnuViewNodes.Size = New System.Drawing.Size(124, 22)
        Me.mnuViewNodes.Text = "Nodes"
        '
        'mnuViewMembers
        '
        Me.mnuViewMembers.Name = "mnuViewMembers"
        Me.mnuViewMembers.Size = New System.Drawing.Size(124, 22)
        Me.mnuViewMembers.Text = "Members"
        '
        'mnuViewSupports
        '
        Me.mnuViewSupports.Name = "mnuViewSupports"
        Me.mnuViewSupports.Size = New System.Drawing.Size(124, 22)
        Me.mnuViewSupports.Text = "Supports"
        '
        'mnuViewStructure
        '
        Me.mnuViewStructure.Name = "mnuViewStructure"
        Me.mnuViewStructure.Size = New System.Drawing.Size(127, 20)
        Me.mnuViewStructure.Text = "View structure/loads"
        '
        'mnuCalculator
        '
        Me.mnuCalculator.Name = "mnuCalculator"
        Me.mnuCalculator.Size = New System.Drawing.Size(73, 20)
        Me.mnuCalculator.Text = "Calculator"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHTMLhelp_1, Me.mnuHelpAbout})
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
        '_mnuHTMLhelp_1
        '
        Me._mnuHTMLhelp_1.Name = "_mnuHTMLhelp_1"
        Me._mnuHTMLhelp_1.Size = New System.Drawing.Size(119, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'mnu_exit
        '
        Me.mnu_exit.Name = "mnu_exit"
        Me.mnu_exit.Size = New System.Drawing.Size(38, 20)
        Me.mnu_exit.Text = "Exit"
        Me.mnu_exit.Visible = False
        '
        'tabLoads
        '
        Me.tabLoads.Controls.Add(Me.TabPageTorreZas)
        Me.tabLoads.Controls.Add(Me.TabPageNodeLoads)
        Me.tabLoads.Controls.Add(Me.TabPage1)
        Me.tabLoads.Controls.Add(Me.TabPage2)
        Me.tabLoads.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabLoads.Location = New System.Drawing.Point(12, 37)
        Me.tabLoads.Name = "tabLoads"
        Me.tabLoads.SelectedIndex = 0
        Me.tabLoads.Size = New System.Drawing.Size(669, 383)
        Me.tabLoads.TabIndex = 14
        '
        'TabPageTorreZas
        '
        Me.TabPageTorreZas.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageTorreZas.Controls.Add(Me.picGrowthApplied)
        Me.TabPageTorreZas.Controls.Add(Me.lblGrowthApplied)
        Me.TabPageTorreZas.Controls.Add(Me.picCurrentApplied)
        Me.TabPageTorreZas.Controls.Add(Me.lblCurrentApplied)
        Me.TabPageTorreZas.Controls.Add(Me.Label14)
        Me.TabPageTorreZas.Controls.Add(Me.grdTorreZaData)
        Me.TabPageTorreZas.Controls.Add(Me.cmdGenerateTorreZas)
        Me.TabPageTorreZas.Controls.Add(Me.Label13)
        Me.TabPageTorreZas.Controls.Add(Me.Label2)
        Me.TabPageTorreZas.Controls.Add(Me.Label1)
        Me.TabPageTorreZas.Controls.Add(Me.txtLoadFactor_W)
        Me.TabPageTorreZas.Controls.Add(Me.txtLoadFactor_D1)
        Me.TabPageTorreZas.Controls.Add(Me._lblgeneral_4)
        Me.TabPageTorreZas.Controls.Add(Me._lblgeneral_2)
        Me.TabPageTorreZas.Controls.Add(Me.chkIncludeBuoyancy)
        Me.TabPageTorreZas.Controls.Add(Me.chkIncludeSelfWeight)
        Me.TabPageTorreZas.Controls.Add(Me.Label9)
        Me.TabPageTorreZas.Controls.Add(Me.Label8)
        Me.TabPageTorreZas.Controls.Add(Me.Label7)
        Me.TabPageTorreZas.Controls.Add(Me.Label6)
        Me.TabPageTorreZas.Controls.Add(Me.Label5)
        Me.TabPageTorreZas.Controls.Add(Me.txtCurrentVelFactor)
        Me.TabPageTorreZas.Controls.Add(Me.txtSeaBed_Ycoord)
        Me.TabPageTorreZas.Controls.Add(Me.txtCrest_Xcoord)
        Me.TabPageTorreZas.Controls.Add(Me.txtStillWaterDepth)
        Me.TabPageTorreZas.Controls.Add(Me.txtWavePeriod)
        Me.TabPageTorreZas.Controls.Add(Me.txtWaveHeight)
        Me.TabPageTorreZas.Controls.Add(Me.Label4)
        Me.TabPageTorreZas.Location = New System.Drawing.Point(4, 22)
        Me.TabPageTorreZas.Name = "TabPageTorreZas"
        Me.TabPageTorreZas.Size = New System.Drawing.Size(661, 357)
        Me.TabPageTorreZas.TabIndex = 1
        Me.TabPageTorreZas.Text = "Wave loads"
        '
        'picGrowthApplied
        '
        Me.picGrowthApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picGrowthApplied.Location = New System.Drawing.Point(491, 325)
        Me.picGrowthApplied.Name = "picGrowthApplied"
        Me.picGrowthApplied.Size = New System.Drawing.Size(14, 14)
        Me.picGrowthApplied.TabIndex = 49
        Me.picGrowthApplied.TabStop = False
        '
        'lblGrowthApplied
        '
        Me.lblGrowthApplied.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblGrowthApplied.Location = New System.Drawing.Point(355, 325)
        Me.lblGrowthApplied.Name = "lblGrowthApplied"
        Me.lblGrowthApplied.Size = New System.Drawing.Size(131, 15)
        Me.lblGrowthApplied.TabIndex = 48
        '
        'picCurrentApplied
        '
        Me.picCurrentApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picCurrentApplied.Location = New System.Drawing.Point(491, 303)
        Me.picCurrentApplied.Name = "picCurrentApplied"
        Me.picCurrentApplied.Size = New System.Drawing.Size(14, 14)
        Me.picCurrentApplied.TabIndex = 47
        Me.picCurrentApplied.TabStop = False
        '
        'lblCurrentApplied
        '
        Me.lblCurrentApplied.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.lblCurrentApplied.Location = New System.Drawing.Point(355, 302)
        Me.lblCurrentApplied.Name = "lblCurrentApplied"
        Me.lblCurrentApplied.Size = New System.Drawing.Size(131, 15)
        Me.lblCurrentApplied.TabIndex = 46
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(194, 9)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(458, 18)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "The horizontal (u) velocity is the sum of wave and current velocities."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grdTorreZaData
        '
        Me.grdTorreZaData.AllowUserToAddRows = False
        Me.grdTorreZaData.AllowUserToDeleteRows = False
        Me.grdTorreZaData.AllowUserToOrderColumns = True
        Me.grdTorreZaData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTorreZaData.Location = New System.Drawing.Point(194, 31)
        Me.grdTorreZaData.Name = "grdTorreZaData"
        Me.grdTorreZaData.ReadOnly = True
        Me.grdTorreZaData.Size = New System.Drawing.Size(458, 230)
        Me.grdTorreZaData.TabIndex = 44
        '
        'cmdGenerateTorreZas
        '
        Me.cmdGenerateTorreZas.Location = New System.Drawing.Point(519, 298)
        Me.cmdGenerateTorreZas.Name = "cmdGenerateTorreZas"
        Me.cmdGenerateTorreZas.Size = New System.Drawing.Size(74, 41)
        Me.cmdGenerateTorreZas.TabIndex = 43
        Me.cmdGenerateTorreZas.Text = "Calculate wave loads"
        Me.cmdGenerateTorreZas.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 264)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 26)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "Load factors (API RP2A LRFD). " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "These are not a" & _
            "pplied to node loads."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(87, 323)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(146, 17)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Applied to wave && current"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(87, 297)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 19)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Applied to buoyancy && self weight"
        '
        'txtLoadFactor_W
        '
        Me.txtLoadFactor_W.Location = New System.Drawing.Point(40, 320)
        Me.txtLoadFactor_W.Name = "txtLoadFactor_W"
        Me.txtLoadFactor_W.Size = New System.Drawing.Size(41, 20)
        Me.txtLoadFactor_W.TabIndex = 39
        '
        'txtLoadFactor_D1
        '
        Me.txtLoadFactor_D1.Location = New System.Drawing.Point(40, 294)
        Me.txtLoadFactor_D1.Name = "txtLoadFactor_D1"
        Me.txtLoadFactor_D1.Size = New System.Drawing.Size(41, 20)
        Me.txtLoadFactor_D1.TabIndex = 38
        '
        '_lblgeneral_4
        '
        Me._lblgeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_4.Location = New System.Drawing.Point(6, 323)
        Me._lblgeneral_4.Name = "_lblgeneral_4"
        Me._lblgeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_4.Size = New System.Drawing.Size(28, 19)
        Me._lblgeneral_4.TabIndex = 37
        Me._lblgeneral_4.Text = "W"
        '
        '_lblgeneral_2
        '
        Me._lblgeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_2.Location = New System.Drawing.Point(6, 297)
        Me._lblgeneral_2.Name = "_lblgeneral_2"
        Me._lblgeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_2.Size = New System.Drawing.Size(28, 15)
        Me._lblgeneral_2.TabIndex = 36
        Me._lblgeneral_2.Text = "D1"
        '
        'chkIncludeBuoyancy
        '
        Me.chkIncludeBuoyancy.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeBuoyancy.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeBuoyancy.Location = New System.Drawing.Point(6, 228)
        Me.chkIncludeBuoyancy.Name = "chkIncludeBuoyancy"
        Me.chkIncludeBuoyancy.Size = New System.Drawing.Size(133, 18)
        Me.chkIncludeBuoyancy.TabIndex = 13
        Me.chkIncludeBuoyancy.Text = "Include buoyancy"
        Me.chkIncludeBuoyancy.UseVisualStyleBackColor = True
        '
        'chkIncludeSelfWeight
        '
        Me.chkIncludeSelfWeight.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeSelfWeight.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkIncludeSelfWeight.Location = New System.Drawing.Point(6, 205)
        Me.chkIncludeSelfWeight.Name = "chkIncludeSelfWeight"
        Me.chkIncludeSelfWeight.Size = New System.Drawing.Size(133, 17)
        Me.chkIncludeSelfWeight.TabIndex = 12
        Me.chkIncludeSelfWeight.Text = "Include self weight"
        Me.chkIncludeSelfWeight.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(3, 154)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(115, 32)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "X (u) direction velocity enhancement factor"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(3, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(105, 22)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Y coord of seabed"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(3, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 22)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "X coord of crest"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(105, 22)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Still water depth (m)"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 22)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Wave period     (s)"
        '
        'txtCurrentVelFactor
        '
        Me.txtCurrentVelFactor.Location = New System.Drawing.Point(124, 154)
        Me.txtCurrentVelFactor.Name = "txtCurrentVelFactor"
        Me.txtCurrentVelFactor.Size = New System.Drawing.Size(56, 20)
        Me.txtCurrentVelFactor.TabIndex = 6
        '
        'txtSeaBed_Ycoord
        '
        Me.txtSeaBed_Ycoord.Location = New System.Drawing.Point(124, 125)
        Me.txtSeaBed_Ycoord.Name = "txtSeaBed_Ycoord"
        Me.txtSeaBed_Ycoord.Size = New System.Drawing.Size(56, 20)
        Me.txtSeaBed_Ycoord.TabIndex = 5
        '
        'txtCrest_Xcoord
        '
        Me.txtCrest_Xcoord.Location = New System.Drawing.Point(124, 99)
        Me.txtCrest_Xcoord.Name = "txtCrest_Xcoord"
        Me.txtCrest_Xcoord.Size = New System.Drawing.Size(56, 20)
        Me.txtCrest_Xcoord.TabIndex = 4
        '
        'txtStillWaterDepth
        '
        Me.txtStillWaterDepth.Location = New System.Drawing.Point(124, 73)
        Me.txtStillWaterDepth.Name = "txtStillWaterDepth"
        Me.txtStillWaterDepth.Size = New System.Drawing.Size(56, 20)
        Me.txtStillWaterDepth.TabIndex = 3
        '
        'txtWavePeriod
        '
        Me.txtWavePeriod.Location = New System.Drawing.Point(124, 47)
        Me.txtWavePeriod.Name = "txtWavePeriod"
        Me.txtWavePeriod.Size = New System.Drawing.Size(56, 20)
        Me.txtWavePeriod.TabIndex = 2
        '
        'txtWaveHeight
        '
        Me.txtWaveHeight.Location = New System.Drawing.Point(124, 21)
        Me.txtWaveHeight.Name = "txtWaveHeight"
        Me.txtWaveHeight.Size = New System.Drawing.Size(56, 20)
        Me.txtWaveHeight.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 22)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Wave height     (m)"
        '
        'TabPageNodeLoads
        '
        Me.TabPageNodeLoads.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPageNodeLoads.Controls.Add(Me.cmdClearNodeLoads)
        Me.TabPageNodeLoads.Controls.Add(Me._lblgeneral_0)
        Me.TabPageNodeLoads.Controls.Add(Me.grid_node_loads)
        Me.TabPageNodeLoads.Controls.Add(Me._img_node_load_0)
        Me.TabPageNodeLoads.Location = New System.Drawing.Point(4, 22)
        Me.TabPageNodeLoads.Name = "TabPageNodeLoads"
        Me.TabPageNodeLoads.Size = New System.Drawing.Size(661, 357)
        Me.TabPageNodeLoads.TabIndex = 0
        Me.TabPageNodeLoads.Text = "Node Loads"
        '
        'cmdClearNodeLoads
        '
        Me.cmdClearNodeLoads.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearNodeLoads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClearNodeLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClearNodeLoads.Location = New System.Drawing.Point(272, 108)
        Me.cmdClearNodeLoads.Name = "cmdClearNodeLoads"
        Me.cmdClearNodeLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClearNodeLoads.Size = New System.Drawing.Size(76, 42)
        Me.cmdClearNodeLoads.TabIndex = 9
        Me.cmdClearNodeLoads.Text = "Delete all node loads"
        Me.cmdClearNodeLoads.UseVisualStyleBackColor = True
        '
        '_lblgeneral_0
        '
        Me._lblgeneral_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblgeneral_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblgeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblgeneral_0.Location = New System.Drawing.Point(238, 75)
        Me._lblgeneral_0.Name = "_lblgeneral_0"
        Me._lblgeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_0.Size = New System.Drawing.Size(169, 16)
        Me._lblgeneral_0.TabIndex = 7
        Me._lblgeneral_0.Text = "Node load units are kN and m" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me._lblgeneral_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grid_node_loads
        '
        Me.grid_node_loads.AllowUserToAddRows = False
        Me.grid_node_loads.AllowUserToDeleteRows = False
        Me.grid_node_loads.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_node_loads.Location = New System.Drawing.Point(3, 3)
        Me.grid_node_loads.Name = "grid_node_loads"
        Me.grid_node_loads.Size = New System.Drawing.Size(229, 351)
        Me.grid_node_loads.TabIndex = 1
        '
        '_img_node_load_0
        '
        Me._img_node_load_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._img_node_load_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._img_node_load_0.Image = CType(resources.GetObject("_img_node_load_0.Image"), System.Drawing.Image)
        Me._img_node_load_0.Location = New System.Drawing.Point(238, 3)
        Me._img_node_load_0.Name = "_img_node_load_0"
        Me._img_node_load_0.Size = New System.Drawing.Size(154, 69)
        Me._img_node_load_0.TabIndex = 0
        Me._img_node_load_0.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.cmdCurrentClear)
        Me.TabPage1.Controls.Add(Me.lblErrorCurrent)
        Me.TabPage1.Controls.Add(Me.cmdCurrentApply)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.picPlotCurrent)
        Me.TabPage1.Controls.Add(Me.grdCurrent)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(661, 357)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Current profile"
        '
        'cmdCurrentClear
        '
        Me.cmdCurrentClear.Location = New System.Drawing.Point(253, 315)
        Me.cmdCurrentClear.Name = "cmdCurrentClear"
        Me.cmdCurrentClear.Size = New System.Drawing.Size(110, 23)
        Me.cmdCurrentClear.TabIndex = 12
        Me.cmdCurrentClear.Text = "Clear current profile"
        Me.cmdCurrentClear.UseVisualStyleBackColor = True
        '
        'lblErrorCurrent
        '
        Me.lblErrorCurrent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorCurrent.Location = New System.Drawing.Point(425, 46)
        Me.lblErrorCurrent.Name = "lblErrorCurrent"
        Me.lblErrorCurrent.Size = New System.Drawing.Size(159, 37)
        Me.lblErrorCurrent.TabIndex = 11
        Me.lblErrorCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdCurrentApply
        '
        Me.cmdCurrentApply.Location = New System.Drawing.Point(450, 315)
        Me.cmdCurrentApply.Name = "cmdCurrentApply"
        Me.cmdCurrentApply.Size = New System.Drawing.Size(110, 23)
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
        Me.Label12.Text = "Points in the wave above the highest level use the highest level current. Positiv" & _
            "e current velocity is applied in the wave direction (+ve u)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "Enter levels in descending order."
        '
        'picPlotCurrent
        '
        Me.picPlotCurrent.BackColor = System.Drawing.Color.White
        Me.picPlotCurrent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlotCurrent.Location = New System.Drawing.Point(422, 88)
        Me.picPlotCurrent.Name = "picPlotCurrent"
        Me.picPlotCurrent.Size = New System.Drawing.Size(162, 211)
        Me.picPlotCurrent.TabIndex = 5
        Me.picPlotCurrent.TabStop = False
        '
        'grdCurrent
        '
        Me.grdCurrent.AccessibleDescription = "1"
        Me.grdCurrent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdCurrent.Location = New System.Drawing.Point(212, 88)
        Me.grdCurrent.Name = "grdCurrent"
        Me.grdCurrent.Size = New System.Drawing.Size(186, 211)
        Me.grdCurrent.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(184, 294)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Profile shape "
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(6, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(170, 46)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Level is the distance above seabed as a fraction of the still water depth"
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
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage2.Controls.Add(Me.cmdGrowthApply)
        Me.TabPage2.Controls.Add(Me.lblErrorGrowth)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.cmdMG_Clear)
        Me.TabPage2.Controls.Add(Me.picPlotMG)
        Me.TabPage2.Controls.Add(Me.grdMarineGrowth)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(661, 357)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Marine growth profile"
        '
        'cmdGrowthApply
        '
        Me.cmdGrowthApply.Location = New System.Drawing.Point(450, 315)
        Me.cmdGrowthApply.Name = "cmdGrowthApply"
        Me.cmdGrowthApply.Size = New System.Drawing.Size(110, 23)
        Me.cmdGrowthApply.TabIndex = 14
        Me.cmdGrowthApply.Text = "Apply growth profile"
        Me.cmdGrowthApply.UseVisualStyleBackColor = True
        '
        'lblErrorGrowth
        '
        Me.lblErrorGrowth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblErrorGrowth.Location = New System.Drawing.Point(422, 8)
        Me.lblErrorGrowth.Name = "lblErrorGrowth"
        Me.lblErrorGrowth.Size = New System.Drawing.Size(162, 36)
        Me.lblErrorGrowth.TabIndex = 13
        Me.lblErrorGrowth.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(209, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Enter levels in descending order."
        '
        'cmdMG_Clear
        '
        Me.cmdMG_Clear.Location = New System.Drawing.Point(253, 315)
        Me.cmdMG_Clear.Name = "cmdMG_Clear"
        Me.cmdMG_Clear.Size = New System.Drawing.Size(110, 23)
        Me.cmdMG_Clear.TabIndex = 9
        Me.cmdMG_Clear.Text = "Clear growth profile"
        Me.cmdMG_Clear.UseVisualStyleBackColor = True
        '
        'picPlotMG
        '
        Me.picPlotMG.BackColor = System.Drawing.Color.White
        Me.picPlotMG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPlotMG.Location = New System.Drawing.Point(422, 47)
        Me.picPlotMG.Name = "picPlotMG"
        Me.picPlotMG.Size = New System.Drawing.Size(162, 249)
        Me.picPlotMG.TabIndex = 6
        Me.picPlotMG.TabStop = False
        '
        'grdMarineGrowth
        '
        Me.grdMarineGrowth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMarineGrowth.Location = New System.Drawing.Point(212, 47)
        Me.grdMarineGrowth.Name = "grdMarineGrowth"
        Me.grdMarineGrowth.Size = New System.Drawing.Size(186, 249)
        Me.grdMarineGrowth.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.PictureBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 290)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Profile shape "
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(6, 35)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 46)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Level is the distance from the still water level, in metres, + is above, - below." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(6, 110)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(172, 142)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'cmd_to_geometry
        '
        Me.cmd_to_geometry.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_to_geometry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_to_geometry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_to_geometry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_to_geometry.Location = New System.Drawing.Point(344, 453)
        Me.cmd_to_geometry.Name = "cmd_to_geometry"
        Me.cmd_to_geometry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_to_geometry.Size = New System.Drawing.Size(120, 25)
        Me.cmd_to_geometry.TabIndex = 4
        Me.cmd_to_geometry.Text = "<< Member properties"
        Me.cmd_to_geometry.UseVisualStyleBackColor = True
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(40, 443)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(283, 35)
        Me.lbl_error.TabIndex = 3
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frm2DLoading
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ClientSize = New System.Drawing.Size(690, 495)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabLoads)
        Me.Controls.Add(Me.cmd_to_geometry)
        Me.Controls.Add(Me.cmd_analyse)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(54, 47)
        Me.Name = "frm2DLoading"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wave - 2D frame - Loading"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.tabLoads.ResumeLayout(False)
        Me.TabPageTorreZas.ResumeLayout(False)
        Me.TabPageTorreZas.PerformLayout()
        CType(Me.picGrowthApplied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurrentApplied, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdTorreZaData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageNodeLoads.ResumeLayout(False)
        CType(Me.grid_node_loads, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._img_node_load_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.picPlotCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.picPlotMG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMarineGrowth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
