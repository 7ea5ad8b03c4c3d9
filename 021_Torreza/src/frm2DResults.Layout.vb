Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports System.Threading
Partial Friend Class frm2DResults
	Inherits System.Windows.Forms.Form
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm2DResults))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me._lblGeneral_2 = New System.Windows.Forms.Label
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuFile_1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuViewResultsFile = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPlot = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPlotPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPlotPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOutput = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOutputPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOutputPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuBar = New System.Windows.Forms.ToolStripSeparator
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuViewM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuViewNodes = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuViewMembers = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuViewSupports = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuScreenM = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_0 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_1 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_2 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_3 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMemberDescrFont = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuHTMLhelp_1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog
		Me.fraMemberDescr = New System.Windows.Forms.GroupBox
		Me.txtFontInput_2 = New System.Windows.Forms.TextBox
		Me.cmdMemberDescr_1 = New System.Windows.Forms.Button
		Me.cmdMemberDescr_0 = New System.Windows.Forms.Button
		Me.txtFontInput_0 = New System.Windows.Forms.TextBox
		Me.optMemberDescr_1 = New System.Windows.Forms.RadioButton
		Me.optMemberDescr_0 = New System.Windows.Forms.RadioButton
		Me.txtFontInput_1 = New System.Windows.Forms.TextBox
		Me._lblGeneral_8 = New System.Windows.Forms.Label
		Me._lblGeneral_7 = New System.Windows.Forms.Label
		Me._lblGeneral_12 = New System.Windows.Forms.Label
		Me._lblGeneral_11 = New System.Windows.Forms.Label
		Me._lblGeneral_13 = New System.Windows.Forms.Label
		Me.Timer0 = New System.Windows.Forms.Timer(Me.components)
		Me.cmdCodeCheck = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.cmd_Npts = New System.Windows.Forms.Button
		Me.txt_Npts = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cmd_member_plot = New System.Windows.Forms.Button
		Me.txt_memb = New System.Windows.Forms.TextBox
		Me.memb_lbl_error = New System.Windows.Forms.Label
		Me._lblGeneral_3 = New System.Windows.Forms.Label
		Me.cmd_to_loading = New System.Windows.Forms.Button
		Me.pic_plots = New System.Windows.Forms.PictureBox
		Me.lblSelMemberi = New System.Windows.Forms.Label
		Me.lbl_error = New System.Windows.Forms.Label
		Me.cmd_zoom_6 = New System.Windows.Forms.Button
		Me.cmd_zoom_0 = New System.Windows.Forms.Button
		Me.cmd_zoom_1 = New System.Windows.Forms.Button
		Me.cmd_zoom_2 = New System.Windows.Forms.Button
		Me.cmd_zoom_3 = New System.Windows.Forms.Button
		Me.cmd_zoom_4 = New System.Windows.Forms.Button
		Me.cmd_zoom_5 = New System.Windows.Forms.Button
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.chkMoment = New System.Windows.Forms.CheckBox
		Me.chkShear = New System.Windows.Forms.CheckBox
		Me.Panel1 = New System.Windows.Forms.Panel
		Me.chkWaveProfile = New System.Windows.Forms.CheckBox
		Me.chk_plot_values = New System.Windows.Forms.CheckBox
		Me.cmdRedraw = New System.Windows.Forms.Button
		Me.chkMembers = New System.Windows.Forms.CheckBox
		Me.chkMemberDesc = New System.Windows.Forms.CheckBox
		Me.chkSupports = New System.Windows.Forms.CheckBox
		Me.chkNodes = New System.Windows.Forms.CheckBox
		Me.chkDeflections = New System.Windows.Forms.CheckBox
		Me.chkLoads = New System.Windows.Forms.CheckBox
		Me.chkAxial = New System.Windows.Forms.CheckBox
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuCopyPlot = New System.Windows.Forms.ToolStripMenuItem
		Me.MainMenu1.SuspendLayout()
		Me.fraMemberDescr.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.pic_plots, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.ContextMenuStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'_lblGeneral_2
		'
		Me._lblGeneral_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_2.Location = New System.Drawing.Point(6, 11)
		Me._lblGeneral_2.Name = "_lblGeneral_2"
		Me._lblGeneral_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_2.Size = New System.Drawing.Size(94, 56)
		Me._lblGeneral_2.TabIndex = 23
		Me._lblGeneral_2.Text = "No. of sections to calc. BMD, code check ,etc on members"
		Me.ToolTip1.SetToolTip(Me._lblGeneral_2, " 1 section checks start and end, 4 for quarter points etc. ")
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuViewM, Me.mnuScreenM, Me.mnuMemberDescrFont, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
		Me.MainMenu1.Size = New System.Drawing.Size(1045, 24)
		Me.MainMenu1.TabIndex = 52
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave, Me._mnuFile_1, Me.mnuViewResultsFile, Me.mnuPlot, Me.mnuOutput, Me.mnuBar, Me.mnuFileExit})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(43, 20)
		Me.mnuFileM.Text = "File  "
		'
		'mnuFileSave
		'
		Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
		Me.mnuFileSave.Name = "mnuFileSave"
		Me.mnuFileSave.Size = New System.Drawing.Size(199, 22)
		Me.mnuFileSave.Text = "Save structure file"
		'
		'_mnuFile_1
		'
		Me._mnuFile_1.Name = "_mnuFile_1"
		Me._mnuFile_1.Size = New System.Drawing.Size(196, 6)
		'
		'mnuViewResultsFile
		'
		Me.mnuViewResultsFile.Image = CType(resources.GetObject("mnuViewResultsFile.Image"), System.Drawing.Image)
		Me.mnuViewResultsFile.Name = "mnuViewResultsFile"
		Me.mnuViewResultsFile.Size = New System.Drawing.Size(199, 22)
		Me.mnuViewResultsFile.Text = "View analysis results file"
		Me.mnuViewResultsFile.Visible = False
		'
		'mnuPlot
		'
		Me.mnuPlot.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPlotPrint, Me.mnuPlotPrintPreview})
		Me.mnuPlot.Name = "mnuPlot"
		Me.mnuPlot.Size = New System.Drawing.Size(199, 22)
		Me.mnuPlot.Text = "Print plot   "
		'
		'mnuPlotPrint
		'
		Me.mnuPlotPrint.Image = CType(resources.GetObject("mnuPlotPrint.Image"), System.Drawing.Image)
		Me.mnuPlotPrint.Name = "mnuPlotPrint"
		Me.mnuPlotPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuPlotPrint.Text = "Print"
		'
		'mnuPlotPrintPreview
		'
		Me.mnuPlotPrintPreview.Image = CType(resources.GetObject("mnuPlotPrintPreview.Image"), System.Drawing.Image)
		Me.mnuPlotPrintPreview.Name = "mnuPlotPrintPreview"
		Me.mnuPlotPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuPlotPrintPreview.Text = "Print preview"
		'
		'mnuOutput
		'
		Me.mnuOutput.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOutputPrint, Me.mnuOutputPrintPreview})
		Me.mnuOutput.Name = "mnuOutput"
		Me.mnuOutput.Size = New System.Drawing.Size(199, 22)
		Me.mnuOutput.Text = "Print output"
		'
		'mnuOutputPrint
		'
		Me.mnuOutputPrint.Image = CType(resources.GetObject("mnuOutputPrint.Image"), System.Drawing.Image)
		Me.mnuOutputPrint.Name = "mnuOutputPrint"
		Me.mnuOutputPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuOutputPrint.Text = "Print"
		'
		'mnuOutputPrintPreview
		'
		Me.mnuOutputPrintPreview.Image = CType(resources.GetObject("mnuOutputPrintPreview.Image"), System.Drawing.Image)
		Me.mnuOutputPrintPreview.Name = "mnuOutputPrintPreview"
		Me.mnuOutputPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuOutputPrintPreview.Text = "Print preview"
		'
		'mnuBar
		'
		Me.mnuBar.Name = "mnuBar"
		Me.mnuBar.Size = New System.Drawing.Size(196, 6)
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Size = New System.Drawing.Size(199, 22)
		Me.mnuFileExit.Text = "Exit"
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
		'mnuScreenM
		'
		Me.mnuScreenM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuScreen_0, Me._mnuScreen_1, Me._mnuScreen_2, Me._mnuScreen_3})
		Me.mnuScreenM.Name = "mnuScreenM"
		Me.mnuScreenM.Size = New System.Drawing.Size(97, 20)
		Me.mnuScreenM.Text = "Go to screen... "
		Me.mnuScreenM.Visible = False
		'
		'_mnuScreen_0
		'
		Me._mnuScreen_0.Name = "_mnuScreen_0"
		Me._mnuScreen_0.Size = New System.Drawing.Size(231, 22)
		Me._mnuScreen_0.Text = "Structure"
		'
		'_mnuScreen_1
		'
		Me._mnuScreen_1.Name = "_mnuScreen_1"
		Me._mnuScreen_1.Size = New System.Drawing.Size(231, 22)
		Me._mnuScreen_1.Text = "Member geometry/properties"
		'
		'_mnuScreen_2
		'
		Me._mnuScreen_2.Name = "_mnuScreen_2"
		Me._mnuScreen_2.Size = New System.Drawing.Size(231, 22)
		Me._mnuScreen_2.Text = "Loading"
		'
		'_mnuScreen_3
		'
		Me._mnuScreen_3.Name = "_mnuScreen_3"
		Me._mnuScreen_3.Size = New System.Drawing.Size(231, 22)
		Me._mnuScreen_3.Text = "Code check"
		'
		'mnuMemberDescrFont
		'
		Me.mnuMemberDescrFont.Name = "mnuMemberDescrFont"
		Me.mnuMemberDescrFont.Size = New System.Drawing.Size(154, 20)
		Me.mnuMemberDescrFont.Text = "Member description font "
		Me.mnuMemberDescrFont.Visible = False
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
		'fraMemberDescr
		'
		Me.fraMemberDescr.BackColor = System.Drawing.SystemColors.ControlDark
		Me.fraMemberDescr.Controls.Add(Me.txtFontInput_2)
		Me.fraMemberDescr.Controls.Add(Me.cmdMemberDescr_1)
		Me.fraMemberDescr.Controls.Add(Me.cmdMemberDescr_0)
		Me.fraMemberDescr.Controls.Add(Me.txtFontInput_0)
		Me.fraMemberDescr.Controls.Add(Me.optMemberDescr_1)
		Me.fraMemberDescr.Controls.Add(Me.optMemberDescr_0)
		Me.fraMemberDescr.Controls.Add(Me.txtFontInput_1)
		Me.fraMemberDescr.Controls.Add(Me._lblGeneral_8)
		Me.fraMemberDescr.Controls.Add(Me._lblGeneral_7)
		Me.fraMemberDescr.Controls.Add(Me._lblGeneral_12)
		Me.fraMemberDescr.Controls.Add(Me._lblGeneral_11)
		Me.fraMemberDescr.Controls.Add(Me._lblGeneral_13)
		Me.fraMemberDescr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fraMemberDescr.Location = New System.Drawing.Point(331, 66)
		Me.fraMemberDescr.Name = "fraMemberDescr"
		Me.fraMemberDescr.Padding = New System.Windows.Forms.Padding(0)
		Me.fraMemberDescr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraMemberDescr.Size = New System.Drawing.Size(143, 246)
		Me.fraMemberDescr.TabIndex = 32
		Me.fraMemberDescr.TabStop = False
		Me.fraMemberDescr.Text = "Font data"
		Me.fraMemberDescr.Visible = False
		'
		'txtFontInput_2
		'
		Me.txtFontInput_2.AcceptsReturn = True
		Me.txtFontInput_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtFontInput_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFontInput_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFontInput_2.Location = New System.Drawing.Point(67, 170)
		Me.txtFontInput_2.MaxLength = 0
		Me.txtFontInput_2.Name = "txtFontInput_2"
		Me.txtFontInput_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFontInput_2.Size = New System.Drawing.Size(43, 20)
		Me.txtFontInput_2.TabIndex = 46
		Me.txtFontInput_2.Text = " "
		'
		'cmdMemberDescr_1
		'
		Me.cmdMemberDescr_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMemberDescr_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMemberDescr_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMemberDescr_1.Location = New System.Drawing.Point(77, 217)
		Me.cmdMemberDescr_1.Name = "cmdMemberDescr_1"
		Me.cmdMemberDescr_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMemberDescr_1.Size = New System.Drawing.Size(52, 23)
		Me.cmdMemberDescr_1.TabIndex = 38
		Me.cmdMemberDescr_1.Text = "Cancel"
		Me.cmdMemberDescr_1.UseVisualStyleBackColor = False
		'
		'cmdMemberDescr_0
		'
		Me.cmdMemberDescr_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMemberDescr_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMemberDescr_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMemberDescr_0.Location = New System.Drawing.Point(13, 217)
		Me.cmdMemberDescr_0.Name = "cmdMemberDescr_0"
		Me.cmdMemberDescr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMemberDescr_0.Size = New System.Drawing.Size(52, 23)
		Me.cmdMemberDescr_0.TabIndex = 37
		Me.cmdMemberDescr_0.Text = "Done"
		Me.cmdMemberDescr_0.UseVisualStyleBackColor = False
		'
		'txtFontInput_0
		'
		Me.txtFontInput_0.AcceptsReturn = True
		Me.txtFontInput_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtFontInput_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFontInput_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFontInput_0.Location = New System.Drawing.Point(86, 105)
		Me.txtFontInput_0.MaxLength = 0
		Me.txtFontInput_0.Name = "txtFontInput_0"
		Me.txtFontInput_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFontInput_0.Size = New System.Drawing.Size(43, 20)
		Me.txtFontInput_0.TabIndex = 36
		'
		'optMemberDescr_1
		'
		Me.optMemberDescr_1.BackColor = System.Drawing.SystemColors.Control
		Me.optMemberDescr_1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optMemberDescr_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMemberDescr_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMemberDescr_1.Location = New System.Drawing.Point(8, 78)
		Me.optMemberDescr_1.Name = "optMemberDescr_1"
		Me.optMemberDescr_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMemberDescr_1.Size = New System.Drawing.Size(121, 21)
		Me.optMemberDescr_1.TabIndex = 35
		Me.optMemberDescr_1.TabStop = True
		Me.optMemberDescr_1.Text = "at angle set below"
		Me.optMemberDescr_1.UseVisualStyleBackColor = False
		'
		'optMemberDescr_0
		'
		Me.optMemberDescr_0.BackColor = System.Drawing.SystemColors.Control
		Me.optMemberDescr_0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optMemberDescr_0.Checked = True
		Me.optMemberDescr_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMemberDescr_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMemberDescr_0.Location = New System.Drawing.Point(8, 57)
		Me.optMemberDescr_0.Name = "optMemberDescr_0"
		Me.optMemberDescr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMemberDescr_0.Size = New System.Drawing.Size(121, 22)
		Me.optMemberDescr_0.TabIndex = 34
		Me.optMemberDescr_0.TabStop = True
		Me.optMemberDescr_0.Text = "parallel to member "
		Me.optMemberDescr_0.UseVisualStyleBackColor = False
		'
		'txtFontInput_1
		'
		Me.txtFontInput_1.AcceptsReturn = True
		Me.txtFontInput_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtFontInput_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFontInput_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFontInput_1.Location = New System.Drawing.Point(67, 149)
		Me.txtFontInput_1.MaxLength = 0
		Me.txtFontInput_1.Name = "txtFontInput_1"
		Me.txtFontInput_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFontInput_1.Size = New System.Drawing.Size(43, 20)
		Me.txtFontInput_1.TabIndex = 33
		Me.txtFontInput_1.Text = " "
		'
		'_lblGeneral_8
		'
		Me._lblGeneral_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGeneral_8.Location = New System.Drawing.Point(17, 173)
		Me._lblGeneral_8.Name = "_lblGeneral_8"
		Me._lblGeneral_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_8.Size = New System.Drawing.Size(46, 17)
		Me._lblGeneral_8.TabIndex = 45
		Me._lblGeneral_8.Text = "printing"
		'
		'_lblGeneral_7
		'
		Me._lblGeneral_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGeneral_7.Location = New System.Drawing.Point(14, 152)
		Me._lblGeneral_7.Name = "_lblGeneral_7"
		Me._lblGeneral_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_7.Size = New System.Drawing.Size(51, 18)
		Me._lblGeneral_7.TabIndex = 44
		Me._lblGeneral_7.Text = "screen"
		'
		'_lblGeneral_12
		'
		Me._lblGeneral_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGeneral_12.Location = New System.Drawing.Point(10, 108)
		Me._lblGeneral_12.Name = "_lblGeneral_12"
		Me._lblGeneral_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_12.Size = New System.Drawing.Size(57, 15)
		Me._lblGeneral_12.TabIndex = 41
		Me._lblGeneral_12.Text = "angle (0-360)"
		'
		'_lblGeneral_11
		'
		Me._lblGeneral_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGeneral_11.Location = New System.Drawing.Point(5, 17)
		Me._lblGeneral_11.Name = "_lblGeneral_11"
		Me._lblGeneral_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_11.Size = New System.Drawing.Size(132, 41)
		Me._lblGeneral_11.TabIndex = 40
		Me._lblGeneral_11.Text = "Set the angle, from horizontal, to print the member descriptions (203UC46 etc)"
		'
		'_lblGeneral_13
		'
		Me._lblGeneral_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblGeneral_13.Location = New System.Drawing.Point(11, 134)
		Me._lblGeneral_13.Name = "_lblGeneral_13"
		Me._lblGeneral_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_13.Size = New System.Drawing.Size(99, 13)
		Me._lblGeneral_13.TabIndex = 39
		Me._lblGeneral_13.Text = "Font size :-"
		'
		'Timer0
		'
		'
		'cmdCodeCheck
		'
		Me.cmdCodeCheck.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCodeCheck.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCodeCheck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCodeCheck.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCodeCheck.Location = New System.Drawing.Point(12, 591)
		Me.cmdCodeCheck.Name = "cmdCodeCheck"
		Me.cmdCodeCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCodeCheck.Size = New System.Drawing.Size(120, 23)
		Me.cmdCodeCheck.TabIndex = 28
		Me.cmdCodeCheck.Text = "Code check >>"
		Me.cmdCodeCheck.UseVisualStyleBackColor = True
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cmd_Npts)
		Me.Frame2.Controls.Add(Me.txt_Npts)
		Me.Frame2.Controls.Add(Me._lblGeneral_2)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(12, 405)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(154, 72)
		Me.Frame2.TabIndex = 22
		Me.Frame2.TabStop = False
		'
		'cmd_Npts
		'
		Me.cmd_Npts.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_Npts.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_Npts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_Npts.Location = New System.Drawing.Point(104, 41)
		Me.cmd_Npts.Name = "cmd_Npts"
		Me.cmd_Npts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_Npts.Size = New System.Drawing.Size(46, 23)
		Me.cmd_Npts.TabIndex = 25
		Me.cmd_Npts.Text = "Enter"
		Me.cmd_Npts.UseVisualStyleBackColor = False
		'
		'txt_Npts
		'
		Me.txt_Npts.AcceptsReturn = True
		Me.txt_Npts.BackColor = System.Drawing.SystemColors.Window
		Me.txt_Npts.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_Npts.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_Npts.Location = New System.Drawing.Point(106, 12)
		Me.txt_Npts.MaxLength = 0
		Me.txt_Npts.Name = "txt_Npts"
		Me.txt_Npts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_Npts.Size = New System.Drawing.Size(44, 20)
		Me.txt_Npts.TabIndex = 24
		Me.txt_Npts.Text = " "
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmd_member_plot)
		Me.Frame1.Controls.Add(Me.txt_memb)
		Me.Frame1.Controls.Add(Me.memb_lbl_error)
		Me.Frame1.Controls.Add(Me._lblGeneral_3)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 483)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(151, 70)
		Me.Frame1.TabIndex = 11
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Member results"
		'
		'cmd_member_plot
		'
		Me.cmd_member_plot.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_member_plot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_member_plot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_member_plot.Location = New System.Drawing.Point(103, 16)
		Me.cmd_member_plot.Name = "cmd_member_plot"
		Me.cmd_member_plot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_member_plot.Size = New System.Drawing.Size(44, 24)
		Me.cmd_member_plot.TabIndex = 15
		Me.cmd_member_plot.Text = "Plot"
		Me.cmd_member_plot.UseVisualStyleBackColor = False
		'
		'txt_memb
		'
		Me.txt_memb.AcceptsReturn = True
		Me.txt_memb.BackColor = System.Drawing.SystemColors.Window
		Me.txt_memb.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_memb.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_memb.Location = New System.Drawing.Point(56, 19)
		Me.txt_memb.MaxLength = 0
		Me.txt_memb.Name = "txt_memb"
		Me.txt_memb.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_memb.Size = New System.Drawing.Size(42, 20)
		Me.txt_memb.TabIndex = 13
		Me.txt_memb.Text = " "
		'
		'memb_lbl_error
		'
		Me.memb_lbl_error.BackColor = System.Drawing.SystemColors.Control
		Me.memb_lbl_error.Cursor = System.Windows.Forms.Cursors.Default
		Me.memb_lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.memb_lbl_error.ForeColor = System.Drawing.Color.White
		Me.memb_lbl_error.Location = New System.Drawing.Point(5, 48)
		Me.memb_lbl_error.Name = "memb_lbl_error"
		Me.memb_lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.memb_lbl_error.Size = New System.Drawing.Size(142, 18)
		Me.memb_lbl_error.TabIndex = 14
		Me.memb_lbl_error.Text = " "
		Me.memb_lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblGeneral_3
		'
		Me._lblGeneral_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblGeneral_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblGeneral_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._lblGeneral_3.Location = New System.Drawing.Point(5, 19)
		Me._lblGeneral_3.Name = "_lblGeneral_3"
		Me._lblGeneral_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblGeneral_3.Size = New System.Drawing.Size(51, 20)
		Me._lblGeneral_3.TabIndex = 12
		Me._lblGeneral_3.Text = "member"
		'
		'cmd_to_loading
		'
		Me.cmd_to_loading.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_to_loading.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_to_loading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_to_loading.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_to_loading.Location = New System.Drawing.Point(12, 559)
		Me.cmd_to_loading.Name = "cmd_to_loading"
		Me.cmd_to_loading.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_to_loading.Size = New System.Drawing.Size(120, 23)
		Me.cmd_to_loading.TabIndex = 5
		Me.cmd_to_loading.Text = "<< Loading"
		Me.cmd_to_loading.UseVisualStyleBackColor = True
		'
		'pic_plots
		'
		Me.pic_plots.BackColor = System.Drawing.SystemColors.Window
		Me.pic_plots.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.pic_plots.Cursor = System.Windows.Forms.Cursors.Default
		Me.pic_plots.ForeColor = System.Drawing.SystemColors.WindowText
		Me.pic_plots.Location = New System.Drawing.Point(183, 28)
		Me.pic_plots.Name = "pic_plots"
		Me.pic_plots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.pic_plots.Size = New System.Drawing.Size(419, 424)
		Me.pic_plots.TabIndex = 0
		Me.pic_plots.TabStop = False
		'
		'lblSelMemberi
		'
		Me.lblSelMemberi.BackColor = System.Drawing.SystemColors.ControlDark
		Me.lblSelMemberi.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSelMemberi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSelMemberi.Location = New System.Drawing.Point(130, 318)
		Me.lblSelMemberi.Name = "lblSelMemberi"
		Me.lblSelMemberi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSelMemberi.Size = New System.Drawing.Size(47, 18)
		Me.lblSelMemberi.TabIndex = 31
		Me.lblSelMemberi.Visible = False
		'
		'lbl_error
		'
		Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_error.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_error.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_error.Location = New System.Drawing.Point(122, 204)
		Me.lbl_error.Name = "lbl_error"
		Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_error.Size = New System.Drawing.Size(55, 102)
		Me.lbl_error.TabIndex = 26
		Me.lbl_error.Text = " "
		Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'cmd_zoom_6
		'
		Me.cmd_zoom_6.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_6.Location = New System.Drawing.Point(131, 170)
		Me.cmd_zoom_6.Name = "cmd_zoom_6"
		Me.cmd_zoom_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_6.Size = New System.Drawing.Size(40, 23)
		Me.cmd_zoom_6.TabIndex = 59
		Me.cmd_zoom_6.Text = "reset"
		Me.cmd_zoom_6.UseVisualStyleBackColor = False
		'
		'cmd_zoom_0
		'
		Me.cmd_zoom_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_0.Image = CType(resources.GetObject("cmd_zoom_0.Image"), System.Drawing.Image)
		Me.cmd_zoom_0.Location = New System.Drawing.Point(122, 63)
		Me.cmd_zoom_0.Name = "cmd_zoom_0"
		Me.cmd_zoom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_0.Size = New System.Drawing.Size(26, 20)
		Me.cmd_zoom_0.TabIndex = 58
		Me.cmd_zoom_0.UseVisualStyleBackColor = False
		'
		'cmd_zoom_1
		'
		Me.cmd_zoom_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_1.Image = CType(resources.GetObject("cmd_zoom_1.Image"), System.Drawing.Image)
		Me.cmd_zoom_1.Location = New System.Drawing.Point(151, 63)
		Me.cmd_zoom_1.Name = "cmd_zoom_1"
		Me.cmd_zoom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_1.Size = New System.Drawing.Size(26, 20)
		Me.cmd_zoom_1.TabIndex = 57
		Me.cmd_zoom_1.UseVisualStyleBackColor = False
		'
		'cmd_zoom_2
		'
		Me.cmd_zoom_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_2.Image = CType(resources.GetObject("cmd_zoom_2.Image"), System.Drawing.Image)
		Me.cmd_zoom_2.Location = New System.Drawing.Point(122, 113)
		Me.cmd_zoom_2.Name = "cmd_zoom_2"
		Me.cmd_zoom_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_2.Size = New System.Drawing.Size(26, 26)
		Me.cmd_zoom_2.TabIndex = 56
		Me.cmd_zoom_2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_zoom_2.UseVisualStyleBackColor = False
		'
		'cmd_zoom_3
		'
		Me.cmd_zoom_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_3.Image = CType(resources.GetObject("cmd_zoom_3.Image"), System.Drawing.Image)
		Me.cmd_zoom_3.Location = New System.Drawing.Point(151, 112)
		Me.cmd_zoom_3.Name = "cmd_zoom_3"
		Me.cmd_zoom_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_3.Size = New System.Drawing.Size(26, 26)
		Me.cmd_zoom_3.TabIndex = 55
		Me.cmd_zoom_3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_zoom_3.UseVisualStyleBackColor = False
		'
		'cmd_zoom_4
		'
		Me.cmd_zoom_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_4.Image = CType(resources.GetObject("cmd_zoom_4.Image"), System.Drawing.Image)
		Me.cmd_zoom_4.Location = New System.Drawing.Point(138, 89)
		Me.cmd_zoom_4.Name = "cmd_zoom_4"
		Me.cmd_zoom_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_4.Size = New System.Drawing.Size(25, 23)
		Me.cmd_zoom_4.TabIndex = 54
		Me.cmd_zoom_4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_zoom_4.UseVisualStyleBackColor = False
		'
		'cmd_zoom_5
		'
		Me.cmd_zoom_5.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_5.Image = CType(resources.GetObject("cmd_zoom_5.Image"), System.Drawing.Image)
		Me.cmd_zoom_5.Location = New System.Drawing.Point(138, 141)
		Me.cmd_zoom_5.Name = "cmd_zoom_5"
		Me.cmd_zoom_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_5.Size = New System.Drawing.Size(25, 24)
		Me.cmd_zoom_5.TabIndex = 53
		Me.cmd_zoom_5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmd_zoom_5.UseVisualStyleBackColor = False
		'
		'Timer1
		'
		'
		'Timer2
		'
		'
		'Timer3
		'
		'
		'Timer4
		'
		'
		'Timer5
		'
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
		'chkMoment
		'
		Me.chkMoment.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkMoment.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkMoment.Location = New System.Drawing.Point(6, 29)
		Me.chkMoment.Name = "chkMoment"
		Me.chkMoment.Size = New System.Drawing.Size(88, 23)
		Me.chkMoment.TabIndex = 47
		Me.chkMoment.Text = "Moment"
		Me.chkMoment.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkMoment.UseVisualStyleBackColor = True
		'
		'chkShear
		'
		Me.chkShear.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkShear.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkShear.Location = New System.Drawing.Point(6, 56)
		Me.chkShear.Name = "chkShear"
		Me.chkShear.Size = New System.Drawing.Size(88, 23)
		Me.chkShear.TabIndex = 60
		Me.chkShear.Text = "Shear"
		Me.chkShear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkShear.UseVisualStyleBackColor = True
		'
		'Panel1
		'
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.chkWaveProfile)
		Me.Panel1.Controls.Add(Me.chk_plot_values)
		Me.Panel1.Controls.Add(Me.cmdRedraw)
		Me.Panel1.Controls.Add(Me.chkMembers)
		Me.Panel1.Controls.Add(Me.chkMemberDesc)
		Me.Panel1.Controls.Add(Me.chkSupports)
		Me.Panel1.Controls.Add(Me.chkNodes)
		Me.Panel1.Controls.Add(Me.chkDeflections)
		Me.Panel1.Controls.Add(Me.chkLoads)
		Me.Panel1.Controls.Add(Me.chkAxial)
		Me.Panel1.Controls.Add(Me.chkMoment)
		Me.Panel1.Controls.Add(Me.chkShear)
		Me.Panel1.Location = New System.Drawing.Point(12, 27)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(104, 335)
		Me.Panel1.TabIndex = 61
		'
		'chkWaveProfile
		'
		Me.chkWaveProfile.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkWaveProfile.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkWaveProfile.Location = New System.Drawing.Point(7, 274)
		Me.chkWaveProfile.Name = "chkWaveProfile"
		Me.chkWaveProfile.Size = New System.Drawing.Size(86, 23)
		Me.chkWaveProfile.TabIndex = 72
		Me.chkWaveProfile.Text = "Wave profile"
		Me.chkWaveProfile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkWaveProfile.UseVisualStyleBackColor = True
		'
		'chk_plot_values
		'
		Me.chk_plot_values.Appearance = System.Windows.Forms.Appearance.Button
		Me.chk_plot_values.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chk_plot_values.Location = New System.Drawing.Point(6, 3)
		Me.chk_plot_values.Name = "chk_plot_values"
		Me.chk_plot_values.Size = New System.Drawing.Size(88, 23)
		Me.chk_plot_values.TabIndex = 71
		Me.chk_plot_values.Text = "Show values"
		Me.chk_plot_values.UseVisualStyleBackColor = True
		'
		'cmdRedraw
		'
		Me.cmdRedraw.Location = New System.Drawing.Point(8, 303)
		Me.cmdRedraw.Name = "cmdRedraw"
		Me.cmdRedraw.Size = New System.Drawing.Size(86, 23)
		Me.cmdRedraw.TabIndex = 70
		Me.cmdRedraw.Text = "Reset"
		Me.cmdRedraw.UseVisualStyleBackColor = True
		'
		'chkMembers
		'
		Me.chkMembers.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkMembers.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkMembers.Location = New System.Drawing.Point(6, 191)
		Me.chkMembers.Name = "chkMembers"
		Me.chkMembers.Size = New System.Drawing.Size(88, 23)
		Me.chkMembers.TabIndex = 68
		Me.chkMembers.Text = "Members"
		Me.chkMembers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkMembers.UseVisualStyleBackColor = True
		'
		'chkMemberDesc
		'
		Me.chkMemberDesc.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkMemberDesc.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkMemberDesc.Location = New System.Drawing.Point(6, 218)
		Me.chkMemberDesc.Name = "chkMemberDesc"
		Me.chkMemberDesc.Size = New System.Drawing.Size(86, 23)
		Me.chkMemberDesc.TabIndex = 69
		Me.chkMemberDesc.Text = "Memb Desc."
		Me.chkMemberDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkMemberDesc.UseVisualStyleBackColor = True
		'
		'chkSupports
		'
		Me.chkSupports.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkSupports.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkSupports.Location = New System.Drawing.Point(6, 245)
		Me.chkSupports.Name = "chkSupports"
		Me.chkSupports.Size = New System.Drawing.Size(86, 23)
		Me.chkSupports.TabIndex = 67
		Me.chkSupports.Text = "Supports"
		Me.chkSupports.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkSupports.UseVisualStyleBackColor = True
		'
		'chkNodes
		'
		Me.chkNodes.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkNodes.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkNodes.Location = New System.Drawing.Point(6, 164)
		Me.chkNodes.Name = "chkNodes"
		Me.chkNodes.Size = New System.Drawing.Size(88, 23)
		Me.chkNodes.TabIndex = 64
		Me.chkNodes.Text = "Nodes"
		Me.chkNodes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkNodes.UseVisualStyleBackColor = True
		'
		'chkDeflections
		'
		Me.chkDeflections.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkDeflections.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkDeflections.Location = New System.Drawing.Point(6, 110)
		Me.chkDeflections.Name = "chkDeflections"
		Me.chkDeflections.Size = New System.Drawing.Size(88, 23)
		Me.chkDeflections.TabIndex = 62
		Me.chkDeflections.Text = "Deflections"
		Me.chkDeflections.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkDeflections.UseVisualStyleBackColor = True
		'
		'chkLoads
		'
		Me.chkLoads.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkLoads.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkLoads.Location = New System.Drawing.Point(6, 137)
		Me.chkLoads.Name = "chkLoads"
		Me.chkLoads.Size = New System.Drawing.Size(88, 23)
		Me.chkLoads.TabIndex = 63
		Me.chkLoads.Text = "Loads"
		Me.chkLoads.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkLoads.UseVisualStyleBackColor = True
		'
		'chkAxial
		'
		Me.chkAxial.Appearance = System.Windows.Forms.Appearance.Button
		Me.chkAxial.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkAxial.Location = New System.Drawing.Point(6, 83)
		Me.chkAxial.Name = "chkAxial"
		Me.chkAxial.Size = New System.Drawing.Size(88, 23)
		Me.chkAxial.TabIndex = 61
		Me.chkAxial.Text = "Axial"
		Me.chkAxial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.chkAxial.UseVisualStyleBackColor = True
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
		'frm2DResults
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1045, 742)
		Me.ControlBox = False
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.cmd_zoom_6)
		Me.Controls.Add(Me.cmd_zoom_0)
		Me.Controls.Add(Me.cmd_zoom_1)
		Me.Controls.Add(Me.cmd_zoom_2)
		Me.Controls.Add(Me.cmd_zoom_3)
		Me.Controls.Add(Me.cmd_zoom_4)
		Me.Controls.Add(Me.cmd_zoom_5)
		Me.Controls.Add(Me.fraMemberDescr)
		Me.Controls.Add(Me.cmdCodeCheck)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmd_to_loading)
		Me.Controls.Add(Me.pic_plots)
		Me.Controls.Add(Me.lblSelMemberi)
		Me.Controls.Add(Me.lbl_error)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(105, 197)
		Me.Name = "frm2DResults"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Wave - 2D Frame - Results"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.fraMemberDescr.ResumeLayout(False)
		Me.fraMemberDescr.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.pic_plots, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.ContextMenuStrip1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
