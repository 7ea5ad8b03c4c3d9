Partial Class frm2DStructure
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm2DStructure))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_new_structure = New System.Windows.Forms.Button
        Me.lbl_width_1 = New System.Windows.Forms.Label
        Me.lbl_width_0 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFilePrintFrame = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBar = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSetIncrements = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewNodes = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewMembers = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewSupports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_calc = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScreenM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuScreenGeom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpModelling = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpBar = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog
        Me.fraIncrements = New System.Windows.Forms.GroupBox
        Me.cmdIncrementsCancel = New System.Windows.Forms.Button
        Me.cmdIncrementsApply = New System.Windows.Forms.Button
        Me.txtincrements_1 = New System.Windows.Forms.TextBox
        Me.txtincrements_0 = New System.Windows.Forms.TextBox
        Me.lblIncrements_1 = New System.Windows.Forms.Label
        Me.lblIncrements_0 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cmd_zoom_6 = New System.Windows.Forms.Button
        Me.txt_width = New System.Windows.Forms.TextBox
        Me.cmd_zoom_0 = New System.Windows.Forms.Button
        Me.cmd_zoom_1 = New System.Windows.Forms.Button
        Me.cmd_zoom_2 = New System.Windows.Forms.Button
        Me.cmd_zoom_3 = New System.Windows.Forms.Button
        Me.cmd_zoom_4 = New System.Windows.Forms.Button
        Me.cmd_zoom_5 = New System.Windows.Forms.Button
        Me.txtSnapTo = New System.Windows.Forms.TextBox
        Me.cmd_to_geometry = New System.Windows.Forms.Button
        Me.pic_2D_frame = New System.Windows.Forms.PictureBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopyPlot = New System.Windows.Forms.ToolStripMenuItem
        Me.tabStructure = New System.Windows.Forms.TabControl
        Me.tabStructure_TabPage0 = New System.Windows.Forms.TabPage
        Me.grid_Nodes = New System.Windows.Forms.DataGridView
        Me.cmdDeleteNode = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.lblNodes = New System.Windows.Forms.Label
        Me.tabStructure_TabPage1 = New System.Windows.Forms.TabPage
        Me.grid_Members = New System.Windows.Forms.DataGridView
        Me.cmdDeleteMember = New System.Windows.Forms.Button
        Me.lblMembers = New System.Windows.Forms.Label
        Me.tabStructure_TabPage2 = New System.Windows.Forms.TabPage
        Me.grid_Supports = New System.Windows.Forms.DataGridView
        Me.cmdDeleteSupport = New System.Windows.Forms.Button
        Me.img_support_5 = New System.Windows.Forms.PictureBox
        Me.img_support_4 = New System.Windows.Forms.PictureBox
        Me.img_support_3 = New System.Windows.Forms.PictureBox
        Me.img_support_2 = New System.Windows.Forms.PictureBox
        Me.img_support_1 = New System.Windows.Forms.PictureBox
        Me.img_support_0 = New System.Windows.Forms.PictureBox
        Me.img_support_6 = New System.Windows.Forms.PictureBox
        Me.img_support_7 = New System.Windows.Forms.PictureBox
        Me.img_support_8 = New System.Windows.Forms.PictureBox
        Me.lblSupports = New System.Windows.Forms.Label
        Me.lblStructureFile_1 = New System.Windows.Forms.Label
        Me.lblStructureFile_0 = New System.Windows.Forms.Label
        Me.imgAxis_0 = New System.Windows.Forms.PictureBox
        Me.imgAxis_1 = New System.Windows.Forms.PictureBox
        Me.imgWidth_1 = New System.Windows.Forms.PictureBox
        Me.imgWidth_0 = New System.Windows.Forms.PictureBox
        Me.lblSnapTo = New System.Windows.Forms.Label
        Me.lbl_error = New System.Windows.Forms.Label
        Me.lbl_y = New System.Windows.Forms.Label
        Me.lbl_x = New System.Windows.Forms.Label
        Me.lbl_cursor_2 = New System.Windows.Forms.Label
        Me.lbl_cursor_1 = New System.Windows.Forms.Label
        Me.lbl_cursor_0 = New System.Windows.Forms.Label
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer0 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.pnlIncrements = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.MainMenu1.SuspendLayout()
        Me.fraIncrements.SuspendLayout()
        CType(Me.pic_2D_frame, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.tabStructure.SuspendLayout()
        Me.tabStructure_TabPage0.SuspendLayout()
        CType(Me.grid_Nodes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStructure_TabPage1.SuspendLayout()
        CType(Me.grid_Members, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStructure_TabPage2.SuspendLayout()
        CType(Me.grid_Supports, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_support_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAxis_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAxis_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWidth_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWidth_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIncrements.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmd_new_structure
        '
        Me.cmd_new_structure.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_new_structure.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_new_structure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_new_structure.Location = New System.Drawing.Point(268, 550)
        Me.cmd_new_structure.Name = "cmd_new_structure"
        Me.cmd_new_structure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_new_structure.Size = New System.Drawing.Size(81, 23)
        Me.cmd_new_structure.TabIndex = 12
        Me.cmd_new_structure.Text = "New structure"
        Me.ToolTip1.SetToolTip(Me.cmd_new_structure, " Clear existing and start new structure ")
        Me.cmd_new_structure.UseVisualStyleBackColor = True
        '
        'lbl_width_1
        '
        Me.lbl_width_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_width_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_width_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_width_1.Location = New System.Drawing.Point(333, 528)
        Me.lbl_width_1.Name = "lbl_width_1"
        Me.lbl_width_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_width_1.Size = New System.Drawing.Size(286, 17)
        Me.lbl_width_1.TabIndex = 8
        Me.lbl_width_1.Text = "Set width to be (say 20%) greater than max frame dimension"
        Me.ToolTip1.SetToolTip(Me.lbl_width_1, " Provide sufficient room on 'pad' to draw structure ")
        '
        'lbl_width_0
        '
        Me.lbl_width_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_width_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_width_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_width_0.Location = New System.Drawing.Point(372, 511)
        Me.lbl_width_0.Name = "lbl_width_0"
        Me.lbl_width_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_width_0.Size = New System.Drawing.Size(80, 16)
        Me.lbl_width_0.TabIndex = 7
        Me.lbl_width_0.Text = "width (= height)"
        Me.ToolTip1.SetToolTip(Me.lbl_width_0, " Provide sufficient room on 'pad' to draw structure ")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuSetIncrements, Me.mnuViewM, Me.mnu_calc, Me.mnuScreenM, Me.mnuHelpM})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(939, 24)
        Me.MainMenu1.TabIndex = 64
        '
        'mnuFileM
        '
        Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave, Me.mnuFileOpen, Me.mnuFilePrintFrame, Me.mnuBar, Me.mnuFileExit, Me.ToolStripMenuItem1, Me.mnuRecentFiles})
        Me.mnuFileM.Name = "mnuFileM"
        Me.mnuFileM.Size = New System.Drawing.Size(55, 20)
        Me.mnuFileM.Text = "   File   "
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(202, 22)
        Me.mnuFileSave.Text = "Save structure as.."
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.Size = New System.Drawing.Size(202, 22)
        Me.mnuFileOpen.Text = "Open existing structure.."
        '
        'mnuFilePrintFrame
        '
        Me.mnuFilePrintFrame.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
        Me.mnuFilePrintFrame.Name = "mnuFilePrintFrame"
        Me.mnuFilePrintFrame.Size = New System.Drawing.Size(202, 22)
        Me.mnuFilePrintFrame.Text = "Print structure plot"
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
        'mnuBar
        '
        Me.mnuBar.Name = "mnuBar"
        Me.mnuBar.Size = New System.Drawing.Size(199, 6)
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(202, 22)
        Me.mnuFileExit.Text = "Exit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(199, 6)
        '
        'mnuRecentFiles
        '
        Me.mnuRecentFiles.Name = "mnuRecentFiles"
        Me.mnuRecentFiles.Size = New System.Drawing.Size(202, 22)
        Me.mnuRecentFiles.Text = "Recent files..."
        '
        'mnuSetIncrements
        '
        Me.mnuSetIncrements.Name = "mnuSetIncrements"
        Me.mnuSetIncrements.Size = New System.Drawing.Size(145, 20)
        Me.mnuSetIncrements.Text = "Set number increments "
        '
        'mnuViewM
        '
        Me.mnuViewM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuViewNodes, Me.mnuViewMembers, Me.mnuViewSupports})
        Me.mnuViewM.Name = "mnuViewM"
        Me.mnuViewM.Size = New System.Drawing.Size(103, 20)
        Me.mnuViewM.Text = "View properties "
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
        'mnu_calc
        '
        Me.mnu_calc.Name = "mnu_calc"
        Me.mnu_calc.Size = New System.Drawing.Size(79, 20)
        Me.mnu_calc.Text = "Calculator  "
        '
        'mnuScreenM
        '
        Me.mnuScreenM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScreenGeom})
        Me.mnuScreenM.Enabled = False
        Me.mnuScreenM.Name = "mnuScreenM"
        Me.mnuScreenM.Size = New System.Drawing.Size(94, 20)
        Me.mnuScreenM.Text = "Go to screen..."
        Me.mnuScreenM.Visible = False
        '
        'mnuScreenGeom
        '
        Me.mnuScreenGeom.Name = "mnuScreenGeom"
        Me.mnuScreenGeom.Size = New System.Drawing.Size(231, 22)
        Me.mnuScreenGeom.Text = "Member geometry/properties"
        '
        'mnuHelpM
        '
        Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuHelpModelling, Me.mnuHelpBar, Me.mnuHelpAbout})
        Me.mnuHelpM.Name = "mnuHelpM"
        Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelpM.Text = "Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = CType(resources.GetObject("mnuHelp.Image"), System.Drawing.Image)
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(128, 22)
        Me.mnuHelp.Text = "Contents"
        '
        'mnuHelpModelling
        '
        Me.mnuHelpModelling.Name = "mnuHelpModelling"
        Me.mnuHelpModelling.Size = New System.Drawing.Size(128, 22)
        Me.mnuHelpModelling.Text = "Modelling"
        '
        'mnuHelpBar
        '
        Me.mnuHelpBar.Name = "mnuHelpBar"
        Me.mnuHelpBar.Size = New System.Drawing.Size(125, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(128, 22)
        Me.mnuHelpAbout.Text = "About"
        '
        'fraIncrements
        '
        Me.fraIncrements.BackColor = System.Drawing.SystemColors.Control
        Me.fraIncrements.Controls.Add(Me.cmdIncrementsCancel)
        Me.fraIncrements.Controls.Add(Me.cmdIncrementsApply)
        Me.fraIncrements.Controls.Add(Me.txtincrements_1)
        Me.fraIncrements.Controls.Add(Me.txtincrements_0)
        Me.fraIncrements.Controls.Add(Me.lblIncrements_1)
        Me.fraIncrements.Controls.Add(Me.lblIncrements_0)
        Me.fraIncrements.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraIncrements.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraIncrements.Location = New System.Drawing.Point(3, 3)
        Me.fraIncrements.Name = "fraIncrements"
        Me.fraIncrements.Padding = New System.Windows.Forms.Padding(0)
        Me.fraIncrements.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraIncrements.Size = New System.Drawing.Size(163, 122)
        Me.fraIncrements.TabIndex = 31
        Me.fraIncrements.TabStop = False
        Me.fraIncrements.Text = "Generation increments"
        Me.fraIncrements.Visible = False
        '
        'cmdIncrementsCancel
        '
        Me.cmdIncrementsCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncrementsCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIncrementsCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncrementsCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncrementsCancel.Location = New System.Drawing.Point(89, 83)
        Me.cmdIncrementsCancel.Name = "cmdIncrementsCancel"
        Me.cmdIncrementsCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIncrementsCancel.Size = New System.Drawing.Size(55, 22)
        Me.cmdIncrementsCancel.TabIndex = 37
        Me.cmdIncrementsCancel.Text = "Cancel"
        Me.cmdIncrementsCancel.UseVisualStyleBackColor = True
        '
        'cmdIncrementsApply
        '
        Me.cmdIncrementsApply.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncrementsApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIncrementsApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncrementsApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncrementsApply.Location = New System.Drawing.Point(20, 83)
        Me.cmdIncrementsApply.Name = "cmdIncrementsApply"
        Me.cmdIncrementsApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIncrementsApply.Size = New System.Drawing.Size(55, 22)
        Me.cmdIncrementsApply.TabIndex = 36
        Me.cmdIncrementsApply.Text = "Done"
        Me.cmdIncrementsApply.UseVisualStyleBackColor = True
        '
        'txtincrements_1
        '
        Me.txtincrements_1.AcceptsReturn = True
        Me.txtincrements_1.BackColor = System.Drawing.SystemColors.Window
        Me.txtincrements_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtincrements_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtincrements_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtincrements_1.Location = New System.Drawing.Point(98, 53)
        Me.txtincrements_1.MaxLength = 0
        Me.txtincrements_1.Name = "txtincrements_1"
        Me.txtincrements_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtincrements_1.Size = New System.Drawing.Size(49, 20)
        Me.txtincrements_1.TabIndex = 35
        '
        'txtincrements_0
        '
        Me.txtincrements_0.AcceptsReturn = True
        Me.txtincrements_0.BackColor = System.Drawing.SystemColors.Window
        Me.txtincrements_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtincrements_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtincrements_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtincrements_0.Location = New System.Drawing.Point(98, 26)
        Me.txtincrements_0.MaxLength = 0
        Me.txtincrements_0.Name = "txtincrements_0"
        Me.txtincrements_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtincrements_0.Size = New System.Drawing.Size(49, 20)
        Me.txtincrements_0.TabIndex = 34
        '
        'lblIncrements_1
        '
        Me.lblIncrements_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblIncrements_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncrements_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncrements_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncrements_1.Location = New System.Drawing.Point(11, 56)
        Me.lblIncrements_1.Name = "lblIncrements_1"
        Me.lblIncrements_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncrements_1.Size = New System.Drawing.Size(91, 16)
        Me.lblIncrements_1.TabIndex = 33
        Me.lblIncrements_1.Text = "Member numbers"
        '
        'lblIncrements_0
        '
        Me.lblIncrements_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblIncrements_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIncrements_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncrements_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIncrements_0.Location = New System.Drawing.Point(11, 29)
        Me.lblIncrements_0.Name = "lblIncrements_0"
        Me.lblIncrements_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIncrements_0.Size = New System.Drawing.Size(76, 19)
        Me.lblIncrements_0.TabIndex = 32
        Me.lblIncrements_0.Text = "Node numbers"
        '
        'cmd_zoom_6
        '
        Me.cmd_zoom_6.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_6.Location = New System.Drawing.Point(744, 36)
        Me.cmd_zoom_6.Name = "cmd_zoom_6"
        Me.cmd_zoom_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_6.Size = New System.Drawing.Size(40, 23)
        Me.cmd_zoom_6.TabIndex = 28
        Me.cmd_zoom_6.Text = "reset"
        Me.cmd_zoom_6.UseVisualStyleBackColor = False
        '
        'txt_width
        '
        Me.txt_width.AcceptsReturn = True
        Me.txt_width.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txt_width.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_width.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txt_width.Location = New System.Drawing.Point(458, 508)
        Me.txt_width.MaxLength = 0
        Me.txt_width.Name = "txt_width"
        Me.txt_width.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txt_width.Size = New System.Drawing.Size(76, 20)
        Me.txt_width.TabIndex = 26
        Me.txt_width.Text = " "
        '
        'cmd_zoom_0
        '
        Me.cmd_zoom_0.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_0.Image = CType(resources.GetObject("cmd_zoom_0.Image"), System.Drawing.Image)
        Me.cmd_zoom_0.Location = New System.Drawing.Point(630, 30)
        Me.cmd_zoom_0.Name = "cmd_zoom_0"
        Me.cmd_zoom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_0.Size = New System.Drawing.Size(25, 20)
        Me.cmd_zoom_0.TabIndex = 20
        Me.cmd_zoom_0.UseVisualStyleBackColor = False
        '
        'cmd_zoom_1
        '
        Me.cmd_zoom_1.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_1.Image = CType(resources.GetObject("cmd_zoom_1.Image"), System.Drawing.Image)
        Me.cmd_zoom_1.Location = New System.Drawing.Point(630, 49)
        Me.cmd_zoom_1.Name = "cmd_zoom_1"
        Me.cmd_zoom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_1.Size = New System.Drawing.Size(25, 20)
        Me.cmd_zoom_1.TabIndex = 19
        Me.cmd_zoom_1.UseVisualStyleBackColor = False
        '
        'cmd_zoom_2
        '
        Me.cmd_zoom_2.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_2.Image = CType(resources.GetObject("cmd_zoom_2.Image"), System.Drawing.Image)
        Me.cmd_zoom_2.Location = New System.Drawing.Point(662, 36)
        Me.cmd_zoom_2.Name = "cmd_zoom_2"
        Me.cmd_zoom_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_2.Size = New System.Drawing.Size(26, 26)
        Me.cmd_zoom_2.TabIndex = 18
        Me.cmd_zoom_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_2.UseVisualStyleBackColor = False
        '
        'cmd_zoom_3
        '
        Me.cmd_zoom_3.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_3.Image = CType(resources.GetObject("cmd_zoom_3.Image"), System.Drawing.Image)
        Me.cmd_zoom_3.Location = New System.Drawing.Point(712, 36)
        Me.cmd_zoom_3.Name = "cmd_zoom_3"
        Me.cmd_zoom_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_3.Size = New System.Drawing.Size(26, 26)
        Me.cmd_zoom_3.TabIndex = 17
        Me.cmd_zoom_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_3.UseVisualStyleBackColor = False
        '
        'cmd_zoom_4
        '
        Me.cmd_zoom_4.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_4.Image = CType(resources.GetObject("cmd_zoom_4.Image"), System.Drawing.Image)
        Me.cmd_zoom_4.Location = New System.Drawing.Point(687, 26)
        Me.cmd_zoom_4.Name = "cmd_zoom_4"
        Me.cmd_zoom_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_4.Size = New System.Drawing.Size(25, 23)
        Me.cmd_zoom_4.TabIndex = 16
        Me.cmd_zoom_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_4.UseVisualStyleBackColor = False
        '
        'cmd_zoom_5
        '
        Me.cmd_zoom_5.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_zoom_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_zoom_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_zoom_5.Image = CType(resources.GetObject("cmd_zoom_5.Image"), System.Drawing.Image)
        Me.cmd_zoom_5.Location = New System.Drawing.Point(687, 49)
        Me.cmd_zoom_5.Name = "cmd_zoom_5"
        Me.cmd_zoom_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_zoom_5.Size = New System.Drawing.Size(25, 24)
        Me.cmd_zoom_5.TabIndex = 15
        Me.cmd_zoom_5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_zoom_5.UseVisualStyleBackColor = False
        '
        'txtSnapTo
        '
        Me.txtSnapTo.AcceptsReturn = True
        Me.txtSnapTo.BackColor = System.Drawing.SystemColors.Window
        Me.txtSnapTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSnapTo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSnapTo.Location = New System.Drawing.Point(334, 30)
        Me.txtSnapTo.MaxLength = 0
        Me.txtSnapTo.Name = "txtSnapTo"
        Me.txtSnapTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSnapTo.Size = New System.Drawing.Size(43, 20)
        Me.txtSnapTo.TabIndex = 13
        '
        'cmd_to_geometry
        '
        Me.cmd_to_geometry.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_to_geometry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_to_geometry.Enabled = False
        Me.cmd_to_geometry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_to_geometry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_to_geometry.Location = New System.Drawing.Point(427, 548)
        Me.cmd_to_geometry.Name = "cmd_to_geometry"
        Me.cmd_to_geometry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_to_geometry.Size = New System.Drawing.Size(214, 25)
        Me.cmd_to_geometry.TabIndex = 0
        Me.cmd_to_geometry.Text = "Proceed to Member Properties >>"
        Me.cmd_to_geometry.UseVisualStyleBackColor = True
        '
        'pic_2D_frame
        '
        Me.pic_2D_frame.BackColor = System.Drawing.SystemColors.Window
        Me.pic_2D_frame.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_2D_frame.ContextMenuStrip = Me.ContextMenuStrip1
        Me.pic_2D_frame.Cursor = System.Windows.Forms.Cursors.Cross
        Me.pic_2D_frame.ForeColor = System.Drawing.SystemColors.WindowText
        Me.pic_2D_frame.Location = New System.Drawing.Point(263, 75)
        Me.pic_2D_frame.Name = "pic_2D_frame"
        Me.pic_2D_frame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.pic_2D_frame.Size = New System.Drawing.Size(430, 430)
        Me.pic_2D_frame.TabIndex = 1
        Me.pic_2D_frame.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopyPlot})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(127, 26)
        '
        'mnuCopyPlot
        '
        Me.mnuCopyPlot.Name = "mnuCopyPlot"
        Me.mnuCopyPlot.Size = New System.Drawing.Size(126, 22)
        Me.mnuCopyPlot.Text = "Copy plot"
        '
        'tabStructure
        '
        Me.tabStructure.Controls.Add(Me.tabStructure_TabPage0)
        Me.tabStructure.Controls.Add(Me.tabStructure_TabPage1)
        Me.tabStructure.Controls.Add(Me.tabStructure_TabPage2)
        Me.tabStructure.ItemSize = New System.Drawing.Size(42, 20)
        Me.tabStructure.Location = New System.Drawing.Point(7, 60)
        Me.tabStructure.Name = "tabStructure"
        Me.tabStructure.SelectedIndex = 0
        Me.tabStructure.Size = New System.Drawing.Size(236, 419)
        Me.tabStructure.TabIndex = 11
        '
        'tabStructure_TabPage0
        '
        Me.tabStructure_TabPage0.Controls.Add(Me.grid_Nodes)
        Me.tabStructure_TabPage0.Controls.Add(Me.cmdDeleteNode)
        Me.tabStructure_TabPage0.Controls.Add(Me.cmdNew)
        Me.tabStructure_TabPage0.Controls.Add(Me.lblNodes)
        Me.tabStructure_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.tabStructure_TabPage0.Name = "tabStructure_TabPage0"
        Me.tabStructure_TabPage0.Size = New System.Drawing.Size(228, 391)
        Me.tabStructure_TabPage0.TabIndex = 0
        Me.tabStructure_TabPage0.Text = "Nodes"
        '
        'grid_Nodes
        '
        Me.grid_Nodes.AllowUserToAddRows = False
        Me.grid_Nodes.AllowUserToDeleteRows = False
        Me.grid_Nodes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Nodes.Location = New System.Drawing.Point(3, 3)
        Me.grid_Nodes.Name = "grid_Nodes"
        Me.grid_Nodes.Size = New System.Drawing.Size(218, 265)
        Me.grid_Nodes.TabIndex = 54
        '
        'cmdDeleteNode
        '
        Me.cmdDeleteNode.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteNode.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteNode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteNode.Location = New System.Drawing.Point(19, 274)
        Me.cmdDeleteNode.Name = "cmdDeleteNode"
        Me.cmdDeleteNode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteNode.Size = New System.Drawing.Size(76, 26)
        Me.cmdDeleteNode.TabIndex = 53
        Me.cmdDeleteNode.Text = "Delete Node"
        Me.cmdDeleteNode.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(124, 274)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(76, 26)
        Me.cmdNew.TabIndex = 52
        Me.cmdNew.Text = "New Node"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'lblNodes
        '
        Me.lblNodes.BackColor = System.Drawing.SystemColors.Control
        Me.lblNodes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNodes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNodes.Location = New System.Drawing.Point(3, 303)
        Me.lblNodes.Name = "lblNodes"
        Me.lblNodes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNodes.Size = New System.Drawing.Size(222, 88)
        Me.lblNodes.TabIndex = 51
        Me.lblNodes.Text = "lblnodes"
        '
        'tabStructure_TabPage1
        '
        Me.tabStructure_TabPage1.Controls.Add(Me.grid_Members)
        Me.tabStructure_TabPage1.Controls.Add(Me.cmdDeleteMember)
        Me.tabStructure_TabPage1.Controls.Add(Me.lblMembers)
        Me.tabStructure_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.tabStructure_TabPage1.Name = "tabStructure_TabPage1"
        Me.tabStructure_TabPage1.Size = New System.Drawing.Size(228, 391)
        Me.tabStructure_TabPage1.TabIndex = 1
        Me.tabStructure_TabPage1.Text = "Members"
        '
        'grid_Members
        '
        Me.grid_Members.AllowUserToAddRows = False
        Me.grid_Members.AllowUserToDeleteRows = False
        Me.grid_Members.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Members.Location = New System.Drawing.Point(3, 3)
        Me.grid_Members.Name = "grid_Members"
        Me.grid_Members.Size = New System.Drawing.Size(218, 265)
        Me.grid_Members.TabIndex = 64
        '
        'cmdDeleteMember
        '
        Me.cmdDeleteMember.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteMember.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteMember.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteMember.Location = New System.Drawing.Point(59, 274)
        Me.cmdDeleteMember.Name = "cmdDeleteMember"
        Me.cmdDeleteMember.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteMember.Size = New System.Drawing.Size(100, 23)
        Me.cmdDeleteMember.TabIndex = 63
        Me.cmdDeleteMember.Text = "Delete Member"
        Me.cmdDeleteMember.UseVisualStyleBackColor = True
        '
        'lblMembers
        '
        Me.lblMembers.BackColor = System.Drawing.SystemColors.Control
        Me.lblMembers.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMembers.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMembers.Location = New System.Drawing.Point(0, 304)
        Me.lblMembers.Name = "lblMembers"
        Me.lblMembers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMembers.Size = New System.Drawing.Size(219, 87)
        Me.lblMembers.TabIndex = 62
        Me.lblMembers.Text = "lblMembers"
        '
        'tabStructure_TabPage2
        '
        Me.tabStructure_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.tabStructure_TabPage2.Controls.Add(Me.grid_Supports)
        Me.tabStructure_TabPage2.Controls.Add(Me.cmdDeleteSupport)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_5)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_4)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_3)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_2)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_1)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_0)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_6)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_7)
        Me.tabStructure_TabPage2.Controls.Add(Me.img_support_8)
        Me.tabStructure_TabPage2.Controls.Add(Me.lblSupports)
        Me.tabStructure_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.tabStructure_TabPage2.Name = "tabStructure_TabPage2"
        Me.tabStructure_TabPage2.Size = New System.Drawing.Size(228, 391)
        Me.tabStructure_TabPage2.TabIndex = 2
        Me.tabStructure_TabPage2.Text = "Supports"
        '
        'grid_Supports
        '
        Me.grid_Supports.AllowUserToAddRows = False
        Me.grid_Supports.AllowUserToDeleteRows = False
        Me.grid_Supports.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_Supports.Location = New System.Drawing.Point(3, 3)
        Me.grid_Supports.Name = "grid_Supports"
        Me.grid_Supports.Size = New System.Drawing.Size(218, 217)
        Me.grid_Supports.TabIndex = 74
        '
        'cmdDeleteSupport
        '
        Me.cmdDeleteSupport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeleteSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteSupport.Location = New System.Drawing.Point(53, 226)
        Me.cmdDeleteSupport.Name = "cmdDeleteSupport"
        Me.cmdDeleteSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteSupport.Size = New System.Drawing.Size(103, 23)
        Me.cmdDeleteSupport.TabIndex = 64
        Me.cmdDeleteSupport.Text = "Delete Support"
        Me.cmdDeleteSupport.UseVisualStyleBackColor = True
        '
        'img_support_5
        '
        Me.img_support_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_5.Image = CType(resources.GetObject("img_support_5.Image"), System.Drawing.Image)
        Me.img_support_5.Location = New System.Drawing.Point(75, 260)
        Me.img_support_5.Name = "img_support_5"
        Me.img_support_5.Size = New System.Drawing.Size(32, 32)
        Me.img_support_5.TabIndex = 65
        Me.img_support_5.TabStop = False
        '
        'img_support_4
        '
        Me.img_support_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_4.Image = CType(resources.GetObject("img_support_4.Image"), System.Drawing.Image)
        Me.img_support_4.Location = New System.Drawing.Point(43, 260)
        Me.img_support_4.Name = "img_support_4"
        Me.img_support_4.Size = New System.Drawing.Size(32, 32)
        Me.img_support_4.TabIndex = 66
        Me.img_support_4.TabStop = False
        '
        'img_support_3
        '
        Me.img_support_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_3.Image = CType(resources.GetObject("img_support_3.Image"), System.Drawing.Image)
        Me.img_support_3.Location = New System.Drawing.Point(11, 260)
        Me.img_support_3.Name = "img_support_3"
        Me.img_support_3.Size = New System.Drawing.Size(32, 32)
        Me.img_support_3.TabIndex = 67
        Me.img_support_3.TabStop = False
        '
        'img_support_2
        '
        Me.img_support_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_2.Image = CType(resources.GetObject("img_support_2.Image"), System.Drawing.Image)
        Me.img_support_2.Location = New System.Drawing.Point(75, 289)
        Me.img_support_2.Name = "img_support_2"
        Me.img_support_2.Size = New System.Drawing.Size(32, 32)
        Me.img_support_2.TabIndex = 68
        Me.img_support_2.TabStop = False
        '
        'img_support_1
        '
        Me.img_support_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_1.Image = CType(resources.GetObject("img_support_1.Image"), System.Drawing.Image)
        Me.img_support_1.Location = New System.Drawing.Point(43, 289)
        Me.img_support_1.Name = "img_support_1"
        Me.img_support_1.Size = New System.Drawing.Size(32, 32)
        Me.img_support_1.TabIndex = 69
        Me.img_support_1.TabStop = False
        '
        'img_support_0
        '
        Me.img_support_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_0.Image = CType(resources.GetObject("img_support_0.Image"), System.Drawing.Image)
        Me.img_support_0.Location = New System.Drawing.Point(11, 289)
        Me.img_support_0.Name = "img_support_0"
        Me.img_support_0.Size = New System.Drawing.Size(32, 32)
        Me.img_support_0.TabIndex = 70
        Me.img_support_0.TabStop = False
        '
        'img_support_6
        '
        Me.img_support_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_6.Image = CType(resources.GetObject("img_support_6.Image"), System.Drawing.Image)
        Me.img_support_6.Location = New System.Drawing.Point(155, 260)
        Me.img_support_6.Name = "img_support_6"
        Me.img_support_6.Size = New System.Drawing.Size(32, 32)
        Me.img_support_6.TabIndex = 71
        Me.img_support_6.TabStop = False
        '
        'img_support_7
        '
        Me.img_support_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_7.Image = CType(resources.GetObject("img_support_7.Image"), System.Drawing.Image)
        Me.img_support_7.Location = New System.Drawing.Point(187, 260)
        Me.img_support_7.Name = "img_support_7"
        Me.img_support_7.Size = New System.Drawing.Size(32, 32)
        Me.img_support_7.TabIndex = 72
        Me.img_support_7.TabStop = False
        '
        'img_support_8
        '
        Me.img_support_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.img_support_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.img_support_8.Image = CType(resources.GetObject("img_support_8.Image"), System.Drawing.Image)
        Me.img_support_8.Location = New System.Drawing.Point(155, 289)
        Me.img_support_8.Name = "img_support_8"
        Me.img_support_8.Size = New System.Drawing.Size(32, 32)
        Me.img_support_8.TabIndex = 73
        Me.img_support_8.TabStop = False
        '
        'lblSupports
        '
        Me.lblSupports.BackColor = System.Drawing.SystemColors.Control
        Me.lblSupports.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSupports.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblSupports.Location = New System.Drawing.Point(3, 340)
        Me.lblSupports.Name = "lblSupports"
        Me.lblSupports.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSupports.Size = New System.Drawing.Size(217, 42)
        Me.lblSupports.TabIndex = 63
        Me.lblSupports.Text = "lblSupports"
        '
        'lblStructureFile_1
        '
        Me.lblStructureFile_1.BackColor = System.Drawing.SystemColors.Control
        Me.lblStructureFile_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStructureFile_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStructureFile_1.Location = New System.Drawing.Point(8, 542)
        Me.lblStructureFile_1.Name = "lblStructureFile_1"
        Me.lblStructureFile_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStructureFile_1.Size = New System.Drawing.Size(254, 87)
        Me.lblStructureFile_1.TabIndex = 30
        '
        'lblStructureFile_0
        '
        Me.lblStructureFile_0.BackColor = System.Drawing.SystemColors.Control
        Me.lblStructureFile_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStructureFile_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStructureFile_0.Location = New System.Drawing.Point(8, 524)
        Me.lblStructureFile_0.Name = "lblStructureFile_0"
        Me.lblStructureFile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStructureFile_0.Size = New System.Drawing.Size(81, 14)
        Me.lblStructureFile_0.TabIndex = 29
        Me.lblStructureFile_0.Text = "Structure file :-"
        '
        'imgAxis_0
        '
        Me.imgAxis_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAxis_0.Image = CType(resources.GetObject("imgAxis_0.Image"), System.Drawing.Image)
        Me.imgAxis_0.Location = New System.Drawing.Point(693, 483)
        Me.imgAxis_0.Name = "imgAxis_0"
        Me.imgAxis_0.Size = New System.Drawing.Size(32, 32)
        Me.imgAxis_0.TabIndex = 60
        Me.imgAxis_0.TabStop = False
        '
        'imgAxis_1
        '
        Me.imgAxis_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgAxis_1.Image = CType(resources.GetObject("imgAxis_1.Image"), System.Drawing.Image)
        Me.imgAxis_1.Location = New System.Drawing.Point(249, 48)
        Me.imgAxis_1.Name = "imgAxis_1"
        Me.imgAxis_1.Size = New System.Drawing.Size(32, 32)
        Me.imgAxis_1.TabIndex = 61
        Me.imgAxis_1.TabStop = False
        '
        'imgWidth_1
        '
        Me.imgWidth_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWidth_1.Image = CType(resources.GetObject("imgWidth_1.Image"), System.Drawing.Image)
        Me.imgWidth_1.Location = New System.Drawing.Point(666, 507)
        Me.imgWidth_1.Name = "imgWidth_1"
        Me.imgWidth_1.Size = New System.Drawing.Size(32, 32)
        Me.imgWidth_1.TabIndex = 62
        Me.imgWidth_1.TabStop = False
        '
        'imgWidth_0
        '
        Me.imgWidth_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgWidth_0.Image = CType(resources.GetObject("imgWidth_0.Image"), System.Drawing.Image)
        Me.imgWidth_0.Location = New System.Drawing.Point(262, 507)
        Me.imgWidth_0.Name = "imgWidth_0"
        Me.imgWidth_0.Size = New System.Drawing.Size(32, 32)
        Me.imgWidth_0.TabIndex = 63
        Me.imgWidth_0.TabStop = False
        '
        'lblSnapTo
        '
        Me.lblSnapTo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSnapTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSnapTo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSnapTo.Location = New System.Drawing.Point(196, 33)
        Me.lblSnapTo.Name = "lblSnapTo"
        Me.lblSnapTo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSnapTo.Size = New System.Drawing.Size(136, 13)
        Me.lblSnapTo.TabIndex = 14
        Me.lblSnapTo.Text = "Node coordinates, snap to .."
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_error.ForeColor = System.Drawing.Color.White
        Me.lbl_error.Location = New System.Drawing.Point(8, 480)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_error.Size = New System.Drawing.Size(235, 35)
        Me.lbl_error.TabIndex = 9
        Me.lbl_error.Text = " "
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl_y
        '
        Me.lbl_y.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_y.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_y.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_y.Location = New System.Drawing.Point(556, 33)
        Me.lbl_y.Name = "lbl_y"
        Me.lbl_y.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_y.Size = New System.Drawing.Size(64, 13)
        Me.lbl_y.TabIndex = 6
        Me.lbl_y.Text = " "
        '
        'lbl_x
        '
        Me.lbl_x.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_x.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_x.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_x.Location = New System.Drawing.Point(457, 33)
        Me.lbl_x.Name = "lbl_x"
        Me.lbl_x.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_x.Size = New System.Drawing.Size(64, 13)
        Me.lbl_x.TabIndex = 5
        Me.lbl_x.Text = " "
        '
        'lbl_cursor_2
        '
        Me.lbl_cursor_2.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cursor_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cursor_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cursor_2.Location = New System.Drawing.Point(435, 33)
        Me.lbl_cursor_2.Name = "lbl_cursor_2"
        Me.lbl_cursor_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cursor_2.Size = New System.Drawing.Size(23, 13)
        Me.lbl_cursor_2.TabIndex = 4
        Me.lbl_cursor_2.Text = "X ="
        '
        'lbl_cursor_1
        '
        Me.lbl_cursor_1.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cursor_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cursor_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cursor_1.Location = New System.Drawing.Point(534, 33)
        Me.lbl_cursor_1.Name = "lbl_cursor_1"
        Me.lbl_cursor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cursor_1.Size = New System.Drawing.Size(29, 17)
        Me.lbl_cursor_1.TabIndex = 3
        Me.lbl_cursor_1.Text = "Y ="
        '
        'lbl_cursor_0
        '
        Me.lbl_cursor_0.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_cursor_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_cursor_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lbl_cursor_0.Location = New System.Drawing.Point(391, 33)
        Me.lbl_cursor_0.Name = "lbl_cursor_0"
        Me.lbl_cursor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_cursor_0.Size = New System.Drawing.Size(40, 13)
        Me.lbl_cursor_0.TabIndex = 2
        Me.lbl_cursor_0.Text = "Cursor"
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
        'pnlIncrements
        '
        Me.pnlIncrements.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlIncrements.Controls.Add(Me.fraIncrements)
        Me.pnlIncrements.Location = New System.Drawing.Point(341, 146)
        Me.pnlIncrements.Name = "pnlIncrements"
        Me.pnlIncrements.Size = New System.Drawing.Size(170, 132)
        Me.pnlIncrements.TabIndex = 65
        Me.pnlIncrements.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(14, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(143, 30)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "The units for this program must be kN, metres, radians"
        '
        'frm2DStructure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(939, 681)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_zoom_6)
        Me.Controls.Add(Me.pnlIncrements)
        Me.Controls.Add(Me.txt_width)
        Me.Controls.Add(Me.cmd_zoom_0)
        Me.Controls.Add(Me.cmd_zoom_1)
        Me.Controls.Add(Me.cmd_zoom_2)
        Me.Controls.Add(Me.cmd_zoom_3)
        Me.Controls.Add(Me.cmd_zoom_4)
        Me.Controls.Add(Me.cmd_zoom_5)
        Me.Controls.Add(Me.txtSnapTo)
        Me.Controls.Add(Me.cmd_new_structure)
        Me.Controls.Add(Me.cmd_to_geometry)
        Me.Controls.Add(Me.pic_2D_frame)
        Me.Controls.Add(Me.tabStructure)
        Me.Controls.Add(Me.lblStructureFile_1)
        Me.Controls.Add(Me.lblStructureFile_0)
        Me.Controls.Add(Me.imgAxis_0)
        Me.Controls.Add(Me.imgAxis_1)
        Me.Controls.Add(Me.imgWidth_1)
        Me.Controls.Add(Me.imgWidth_0)
        Me.Controls.Add(Me.lblSnapTo)
        Me.Controls.Add(Me.lbl_error)
        Me.Controls.Add(Me.lbl_width_1)
        Me.Controls.Add(Me.lbl_width_0)
        Me.Controls.Add(Me.lbl_y)
        Me.Controls.Add(Me.lbl_x)
        Me.Controls.Add(Me.lbl_cursor_2)
        Me.Controls.Add(Me.lbl_cursor_1)
        Me.Controls.Add(Me.lbl_cursor_0)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(55, 162)
        Me.Name = "frm2DStructure"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Structure"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraIncrements.ResumeLayout(False)
        Me.fraIncrements.PerformLayout()
        CType(Me.pic_2D_frame, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.tabStructure.ResumeLayout(False)
        Me.tabStructure_TabPage0.ResumeLayout(False)
        CType(Me.grid_Nodes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStructure_TabPage1.ResumeLayout(False)
        CType(Me.grid_Members, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStructure_TabPage2.ResumeLayout(False)
        CType(Me.grid_Supports, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_support_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAxis_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAxis_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWidth_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWidth_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIncrements.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
