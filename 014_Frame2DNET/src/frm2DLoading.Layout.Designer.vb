Partial Class frm2DLoading
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm2DLoading))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmd_analyse = New System.Windows.Forms.Button
        Me.cmdDeleteMemberLoad = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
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
        Me._tabLoads_TabPage0 = New System.Windows.Forms.TabPage
        Me.grid_node_loads = New System.Windows.Forms.DataGridView
        Me._img_node_load_0 = New System.Windows.Forms.PictureBox
        Me._tabLoads_TabPage1 = New System.Windows.Forms.TabPage
        Me.grid_memb_loads = New System.Windows.Forms.DataGridView
        Me.img_memb_load_3 = New System.Windows.Forms.PictureBox
        Me.img_memb_load_2 = New System.Windows.Forms.PictureBox
        Me.img_memb_load_1 = New System.Windows.Forms.PictureBox
        Me.img_memb_load_0 = New System.Windows.Forms.PictureBox
        Me.lbl_memb_1 = New System.Windows.Forms.Label
        Me.lbl_memb_2 = New System.Windows.Forms.Label
        Me.lbl_memb_3 = New System.Windows.Forms.Label
        Me.lbl_memb_4 = New System.Windows.Forms.Label
        Me.lbl_memb_5 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtGeneralLoadFactor = New System.Windows.Forms.TextBox
        Me._lblgeneral_5 = New System.Windows.Forms.Label
        Me.fraSelfWeight = New System.Windows.Forms.GroupBox
        Me.txtSelfWeightInput_1 = New System.Windows.Forms.TextBox
        Me.txtSelfWeightInput_0 = New System.Windows.Forms.TextBox
        Me.chkSelfWeight = New System.Windows.Forms.CheckBox
        Me._lblgeneral_4 = New System.Windows.Forms.Label
        Me._lblgeneral_3 = New System.Windows.Forms.Label
        Me._lblgeneral_2 = New System.Windows.Forms.Label
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmdClearNodeLoads = New System.Windows.Forms.Button
        Me.cmdClearMemberLoads = New System.Windows.Forms.Button
        Me.cmd_to_geometry = New System.Windows.Forms.Button
        Me.cmdPlot = New System.Windows.Forms.Button
        Me._lblgeneral_1 = New System.Windows.Forms.Label
        Me._lblgeneral_0 = New System.Windows.Forms.Label
        Me.lbl_error = New System.Windows.Forms.Label
        Me.lbl_instructions_0 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.tabLoads.SuspendLayout()
        Me._tabLoads_TabPage0.SuspendLayout()
        CType(Me.grid_node_loads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._img_node_load_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._tabLoads_TabPage1.SuspendLayout()
        CType(Me.grid_memb_loads, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_memb_load_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_memb_load_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_memb_load_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_memb_load_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.fraSelfWeight.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd_analyse
        '
        Me.cmd_analyse.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_analyse.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_analyse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_analyse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_analyse.Location = New System.Drawing.Point(571, 435)
        Me.cmd_analyse.Name = "cmd_analyse"
        Me.cmd_analyse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_analyse.Size = New System.Drawing.Size(112, 23)
        Me.cmd_analyse.TabIndex = 2
        Me.cmd_analyse.Text = "Analyse frame >>"
        Me.ToolTip1.SetToolTip(Me.cmd_analyse, "Input data will automatically be saved in file:  c:\ temp\tk_safe.dat")
        Me.cmd_analyse.UseVisualStyleBackColor = True
        '
        'cmdDeleteMemberLoad
        '
        Me.cmdDeleteMemberLoad.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteMemberLoad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteMemberLoad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteMemberLoad.Location = New System.Drawing.Point(116, 289)
        Me.cmdDeleteMemberLoad.Name = "cmdDeleteMemberLoad"
        Me.cmdDeleteMemberLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteMemberLoad.Size = New System.Drawing.Size(178, 23)
        Me.cmdDeleteMemberLoad.TabIndex = 23
        Me.cmdDeleteMemberLoad.Text = "Delete selected member load"
        Me.ToolTip1.SetToolTip(Me.cmdDeleteMemberLoad, "Select load to delete by clicking on its left-most column")
        Me.cmdDeleteMemberLoad.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuViewM, Me.mnuViewStructure, Me.mnuCalculator, Me.mnuHelpM, Me.mnu_exit})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(749, 24)
        Me.MainMenu1.TabIndex = 25
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave, Me.mnuBar, Me.mnuFileExit})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
        Me.mnuFileM.Text = "File"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(167, 22)
        Me.mnuFileSave.Text = "Save structure file"
        '
        'mnuBar
        '
        Me.mnuBar.Name = "mnuBar"
        Me.mnuBar.Size = New System.Drawing.Size(164, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(167, 22)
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
        Me.tabLoads.Controls.Add(Me._tabLoads_TabPage0)
        Me.tabLoads.Controls.Add(Me._tabLoads_TabPage1)
        Me.tabLoads.Controls.Add(Me.TabPage1)
        Me.tabLoads.ItemSize = New System.Drawing.Size(42, 18)
        Me.tabLoads.Location = New System.Drawing.Point(12, 39)
        Me.tabLoads.Name = "tabLoads"
        Me.tabLoads.SelectedIndex = 0
        Me.tabLoads.Size = New System.Drawing.Size(459, 341)
        Me.tabLoads.TabIndex = 14
        '
        '_tabLoads_TabPage0
        '
        Me._tabLoads_TabPage0.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._tabLoads_TabPage0.Controls.Add(Me.grid_node_loads)
        Me._tabLoads_TabPage0.Controls.Add(Me._img_node_load_0)
        Me._tabLoads_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._tabLoads_TabPage0.Name = "_tabLoads_TabPage0"
        Me._tabLoads_TabPage0.Size = New System.Drawing.Size(451, 315)
        Me._tabLoads_TabPage0.TabIndex = 0
        Me._tabLoads_TabPage0.Text = "Node Loads"
        '
        'grid_node_loads
        '
        Me.grid_node_loads.AllowUserToAddRows = False
        Me.grid_node_loads.AllowUserToDeleteRows = False
        Me.grid_node_loads.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_node_loads.Location = New System.Drawing.Point(3, 3)
        Me.grid_node_loads.Name = "grid_node_loads"
        Me.grid_node_loads.Size = New System.Drawing.Size(229, 312)
        Me.grid_node_loads.TabIndex = 1
        '
        '_img_node_load_0
        '
        Me._img_node_load_0.BackColor = System.Drawing.Color.White
        Me._img_node_load_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._img_node_load_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._img_node_load_0.Image = CType(resources.GetObject("_img_node_load_0.Image"), System.Drawing.Image)
        Me._img_node_load_0.Location = New System.Drawing.Point(238, 3)
        Me._img_node_load_0.Name = "_img_node_load_0"
        Me._img_node_load_0.Size = New System.Drawing.Size(154, 69)
        Me._img_node_load_0.TabIndex = 0
        Me._img_node_load_0.TabStop = False
        '
        '_tabLoads_TabPage1
        '
        Me._tabLoads_TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me._tabLoads_TabPage1.Controls.Add(Me.grid_memb_loads)
        Me._tabLoads_TabPage1.Controls.Add(Me.cmdDeleteMemberLoad)
        Me._tabLoads_TabPage1.Controls.Add(Me.img_memb_load_3)
        Me._tabLoads_TabPage1.Controls.Add(Me.img_memb_load_2)
        Me._tabLoads_TabPage1.Controls.Add(Me.img_memb_load_1)
        Me._tabLoads_TabPage1.Controls.Add(Me.img_memb_load_0)
        Me._tabLoads_TabPage1.Controls.Add(Me.lbl_memb_1)
        Me._tabLoads_TabPage1.Controls.Add(Me.lbl_memb_2)
        Me._tabLoads_TabPage1.Controls.Add(Me.lbl_memb_3)
        Me._tabLoads_TabPage1.Controls.Add(Me.lbl_memb_4)
        Me._tabLoads_TabPage1.Controls.Add(Me.lbl_memb_5)
        Me._tabLoads_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._tabLoads_TabPage1.Name = "_tabLoads_TabPage1"
        Me._tabLoads_TabPage1.Size = New System.Drawing.Size(451, 315)
        Me._tabLoads_TabPage1.TabIndex = 1
        Me._tabLoads_TabPage1.Text = "Member loads"
        '
        'grid_memb_loads
        '
        Me.grid_memb_loads.AllowUserToAddRows = False
        Me.grid_memb_loads.AllowUserToDeleteRows = False
        Me.grid_memb_loads.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_memb_loads.Location = New System.Drawing.Point(3, 86)
        Me.grid_memb_loads.Name = "grid_memb_loads"
        Me.grid_memb_loads.Size = New System.Drawing.Size(445, 199)
        Me.grid_memb_loads.TabIndex = 28
        '
        'img_memb_load_3
        '
        Me.img_memb_load_3.BackColor = System.Drawing.Color.White
        Me.img_memb_load_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_memb_load_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_memb_load_3.Image = CType(resources.GetObject("img_memb_load_3.Image"), System.Drawing.Image)
        Me.img_memb_load_3.Location = New System.Drawing.Point(313, 11)
        Me.img_memb_load_3.Name = "img_memb_load_3"
        Me.img_memb_load_3.Size = New System.Drawing.Size(79, 54)
        Me.img_memb_load_3.TabIndex = 24
        Me.img_memb_load_3.TabStop = False
        '
        'img_memb_load_2
        '
        Me.img_memb_load_2.BackColor = System.Drawing.Color.White
        Me.img_memb_load_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_memb_load_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_memb_load_2.Image = CType(resources.GetObject("img_memb_load_2.Image"), System.Drawing.Image)
        Me.img_memb_load_2.Location = New System.Drawing.Point(232, 11)
        Me.img_memb_load_2.Name = "img_memb_load_2"
        Me.img_memb_load_2.Size = New System.Drawing.Size(79, 54)
        Me.img_memb_load_2.TabIndex = 25
        Me.img_memb_load_2.TabStop = False
        '
        'img_memb_load_1
        '
        Me.img_memb_load_1.BackColor = System.Drawing.Color.White
        Me.img_memb_load_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_memb_load_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_memb_load_1.Image = CType(resources.GetObject("img_memb_load_1.Image"), System.Drawing.Image)
        Me.img_memb_load_1.Location = New System.Drawing.Point(151, 11)
        Me.img_memb_load_1.Name = "img_memb_load_1"
        Me.img_memb_load_1.Size = New System.Drawing.Size(79, 54)
        Me.img_memb_load_1.TabIndex = 26
        Me.img_memb_load_1.TabStop = False
        '
        'img_memb_load_0
        '
        Me.img_memb_load_0.BackColor = System.Drawing.Color.White
        Me.img_memb_load_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.img_memb_load_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_memb_load_0.Image = CType(resources.GetObject("img_memb_load_0.Image"), System.Drawing.Image)
        Me.img_memb_load_0.Location = New System.Drawing.Point(72, 11)
        Me.img_memb_load_0.Name = "img_memb_load_0"
        Me.img_memb_load_0.Size = New System.Drawing.Size(79, 54)
        Me.img_memb_load_0.TabIndex = 27
        Me.img_memb_load_0.TabStop = False
        '
        'lbl_memb_1
        '
        Me.lbl_memb_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_memb_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_memb_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_memb_1.Location = New System.Drawing.Point(10, 19)
        Me.lbl_memb_1.Name = "lbl_memb_1"
        Me.lbl_memb_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_memb_1.Size = New System.Drawing.Size(56, 35)
        Me.lbl_memb_1.TabIndex = 22
        Me.lbl_memb_1.Text = "Click on load icon "
        '
        'lbl_memb_2
        '
        Me.lbl_memb_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_memb_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_memb_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_memb_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_memb_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_memb_2.Location = New System.Drawing.Point(72, 67)
        Me.lbl_memb_2.Name = "lbl_memb_2"
        Me.lbl_memb_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_memb_2.Size = New System.Drawing.Size(79, 16)
        Me.lbl_memb_2.TabIndex = 21
        Me.lbl_memb_2.Text = "P"
        Me.lbl_memb_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_memb_3
        '
        Me.lbl_memb_3.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_memb_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_memb_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_memb_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_memb_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_memb_3.Location = New System.Drawing.Point(151, 67)
        Me.lbl_memb_3.Name = "lbl_memb_3"
        Me.lbl_memb_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_memb_3.Size = New System.Drawing.Size(77, 16)
        Me.lbl_memb_3.TabIndex = 20
        Me.lbl_memb_3.Text = "U"
        Me.lbl_memb_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_memb_4
        '
        Me.lbl_memb_4.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_memb_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_memb_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_memb_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_memb_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_memb_4.Location = New System.Drawing.Point(313, 67)
        Me.lbl_memb_4.Name = "lbl_memb_4"
        Me.lbl_memb_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_memb_4.Size = New System.Drawing.Size(79, 16)
        Me.lbl_memb_4.TabIndex = 19
        Me.lbl_memb_4.Text = "M"
        Me.lbl_memb_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_memb_5
        '
        Me.lbl_memb_5.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_memb_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_memb_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_memb_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_memb_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_memb_5.Location = New System.Drawing.Point(232, 67)
        Me.lbl_memb_5.Name = "lbl_memb_5"
        Me.lbl_memb_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_memb_5.Size = New System.Drawing.Size(79, 16)
        Me.lbl_memb_5.TabIndex = 18
        Me.lbl_memb_5.Text = "T"
        Me.lbl_memb_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.TabPage1.Controls.Add(Me.Frame1)
        Me.TabPage1.Controls.Add(Me.fraSelfWeight)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(451, 315)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Load factors"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtGeneralLoadFactor)
        Me.Frame1.Controls.Add(Me._lblgeneral_5)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(86, 188)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(273, 82)
        Me.Frame1.TabIndex = 37
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "General load factor"
        '
        'txtGeneralLoadFactor
        '
        Me.txtGeneralLoadFactor.AcceptsReturn = True
        Me.txtGeneralLoadFactor.BackColor = System.Drawing.SystemColors.Window
        Me.txtGeneralLoadFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGeneralLoadFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGeneralLoadFactor.Location = New System.Drawing.Point(174, 39)
        Me.txtGeneralLoadFactor.MaxLength = 0
        Me.txtGeneralLoadFactor.Name = "txtGeneralLoadFactor"
        Me.txtGeneralLoadFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGeneralLoadFactor.Size = New System.Drawing.Size(52, 20)
        Me.txtGeneralLoadFactor.TabIndex = 33
        '
        '_lblgeneral_5
        '
        Me._lblgeneral_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_5.Location = New System.Drawing.Point(9, 21)
        Me._lblgeneral_5.Name = "_lblgeneral_5"
        Me._lblgeneral_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_5.Size = New System.Drawing.Size(159, 50)
        Me._lblgeneral_5.TabIndex = 34
        Me._lblgeneral_5.Text = "Load factor to be applied to member and nodal loads, excluding self weight."
        '
        'fraSelfWeight
        '
        Me.fraSelfWeight.BackColor = System.Drawing.SystemColors.Control
        Me.fraSelfWeight.Controls.Add(Me.txtSelfWeightInput_1)
        Me.fraSelfWeight.Controls.Add(Me.txtSelfWeightInput_0)
        Me.fraSelfWeight.Controls.Add(Me.chkSelfWeight)
        Me.fraSelfWeight.Controls.Add(Me._lblgeneral_4)
        Me.fraSelfWeight.Controls.Add(Me._lblgeneral_3)
        Me.fraSelfWeight.Controls.Add(Me._lblgeneral_2)
        Me.fraSelfWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraSelfWeight.Location = New System.Drawing.Point(86, 44)
        Me.fraSelfWeight.Name = "fraSelfWeight"
        Me.fraSelfWeight.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSelfWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSelfWeight.Size = New System.Drawing.Size(273, 133)
        Me.fraSelfWeight.TabIndex = 36
        Me.fraSelfWeight.TabStop = False
        Me.fraSelfWeight.Text = "Self weight (global (-) Y)"
        '
        'txtSelfWeightInput_1
        '
        Me.txtSelfWeightInput_1.AcceptsReturn = True
        Me.txtSelfWeightInput_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSelfWeightInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSelfWeightInput_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSelfWeightInput_1.Location = New System.Drawing.Point(174, 74)
        Me.txtSelfWeightInput_1.MaxLength = 0
        Me.txtSelfWeightInput_1.Name = "txtSelfWeightInput_1"
        Me.txtSelfWeightInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSelfWeightInput_1.Size = New System.Drawing.Size(79, 20)
        Me.txtSelfWeightInput_1.TabIndex = 28
        '
        'txtSelfWeightInput_0
        '
        Me.txtSelfWeightInput_0.AcceptsReturn = True
        Me.txtSelfWeightInput_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSelfWeightInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSelfWeightInput_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSelfWeightInput_0.Location = New System.Drawing.Point(174, 18)
        Me.txtSelfWeightInput_0.MaxLength = 0
        Me.txtSelfWeightInput_0.Name = "txtSelfWeightInput_0"
        Me.txtSelfWeightInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSelfWeightInput_0.Size = New System.Drawing.Size(79, 20)
        Me.txtSelfWeightInput_0.TabIndex = 27
        '
        'chkSelfWeight
        '
        Me.chkSelfWeight.BackColor = System.Drawing.SystemColors.Control
        Me.chkSelfWeight.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSelfWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSelfWeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSelfWeight.Location = New System.Drawing.Point(54, 108)
        Me.chkSelfWeight.Name = "chkSelfWeight"
        Me.chkSelfWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSelfWeight.Size = New System.Drawing.Size(133, 19)
        Me.chkSelfWeight.TabIndex = 26
        Me.chkSelfWeight.Text = "Include self weight"
        Me.chkSelfWeight.UseVisualStyleBackColor = False
        '
        '_lblgeneral_4
        '
        Me._lblgeneral_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_4.Location = New System.Drawing.Point(9, 72)
        Me._lblgeneral_4.Name = "_lblgeneral_4"
        Me._lblgeneral_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_4.Size = New System.Drawing.Size(159, 28)
        Me._lblgeneral_4.TabIndex = 31
        Me._lblgeneral_4.Text = "Load factor to be applied to self weight load case"
        '
        '_lblgeneral_3
        '
        Me._lblgeneral_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_3.Location = New System.Drawing.Point(9, 18)
        Me._lblgeneral_3.Name = "_lblgeneral_3"
        Me._lblgeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_3.Size = New System.Drawing.Size(159, 28)
        Me._lblgeneral_3.TabIndex = 30
        Me._lblgeneral_3.Text = "Material force density  (in consistent units)."
        '
        '_lblgeneral_2
        '
        Me._lblgeneral_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblgeneral_2.Location = New System.Drawing.Point(9, 48)
        Me._lblgeneral_2.Name = "_lblgeneral_2"
        Me._lblgeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_2.Size = New System.Drawing.Size(217, 23)
        Me._lblgeneral_2.TabIndex = 29
        Me._lblgeneral_2.Text = "(steel=77kN/m3,  concrete=24kN/m3)"
        '
        'cmdClearNodeLoads
        '
        Me.cmdClearNodeLoads.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearNodeLoads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClearNodeLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClearNodeLoads.Location = New System.Drawing.Point(12, 435)
        Me.cmdClearNodeLoads.Name = "cmdClearNodeLoads"
        Me.cmdClearNodeLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClearNodeLoads.Size = New System.Drawing.Size(71, 23)
        Me.cmdClearNodeLoads.TabIndex = 8
        Me.cmdClearNodeLoads.Text = "node"
        Me.cmdClearNodeLoads.UseVisualStyleBackColor = True
        '
        'cmdClearMemberLoads
        '
        Me.cmdClearMemberLoads.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClearMemberLoads.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClearMemberLoads.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClearMemberLoads.Location = New System.Drawing.Point(89, 435)
        Me.cmdClearMemberLoads.Name = "cmdClearMemberLoads"
        Me.cmdClearMemberLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClearMemberLoads.Size = New System.Drawing.Size(71, 23)
        Me.cmdClearMemberLoads.TabIndex = 5
        Me.cmdClearMemberLoads.Text = "member "
        Me.cmdClearMemberLoads.UseVisualStyleBackColor = True
        '
        'cmd_to_geometry
        '
        Me.cmd_to_geometry.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_to_geometry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_to_geometry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_to_geometry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_to_geometry.Location = New System.Drawing.Point(424, 435)
        Me.cmd_to_geometry.Name = "cmd_to_geometry"
        Me.cmd_to_geometry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_to_geometry.Size = New System.Drawing.Size(112, 23)
        Me.cmd_to_geometry.TabIndex = 4
        Me.cmd_to_geometry.Text = "<< member props"
        Me.cmd_to_geometry.UseVisualStyleBackColor = True
        '
        'cmdPlot
        '
        Me.cmdPlot.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlot.Location = New System.Drawing.Point(182, 435)
        Me.cmdPlot.Name = "cmdPlot"
        Me.cmdPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlot.Size = New System.Drawing.Size(128, 23)
        Me.cmdPlot.TabIndex = 0
        Me.cmdPlot.Text = "View structure, loads"
        Me.cmdPlot.UseVisualStyleBackColor = True
        '
        '_lblgeneral_1
        '
        Me._lblgeneral_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblgeneral_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblgeneral_1.Location = New System.Drawing.Point(9, 415)
        Me._lblgeneral_1.Name = "_lblgeneral_1"
        Me._lblgeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_1.Size = New System.Drawing.Size(116, 17)
        Me._lblgeneral_1.TabIndex = 7
        Me._lblgeneral_1.Text = "Delete all loads..."
        '
        '_lblgeneral_0
        '
        Me._lblgeneral_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._lblgeneral_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._lblgeneral_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblgeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._lblgeneral_0.Location = New System.Drawing.Point(480, 38)
        Me._lblgeneral_0.Name = "_lblgeneral_0"
        Me._lblgeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblgeneral_0.Size = New System.Drawing.Size(220, 16)
        Me._lblgeneral_0.TabIndex = 6
        Me._lblgeneral_0.Text = "Load units must match analysis"
        Me._lblgeneral_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(254, 394)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(429, 30)
        Me.lbl_error.TabIndex = 3
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_instructions_0
        '
        Me.lbl_instructions_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_instructions_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_instructions_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_instructions_0.Location = New System.Drawing.Point(477, 64)
        Me.lbl_instructions_0.Name = "lbl_instructions_0"
        Me.lbl_instructions_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_instructions_0.Size = New System.Drawing.Size(224, 316)
        Me.lbl_instructions_0.TabIndex = 1
        Me.lbl_instructions_0.Text = "Enter load data directly into the tables. Leaving a cell blank"
        '
        'frm2DLoading
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(749, 466)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabLoads)
        Me.Controls.Add(Me.cmdClearNodeLoads)
        Me.Controls.Add(Me.cmdClearMemberLoads)
        Me.Controls.Add(Me.cmd_to_geometry)
        Me.Controls.Add(Me.cmd_analyse)
        Me.Controls.Add(Me.cmdPlot)
        Me.Controls.Add(Me._lblgeneral_1)
        Me.Controls.Add(Me._lblgeneral_0)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.lbl_instructions_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(54, 47)
        Me.Name = "frm2DLoading"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "2D frame - Loading"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.tabLoads.ResumeLayout(False)
        Me._tabLoads_TabPage0.ResumeLayout(False)
        CType(Me.grid_node_loads, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._img_node_load_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._tabLoads_TabPage1.ResumeLayout(False)
        CType(Me.grid_memb_loads, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_memb_load_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_memb_load_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_memb_load_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_memb_load_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.fraSelfWeight.ResumeLayout(False)
        Me.fraSelfWeight.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
