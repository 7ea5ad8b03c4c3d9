<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCodeCheckResults
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		IsInitializing = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		IsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuSummaryPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSummaryPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuSummary As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFullPrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFullPrintPreview As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFull As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResultsFilesM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintPlotM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
	Public CMDialog1Color As System.Windows.Forms.ColorDialog
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents txtUFrange_2 As System.Windows.Forms.TextBox
	Public WithEvents txtUFrange_1 As System.Windows.Forms.TextBox
	Public WithEvents txtUFrange_0 As System.Windows.Forms.TextBox
	Public WithEvents lbllineGreen As System.Windows.Forms.Label
	Public WithEvents lblLineblue As System.Windows.Forms.Label
	Public WithEvents lblLineRed As System.Windows.Forms.Label
	Public WithEvents lblUFrange_2 As System.Windows.Forms.Label
	Public WithEvents lblUFrange_1 As System.Windows.Forms.Label
	Public WithEvents lblUFrange_0 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents optPlotVal_4 As System.Windows.Forms.RadioButton
	Public WithEvents chkDisplaySupports As System.Windows.Forms.CheckBox
	Public WithEvents chkDisplayLoads As System.Windows.Forms.CheckBox
	Public WithEvents optPlotVal_3 As System.Windows.Forms.RadioButton
	Public WithEvents optPlotVal_2 As System.Windows.Forms.RadioButton
	Public WithEvents optPlotVal_1 As System.Windows.Forms.RadioButton
	Public WithEvents optPlotVal_0 As System.Windows.Forms.RadioButton
	Public WithEvents fraPlot As System.Windows.Forms.GroupBox
	Public WithEvents cmd_to_code_in As System.Windows.Forms.Button
	Public WithEvents picCodeResults As System.Windows.Forms.PictureBox
	Public WithEvents cmd_zoom_5 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_4 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_3 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_2 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_1 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_0 As System.Windows.Forms.Button
	Public WithEvents cmd_zoom_6 As System.Windows.Forms.Button
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents Timer3 As System.Windows.Forms.Timer
	Friend WithEvents Timer4 As System.Windows.Forms.Timer
	Friend WithEvents Timer5 As System.Windows.Forms.Timer
	Friend WithEvents Timer0 As System.Windows.Forms.Timer
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
	Friend WithEvents mnuStructure As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuCurrentView As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents mnuCopyPlot As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuStructurePrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuStructurePrintPreview As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuCurrentViewPrint As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuCurrentViewPrintPreview As System.Windows.Forms.ToolStripMenuItem
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCodeCheckResults))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuResultsFilesM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSummary = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSummaryPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSummaryPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFull = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFullPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFullPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintPlotM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStructure = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStructurePrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuStructurePrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCurrentView = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCurrentViewPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuCurrentViewPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.CMDialog1Open = New System.Windows.Forms.OpenFileDialog
		Me.CMDialog1Save = New System.Windows.Forms.SaveFileDialog
		Me.CMDialog1Color = New System.Windows.Forms.ColorDialog
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtUFrange_2 = New System.Windows.Forms.TextBox
		Me.txtUFrange_1 = New System.Windows.Forms.TextBox
		Me.txtUFrange_0 = New System.Windows.Forms.TextBox
		Me.lbllineGreen = New System.Windows.Forms.Label
		Me.lblLineblue = New System.Windows.Forms.Label
		Me.lblLineRed = New System.Windows.Forms.Label
		Me.lblUFrange_2 = New System.Windows.Forms.Label
		Me.lblUFrange_1 = New System.Windows.Forms.Label
		Me.lblUFrange_0 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.fraPlot = New System.Windows.Forms.GroupBox
		Me.optPlotVal_4 = New System.Windows.Forms.RadioButton
		Me.chkDisplaySupports = New System.Windows.Forms.CheckBox
		Me.chkDisplayLoads = New System.Windows.Forms.CheckBox
		Me.optPlotVal_3 = New System.Windows.Forms.RadioButton
		Me.optPlotVal_2 = New System.Windows.Forms.RadioButton
		Me.optPlotVal_1 = New System.Windows.Forms.RadioButton
		Me.optPlotVal_0 = New System.Windows.Forms.RadioButton
		Me.cmd_to_code_in = New System.Windows.Forms.Button
		Me.picCodeResults = New System.Windows.Forms.PictureBox
		Me.cmd_zoom_5 = New System.Windows.Forms.Button
		Me.cmd_zoom_4 = New System.Windows.Forms.Button
		Me.cmd_zoom_3 = New System.Windows.Forms.Button
		Me.cmd_zoom_2 = New System.Windows.Forms.Button
		Me.cmd_zoom_1 = New System.Windows.Forms.Button
		Me.cmd_zoom_0 = New System.Windows.Forms.Button
		Me.cmd_zoom_6 = New System.Windows.Forms.Button
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer0 = New System.Windows.Forms.Timer(Me.components)
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuCopyPlot = New System.Windows.Forms.ToolStripMenuItem
		Me.MainMenu1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.fraPlot.SuspendLayout()
		CType(Me.picCodeResults, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ContextMenuStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuResultsFilesM, Me.mnuPrintPlotM, Me.mnuExit})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
		Me.MainMenu1.Size = New System.Drawing.Size(894, 24)
		Me.MainMenu1.TabIndex = 19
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
		Me.mnuSummary.Size = New System.Drawing.Size(152, 22)
		Me.mnuSummary.Text = "Summary"
		'
		'mnuSummaryPrint
		'
		Me.mnuSummaryPrint.Image = CType(resources.GetObject("mnuSummaryPrint.Image"), System.Drawing.Image)
		Me.mnuSummaryPrint.Name = "mnuSummaryPrint"
		Me.mnuSummaryPrint.Size = New System.Drawing.Size(152, 22)
		Me.mnuSummaryPrint.Text = "Print"
		'
		'mnuSummaryPrintPreview
		'
		Me.mnuSummaryPrintPreview.Image = CType(resources.GetObject("mnuSummaryPrintPreview.Image"), System.Drawing.Image)
		Me.mnuSummaryPrintPreview.Name = "mnuSummaryPrintPreview"
		Me.mnuSummaryPrintPreview.Size = New System.Drawing.Size(152, 22)
		Me.mnuSummaryPrintPreview.Text = "Preview"
		'
		'mnuFull
		'
		Me.mnuFull.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFullPrint, Me.mnuFullPrintPreview})
		Me.mnuFull.Name = "mnuFull"
		Me.mnuFull.Size = New System.Drawing.Size(152, 22)
		Me.mnuFull.Text = "Full"
		'
		'mnuFullPrint
		'
		Me.mnuFullPrint.Image = CType(resources.GetObject("mnuFullPrint.Image"), System.Drawing.Image)
		Me.mnuFullPrint.Name = "mnuFullPrint"
		Me.mnuFullPrint.Size = New System.Drawing.Size(152, 22)
		Me.mnuFullPrint.Text = "Print"
		'
		'mnuFullPrintPreview
		'
		Me.mnuFullPrintPreview.Image = CType(resources.GetObject("mnuFullPrintPreview.Image"), System.Drawing.Image)
		Me.mnuFullPrintPreview.Name = "mnuFullPrintPreview"
		Me.mnuFullPrintPreview.Size = New System.Drawing.Size(152, 22)
		Me.mnuFullPrintPreview.Text = "Preview"
		'
		'mnuPrintPlotM
		'
		Me.mnuPrintPlotM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStructure, Me.mnuCurrentView})
		Me.mnuPrintPlotM.Name = "mnuPrintPlotM"
		Me.mnuPrintPlotM.Size = New System.Drawing.Size(68, 20)
		Me.mnuPrintPlotM.Text = "Print Plot"
		'
		'mnuStructure
		'
		Me.mnuStructure.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuStructurePrint, Me.mnuStructurePrintPreview})
		Me.mnuStructure.Name = "mnuStructure"
		Me.mnuStructure.Size = New System.Drawing.Size(152, 22)
		Me.mnuStructure.Text = "Structure"
		'
		'mnuStructurePrint
		'
		Me.mnuStructurePrint.Image = CType(resources.GetObject("mnuStructurePrint.Image"), System.Drawing.Image)
		Me.mnuStructurePrint.Name = "mnuStructurePrint"
		Me.mnuStructurePrint.Size = New System.Drawing.Size(152, 22)
		Me.mnuStructurePrint.Text = "Print"
		'
		'mnuStructurePrintPreview
		'
		Me.mnuStructurePrintPreview.Image = CType(resources.GetObject("mnuStructurePrintPreview.Image"), System.Drawing.Image)
		Me.mnuStructurePrintPreview.Name = "mnuStructurePrintPreview"
		Me.mnuStructurePrintPreview.Size = New System.Drawing.Size(152, 22)
		Me.mnuStructurePrintPreview.Text = "Preview"
		'
		'mnuCurrentView
		'
		Me.mnuCurrentView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCurrentViewPrint, Me.mnuCurrentViewPrintPreview})
		Me.mnuCurrentView.Name = "mnuCurrentView"
		Me.mnuCurrentView.Size = New System.Drawing.Size(152, 22)
		Me.mnuCurrentView.Text = "Current view"
		'
		'mnuCurrentViewPrint
		'
		Me.mnuCurrentViewPrint.Image = CType(resources.GetObject("mnuCurrentViewPrint.Image"), System.Drawing.Image)
		Me.mnuCurrentViewPrint.Name = "mnuCurrentViewPrint"
		Me.mnuCurrentViewPrint.Size = New System.Drawing.Size(152, 22)
		Me.mnuCurrentViewPrint.Text = "Print"
		'
		'mnuCurrentViewPrintPreview
		'
		Me.mnuCurrentViewPrintPreview.Image = CType(resources.GetObject("mnuCurrentViewPrintPreview.Image"), System.Drawing.Image)
		Me.mnuCurrentViewPrintPreview.Name = "mnuCurrentViewPrintPreview"
		Me.mnuCurrentViewPrintPreview.Size = New System.Drawing.Size(152, 22)
		Me.mnuCurrentViewPrintPreview.Text = "Preview"
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(37, 20)
		Me.mnuExit.Text = "Exit"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txtUFrange_2)
		Me.Frame1.Controls.Add(Me.txtUFrange_1)
		Me.Frame1.Controls.Add(Me.txtUFrange_0)
		Me.Frame1.Controls.Add(Me.lbllineGreen)
		Me.Frame1.Controls.Add(Me.lblLineblue)
		Me.Frame1.Controls.Add(Me.lblLineRed)
		Me.Frame1.Controls.Add(Me.lblUFrange_2)
		Me.Frame1.Controls.Add(Me.lblUFrange_1)
		Me.Frame1.Controls.Add(Me.lblUFrange_0)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 40)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(203, 139)
		Me.Frame1.TabIndex = 18
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Plot colours"
		'
		'txtUFrange_2
		'
		Me.txtUFrange_2.AcceptsReturn = True
		Me.txtUFrange_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtUFrange_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUFrange_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUFrange_2.Location = New System.Drawing.Point(110, 109)
		Me.txtUFrange_2.MaxLength = 0
		Me.txtUFrange_2.Name = "txtUFrange_2"
		Me.txtUFrange_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUFrange_2.Size = New System.Drawing.Size(39, 20)
		Me.txtUFrange_2.TabIndex = 21
		Me.txtUFrange_2.Text = " "
		'
		'txtUFrange_1
		'
		Me.txtUFrange_1.AcceptsReturn = True
		Me.txtUFrange_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtUFrange_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUFrange_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUFrange_1.Location = New System.Drawing.Point(110, 83)
		Me.txtUFrange_1.MaxLength = 0
		Me.txtUFrange_1.Name = "txtUFrange_1"
		Me.txtUFrange_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUFrange_1.Size = New System.Drawing.Size(39, 20)
		Me.txtUFrange_1.TabIndex = 20
		Me.txtUFrange_1.Text = " "
		'
		'txtUFrange_0
		'
		Me.txtUFrange_0.AcceptsReturn = True
		Me.txtUFrange_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtUFrange_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUFrange_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUFrange_0.Location = New System.Drawing.Point(110, 57)
		Me.txtUFrange_0.MaxLength = 0
		Me.txtUFrange_0.Name = "txtUFrange_0"
		Me.txtUFrange_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUFrange_0.Size = New System.Drawing.Size(39, 20)
		Me.txtUFrange_0.TabIndex = 19
		Me.txtUFrange_0.Text = " "
		'
		'lbllineGreen
		'
		Me.lbllineGreen.BackColor = System.Drawing.Color.Green
		Me.lbllineGreen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbllineGreen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbllineGreen.Location = New System.Drawing.Point(157, 116)
		Me.lbllineGreen.Name = "lbllineGreen"
		Me.lbllineGreen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbllineGreen.Size = New System.Drawing.Size(29, 4)
		Me.lbllineGreen.TabIndex = 29
		'
		'lblLineblue
		'
		Me.lblLineblue.BackColor = System.Drawing.Color.Blue
		Me.lblLineblue.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLineblue.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLineblue.Location = New System.Drawing.Point(157, 90)
		Me.lblLineblue.Name = "lblLineblue"
		Me.lblLineblue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLineblue.Size = New System.Drawing.Size(29, 4)
		Me.lblLineblue.TabIndex = 28
		'
		'lblLineRed
		'
		Me.lblLineRed.BackColor = System.Drawing.Color.Red
		Me.lblLineRed.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLineRed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLineRed.Location = New System.Drawing.Point(157, 65)
		Me.lblLineRed.Name = "lblLineRed"
		Me.lblLineRed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLineRed.Size = New System.Drawing.Size(26, 4)
		Me.lblLineRed.TabIndex = 27
		'
		'lblUFrange_2
		'
		Me.lblUFrange_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblUFrange_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUFrange_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblUFrange_2.Location = New System.Drawing.Point(8, 112)
		Me.lblUFrange_2.Name = "lblUFrange_2"
		Me.lblUFrange_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUFrange_2.Size = New System.Drawing.Size(97, 14)
		Me.lblUFrange_2.TabIndex = 25
		Me.lblUFrange_2.Text = "Ratios > "
		Me.lblUFrange_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblUFrange_1
		'
		Me.lblUFrange_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblUFrange_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUFrange_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblUFrange_1.Location = New System.Drawing.Point(8, 86)
		Me.lblUFrange_1.Name = "lblUFrange_1"
		Me.lblUFrange_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUFrange_1.Size = New System.Drawing.Size(97, 14)
		Me.lblUFrange_1.TabIndex = 24
		Me.lblUFrange_1.Text = "Ratios > "
		Me.lblUFrange_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblUFrange_0
		'
		Me.lblUFrange_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblUFrange_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUFrange_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblUFrange_0.Location = New System.Drawing.Point(40, 60)
		Me.lblUFrange_0.Name = "lblUFrange_0"
		Me.lblUFrange_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUFrange_0.Size = New System.Drawing.Size(65, 14)
		Me.lblUFrange_0.TabIndex = 23
		Me.lblUFrange_0.Text = "Ratio > "
		Me.lblUFrange_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(8, 25)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(177, 30)
		Me.Label1.TabIndex = 22
		Me.Label1.Text = "Set colours for member codecheck results display"
		'
		'fraPlot
		'
		Me.fraPlot.BackColor = System.Drawing.SystemColors.Control
		Me.fraPlot.Controls.Add(Me.optPlotVal_4)
		Me.fraPlot.Controls.Add(Me.chkDisplaySupports)
		Me.fraPlot.Controls.Add(Me.chkDisplayLoads)
		Me.fraPlot.Controls.Add(Me.optPlotVal_3)
		Me.fraPlot.Controls.Add(Me.optPlotVal_2)
		Me.fraPlot.Controls.Add(Me.optPlotVal_1)
		Me.fraPlot.Controls.Add(Me.optPlotVal_0)
		Me.fraPlot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraPlot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPlot.Location = New System.Drawing.Point(10, 191)
		Me.fraPlot.Name = "fraPlot"
		Me.fraPlot.Padding = New System.Windows.Forms.Padding(0)
		Me.fraPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraPlot.Size = New System.Drawing.Size(202, 178)
		Me.fraPlot.TabIndex = 2
		Me.fraPlot.TabStop = False
		Me.fraPlot.Text = "Plot results for :-  "
		'
		'optPlotVal_4
		'
		Me.optPlotVal_4.BackColor = System.Drawing.SystemColors.Control
		Me.optPlotVal_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPlotVal_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPlotVal_4.Location = New System.Drawing.Point(12, 103)
		Me.optPlotVal_4.Name = "optPlotVal_4"
		Me.optPlotVal_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPlotVal_4.Size = New System.Drawing.Size(181, 17)
		Me.optPlotVal_4.TabIndex = 26
		Me.optPlotVal_4.TabStop = True
		Me.optPlotVal_4.Text = "Show member description"
		Me.optPlotVal_4.UseVisualStyleBackColor = False
		'
		'chkDisplaySupports
		'
		Me.chkDisplaySupports.BackColor = System.Drawing.SystemColors.Control
		Me.chkDisplaySupports.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDisplaySupports.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDisplaySupports.Location = New System.Drawing.Point(12, 149)
		Me.chkDisplaySupports.Name = "chkDisplaySupports"
		Me.chkDisplaySupports.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDisplaySupports.Size = New System.Drawing.Size(162, 26)
		Me.chkDisplaySupports.TabIndex = 17
		Me.chkDisplaySupports.Text = "Show supports"
		Me.chkDisplaySupports.UseVisualStyleBackColor = False
		'
		'chkDisplayLoads
		'
		Me.chkDisplayLoads.BackColor = System.Drawing.SystemColors.Control
		Me.chkDisplayLoads.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDisplayLoads.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDisplayLoads.Location = New System.Drawing.Point(12, 127)
		Me.chkDisplayLoads.Name = "chkDisplayLoads"
		Me.chkDisplayLoads.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDisplayLoads.Size = New System.Drawing.Size(150, 18)
		Me.chkDisplayLoads.TabIndex = 16
		Me.chkDisplayLoads.Text = "Show loads"
		Me.chkDisplayLoads.UseVisualStyleBackColor = False
		'
		'optPlotVal_3
		'
		Me.optPlotVal_3.BackColor = System.Drawing.SystemColors.Control
		Me.optPlotVal_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPlotVal_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPlotVal_3.Location = New System.Drawing.Point(12, 83)
		Me.optPlotVal_3.Name = "optPlotVal_3"
		Me.optPlotVal_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPlotVal_3.Size = New System.Drawing.Size(162, 17)
		Me.optPlotVal_3.TabIndex = 14
		Me.optPlotVal_3.TabStop = True
		Me.optPlotVal_3.Text = "Show member numbers"
		Me.optPlotVal_3.UseVisualStyleBackColor = False
		'
		'optPlotVal_2
		'
		Me.optPlotVal_2.BackColor = System.Drawing.SystemColors.Control
		Me.optPlotVal_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPlotVal_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPlotVal_2.Location = New System.Drawing.Point(12, 62)
		Me.optPlotVal_2.Name = "optPlotVal_2"
		Me.optPlotVal_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPlotVal_2.Size = New System.Drawing.Size(157, 17)
		Me.optPlotVal_2.TabIndex = 5
		Me.optPlotVal_2.TabStop = True
		Me.optPlotVal_2.Text = "Shear"
		Me.optPlotVal_2.UseVisualStyleBackColor = False
		'
		'optPlotVal_1
		'
		Me.optPlotVal_1.BackColor = System.Drawing.SystemColors.Control
		Me.optPlotVal_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPlotVal_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPlotVal_1.Location = New System.Drawing.Point(12, 42)
		Me.optPlotVal_1.Name = "optPlotVal_1"
		Me.optPlotVal_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPlotVal_1.Size = New System.Drawing.Size(164, 18)
		Me.optPlotVal_1.TabIndex = 4
		Me.optPlotVal_1.TabStop = True
		Me.optPlotVal_1.Text = "Bending moment + axial"
		Me.optPlotVal_1.UseVisualStyleBackColor = False
		'
		'optPlotVal_0
		'
		Me.optPlotVal_0.BackColor = System.Drawing.SystemColors.Control
		Me.optPlotVal_0.Checked = True
		Me.optPlotVal_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPlotVal_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPlotVal_0.Location = New System.Drawing.Point(10, 19)
		Me.optPlotVal_0.Name = "optPlotVal_0"
		Me.optPlotVal_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPlotVal_0.Size = New System.Drawing.Size(159, 18)
		Me.optPlotVal_0.TabIndex = 3
		Me.optPlotVal_0.TabStop = True
		Me.optPlotVal_0.Text = "All results"
		Me.optPlotVal_0.UseVisualStyleBackColor = False
		'
		'cmd_to_code_in
		'
		Me.cmd_to_code_in.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_to_code_in.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_to_code_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_to_code_in.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_to_code_in.Location = New System.Drawing.Point(21, 504)
		Me.cmd_to_code_in.Name = "cmd_to_code_in"
		Me.cmd_to_code_in.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_to_code_in.Size = New System.Drawing.Size(188, 26)
		Me.cmd_to_code_in.TabIndex = 1
		Me.cmd_to_code_in.Text = " <<  Return to Code Data"
		Me.cmd_to_code_in.UseVisualStyleBackColor = True
		'
		'picCodeResults
		'
		Me.picCodeResults.BackColor = System.Drawing.SystemColors.Window
		Me.picCodeResults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.picCodeResults.Cursor = System.Windows.Forms.Cursors.Default
		Me.picCodeResults.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picCodeResults.Location = New System.Drawing.Point(238, 32)
		Me.picCodeResults.Name = "picCodeResults"
		Me.picCodeResults.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picCodeResults.Size = New System.Drawing.Size(614, 598)
		Me.picCodeResults.TabIndex = 0
		Me.picCodeResults.TabStop = False
		'
		'cmd_zoom_5
		'
		Me.cmd_zoom_5.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_zoom_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_5.Image = CType(resources.GetObject("cmd_zoom_5.Image"), System.Drawing.Image)
		Me.cmd_zoom_5.Location = New System.Drawing.Point(124, 423)
		Me.cmd_zoom_5.Name = "cmd_zoom_5"
		Me.cmd_zoom_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_5.Size = New System.Drawing.Size(30, 28)
		Me.cmd_zoom_5.TabIndex = 26
		Me.cmd_zoom_5.UseVisualStyleBackColor = False
		'
		'cmd_zoom_4
		'
		Me.cmd_zoom_4.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_zoom_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_4.Image = CType(resources.GetObject("cmd_zoom_4.Image"), System.Drawing.Image)
		Me.cmd_zoom_4.Location = New System.Drawing.Point(124, 392)
		Me.cmd_zoom_4.Name = "cmd_zoom_4"
		Me.cmd_zoom_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_4.Size = New System.Drawing.Size(30, 28)
		Me.cmd_zoom_4.TabIndex = 25
		Me.cmd_zoom_4.UseVisualStyleBackColor = False
		'
		'cmd_zoom_3
		'
		Me.cmd_zoom_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_zoom_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_3.Image = CType(resources.GetObject("cmd_zoom_3.Image"), System.Drawing.Image)
		Me.cmd_zoom_3.Location = New System.Drawing.Point(157, 409)
		Me.cmd_zoom_3.Name = "cmd_zoom_3"
		Me.cmd_zoom_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_3.Size = New System.Drawing.Size(30, 28)
		Me.cmd_zoom_3.TabIndex = 24
		Me.cmd_zoom_3.Text = ">"
		Me.cmd_zoom_3.UseVisualStyleBackColor = False
		'
		'cmd_zoom_2
		'
		Me.cmd_zoom_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_zoom_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_2.Image = CType(resources.GetObject("cmd_zoom_2.Image"), System.Drawing.Image)
		Me.cmd_zoom_2.Location = New System.Drawing.Point(91, 409)
		Me.cmd_zoom_2.Name = "cmd_zoom_2"
		Me.cmd_zoom_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_2.Size = New System.Drawing.Size(30, 28)
		Me.cmd_zoom_2.TabIndex = 23
		Me.cmd_zoom_2.Text = "<"
		Me.cmd_zoom_2.UseVisualStyleBackColor = False
		'
		'cmd_zoom_1
		'
		Me.cmd_zoom_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_zoom_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_1.Image = CType(resources.GetObject("cmd_zoom_1.Image"), System.Drawing.Image)
		Me.cmd_zoom_1.Location = New System.Drawing.Point(44, 423)
		Me.cmd_zoom_1.Name = "cmd_zoom_1"
		Me.cmd_zoom_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_1.Size = New System.Drawing.Size(30, 28)
		Me.cmd_zoom_1.TabIndex = 22
		Me.cmd_zoom_1.Text = "-"
		Me.cmd_zoom_1.UseVisualStyleBackColor = False
		'
		'cmd_zoom_0
		'
		Me.cmd_zoom_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_zoom_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_0.Image = CType(resources.GetObject("cmd_zoom_0.Image"), System.Drawing.Image)
		Me.cmd_zoom_0.Location = New System.Drawing.Point(44, 392)
		Me.cmd_zoom_0.Name = "cmd_zoom_0"
		Me.cmd_zoom_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_0.Size = New System.Drawing.Size(30, 28)
		Me.cmd_zoom_0.TabIndex = 21
		Me.cmd_zoom_0.Text = "+"
		Me.cmd_zoom_0.UseVisualStyleBackColor = False
		'
		'cmd_zoom_6
		'
		Me.cmd_zoom_6.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_zoom_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_zoom_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmd_zoom_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_zoom_6.Location = New System.Drawing.Point(113, 458)
		Me.cmd_zoom_6.Name = "cmd_zoom_6"
		Me.cmd_zoom_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_zoom_6.Size = New System.Drawing.Size(51, 23)
		Me.cmd_zoom_6.TabIndex = 20
		Me.cmd_zoom_6.Text = "Reset"
		Me.cmd_zoom_6.UseVisualStyleBackColor = False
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
		'frmCodeCheckResults
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(894, 671)
		Me.Controls.Add(Me.cmd_zoom_5)
		Me.Controls.Add(Me.cmd_zoom_4)
		Me.Controls.Add(Me.cmd_zoom_3)
		Me.Controls.Add(Me.cmd_zoom_2)
		Me.Controls.Add(Me.cmd_zoom_6)
		Me.Controls.Add(Me.cmd_zoom_1)
		Me.Controls.Add(Me.cmd_zoom_0)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.fraPlot)
		Me.Controls.Add(Me.cmd_to_code_in)
		Me.Controls.Add(Me.picCodeResults)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(210, 136)
		Me.Name = "frmCodeCheckResults"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Code Check Results"
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.fraPlot.ResumeLayout(False)
		CType(Me.picCodeResults, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ContextMenuStrip1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
