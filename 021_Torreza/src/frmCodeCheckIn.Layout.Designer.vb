Partial Class frmCodeCheckIn
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCodeCheckIn))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuBar = New System.Windows.Forms.ToolStripSeparator
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuViewStructure = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuResultsFilesM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSummary = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSummaryPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSummaryPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFull = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFullPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFullPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuScreenM = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_0 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_1 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_2 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuScreen_3 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHTMLhelpM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuHTMLhelp_1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog
		Me.txtDefCm_4 = New System.Windows.Forms.TextBox
		Me.txtDefCm_3 = New System.Windows.Forms.TextBox
		Me.txtDefFy = New System.Windows.Forms.TextBox
		Me.framUnits = New System.Windows.Forms.GroupBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.optLunits_0 = New System.Windows.Forms.RadioButton
		Me.optLunits_1 = New System.Windows.Forms.RadioButton
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.optFUnits_0 = New System.Windows.Forms.RadioButton
		Me.optFUnits_1 = New System.Windows.Forms.RadioButton
		Me.cmd_View_plot = New System.Windows.Forms.Button
		Me.txtDefCm_2 = New System.Windows.Forms.TextBox
		Me.txtDefCm_1 = New System.Windows.Forms.TextBox
		Me.txtDefCm_0 = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.lstCodeToUse = New System.Windows.Forms.ListBox
		Me.txt_asf = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.cmd_code_check = New System.Windows.Forms.Button
		Me.cmd_return = New System.Windows.Forms.Button
		Me.lblGen_0 = New System.Windows.Forms.Label
		Me.lblGen_9 = New System.Windows.Forms.Label
		Me.lblGen_7 = New System.Windows.Forms.Label
		Me.lblGen_4 = New System.Windows.Forms.Label
		Me.lblGen_6 = New System.Windows.Forms.Label
		Me.lblGen_5 = New System.Windows.Forms.Label
		Me.lblGen_3 = New System.Windows.Forms.Label
		Me.lbl_error = New System.Windows.Forms.Label
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.grdParameters = New System.Windows.Forms.DataGridView
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.MainMenu1.SuspendLayout()
		Me.framUnits.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.grdParameters, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuViewStructure, Me.mnuResultsFilesM, Me.mnuScreenM, Me.mnuHTMLhelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(772, 24)
		Me.MainMenu1.TabIndex = 25
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuBar, Me.mnuFileExit})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
		Me.mnuFileM.Text = "File"
		'
		'mnuSave
		'
		Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.Size = New System.Drawing.Size(173, 22)
		Me.mnuSave.Text = "Save structure file.."
		'
		'mnuBar
		'
		Me.mnuBar.Name = "mnuBar"
		Me.mnuBar.Size = New System.Drawing.Size(170, 6)
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Size = New System.Drawing.Size(173, 22)
		Me.mnuFileExit.Text = "Exit"
		'
		'mnuViewStructure
		'
		Me.mnuViewStructure.Name = "mnuViewStructure"
		Me.mnuViewStructure.Size = New System.Drawing.Size(97, 20)
		Me.mnuViewStructure.Text = "View structure "
		'
		'mnuResultsFilesM
		'
		Me.mnuResultsFilesM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSummary, Me.mnuFull})
		Me.mnuResultsFilesM.Name = "mnuResultsFilesM"
		Me.mnuResultsFilesM.Size = New System.Drawing.Size(142, 20)
		Me.mnuResultsFilesM.Text = "Code check results files"
		'
		'mnuSummary
		'
		Me.mnuSummary.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSummaryPrint, Me.mnuSummaryPrintPreview})
		Me.mnuSummary.Name = "mnuSummary"
		Me.mnuSummary.Size = New System.Drawing.Size(125, 22)
		Me.mnuSummary.Text = "Summary"
		'
		'mnuSummaryPrint
		'
		Me.mnuSummaryPrint.Image = CType(resources.GetObject("mnuSummaryPrint.Image"), System.Drawing.Image)
		Me.mnuSummaryPrint.Name = "mnuSummaryPrint"
		Me.mnuSummaryPrint.Size = New System.Drawing.Size(115, 22)
		Me.mnuSummaryPrint.Text = "Print"
		'
		'mnuSummaryPrintPreview
		'
		Me.mnuSummaryPrintPreview.Image = CType(resources.GetObject("mnuSummaryPrintPreview.Image"), System.Drawing.Image)
		Me.mnuSummaryPrintPreview.Name = "mnuSummaryPrintPreview"
		Me.mnuSummaryPrintPreview.Size = New System.Drawing.Size(115, 22)
		Me.mnuSummaryPrintPreview.Text = "Preview"
		'
		'mnuFull
		'
		Me.mnuFull.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFullPrint, Me.mnuFullPrintPreview})
		Me.mnuFull.Name = "mnuFull"
		Me.mnuFull.Size = New System.Drawing.Size(125, 22)
		Me.mnuFull.Text = "Full"
		'
		'mnuFullPrint
		'
		Me.mnuFullPrint.Image = CType(resources.GetObject("mnuFullPrint.Image"), System.Drawing.Image)
		Me.mnuFullPrint.Name = "mnuFullPrint"
		Me.mnuFullPrint.Size = New System.Drawing.Size(115, 22)
		Me.mnuFullPrint.Text = "Print"
		'
		'mnuFullPrintPreview
		'
		Me.mnuFullPrintPreview.Image = CType(resources.GetObject("mnuFullPrintPreview.Image"), System.Drawing.Image)
		Me.mnuFullPrintPreview.Name = "mnuFullPrintPreview"
		Me.mnuFullPrintPreview.Size = New System.Drawing.Size(115, 22)
		Me.mnuFullPrintPreview.Text = "Preview"
		'
		'mnuScreenM
		'
		Me.mnuScreenM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuScreen_0, Me._mnuScreen_1, Me._mnuScreen_2, Me._mnuScreen_3})
		Me.mnuScreenM.Name = "mnuScreenM"
		Me.mnuScreenM.Size = New System.Drawing.Size(131, 20)
		Me.mnuScreenM.Text = "Go to input screen...  "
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
		Me._mnuScreen_3.Text = "Results"
		'
		'mnuHTMLhelpM
		'
		Me.mnuHTMLhelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me._mnuHTMLhelp_1, Me.mnuHelpAbout})
		Me.mnuHTMLhelpM.Name = "mnuHTMLhelpM"
		Me.mnuHTMLhelpM.Size = New System.Drawing.Size(44, 20)
		Me.mnuHTMLhelpM.Text = "Help"
		Me.mnuHTMLhelpM.Visible = False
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
		'txtDefCm_4
		'
		Me.txtDefCm_4.AcceptsReturn = True
		Me.txtDefCm_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtDefCm_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDefCm_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDefCm_4.Location = New System.Drawing.Point(616, 389)
		Me.txtDefCm_4.MaxLength = 0
		Me.txtDefCm_4.Name = "txtDefCm_4"
		Me.txtDefCm_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDefCm_4.Size = New System.Drawing.Size(43, 20)
		Me.txtDefCm_4.TabIndex = 23
		Me.txtDefCm_4.Text = " "
		Me.txtDefCm_4.Visible = False
		'
		'txtDefCm_3
		'
		Me.txtDefCm_3.AcceptsReturn = True
		Me.txtDefCm_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtDefCm_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDefCm_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDefCm_3.Location = New System.Drawing.Point(523, 389)
		Me.txtDefCm_3.MaxLength = 0
		Me.txtDefCm_3.Name = "txtDefCm_3"
		Me.txtDefCm_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDefCm_3.Size = New System.Drawing.Size(43, 20)
		Me.txtDefCm_3.TabIndex = 19
		Me.txtDefCm_3.Text = " "
		Me.txtDefCm_3.Visible = False
		'
		'txtDefFy
		'
		Me.txtDefFy.AcceptsReturn = True
		Me.txtDefFy.BackColor = System.Drawing.SystemColors.Window
		Me.txtDefFy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDefFy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDefFy.Location = New System.Drawing.Point(178, 389)
		Me.txtDefFy.MaxLength = 0
		Me.txtDefFy.Name = "txtDefFy"
		Me.txtDefFy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDefFy.Size = New System.Drawing.Size(43, 20)
		Me.txtDefFy.TabIndex = 17
		Me.txtDefFy.Text = "250"
		'
		'framUnits
		'
		Me.framUnits.BackColor = System.Drawing.SystemColors.Control
		Me.framUnits.Controls.Add(Me.Frame3)
		Me.framUnits.Controls.Add(Me.Frame2)
		Me.framUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.framUnits.Location = New System.Drawing.Point(329, 444)
		Me.framUnits.Name = "framUnits"
		Me.framUnits.Padding = New System.Windows.Forms.Padding(0)
		Me.framUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.framUnits.Size = New System.Drawing.Size(158, 79)
		Me.framUnits.TabIndex = 15
		Me.framUnits.TabStop = False
		Me.framUnits.Text = "Analysis units"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.optLunits_0)
		Me.Frame3.Controls.Add(Me.optLunits_1)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(81, 13)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(69, 56)
		Me.Frame3.TabIndex = 28
		Me.Frame3.TabStop = False
		'
		'optLunits_0
		'
		Me.optLunits_0.BackColor = System.Drawing.SystemColors.Control
		Me.optLunits_0.Checked = True
		Me.optLunits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLunits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLunits_0.Location = New System.Drawing.Point(3, 8)
		Me.optLunits_0.Name = "optLunits_0"
		Me.optLunits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLunits_0.Size = New System.Drawing.Size(58, 20)
		Me.optLunits_0.TabIndex = 30
		Me.optLunits_0.TabStop = True
		Me.optLunits_0.Text = "metres"
		Me.optLunits_0.UseVisualStyleBackColor = False
		'
		'optLunits_1
		'
		Me.optLunits_1.BackColor = System.Drawing.SystemColors.Control
		Me.optLunits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLunits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLunits_1.Location = New System.Drawing.Point(3, 28)
		Me.optLunits_1.Name = "optLunits_1"
		Me.optLunits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLunits_1.Size = New System.Drawing.Size(55, 20)
		Me.optLunits_1.TabIndex = 29
		Me.optLunits_1.Text = "mm"
		Me.optLunits_1.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.optFUnits_0)
		Me.Frame2.Controls.Add(Me.optFUnits_1)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(6, 13)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(69, 56)
		Me.Frame2.TabIndex = 25
		Me.Frame2.TabStop = False
		'
		'optFUnits_0
		'
		Me.optFUnits_0.BackColor = System.Drawing.SystemColors.Control
		Me.optFUnits_0.Checked = True
		Me.optFUnits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFUnits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFUnits_0.Location = New System.Drawing.Point(3, 8)
		Me.optFUnits_0.Name = "optFUnits_0"
		Me.optFUnits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFUnits_0.Size = New System.Drawing.Size(45, 20)
		Me.optFUnits_0.TabIndex = 27
		Me.optFUnits_0.TabStop = True
		Me.optFUnits_0.Text = "kN"
		Me.optFUnits_0.UseVisualStyleBackColor = False
		'
		'optFUnits_1
		'
		Me.optFUnits_1.BackColor = System.Drawing.SystemColors.Control
		Me.optFUnits_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFUnits_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFUnits_1.Location = New System.Drawing.Point(3, 28)
		Me.optFUnits_1.Name = "optFUnits_1"
		Me.optFUnits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFUnits_1.Size = New System.Drawing.Size(63, 20)
		Me.optFUnits_1.TabIndex = 26
		Me.optFUnits_1.Text = "N"
		Me.optFUnits_1.UseVisualStyleBackColor = False
		'
		'cmd_View_plot
		'
		Me.cmd_View_plot.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_View_plot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_View_plot.Enabled = False
		Me.cmd_View_plot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_View_plot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_View_plot.Location = New System.Drawing.Point(609, 474)
		Me.cmd_View_plot.Name = "cmd_View_plot"
		Me.cmd_View_plot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_View_plot.Size = New System.Drawing.Size(148, 24)
		Me.cmd_View_plot.TabIndex = 14
		Me.cmd_View_plot.Text = "View Results Plot  >>"
		Me.cmd_View_plot.UseVisualStyleBackColor = True
		'
		'txtDefCm_2
		'
		Me.txtDefCm_2.AcceptsReturn = True
		Me.txtDefCm_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtDefCm_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDefCm_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDefCm_2.Location = New System.Drawing.Point(433, 389)
		Me.txtDefCm_2.MaxLength = 0
		Me.txtDefCm_2.Name = "txtDefCm_2"
		Me.txtDefCm_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDefCm_2.Size = New System.Drawing.Size(43, 20)
		Me.txtDefCm_2.TabIndex = 11
		Me.txtDefCm_2.Text = " "
		'
		'txtDefCm_1
		'
		Me.txtDefCm_1.AcceptsReturn = True
		Me.txtDefCm_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtDefCm_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDefCm_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDefCm_1.Location = New System.Drawing.Point(346, 389)
		Me.txtDefCm_1.MaxLength = 0
		Me.txtDefCm_1.Name = "txtDefCm_1"
		Me.txtDefCm_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDefCm_1.Size = New System.Drawing.Size(43, 20)
		Me.txtDefCm_1.TabIndex = 10
		Me.txtDefCm_1.Text = " "
		'
		'txtDefCm_0
		'
		Me.txtDefCm_0.AcceptsReturn = True
		Me.txtDefCm_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtDefCm_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDefCm_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDefCm_0.Location = New System.Drawing.Point(265, 389)
		Me.txtDefCm_0.MaxLength = 0
		Me.txtDefCm_0.Name = "txtDefCm_0"
		Me.txtDefCm_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDefCm_0.Size = New System.Drawing.Size(43, 20)
		Me.txtDefCm_0.TabIndex = 9
		Me.txtDefCm_0.Text = " "
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.lstCodeToUse)
		Me.Frame1.Controls.Add(Me.txt_asf)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(26, 444)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(282, 78)
		Me.Frame1.TabIndex = 2
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Code to use"
		'
		'lstCodeToUse
		'
		Me.lstCodeToUse.BackColor = System.Drawing.SystemColors.Window
		Me.lstCodeToUse.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstCodeToUse.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstCodeToUse.Location = New System.Drawing.Point(9, 18)
		Me.lstCodeToUse.Name = "lstCodeToUse"
		Me.lstCodeToUse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstCodeToUse.Size = New System.Drawing.Size(163, 56)
		Me.lstCodeToUse.TabIndex = 22
		'
		'txt_asf
		'
		Me.txt_asf.AcceptsReturn = True
		Me.txt_asf.BackColor = System.Drawing.SystemColors.Window
		Me.txt_asf.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txt_asf.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txt_asf.Location = New System.Drawing.Point(198, 52)
		Me.txt_asf.MaxLength = 0
		Me.txt_asf.Name = "txt_asf"
		Me.txt_asf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txt_asf.Size = New System.Drawing.Size(64, 20)
		Me.txt_asf.TabIndex = 4
		Me.txt_asf.Text = " "
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(198, 18)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(81, 29)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "API allowable stress factor"
		'
		'cmd_code_check
		'
		Me.cmd_code_check.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_code_check.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_code_check.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_code_check.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_code_check.Location = New System.Drawing.Point(609, 444)
		Me.cmd_code_check.Name = "cmd_code_check"
		Me.cmd_code_check.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_code_check.Size = New System.Drawing.Size(148, 25)
		Me.cmd_code_check.TabIndex = 1
		Me.cmd_code_check.Text = "Perform code check"
		Me.cmd_code_check.UseVisualStyleBackColor = True
		'
		'cmd_return
		'
		Me.cmd_return.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_return.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_return.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_return.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_return.Location = New System.Drawing.Point(609, 501)
		Me.cmd_return.Name = "cmd_return"
		Me.cmd_return.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_return.Size = New System.Drawing.Size(148, 25)
		Me.cmd_return.TabIndex = 0
		Me.cmd_return.Text = "<<  Return to Results"
		Me.cmd_return.UseVisualStyleBackColor = True
		'
		'lblGen_0
		'
		Me.lblGen_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_0.Location = New System.Drawing.Point(580, 392)
		Me.lblGen_0.Name = "lblGen_0"
		Me.lblGen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_0.Size = New System.Drawing.Size(40, 16)
		Me.lblGen_0.TabIndex = 24
		Me.lblGen_0.Text = "k LTB"
		Me.lblGen_0.Visible = False
		'
		'lblGen_9
		'
		Me.lblGen_9.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_9.Location = New System.Drawing.Point(496, 392)
		Me.lblGen_9.Name = "lblGen_9"
		Me.lblGen_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_9.Size = New System.Drawing.Size(28, 16)
		Me.lblGen_9.TabIndex = 18
		Me.lblGen_9.Text = "myx"
		Me.lblGen_9.Visible = False
		'
		'lblGen_7
		'
		Me.lblGen_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_7.Location = New System.Drawing.Point(121, 391)
		Me.lblGen_7.Name = "lblGen_7"
		Me.lblGen_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_7.Size = New System.Drawing.Size(58, 16)
		Me.lblGen_7.TabIndex = 13
		Me.lblGen_7.Text = "Fy (MPa)"
		'
		'lblGen_4
		'
		Me.lblGen_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_4.Location = New System.Drawing.Point(230, 391)
		Me.lblGen_4.Name = "lblGen_4"
		Me.lblGen_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_4.Size = New System.Drawing.Size(32, 17)
		Me.lblGen_4.TabIndex = 12
		Me.lblGen_4.Text = "Cb"
		Me.lblGen_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblGen_6
		'
		Me.lblGen_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_6.Location = New System.Drawing.Point(402, 391)
		Me.lblGen_6.Name = "lblGen_6"
		Me.lblGen_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_6.Size = New System.Drawing.Size(29, 17)
		Me.lblGen_6.TabIndex = 8
		Me.lblGen_6.Text = "Cmy"
		Me.lblGen_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblGen_5
		'
		Me.lblGen_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_5.Location = New System.Drawing.Point(312, 391)
		Me.lblGen_5.Name = "lblGen_5"
		Me.lblGen_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_5.Size = New System.Drawing.Size(29, 17)
		Me.lblGen_5.TabIndex = 7
		Me.lblGen_5.Text = "Cmx"
		Me.lblGen_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblGen_3
		'
		Me.lblGen_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblGen_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGen_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGen_3.Location = New System.Drawing.Point(20, 391)
		Me.lblGen_3.Name = "lblGen_3"
		Me.lblGen_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGen_3.Size = New System.Drawing.Size(90, 14)
		Me.lblGen_3.TabIndex = 6
		Me.lblGen_3.Text = "Default values :"
		'
		'lbl_error
		'
		Me.lbl_error.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_error.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_error.ForeColor = System.Drawing.Color.White
		Me.lbl_error.Location = New System.Drawing.Point(400, 419)
		Me.lbl_error.Name = "lbl_error"
		Me.lbl_error.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_error.Size = New System.Drawing.Size(235, 19)
		Me.lbl_error.TabIndex = 5
		Me.lbl_error.Text = " "
		Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'grdParameters
		'
		Me.grdParameters.AllowUserToAddRows = False
		Me.grdParameters.AllowUserToDeleteRows = False
		Me.grdParameters.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdParameters.Location = New System.Drawing.Point(3, 27)
		Me.grdParameters.Name = "grdParameters"
		Me.grdParameters.Size = New System.Drawing.Size(754, 340)
		Me.grdParameters.TabIndex = 55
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
		'frmCodeCheckIn
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(772, 538)
		Me.ControlBox = False
		Me.Controls.Add(Me.grdParameters)
		Me.Controls.Add(Me.txtDefCm_4)
		Me.Controls.Add(Me.txtDefCm_3)
		Me.Controls.Add(Me.txtDefFy)
		Me.Controls.Add(Me.framUnits)
		Me.Controls.Add(Me.cmd_View_plot)
		Me.Controls.Add(Me.txtDefCm_2)
		Me.Controls.Add(Me.txtDefCm_1)
		Me.Controls.Add(Me.txtDefCm_0)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmd_code_check)
		Me.Controls.Add(Me.cmd_return)
		Me.Controls.Add(Me.lblGen_0)
		Me.Controls.Add(Me.lblGen_9)
		Me.Controls.Add(Me.lblGen_7)
		Me.Controls.Add(Me.lblGen_4)
		Me.Controls.Add(Me.lblGen_6)
		Me.Controls.Add(Me.lblGen_5)
		Me.Controls.Add(Me.lblGen_3)
		Me.Controls.Add(Me.lbl_error)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(227, 55)
		Me.Name = "frmCodeCheckIn"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Code check data"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.framUnits.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.grdParameters, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
