Partial Class frmFrameGeometry
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code"
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFrameGeometry))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnufile_3 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
		Me.RecentFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuViewFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.fraNodes = New System.Windows.Forms.GroupBox()
		Me.cmd_file_enter = New System.Windows.Forms.Button()
		Me.txt_u_node_3 = New System.Windows.Forms.TextBox()
		Me.txt_u_node_2 = New System.Windows.Forms.TextBox()
		Me.txt_u_node_1 = New System.Windows.Forms.TextBox()
		Me.txt_u_node_0 = New System.Windows.Forms.TextBox()
		Me.lbl_u_nodes = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.optDirect = New System.Windows.Forms.RadioButton()
		Me.optFile = New System.Windows.Forms.RadioButton()
		Me.cmd_nodes = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.optMillimetres = New System.Windows.Forms.RadioButton()
		Me.optMetres = New System.Windows.Forms.RadioButton()
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
		Me.txt_input_10 = New System.Windows.Forms.TextBox()
		Me.cmd_view_1 = New System.Windows.Forms.Button()
		Me.cmd_view_0 = New System.Windows.Forms.Button()
		Me.pic_plot = New System.Windows.Forms.PictureBox()
		Me.txt_node_9 = New System.Windows.Forms.TextBox()
		Me.txt_node_10 = New System.Windows.Forms.TextBox()
		Me.txt_node_11 = New System.Windows.Forms.TextBox()
		Me.txt_node_8 = New System.Windows.Forms.TextBox()
		Me.txt_node_7 = New System.Windows.Forms.TextBox()
		Me.txt_node_6 = New System.Windows.Forms.TextBox()
		Me.txt_node_5 = New System.Windows.Forms.TextBox()
		Me.txt_node_4 = New System.Windows.Forms.TextBox()
		Me.txt_node_3 = New System.Windows.Forms.TextBox()
		Me.txt_node_2 = New System.Windows.Forms.TextBox()
		Me.txt_node_1 = New System.Windows.Forms.TextBox()
		Me.txt_node_0 = New System.Windows.Forms.TextBox()
		Me.txt_input_9 = New System.Windows.Forms.TextBox()
		Me.txt_input_8 = New System.Windows.Forms.TextBox()
		Me.txt_input_7 = New System.Windows.Forms.TextBox()
		Me.txt_input_6 = New System.Windows.Forms.TextBox()
		Me.txt_input_4 = New System.Windows.Forms.TextBox()
		Me.txt_input_2 = New System.Windows.Forms.TextBox()
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
		Me.lbl_Can_3 = New System.Windows.Forms.Label()
		Me.img_frame_9 = New System.Windows.Forms.PictureBox()
		Me.img_opt_9 = New System.Windows.Forms.PictureBox()
		Me.lbl_warn = New System.Windows.Forms.Label()
		Me.Image2 = New System.Windows.Forms.PictureBox()
		Me.Image1 = New System.Windows.Forms.PictureBox()
		Me.img_frame_8 = New System.Windows.Forms.PictureBox()
		Me.img_frame_7 = New System.Windows.Forms.PictureBox()
		Me.img_opt_8 = New System.Windows.Forms.PictureBox()
		Me.img_opt_7 = New System.Windows.Forms.PictureBox()
		Me.lbl_output_5 = New System.Windows.Forms.Label()
		Me.lbl_output_4 = New System.Windows.Forms.Label()
		Me.lbl_output_3 = New System.Windows.Forms.Label()
		Me.lbl_input_10 = New System.Windows.Forms.Label()
		Me.img_frame_6 = New System.Windows.Forms.PictureBox()
		Me.img_frame_5 = New System.Windows.Forms.PictureBox()
		Me.img_opt_6 = New System.Windows.Forms.PictureBox()
		Me.img_opt_5 = New System.Windows.Forms.PictureBox()
		Me.lbl_angles_6 = New System.Windows.Forms.Label()
		Me.lbl_angles_5 = New System.Windows.Forms.Label()
		Me.lbl_Can_1 = New System.Windows.Forms.Label()
		Me.lbl_Can_0 = New System.Windows.Forms.Label()
		Me.lbl_Can_2 = New System.Windows.Forms.Label()
		Me.lbl_node_7 = New System.Windows.Forms.Label()
		Me._lblGeneral_2 = New System.Windows.Forms.Label()
		Me._lblGeneral_0 = New System.Windows.Forms.Label()
		Me.lbl_coords_10 = New System.Windows.Forms.Label()
		Me.lbl_coords_11 = New System.Windows.Forms.Label()
		Me.img_frame_4 = New System.Windows.Forms.PictureBox()
		Me.img_frame_3 = New System.Windows.Forms.PictureBox()
		Me.img_opt_4 = New System.Windows.Forms.PictureBox()
		Me.img_opt_3 = New System.Windows.Forms.PictureBox()
		Me.lbl_coords_8 = New System.Windows.Forms.Label()
		Me.lbl_coords_7 = New System.Windows.Forms.Label()
		Me.lbl_coords_6 = New System.Windows.Forms.Label()
		Me.lbl_coords_5 = New System.Windows.Forms.Label()
		Me.lbl_coords_4 = New System.Windows.Forms.Label()
		Me.lbl_coords_3 = New System.Windows.Forms.Label()
		Me.lbl_coords_9 = New System.Windows.Forms.Label()
		Me.lbl_coords_2 = New System.Windows.Forms.Label()
		Me.lbl_coords_1 = New System.Windows.Forms.Label()
		Me.lbl_coords_0 = New System.Windows.Forms.Label()
		Me.img_opt_2 = New System.Windows.Forms.PictureBox()
		Me.img_frame_0 = New System.Windows.Forms.PictureBox()
		Me.lbl_angles_4 = New System.Windows.Forms.Label()
		Me.lbl_angles_3 = New System.Windows.Forms.Label()
		Me.lbl_angles_2 = New System.Windows.Forms.Label()
		Me.lbl_angles_1 = New System.Windows.Forms.Label()
		Me.lbl_angles_0 = New System.Windows.Forms.Label()
		Me.lbl_node_6 = New System.Windows.Forms.Label()
		Me._lblGeneral_3 = New System.Windows.Forms.Label()
		Me.img_opt_1 = New System.Windows.Forms.PictureBox()
		Me.img_opt_0 = New System.Windows.Forms.PictureBox()
		Me.img_frame_1 = New System.Windows.Forms.PictureBox()
		Me.lbl_node_5 = New System.Windows.Forms.Label()
		Me.lbl_node_4 = New System.Windows.Forms.Label()
		Me.lbl_node_3 = New System.Windows.Forms.Label()
		Me._lbl_node_2 = New System.Windows.Forms.Label()
		Me._lbl_node_1 = New System.Windows.Forms.Label()
		Me._lbl_node_0 = New System.Windows.Forms.Label()
		Me.lbl_input_9 = New System.Windows.Forms.Label()
		Me.lbl_input_8 = New System.Windows.Forms.Label()
		Me.lbl_error = New System.Windows.Forms.Label()
		Me.lbl_input_7 = New System.Windows.Forms.Label()
		Me.lbl_input_6 = New System.Windows.Forms.Label()
		Me.lbl_output_2 = New System.Windows.Forms.Label()
		Me.lbl_output_1 = New System.Windows.Forms.Label()
		Me.lbl_output_0 = New System.Windows.Forms.Label()
		Me.lbl_input_4 = New System.Windows.Forms.Label()
		Me.lbl_input_2 = New System.Windows.Forms.Label()
		Me.img_frame_2 = New System.Windows.Forms.PictureBox()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me._lblGeneral_1 = New System.Windows.Forms.Label()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
		Me.MainMenu1.SuspendLayout()
		Me.fraNodes.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.pic_plot, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_opt_0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_frame_2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintM, Me.mnuViewFile, Me.mnuExit, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(629, 24)
		Me.MainMenu1.TabIndex = 102
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me._mnufile_3, Me.mnuFileExit, Me.ToolStripMenuItem1, Me.RecentFilesToolStripMenuItem})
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
		'_mnufile_3
		'
		Me._mnufile_3.Name = "_mnufile_3"
		Me._mnufile_3.Size = New System.Drawing.Size(140, 6)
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
		'RecentFilesToolStripMenuItem
		'
		Me.RecentFilesToolStripMenuItem.Name = "RecentFilesToolStripMenuItem"
		Me.RecentFilesToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.RecentFilesToolStripMenuItem.Text = "Recent files..."
		'
		'mnuPrintM
		'
		Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
		Me.mnuPrintM.Name = "mnuPrintM"
		Me.mnuPrintM.Size = New System.Drawing.Size(92, 20)
		Me.mnuPrintM.Text = "Print output   "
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
		'mnuViewFile
		'
		Me.mnuViewFile.Enabled = False
		Me.mnuViewFile.Name = "mnuViewFile"
		Me.mnuViewFile.Size = New System.Drawing.Size(98, 20)
		Me.mnuViewFile.Text = "View nodes file"
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(46, 20)
		Me.mnuExit.Text = "Exit   "
		'
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHelp_2, Me.mnuHelpAbout})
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
		'_mnuHelp_2
		'
		Me._mnuHelp_2.Name = "_mnuHelp_2"
		Me._mnuHelp_2.Size = New System.Drawing.Size(119, 6)
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(122, 22)
		Me.mnuHelpAbout.Text = "About"
		'
		'fraNodes
		'
		Me.fraNodes.BackColor = System.Drawing.SystemColors.Control
		Me.fraNodes.Controls.Add(Me.cmd_file_enter)
		Me.fraNodes.Controls.Add(Me.txt_u_node_3)
		Me.fraNodes.Controls.Add(Me.txt_u_node_2)
		Me.fraNodes.Controls.Add(Me.txt_u_node_1)
		Me.fraNodes.Controls.Add(Me.txt_u_node_0)
		Me.fraNodes.Controls.Add(Me.lbl_u_nodes)
		Me.fraNodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraNodes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraNodes.Location = New System.Drawing.Point(392, 21)
		Me.fraNodes.Name = "fraNodes"
		Me.fraNodes.Padding = New System.Windows.Forms.Padding(0)
		Me.fraNodes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraNodes.Size = New System.Drawing.Size(180, 89)
		Me.fraNodes.TabIndex = 79
		Me.fraNodes.TabStop = False
		'
		'cmd_file_enter
		'
		Me.cmd_file_enter.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_file_enter.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_file_enter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_file_enter.Location = New System.Drawing.Point(85, 50)
		Me.cmd_file_enter.Name = "cmd_file_enter"
		Me.cmd_file_enter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_file_enter.Size = New System.Drawing.Size(52, 22)
		Me.cmd_file_enter.TabIndex = 85
		Me.cmd_file_enter.Text = "Apply"
		Me.cmd_file_enter.UseVisualStyleBackColor = True
		'
		'txt_u_node_3
		'
		Me.txt_u_node_3.AcceptsReturn = True
		Me.txt_u_node_3.BackColor = System.Drawing.SystemColors.Window
		Me.txt_u_node_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_u_node_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_u_node_3.Location = New System.Drawing.Point(5, 64)
		Me.txt_u_node_3.MaxLength = 0
		Me.txt_u_node_3.Name = "txt_u_node_3"
		Me.txt_u_node_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_u_node_3.Size = New System.Drawing.Size(52, 20)
		Me.txt_u_node_3.TabIndex = 83
		Me.txt_u_node_3.Text = " "
		'
		'txt_u_node_2
		'
		Me.txt_u_node_2.AcceptsReturn = True
		Me.txt_u_node_2.BackColor = System.Drawing.SystemColors.Window
		Me.txt_u_node_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_u_node_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_u_node_2.Location = New System.Drawing.Point(5, 46)
		Me.txt_u_node_2.MaxLength = 0
		Me.txt_u_node_2.Name = "txt_u_node_2"
		Me.txt_u_node_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_u_node_2.Size = New System.Drawing.Size(52, 20)
		Me.txt_u_node_2.TabIndex = 82
		Me.txt_u_node_2.Text = " "
		'
		'txt_u_node_1
		'
		Me.txt_u_node_1.AcceptsReturn = True
		Me.txt_u_node_1.BackColor = System.Drawing.SystemColors.Window
		Me.txt_u_node_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_u_node_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_u_node_1.Location = New System.Drawing.Point(5, 28)
		Me.txt_u_node_1.MaxLength = 0
		Me.txt_u_node_1.Name = "txt_u_node_1"
		Me.txt_u_node_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_u_node_1.Size = New System.Drawing.Size(52, 20)
		Me.txt_u_node_1.TabIndex = 81
		Me.txt_u_node_1.Text = " "
		'
		'txt_u_node_0
		'
		Me.txt_u_node_0.AcceptsReturn = True
		Me.txt_u_node_0.BackColor = System.Drawing.SystemColors.Window
		Me.txt_u_node_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_u_node_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_u_node_0.Location = New System.Drawing.Point(5, 9)
		Me.txt_u_node_0.MaxLength = 0
		Me.txt_u_node_0.Name = "txt_u_node_0"
		Me.txt_u_node_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_u_node_0.Size = New System.Drawing.Size(52, 20)
		Me.txt_u_node_0.TabIndex = 80
		Me.txt_u_node_0.Text = "  "
		'
		'lbl_u_nodes
		'
		Me.lbl_u_nodes.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_u_nodes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_u_nodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_u_nodes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_u_nodes.Location = New System.Drawing.Point(60, 10)
		Me.lbl_u_nodes.Name = "lbl_u_nodes"
		Me.lbl_u_nodes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_u_nodes.Size = New System.Drawing.Size(110, 36)
		Me.lbl_u_nodes.TabIndex = 84
		Me.lbl_u_nodes.Text = "Enter the file node numbers then 'Apply'"
		Me.lbl_u_nodes.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.optDirect)
		Me.Frame2.Controls.Add(Me.optFile)
		Me.Frame2.Controls.Add(Me.cmd_nodes)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(15, 20)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(115, 85)
		Me.Frame2.TabIndex = 76
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Node data source"
		'
		'optDirect
		'
		Me.optDirect.BackColor = System.Drawing.SystemColors.Control
		Me.optDirect.Checked = True
		Me.optDirect.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDirect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDirect.Location = New System.Drawing.Point(10, 15)
		Me.optDirect.Name = "optDirect"
		Me.optDirect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDirect.Size = New System.Drawing.Size(90, 20)
		Me.optDirect.TabIndex = 78
		Me.optDirect.TabStop = True
		Me.optDirect.Text = "direct input"
		Me.optDirect.UseVisualStyleBackColor = False
		'
		'optFile
		'
		Me.optFile.BackColor = System.Drawing.SystemColors.Control
		Me.optFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFile.Location = New System.Drawing.Point(10, 35)
		Me.optFile.Name = "optFile"
		Me.optFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFile.Size = New System.Drawing.Size(75, 20)
		Me.optFile.TabIndex = 77
		Me.optFile.Text = "data file"
		Me.optFile.UseVisualStyleBackColor = False
		'
		'cmd_nodes
		'
		Me.cmd_nodes.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_nodes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_nodes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_nodes.Location = New System.Drawing.Point(6, 55)
		Me.cmd_nodes.Name = "cmd_nodes"
		Me.cmd_nodes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_nodes.Size = New System.Drawing.Size(100, 25)
		Me.cmd_nodes.TabIndex = 57
		Me.cmd_nodes.Text = "Read a node file"
		Me.cmd_nodes.UseVisualStyleBackColor = True
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optMillimetres)
		Me.Frame1.Controls.Add(Me.optMetres)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(510, 10)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(90, 65)
		Me.Frame1.TabIndex = 73
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Units for cans"
		Me.Frame1.Visible = False
		'
		'optMillimetres
		'
		Me.optMillimetres.BackColor = System.Drawing.SystemColors.Control
		Me.optMillimetres.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMillimetres.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMillimetres.Location = New System.Drawing.Point(5, 40)
		Me.optMillimetres.Name = "optMillimetres"
		Me.optMillimetres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMillimetres.Size = New System.Drawing.Size(83, 20)
		Me.optMillimetres.TabIndex = 75
		Me.optMillimetres.TabStop = True
		Me.optMillimetres.Text = "millimetres"
		Me.optMillimetres.UseVisualStyleBackColor = False
		'
		'optMetres
		'
		Me.optMetres.BackColor = System.Drawing.SystemColors.Control
		Me.optMetres.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMetres.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMetres.Location = New System.Drawing.Point(6, 16)
		Me.optMetres.Name = "optMetres"
		Me.optMetres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMetres.Size = New System.Drawing.Size(79, 19)
		Me.optMetres.TabIndex = 74
		Me.optMetres.TabStop = True
		Me.optMetres.Text = "metres"
		Me.optMetres.UseVisualStyleBackColor = False
		'
		'txt_input_10
		'
		Me.txt_input_10.AcceptsReturn = True
		Me.txt_input_10.BackColor = System.Drawing.SystemColors.Window
		Me.txt_input_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_input_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_input_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_input_10.Location = New System.Drawing.Point(440, 35)
		Me.txt_input_10.MaxLength = 0
		Me.txt_input_10.Name = "txt_input_10"
		Me.txt_input_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_input_10.Size = New System.Drawing.Size(60, 20)
		Me.txt_input_10.TabIndex = 18
		Me.txt_input_10.Text = " "
		Me.txt_input_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmd_view_1
		'
		Me.cmd_view_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_view_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_view_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_view_1.Location = New System.Drawing.Point(295, 210)
		Me.cmd_view_1.Name = "cmd_view_1"
		Me.cmd_view_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_view_1.Size = New System.Drawing.Size(85, 22)
		Me.cmd_view_1.TabIndex = 65
		Me.cmd_view_1.Text = "Definitions"
		Me.cmd_view_1.UseVisualStyleBackColor = False
		'
		'cmd_view_0
		'
		Me.cmd_view_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_view_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_view_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_view_0.Location = New System.Drawing.Point(200, 210)
		Me.cmd_view_0.Name = "cmd_view_0"
		Me.cmd_view_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_view_0.Size = New System.Drawing.Size(85, 22)
		Me.cmd_view_0.TabIndex = 64
		Me.cmd_view_0.Text = "Plot frame"
		Me.cmd_view_0.UseVisualStyleBackColor = False
		'
		'pic_plot
		'
		Me.pic_plot.BackColor = System.Drawing.SystemColors.Window
		Me.pic_plot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pic_plot.Cursor = System.Windows.Forms.Cursors.Default
		Me.pic_plot.ForeColor = System.Drawing.SystemColors.WindowText
		Me.pic_plot.Location = New System.Drawing.Point(183, 20)
		Me.pic_plot.Name = "pic_plot"
		Me.pic_plot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.pic_plot.Size = New System.Drawing.Size(202, 185)
		Me.pic_plot.TabIndex = 54
		Me.pic_plot.TabStop = False
		'
		'txt_node_9
		'
		Me.txt_node_9.AcceptsReturn = True
		Me.txt_node_9.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_9.Location = New System.Drawing.Point(200, 86)
		Me.txt_node_9.MaxLength = 0
		Me.txt_node_9.Name = "txt_node_9"
		Me.txt_node_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_9.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_9.TabIndex = 9
		Me.txt_node_9.Text = " "
		Me.txt_node_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_10
		'
		Me.txt_node_10.AcceptsReturn = True
		Me.txt_node_10.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_10.Location = New System.Drawing.Point(264, 86)
		Me.txt_node_10.MaxLength = 0
		Me.txt_node_10.Name = "txt_node_10"
		Me.txt_node_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_10.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_10.TabIndex = 10
		Me.txt_node_10.Text = " "
		Me.txt_node_10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_11
		'
		Me.txt_node_11.AcceptsReturn = True
		Me.txt_node_11.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_11.Location = New System.Drawing.Point(327, 86)
		Me.txt_node_11.MaxLength = 0
		Me.txt_node_11.Name = "txt_node_11"
		Me.txt_node_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_11.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_11.TabIndex = 11
		Me.txt_node_11.Text = " "
		Me.txt_node_11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_8
		'
		Me.txt_node_8.AcceptsReturn = True
		Me.txt_node_8.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_8.Location = New System.Drawing.Point(327, 67)
		Me.txt_node_8.MaxLength = 0
		Me.txt_node_8.Name = "txt_node_8"
		Me.txt_node_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_8.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_8.TabIndex = 8
		Me.txt_node_8.Text = " "
		Me.txt_node_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_7
		'
		Me.txt_node_7.AcceptsReturn = True
		Me.txt_node_7.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_7.Location = New System.Drawing.Point(264, 67)
		Me.txt_node_7.MaxLength = 0
		Me.txt_node_7.Name = "txt_node_7"
		Me.txt_node_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_7.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_7.TabIndex = 7
		Me.txt_node_7.Text = " "
		Me.txt_node_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_6
		'
		Me.txt_node_6.AcceptsReturn = True
		Me.txt_node_6.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_6.Location = New System.Drawing.Point(200, 67)
		Me.txt_node_6.MaxLength = 0
		Me.txt_node_6.Name = "txt_node_6"
		Me.txt_node_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_6.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_6.TabIndex = 6
		Me.txt_node_6.Text = " "
		Me.txt_node_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_5
		'
		Me.txt_node_5.AcceptsReturn = True
		Me.txt_node_5.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_5.Location = New System.Drawing.Point(327, 48)
		Me.txt_node_5.MaxLength = 0
		Me.txt_node_5.Name = "txt_node_5"
		Me.txt_node_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_5.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_5.TabIndex = 5
		Me.txt_node_5.Text = " "
		Me.txt_node_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_4
		'
		Me.txt_node_4.AcceptsReturn = True
		Me.txt_node_4.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_4.Location = New System.Drawing.Point(264, 48)
		Me.txt_node_4.MaxLength = 0
		Me.txt_node_4.Name = "txt_node_4"
		Me.txt_node_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_4.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_4.TabIndex = 4
		Me.txt_node_4.Text = " "
		Me.txt_node_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_3
		'
		Me.txt_node_3.AcceptsReturn = True
		Me.txt_node_3.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_3.Location = New System.Drawing.Point(200, 48)
		Me.txt_node_3.MaxLength = 0
		Me.txt_node_3.Name = "txt_node_3"
		Me.txt_node_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_3.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_3.TabIndex = 3
		Me.txt_node_3.Text = " "
		Me.txt_node_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_2
		'
		Me.txt_node_2.AcceptsReturn = True
		Me.txt_node_2.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_2.Location = New System.Drawing.Point(327, 30)
		Me.txt_node_2.MaxLength = 0
		Me.txt_node_2.Name = "txt_node_2"
		Me.txt_node_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_2.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_2.TabIndex = 2
		Me.txt_node_2.Text = " "
		Me.txt_node_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_1
		'
		Me.txt_node_1.AcceptsReturn = True
		Me.txt_node_1.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_1.Location = New System.Drawing.Point(264, 30)
		Me.txt_node_1.MaxLength = 0
		Me.txt_node_1.Name = "txt_node_1"
		Me.txt_node_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_1.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_1.TabIndex = 1
		Me.txt_node_1.Text = " "
		Me.txt_node_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_node_0
		'
		Me.txt_node_0.AcceptsReturn = True
		Me.txt_node_0.BackColor = System.Drawing.SystemColors.Window
		Me.txt_node_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_node_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_node_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_node_0.Location = New System.Drawing.Point(200, 30)
		Me.txt_node_0.MaxLength = 0
		Me.txt_node_0.Name = "txt_node_0"
		Me.txt_node_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_node_0.Size = New System.Drawing.Size(64, 20)
		Me.txt_node_0.TabIndex = 0
		Me.txt_node_0.Text = " "
		Me.txt_node_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_input_9
		'
		Me.txt_input_9.AcceptsReturn = True
		Me.txt_input_9.BackColor = System.Drawing.SystemColors.Window
		Me.txt_input_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_input_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_input_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_input_9.Location = New System.Drawing.Point(379, 35)
		Me.txt_input_9.MaxLength = 0
		Me.txt_input_9.Name = "txt_input_9"
		Me.txt_input_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_input_9.Size = New System.Drawing.Size(60, 20)
		Me.txt_input_9.TabIndex = 17
		Me.txt_input_9.Text = " "
		Me.txt_input_9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_input_8
		'
		Me.txt_input_8.AcceptsReturn = True
		Me.txt_input_8.BackColor = System.Drawing.SystemColors.Window
		Me.txt_input_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_input_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_input_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_input_8.Location = New System.Drawing.Point(66, 59)
		Me.txt_input_8.MaxLength = 0
		Me.txt_input_8.Name = "txt_input_8"
		Me.txt_input_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_input_8.Size = New System.Drawing.Size(60, 20)
		Me.txt_input_8.TabIndex = 16
		Me.txt_input_8.Text = " "
		Me.txt_input_8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_input_7
		'
		Me.txt_input_7.AcceptsReturn = True
		Me.txt_input_7.BackColor = System.Drawing.SystemColors.Window
		Me.txt_input_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_input_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_input_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_input_7.Location = New System.Drawing.Point(205, 36)
		Me.txt_input_7.MaxLength = 0
		Me.txt_input_7.Name = "txt_input_7"
		Me.txt_input_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_input_7.Size = New System.Drawing.Size(60, 20)
		Me.txt_input_7.TabIndex = 15
		Me.txt_input_7.Text = " "
		Me.txt_input_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_input_6
		'
		Me.txt_input_6.AcceptsReturn = True
		Me.txt_input_6.BackColor = System.Drawing.SystemColors.Window
		Me.txt_input_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_input_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_input_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_input_6.Location = New System.Drawing.Point(205, 15)
		Me.txt_input_6.MaxLength = 0
		Me.txt_input_6.Name = "txt_input_6"
		Me.txt_input_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_input_6.Size = New System.Drawing.Size(60, 20)
		Me.txt_input_6.TabIndex = 14
		Me.txt_input_6.Text = " "
		Me.txt_input_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_input_4
		'
		Me.txt_input_4.AcceptsReturn = True
		Me.txt_input_4.BackColor = System.Drawing.SystemColors.Window
		Me.txt_input_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_input_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_input_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_input_4.Location = New System.Drawing.Point(65, 37)
		Me.txt_input_4.MaxLength = 0
		Me.txt_input_4.Name = "txt_input_4"
		Me.txt_input_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_input_4.Size = New System.Drawing.Size(60, 20)
		Me.txt_input_4.TabIndex = 13
		Me.txt_input_4.Text = " "
		Me.txt_input_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txt_input_2
		'
		Me.txt_input_2.AcceptsReturn = True
		Me.txt_input_2.BackColor = System.Drawing.SystemColors.Window
		Me.txt_input_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_input_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txt_input_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_input_2.Location = New System.Drawing.Point(65, 16)
		Me.txt_input_2.MaxLength = 0
		Me.txt_input_2.Name = "txt_input_2"
		Me.txt_input_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_input_2.Size = New System.Drawing.Size(60, 20)
		Me.txt_input_2.TabIndex = 12
		Me.txt_input_2.Text = " "
		Me.txt_input_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lbl_Can_3
		'
		Me.lbl_Can_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Can_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Can_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Can_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Can_3.Location = New System.Drawing.Point(420, 99)
		Me.lbl_Can_3.Name = "lbl_Can_3"
		Me.lbl_Can_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Can_3.Size = New System.Drawing.Size(81, 16)
		Me.lbl_Can_3.TabIndex = 72
		Me.lbl_Can_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl_Can_3.Visible = False
		'
		'img_frame_9
		'
		Me.img_frame_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_9.Image = CType(resources.GetObject("img_frame_9.Image"), System.Drawing.Image)
		Me.img_frame_9.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_9.Name = "img_frame_9"
		Me.img_frame_9.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_9.TabIndex = 80
		Me.img_frame_9.TabStop = False
		'
		'img_opt_9
		'
		Me.img_opt_9.BackColor = System.Drawing.Color.White
		Me.img_opt_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_9.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_9.Image = CType(resources.GetObject("img_opt_9.Image"), System.Drawing.Image)
		Me.img_opt_9.Location = New System.Drawing.Point(14, 74)
		Me.img_opt_9.Name = "img_opt_9"
		Me.img_opt_9.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_9.TabIndex = 81
		Me.img_opt_9.TabStop = False
		'
		'lbl_warn
		'
		Me.lbl_warn.BackColor = System.Drawing.Color.Yellow
		Me.lbl_warn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lbl_warn.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_warn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_warn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_warn.Location = New System.Drawing.Point(135, 60)
		Me.lbl_warn.Name = "lbl_warn"
		Me.lbl_warn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_warn.Size = New System.Drawing.Size(131, 16)
		Me.lbl_warn.TabIndex = 71
		Me.lbl_warn.Text = "brace diameter > legs"
		Me.lbl_warn.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl_warn.Visible = False
		'
		'Image2
		'
		Me.Image2.BackColor = System.Drawing.Color.White
		Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(390, 20)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(202, 102)
		Me.Image2.TabIndex = 82
		Me.Image2.TabStop = False
		'
		'Image1
		'
		Me.Image1.BackColor = System.Drawing.Color.White
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(390, 125)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(202, 102)
		Me.Image1.TabIndex = 83
		Me.Image1.TabStop = False
		'
		'img_frame_8
		'
		Me.img_frame_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_8.Image = CType(resources.GetObject("img_frame_8.Image"), System.Drawing.Image)
		Me.img_frame_8.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_8.Name = "img_frame_8"
		Me.img_frame_8.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_8.TabIndex = 84
		Me.img_frame_8.TabStop = False
		'
		'img_frame_7
		'
		Me.img_frame_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_7.Image = CType(resources.GetObject("img_frame_7.Image"), System.Drawing.Image)
		Me.img_frame_7.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_7.Name = "img_frame_7"
		Me.img_frame_7.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_7.TabIndex = 85
		Me.img_frame_7.TabStop = False
		'
		'img_opt_8
		'
		Me.img_opt_8.BackColor = System.Drawing.Color.White
		Me.img_opt_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_8.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_8.Image = CType(resources.GetObject("img_opt_8.Image"), System.Drawing.Image)
		Me.img_opt_8.Location = New System.Drawing.Point(125, 180)
		Me.img_opt_8.Name = "img_opt_8"
		Me.img_opt_8.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_8.TabIndex = 86
		Me.img_opt_8.TabStop = False
		'
		'img_opt_7
		'
		Me.img_opt_7.BackColor = System.Drawing.Color.White
		Me.img_opt_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_7.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_7.Image = CType(resources.GetObject("img_opt_7.Image"), System.Drawing.Image)
		Me.img_opt_7.Location = New System.Drawing.Point(70, 180)
		Me.img_opt_7.Name = "img_opt_7"
		Me.img_opt_7.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_7.TabIndex = 87
		Me.img_opt_7.TabStop = False
		'
		'lbl_output_5
		'
		Me.lbl_output_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_output_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_output_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_output_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_output_5.Location = New System.Drawing.Point(204, 135)
		Me.lbl_output_5.Name = "lbl_output_5"
		Me.lbl_output_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_output_5.Size = New System.Drawing.Size(112, 17)
		Me.lbl_output_5.TabIndex = 70
		Me.lbl_output_5.Text = " "
		'
		'lbl_output_4
		'
		Me.lbl_output_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_output_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_output_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_output_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_output_4.Location = New System.Drawing.Point(204, 117)
		Me.lbl_output_4.Name = "lbl_output_4"
		Me.lbl_output_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_output_4.Size = New System.Drawing.Size(109, 17)
		Me.lbl_output_4.TabIndex = 69
		Me.lbl_output_4.Text = " "
		'
		'lbl_output_3
		'
		Me.lbl_output_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_output_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_output_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_output_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_output_3.Location = New System.Drawing.Point(204, 99)
		Me.lbl_output_3.Name = "lbl_output_3"
		Me.lbl_output_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_output_3.Size = New System.Drawing.Size(115, 17)
		Me.lbl_output_3.TabIndex = 68
		Me.lbl_output_3.Text = "Along face of 'can'"
		'
		'lbl_input_10
		'
		Me.lbl_input_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_input_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_input_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_input_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_input_10.Location = New System.Drawing.Point(401, 20)
		Me.lbl_input_10.Name = "lbl_input_10"
		Me.lbl_input_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_input_10.Size = New System.Drawing.Size(88, 13)
		Me.lbl_input_10.TabIndex = 67
		Me.lbl_input_10.Text = "A               B"
		'
		'img_frame_6
		'
		Me.img_frame_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_6.Image = CType(resources.GetObject("img_frame_6.Image"), System.Drawing.Image)
		Me.img_frame_6.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_6.Name = "img_frame_6"
		Me.img_frame_6.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_6.TabIndex = 88
		Me.img_frame_6.TabStop = False
		'
		'img_frame_5
		'
		Me.img_frame_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_5.Image = CType(resources.GetObject("img_frame_5.Image"), System.Drawing.Image)
		Me.img_frame_5.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_5.Name = "img_frame_5"
		Me.img_frame_5.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_5.TabIndex = 89
		Me.img_frame_5.TabStop = False
		'
		'img_opt_6
		'
		Me.img_opt_6.BackColor = System.Drawing.Color.White
		Me.img_opt_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_6.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_6.Image = CType(resources.GetObject("img_opt_6.Image"), System.Drawing.Image)
		Me.img_opt_6.Location = New System.Drawing.Point(125, 127)
		Me.img_opt_6.Name = "img_opt_6"
		Me.img_opt_6.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_6.TabIndex = 90
		Me.img_opt_6.TabStop = False
		'
		'img_opt_5
		'
		Me.img_opt_5.BackColor = System.Drawing.Color.White
		Me.img_opt_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_5.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_5.Image = CType(resources.GetObject("img_opt_5.Image"), System.Drawing.Image)
		Me.img_opt_5.Location = New System.Drawing.Point(71, 127)
		Me.img_opt_5.Name = "img_opt_5"
		Me.img_opt_5.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_5.TabIndex = 91
		Me.img_opt_5.TabStop = False
		'
		'lbl_angles_6
		'
		Me.lbl_angles_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_angles_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_angles_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_angles_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_angles_6.Location = New System.Drawing.Point(145, 74)
		Me.lbl_angles_6.Name = "lbl_angles_6"
		Me.lbl_angles_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_angles_6.Size = New System.Drawing.Size(115, 16)
		Me.lbl_angles_6.TabIndex = 63
		'
		'lbl_angles_5
		'
		Me.lbl_angles_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_angles_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_angles_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_angles_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_angles_5.Location = New System.Drawing.Point(9, 74)
		Me.lbl_angles_5.Name = "lbl_angles_5"
		Me.lbl_angles_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_angles_5.Size = New System.Drawing.Size(127, 16)
		Me.lbl_angles_5.TabIndex = 62
		'
		'lbl_Can_1
		'
		Me.lbl_Can_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Can_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Can_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Can_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Can_1.Location = New System.Drawing.Point(464, 117)
		Me.lbl_Can_1.Name = "lbl_Can_1"
		Me.lbl_Can_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Can_1.Size = New System.Drawing.Size(121, 16)
		Me.lbl_Can_1.TabIndex = 61
		Me.lbl_Can_1.Text = " "
		'
		'lbl_Can_0
		'
		Me.lbl_Can_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Can_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Can_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Can_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Can_0.Location = New System.Drawing.Point(334, 117)
		Me.lbl_Can_0.Name = "lbl_Can_0"
		Me.lbl_Can_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Can_0.Size = New System.Drawing.Size(121, 16)
		Me.lbl_Can_0.TabIndex = 60
		Me.lbl_Can_0.Text = " "
		'
		'lbl_Can_2
		'
		Me.lbl_Can_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_Can_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_Can_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_Can_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_Can_2.Location = New System.Drawing.Point(334, 99)
		Me.lbl_Can_2.Name = "lbl_Can_2"
		Me.lbl_Can_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_Can_2.Size = New System.Drawing.Size(88, 16)
		Me.lbl_Can_2.TabIndex = 59
		Me.lbl_Can_2.Text = "Can 'lengths'"
		'
		'lbl_node_7
		'
		Me.lbl_node_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_node_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_node_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_node_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_node_7.Location = New System.Drawing.Point(605, 125)
		Me.lbl_node_7.Name = "lbl_node_7"
		Me.lbl_node_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_node_7.Size = New System.Drawing.Size(80, 20)
		Me.lbl_node_7.TabIndex = 58
		Me.lbl_node_7.Text = "Direct input"
		Me.lbl_node_7.Visible = False
		'
		'_lblGeneral_2
		'
		Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_2.Location = New System.Drawing.Point(605, 95)
		Me._lblGeneral_2.Name = "_lblGeneral_2"
		Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_2.Size = New System.Drawing.Size(170, 25)
		Me._lblGeneral_2.TabIndex = 56
		Me._lblGeneral_2.Text = "Member diameters (same units as nodes)"
		Me._lblGeneral_2.Visible = False
		'
		'_lblGeneral_0
		'
		Me._lblGeneral_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_0.Location = New System.Drawing.Point(595, 70)
		Me._lblGeneral_0.Name = "_lblGeneral_0"
		Me._lblGeneral_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_0.Size = New System.Drawing.Size(217, 16)
		Me._lblGeneral_0.TabIndex = 55
		Me._lblGeneral_0.Text = "Enter node global coordinates"
		Me._lblGeneral_0.Visible = False
		'
		'lbl_coords_10
		'
		Me.lbl_coords_10.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_10.Location = New System.Drawing.Point(450, 20)
		Me.lbl_coords_10.Name = "lbl_coords_10"
		Me.lbl_coords_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_10.Size = New System.Drawing.Size(13, 13)
		Me.lbl_coords_10.TabIndex = 53
		Me.lbl_coords_10.Text = "Y"
		'
		'lbl_coords_11
		'
		Me.lbl_coords_11.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_11.Location = New System.Drawing.Point(513, 20)
		Me.lbl_coords_11.Name = "lbl_coords_11"
		Me.lbl_coords_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_11.Size = New System.Drawing.Size(13, 13)
		Me.lbl_coords_11.TabIndex = 52
		Me.lbl_coords_11.Text = "Z"
		'
		'img_frame_4
		'
		Me.img_frame_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_4.Image = CType(resources.GetObject("img_frame_4.Image"), System.Drawing.Image)
		Me.img_frame_4.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_4.Name = "img_frame_4"
		Me.img_frame_4.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_4.TabIndex = 92
		Me.img_frame_4.TabStop = False
		'
		'img_frame_3
		'
		Me.img_frame_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_3.Image = CType(resources.GetObject("img_frame_3.Image"), System.Drawing.Image)
		Me.img_frame_3.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_3.Name = "img_frame_3"
		Me.img_frame_3.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_3.TabIndex = 93
		Me.img_frame_3.TabStop = False
		'
		'img_opt_4
		'
		Me.img_opt_4.BackColor = System.Drawing.Color.White
		Me.img_opt_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_4.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_4.Image = CType(resources.GetObject("img_opt_4.Image"), System.Drawing.Image)
		Me.img_opt_4.Location = New System.Drawing.Point(125, 21)
		Me.img_opt_4.Name = "img_opt_4"
		Me.img_opt_4.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_4.TabIndex = 94
		Me.img_opt_4.TabStop = False
		'
		'img_opt_3
		'
		Me.img_opt_3.BackColor = System.Drawing.Color.White
		Me.img_opt_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_3.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_3.Image = CType(resources.GetObject("img_opt_3.Image"), System.Drawing.Image)
		Me.img_opt_3.Location = New System.Drawing.Point(70, 21)
		Me.img_opt_3.Name = "img_opt_3"
		Me.img_opt_3.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_3.TabIndex = 95
		Me.img_opt_3.TabStop = False
		'
		'lbl_coords_8
		'
		Me.lbl_coords_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_8.Location = New System.Drawing.Point(495, 56)
		Me.lbl_coords_8.Name = "lbl_coords_8"
		Me.lbl_coords_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_8.Size = New System.Drawing.Size(58, 16)
		Me.lbl_coords_8.TabIndex = 51
		Me.lbl_coords_8.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_coords_7
		'
		Me.lbl_coords_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_7.Location = New System.Drawing.Point(429, 56)
		Me.lbl_coords_7.Name = "lbl_coords_7"
		Me.lbl_coords_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_7.Size = New System.Drawing.Size(58, 16)
		Me.lbl_coords_7.TabIndex = 50
		Me.lbl_coords_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_coords_6
		'
		Me.lbl_coords_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_6.Location = New System.Drawing.Point(366, 56)
		Me.lbl_coords_6.Name = "lbl_coords_6"
		Me.lbl_coords_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_6.Size = New System.Drawing.Size(58, 16)
		Me.lbl_coords_6.TabIndex = 49
		Me.lbl_coords_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_coords_5
		'
		Me.lbl_coords_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_5.Location = New System.Drawing.Point(495, 38)
		Me.lbl_coords_5.Name = "lbl_coords_5"
		Me.lbl_coords_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_5.Size = New System.Drawing.Size(58, 16)
		Me.lbl_coords_5.TabIndex = 48
		Me.lbl_coords_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_coords_4
		'
		Me.lbl_coords_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_4.Location = New System.Drawing.Point(429, 38)
		Me.lbl_coords_4.Name = "lbl_coords_4"
		Me.lbl_coords_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_4.Size = New System.Drawing.Size(58, 16)
		Me.lbl_coords_4.TabIndex = 47
		Me.lbl_coords_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_coords_3
		'
		Me.lbl_coords_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_3.Location = New System.Drawing.Point(366, 38)
		Me.lbl_coords_3.Name = "lbl_coords_3"
		Me.lbl_coords_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_3.Size = New System.Drawing.Size(58, 16)
		Me.lbl_coords_3.TabIndex = 46
		Me.lbl_coords_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_coords_9
		'
		Me.lbl_coords_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_9.Location = New System.Drawing.Point(393, 20)
		Me.lbl_coords_9.Name = "lbl_coords_9"
		Me.lbl_coords_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_9.Size = New System.Drawing.Size(13, 13)
		Me.lbl_coords_9.TabIndex = 45
		Me.lbl_coords_9.Text = "X"
		'
		'lbl_coords_2
		'
		Me.lbl_coords_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_2.Location = New System.Drawing.Point(339, 56)
		Me.lbl_coords_2.Name = "lbl_coords_2"
		Me.lbl_coords_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_2.Size = New System.Drawing.Size(16, 16)
		Me.lbl_coords_2.TabIndex = 44
		Me.lbl_coords_2.Text = "B"
		'
		'lbl_coords_1
		'
		Me.lbl_coords_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_1.Location = New System.Drawing.Point(339, 38)
		Me.lbl_coords_1.Name = "lbl_coords_1"
		Me.lbl_coords_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_1.Size = New System.Drawing.Size(19, 16)
		Me.lbl_coords_1.TabIndex = 43
		Me.lbl_coords_1.Text = "A"
		'
		'lbl_coords_0
		'
		Me.lbl_coords_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_coords_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_coords_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_coords_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_coords_0.Location = New System.Drawing.Point(300, 20)
		Me.lbl_coords_0.Name = "lbl_coords_0"
		Me.lbl_coords_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_coords_0.Size = New System.Drawing.Size(76, 16)
		Me.lbl_coords_0.TabIndex = 42
		Me.lbl_coords_0.Text = "Co-ordinates"
		'
		'img_opt_2
		'
		Me.img_opt_2.BackColor = System.Drawing.Color.White
		Me.img_opt_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_2.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_2.Image = CType(resources.GetObject("img_opt_2.Image"), System.Drawing.Image)
		Me.img_opt_2.Location = New System.Drawing.Point(125, 74)
		Me.img_opt_2.Name = "img_opt_2"
		Me.img_opt_2.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_2.TabIndex = 96
		Me.img_opt_2.TabStop = False
		'
		'img_frame_0
		'
		Me.img_frame_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_0.Image = CType(resources.GetObject("img_frame_0.Image"), System.Drawing.Image)
		Me.img_frame_0.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_0.Name = "img_frame_0"
		Me.img_frame_0.Size = New System.Drawing.Size(202, 182)
		Me.img_frame_0.TabIndex = 97
		Me.img_frame_0.TabStop = False
		'
		'lbl_angles_4
		'
		Me.lbl_angles_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_angles_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_angles_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_angles_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_angles_4.Location = New System.Drawing.Point(145, 56)
		Me.lbl_angles_4.Name = "lbl_angles_4"
		Me.lbl_angles_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_angles_4.Size = New System.Drawing.Size(115, 16)
		Me.lbl_angles_4.TabIndex = 41
		'
		'lbl_angles_3
		'
		Me.lbl_angles_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_angles_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_angles_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_angles_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_angles_3.Location = New System.Drawing.Point(9, 56)
		Me.lbl_angles_3.Name = "lbl_angles_3"
		Me.lbl_angles_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_angles_3.Size = New System.Drawing.Size(127, 16)
		Me.lbl_angles_3.TabIndex = 40
		'
		'lbl_angles_2
		'
		Me.lbl_angles_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_angles_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_angles_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_angles_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_angles_2.Location = New System.Drawing.Point(145, 38)
		Me.lbl_angles_2.Name = "lbl_angles_2"
		Me.lbl_angles_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_angles_2.Size = New System.Drawing.Size(115, 16)
		Me.lbl_angles_2.TabIndex = 39
		'
		'lbl_angles_1
		'
		Me.lbl_angles_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_angles_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_angles_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_angles_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_angles_1.Location = New System.Drawing.Point(9, 38)
		Me.lbl_angles_1.Name = "lbl_angles_1"
		Me.lbl_angles_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_angles_1.Size = New System.Drawing.Size(127, 16)
		Me.lbl_angles_1.TabIndex = 38
		'
		'lbl_angles_0
		'
		Me.lbl_angles_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_angles_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_angles_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_angles_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_angles_0.Location = New System.Drawing.Point(10, 20)
		Me.lbl_angles_0.Name = "lbl_angles_0"
		Me.lbl_angles_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_angles_0.Size = New System.Drawing.Size(211, 16)
		Me.lbl_angles_0.TabIndex = 37
		Me.lbl_angles_0.Text = "Angles, in plane of frame (degrees)"
		'
		'lbl_node_6
		'
		Me.lbl_node_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_node_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_node_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_node_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_node_6.Location = New System.Drawing.Point(151, 87)
		Me.lbl_node_6.Name = "lbl_node_6"
		Me.lbl_node_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_node_6.Size = New System.Drawing.Size(48, 18)
		Me.lbl_node_6.TabIndex = 36
		Me.lbl_node_6.Text = "node 4"
		'
		'_lblGeneral_3
		'
		Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_3.Location = New System.Drawing.Point(605, 35)
		Me._lblGeneral_3.Name = "_lblGeneral_3"
		Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_3.Size = New System.Drawing.Size(157, 19)
		Me._lblGeneral_3.TabIndex = 35
		Me._lblGeneral_3.Text = "Select configuration"
		Me._lblGeneral_3.Visible = False
		'
		'img_opt_1
		'
		Me.img_opt_1.BackColor = System.Drawing.Color.White
		Me.img_opt_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_1.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_1.Image = CType(resources.GetObject("img_opt_1.Image"), System.Drawing.Image)
		Me.img_opt_1.Location = New System.Drawing.Point(70, 74)
		Me.img_opt_1.Name = "img_opt_1"
		Me.img_opt_1.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_1.TabIndex = 98
		Me.img_opt_1.TabStop = False
		'
		'img_opt_0
		'
		Me.img_opt_0.BackColor = System.Drawing.Color.White
		Me.img_opt_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.img_opt_0.Cursor = System.Windows.Forms.Cursors.Arrow
		Me.img_opt_0.Image = CType(resources.GetObject("img_opt_0.Image"), System.Drawing.Image)
		Me.img_opt_0.Location = New System.Drawing.Point(14, 21)
		Me.img_opt_0.Name = "img_opt_0"
		Me.img_opt_0.Size = New System.Drawing.Size(52, 52)
		Me.img_opt_0.TabIndex = 99
		Me.img_opt_0.TabStop = False
		'
		'img_frame_1
		'
		Me.img_frame_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_1.Image = CType(resources.GetObject("img_frame_1.Image"), System.Drawing.Image)
		Me.img_frame_1.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_1.Name = "img_frame_1"
		Me.img_frame_1.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_1.TabIndex = 100
		Me.img_frame_1.TabStop = False
		'
		'lbl_node_5
		'
		Me.lbl_node_5.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_node_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_node_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_node_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_node_5.Location = New System.Drawing.Point(151, 69)
		Me.lbl_node_5.Name = "lbl_node_5"
		Me.lbl_node_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_node_5.Size = New System.Drawing.Size(48, 19)
		Me.lbl_node_5.TabIndex = 34
		Me.lbl_node_5.Text = "node 3"
		'
		'lbl_node_4
		'
		Me.lbl_node_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_node_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_node_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_node_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_node_4.Location = New System.Drawing.Point(151, 51)
		Me.lbl_node_4.Name = "lbl_node_4"
		Me.lbl_node_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_node_4.Size = New System.Drawing.Size(48, 18)
		Me.lbl_node_4.TabIndex = 33
		Me.lbl_node_4.Text = "node 2"
		'
		'lbl_node_3
		'
		Me.lbl_node_3.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_node_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_node_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_node_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_node_3.Location = New System.Drawing.Point(151, 32)
		Me.lbl_node_3.Name = "lbl_node_3"
		Me.lbl_node_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_node_3.Size = New System.Drawing.Size(48, 19)
		Me.lbl_node_3.TabIndex = 32
		Me.lbl_node_3.Text = "node 1"
		'
		'_lbl_node_2
		'
		Me._lbl_node_2.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_node_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_node_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lbl_node_2.Location = New System.Drawing.Point(349, 15)
		Me._lbl_node_2.Name = "_lbl_node_2"
		Me._lbl_node_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_node_2.Size = New System.Drawing.Size(13, 13)
		Me._lbl_node_2.TabIndex = 31
		Me._lbl_node_2.Text = "Z"
		'
		'_lbl_node_1
		'
		Me._lbl_node_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_node_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_node_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lbl_node_1.Location = New System.Drawing.Point(286, 15)
		Me._lbl_node_1.Name = "_lbl_node_1"
		Me._lbl_node_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_node_1.Size = New System.Drawing.Size(13, 13)
		Me._lbl_node_1.TabIndex = 30
		Me._lbl_node_1.Text = "Y"
		'
		'_lbl_node_0
		'
		Me._lbl_node_0.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_node_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_node_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lbl_node_0.Location = New System.Drawing.Point(224, 15)
		Me._lbl_node_0.Name = "_lbl_node_0"
		Me._lbl_node_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_node_0.Size = New System.Drawing.Size(13, 13)
		Me._lbl_node_0.TabIndex = 29
		Me._lbl_node_0.Text = "X"
		'
		'lbl_input_9
		'
		Me.lbl_input_9.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_input_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_input_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_input_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_input_9.Location = New System.Drawing.Point(275, 33)
		Me.lbl_input_9.Name = "lbl_input_9"
		Me.lbl_input_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_input_9.Size = New System.Drawing.Size(100, 29)
		Me.lbl_input_9.TabIndex = 28
		Me.lbl_input_9.Text = "gap  (usually 0.075m or 75mm) "
		'
		'lbl_input_8
		'
		Me.lbl_input_8.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_input_8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_input_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_input_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_input_8.Location = New System.Drawing.Point(10, 60)
		Me.lbl_input_8.Name = "lbl_input_8"
		Me.lbl_input_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_input_8.Size = New System.Drawing.Size(65, 18)
		Me.lbl_input_8.TabIndex = 27
		Me.lbl_input_8.Text = "brace"
		'
		'lbl_error
		'
		Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_error.ForeColor = System.Drawing.Color.White
		Me.lbl_error.Location = New System.Drawing.Point(325, 138)
		Me.lbl_error.Name = "lbl_error"
		Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_error.Size = New System.Drawing.Size(280, 19)
		Me.lbl_error.TabIndex = 26
		Me.lbl_error.Text = " "
		Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbl_input_7
		'
		Me.lbl_input_7.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_input_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_input_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_input_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_input_7.Location = New System.Drawing.Point(136, 35)
		Me.lbl_input_7.Name = "lbl_input_7"
		Me.lbl_input_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_input_7.Size = New System.Drawing.Size(66, 19)
		Me.lbl_input_7.TabIndex = 25
		Me.lbl_input_7.Text = "lower plan "
		'
		'lbl_input_6
		'
		Me.lbl_input_6.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_input_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_input_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_input_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_input_6.Location = New System.Drawing.Point(136, 16)
		Me.lbl_input_6.Name = "lbl_input_6"
		Me.lbl_input_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_input_6.Size = New System.Drawing.Size(66, 15)
		Me.lbl_input_6.TabIndex = 24
		Me.lbl_input_6.Text = "upper plan "
		'
		'lbl_output_2
		'
		Me.lbl_output_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_output_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_output_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_output_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_output_2.Location = New System.Drawing.Point(9, 135)
		Me.lbl_output_2.Name = "lbl_output_2"
		Me.lbl_output_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_output_2.Size = New System.Drawing.Size(187, 17)
		Me.lbl_output_2.TabIndex = 23
		Me.lbl_output_2.Text = " "
		'
		'lbl_output_1
		'
		Me.lbl_output_1.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_output_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_output_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_output_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_output_1.Location = New System.Drawing.Point(9, 117)
		Me.lbl_output_1.Name = "lbl_output_1"
		Me.lbl_output_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_output_1.Size = New System.Drawing.Size(186, 17)
		Me.lbl_output_1.TabIndex = 22
		Me.lbl_output_1.Text = " "
		'
		'lbl_output_0
		'
		Me.lbl_output_0.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_output_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_output_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_output_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_output_0.Location = New System.Drawing.Point(9, 99)
		Me.lbl_output_0.Name = "lbl_output_0"
		Me.lbl_output_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_output_0.Size = New System.Drawing.Size(157, 17)
		Me.lbl_output_0.TabIndex = 21
		Me.lbl_output_0.Text = "CL offsets ::   Along CL's  "
		'
		'lbl_input_4
		'
		Me.lbl_input_4.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_input_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_input_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_input_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_input_4.Location = New System.Drawing.Point(10, 38)
		Me.lbl_input_4.Name = "lbl_input_4"
		Me.lbl_input_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_input_4.Size = New System.Drawing.Size(66, 15)
		Me.lbl_input_4.TabIndex = 20
		Me.lbl_input_4.Text = "left leg "
		'
		'lbl_input_2
		'
		Me.lbl_input_2.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_input_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_input_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_input_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_input_2.Location = New System.Drawing.Point(10, 18)
		Me.lbl_input_2.Name = "lbl_input_2"
		Me.lbl_input_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_input_2.Size = New System.Drawing.Size(66, 17)
		Me.lbl_input_2.TabIndex = 19
		Me.lbl_input_2.Text = "right leg"
		'
		'img_frame_2
		'
		Me.img_frame_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_frame_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_frame_2.Image = CType(resources.GetObject("img_frame_2.Image"), System.Drawing.Image)
		Me.img_frame_2.Location = New System.Drawing.Point(182, 20)
		Me.img_frame_2.Name = "img_frame_2"
		Me.img_frame_2.Size = New System.Drawing.Size(202, 177)
		Me.img_frame_2.TabIndex = 101
		Me.img_frame_2.TabStop = False
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'_lblGeneral_1
		'
		Me._lblGeneral_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_1.Location = New System.Drawing.Point(620, 55)
		Me._lblGeneral_1.Name = "_lblGeneral_1"
		Me._lblGeneral_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_1.Size = New System.Drawing.Size(40, 14)
		Me._lblGeneral_1.TabIndex = 66
		Me._lblGeneral_1.Text = "View..."
		Me._lblGeneral_1.Visible = False
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.pic_plot)
		Me.GroupBox1.Controls.Add(Me.img_frame_2)
		Me.GroupBox1.Controls.Add(Me.Image1)
		Me.GroupBox1.Controls.Add(Me.img_frame_1)
		Me.GroupBox1.Controls.Add(Me.img_opt_0)
		Me.GroupBox1.Controls.Add(Me.img_opt_1)
		Me.GroupBox1.Controls.Add(Me.img_frame_0)
		Me.GroupBox1.Controls.Add(Me.img_opt_2)
		Me.GroupBox1.Controls.Add(Me.cmd_view_1)
		Me.GroupBox1.Controls.Add(Me.img_opt_3)
		Me.GroupBox1.Controls.Add(Me.cmd_view_0)
		Me.GroupBox1.Controls.Add(Me.img_opt_4)
		Me.GroupBox1.Controls.Add(Me.img_frame_3)
		Me.GroupBox1.Controls.Add(Me.img_frame_4)
		Me.GroupBox1.Controls.Add(Me.img_opt_5)
		Me.GroupBox1.Controls.Add(Me.img_opt_6)
		Me.GroupBox1.Controls.Add(Me.img_frame_5)
		Me.GroupBox1.Controls.Add(Me.img_frame_6)
		Me.GroupBox1.Controls.Add(Me.img_opt_7)
		Me.GroupBox1.Controls.Add(Me.img_opt_8)
		Me.GroupBox1.Controls.Add(Me.img_frame_7)
		Me.GroupBox1.Controls.Add(Me.img_frame_8)
		Me.GroupBox1.Controls.Add(Me.Image2)
		Me.GroupBox1.Controls.Add(Me.img_opt_9)
		Me.GroupBox1.Controls.Add(Me.img_frame_9)
		Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(10, 35)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(610, 240)
		Me.GroupBox1.TabIndex = 103
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = " Select configuration "
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.lbl_node_6)
		Me.GroupBox2.Controls.Add(Me.lbl_node_5)
		Me.GroupBox2.Controls.Add(Me.lbl_node_4)
		Me.GroupBox2.Controls.Add(Me.fraNodes)
		Me.GroupBox2.Controls.Add(Me._lbl_node_0)
		Me.GroupBox2.Controls.Add(Me.txt_node_0)
		Me.GroupBox2.Controls.Add(Me._lbl_node_1)
		Me.GroupBox2.Controls.Add(Me.lbl_node_3)
		Me.GroupBox2.Controls.Add(Me._lbl_node_2)
		Me.GroupBox2.Controls.Add(Me.Frame2)
		Me.GroupBox2.Controls.Add(Me.txt_node_9)
		Me.GroupBox2.Controls.Add(Me.txt_node_10)
		Me.GroupBox2.Controls.Add(Me.txt_node_11)
		Me.GroupBox2.Controls.Add(Me.txt_node_8)
		Me.GroupBox2.Controls.Add(Me.txt_node_1)
		Me.GroupBox2.Controls.Add(Me.txt_node_7)
		Me.GroupBox2.Controls.Add(Me.txt_node_2)
		Me.GroupBox2.Controls.Add(Me.txt_node_6)
		Me.GroupBox2.Controls.Add(Me.txt_node_3)
		Me.GroupBox2.Controls.Add(Me.txt_node_5)
		Me.GroupBox2.Controls.Add(Me.txt_node_4)
		Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.Location = New System.Drawing.Point(10, 280)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(610, 115)
		Me.GroupBox2.TabIndex = 104
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = " Node coordinates "
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.Frame1)
		Me.GroupBox3.Controls.Add(Me.txt_input_10)
		Me.GroupBox3.Controls.Add(Me.txt_input_9)
		Me.GroupBox3.Controls.Add(Me.txt_input_8)
		Me.GroupBox3.Controls.Add(Me.txt_input_7)
		Me.GroupBox3.Controls.Add(Me.txt_input_6)
		Me.GroupBox3.Controls.Add(Me.txt_input_4)
		Me.GroupBox3.Controls.Add(Me.lbl_warn)
		Me.GroupBox3.Controls.Add(Me.txt_input_2)
		Me.GroupBox3.Controls.Add(Me.lbl_input_10)
		Me.GroupBox3.Controls.Add(Me.lbl_input_9)
		Me.GroupBox3.Controls.Add(Me.lbl_input_8)
		Me.GroupBox3.Controls.Add(Me.lbl_input_7)
		Me.GroupBox3.Controls.Add(Me.lbl_input_6)
		Me.GroupBox3.Controls.Add(Me.lbl_input_4)
		Me.GroupBox3.Controls.Add(Me.lbl_input_2)
		Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox3.Location = New System.Drawing.Point(10, 400)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(609, 85)
		Me.GroupBox3.TabIndex = 105
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = " Member diameters (same units as node co-ordinates) "
		'
		'GroupBox4
		'
		Me.GroupBox4.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox4.Controls.Add(Me.lbl_angles_0)
		Me.GroupBox4.Controls.Add(Me.lbl_output_0)
		Me.GroupBox4.Controls.Add(Me.lbl_output_1)
		Me.GroupBox4.Controls.Add(Me.lbl_output_2)
		Me.GroupBox4.Controls.Add(Me.lbl_error)
		Me.GroupBox4.Controls.Add(Me.lbl_Can_3)
		Me.GroupBox4.Controls.Add(Me.lbl_angles_1)
		Me.GroupBox4.Controls.Add(Me.lbl_angles_2)
		Me.GroupBox4.Controls.Add(Me.lbl_output_5)
		Me.GroupBox4.Controls.Add(Me.lbl_angles_3)
		Me.GroupBox4.Controls.Add(Me.lbl_output_4)
		Me.GroupBox4.Controls.Add(Me.lbl_angles_4)
		Me.GroupBox4.Controls.Add(Me.lbl_output_3)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_0)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_1)
		Me.GroupBox4.Controls.Add(Me.lbl_angles_6)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_2)
		Me.GroupBox4.Controls.Add(Me.lbl_angles_5)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_9)
		Me.GroupBox4.Controls.Add(Me.lbl_Can_1)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_3)
		Me.GroupBox4.Controls.Add(Me.lbl_Can_0)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_4)
		Me.GroupBox4.Controls.Add(Me.lbl_Can_2)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_5)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_6)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_10)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_7)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_11)
		Me.GroupBox4.Controls.Add(Me.lbl_coords_8)
		Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox4.Location = New System.Drawing.Point(10, 490)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(614, 165)
		Me.GroupBox4.TabIndex = 106
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = " Results "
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
		'frmFrameGeometry
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoSize = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(629, 661)
		Me.Controls.Add(Me.GroupBox4)
		Me.Controls.Add(Me.GroupBox3)
		Me.Controls.Add(Me.GroupBox2)
		Me.Controls.Add(Me._lblGeneral_2)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me._lblGeneral_0)
		Me.Controls.Add(Me._lblGeneral_1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me._lblGeneral_3)
		Me.Controls.Add(Me.lbl_node_7)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(150, 30)
		Me.Name = "frmFrameGeometry"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Frame geometry.      "
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.fraNodes.ResumeLayout(False)
		Me.fraNodes.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		CType(Me.pic_plot, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_opt_0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_frame_2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
