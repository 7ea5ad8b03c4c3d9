Partial Class frm_calc_forces
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_calc_forces))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuResultsM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuResults_1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuResults_2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuResults_3 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuResults_4 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintIndividualReports = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFullReport = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuShearFlowInRing = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuDefinitionDiagrams = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview_full = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview_shear = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuPrintPreview_definition = New System.Windows.Forms.ToolStripMenuItem()
		Me.MSWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuMSWord_full = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuMSWord_shear = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuNewLoading = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnu_exit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.chkPrintShearFlow = New System.Windows.Forms.CheckBox()
		Me.chk_definitions = New System.Windows.Forms.CheckBox()
		Me.chk_BMD = New System.Windows.Forms.CheckBox()
		Me.chk_general_rpt = New System.Windows.Forms.CheckBox()
		Me.cmd_view_plots = New System.Windows.Forms.Button()
		Me.lst_reactions = New System.Windows.Forms.ListBox()
		Me.cmd_von_mises = New System.Windows.Forms.Button()
		Me.lbl_max_fv = New System.Windows.Forms.Label()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.lbl_max_comb = New System.Windows.Forms.Label()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.lbl_max_fb = New System.Windows.Forms.Label()
		Me.lbl_max_fa = New System.Windows.Forms.Label()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.cmdClearAnalysis = New System.Windows.Forms.Button()
		Me.cmdToGeometry = New System.Windows.Forms.Button()
		Me.cmd_new_load = New System.Windows.Forms.Button()
		Me.lst_nodes = New System.Windows.Forms.ListBox()
		Me.cmd_analyse = New System.Windows.Forms.Button()
		Me.cmdClearSupports = New System.Windows.Forms.Button()
		Me.cmd_add_supp = New System.Windows.Forms.Button()
		Me.pic_comb = New System.Windows.Forms.PictureBox()
		Me.pic_support = New System.Windows.Forms.PictureBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.lbl_warn = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.img_support5 = New System.Windows.Forms.PictureBox()
		Me.img_support4 = New System.Windows.Forms.PictureBox()
		Me.img_support3 = New System.Windows.Forms.PictureBox()
		Me.img_support2 = New System.Windows.Forms.PictureBox()
		Me.img_support1 = New System.Windows.Forms.PictureBox()
		Me.img_support0 = New System.Windows.Forms.PictureBox()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
		Me.txt2Ddebug = New System.Windows.Forms.RichTextBox()
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuContexCut = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuContextCopy = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuContextPaste = New System.Windows.Forms.ToolStripMenuItem()
		Me.MainMenu1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.pic_comb, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.pic_support, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_support5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_support4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_support3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_support2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_support1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.img_support0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ContextMenuStrip1.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuResultsM, Me.mnuPrintM, Me.mnuNewLoading, Me.mnu_exit, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(713, 24)
		Me.MainMenu1.TabIndex = 23
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExit})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
		Me.mnuFileM.Text = "File"
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Size = New System.Drawing.Size(92, 22)
		Me.mnuFileExit.Text = "Exit"
		'
		'mnuResultsM
		'
		Me.mnuResultsM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuResults_1, Me.mnuResults_2, Me.mnuResults_3, Me.mnuResults_4})
		Me.mnuResultsM.Name = "mnuResultsM"
		Me.mnuResultsM.Size = New System.Drawing.Size(59, 20)
		Me.mnuResultsM.Text = "Results "
		'
		'mnuResults_1
		'
		Me.mnuResults_1.Name = "mnuResults_1"
		Me.mnuResults_1.Size = New System.Drawing.Size(165, 22)
		Me.mnuResults_1.Text = "View/save results"
		'
		'mnuResults_2
		'
		Me.mnuResults_2.Name = "mnuResults_2"
		Me.mnuResults_2.Size = New System.Drawing.Size(165, 22)
		Me.mnuResults_2.Text = "Ring data"
		'
		'mnuResults_3
		'
		Me.mnuResults_3.Name = "mnuResults_3"
		Me.mnuResults_3.Size = New System.Drawing.Size(165, 22)
		Me.mnuResults_3.Text = "Plot shear factors"
		'
		'mnuResults_4
		'
		Me.mnuResults_4.Name = "mnuResults_4"
		Me.mnuResults_4.Size = New System.Drawing.Size(165, 22)
		Me.mnuResults_4.Text = "Section stresses"
		'
		'mnuPrintM
		'
		Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintIndividualReports, Me.mnuPrintPreview, Me.MSWordToolStripMenuItem})
		Me.mnuPrintM.Name = "mnuPrintM"
		Me.mnuPrintM.Size = New System.Drawing.Size(101, 20)
		Me.mnuPrintM.Text = "Print output      "
		'
		'mnuPrintIndividualReports
		'
		Me.mnuPrintIndividualReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFullReport, Me.mnuShearFlowInRing, Me.mnuDefinitionDiagrams})
		Me.mnuPrintIndividualReports.Image = CType(resources.GetObject("mnuPrintIndividualReports.Image"), System.Drawing.Image)
		Me.mnuPrintIndividualReports.Name = "mnuPrintIndividualReports"
		Me.mnuPrintIndividualReports.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrintIndividualReports.Text = "Print"
		'
		'mnuFullReport
		'
		Me.mnuFullReport.Name = "mnuFullReport"
		Me.mnuFullReport.Size = New System.Drawing.Size(178, 22)
		Me.mnuFullReport.Text = "General report"
		'
		'mnuShearFlowInRing
		'
		Me.mnuShearFlowInRing.Name = "mnuShearFlowInRing"
		Me.mnuShearFlowInRing.Size = New System.Drawing.Size(178, 22)
		Me.mnuShearFlowInRing.Text = "Shear flow in ring"
		'
		'mnuDefinitionDiagrams
		'
		Me.mnuDefinitionDiagrams.Name = "mnuDefinitionDiagrams"
		Me.mnuDefinitionDiagrams.Size = New System.Drawing.Size(178, 22)
		Me.mnuDefinitionDiagrams.Text = "Definition diagrams"
		'
		'mnuPrintPreview
		'
		Me.mnuPrintPreview.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintPreview_full, Me.mnuPrintPreview_shear, Me.mnuPrintPreview_definition})
		Me.mnuPrintPreview.Image = CType(resources.GetObject("mnuPrintPreview.Image"), System.Drawing.Image)
		Me.mnuPrintPreview.Name = "mnuPrintPreview"
		Me.mnuPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuPrintPreview.Text = "Print preview"
		'
		'mnuPrintPreview_full
		'
		Me.mnuPrintPreview_full.Name = "mnuPrintPreview_full"
		Me.mnuPrintPreview_full.Size = New System.Drawing.Size(166, 22)
		Me.mnuPrintPreview_full.Text = "General report"
		'
		'mnuPrintPreview_shear
		'
		Me.mnuPrintPreview_shear.Name = "mnuPrintPreview_shear"
		Me.mnuPrintPreview_shear.Size = New System.Drawing.Size(166, 22)
		Me.mnuPrintPreview_shear.Text = "Shear flow in ring"
		'
		'mnuPrintPreview_definition
		'
		Me.mnuPrintPreview_definition.Name = "mnuPrintPreview_definition"
		Me.mnuPrintPreview_definition.Size = New System.Drawing.Size(166, 22)
		Me.mnuPrintPreview_definition.Text = "Definitions"
		'
		'MSWordToolStripMenuItem
		'
		Me.MSWordToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMSWord_full, Me.mnuMSWord_shear})
		Me.MSWordToolStripMenuItem.Image = CType(resources.GetObject("MSWordToolStripMenuItem.Image"), System.Drawing.Image)
		Me.MSWordToolStripMenuItem.Name = "MSWordToolStripMenuItem"
		Me.MSWordToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
		Me.MSWordToolStripMenuItem.Text = "MS Word"
		'
		'mnuMSWord_full
		'
		Me.mnuMSWord_full.Name = "mnuMSWord_full"
		Me.mnuMSWord_full.Size = New System.Drawing.Size(166, 22)
		Me.mnuMSWord_full.Text = "General report"
		'
		'mnuMSWord_shear
		'
		Me.mnuMSWord_shear.Name = "mnuMSWord_shear"
		Me.mnuMSWord_shear.Size = New System.Drawing.Size(166, 22)
		Me.mnuMSWord_shear.Text = "Shear flow in ring"
		'
		'mnuNewLoading
		'
		Me.mnuNewLoading.Name = "mnuNewLoading"
		Me.mnuNewLoading.Size = New System.Drawing.Size(92, 20)
		Me.mnuNewLoading.Text = "New loading  "
		'
		'mnu_exit
		'
		Me.mnu_exit.Name = "mnu_exit"
		Me.mnu_exit.Size = New System.Drawing.Size(37, 20)
		Me.mnu_exit.Text = "&Exit"
		'
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp})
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
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.Frame1)
		Me.Frame2.Controls.Add(Me.cmd_view_plots)
		Me.Frame2.Controls.Add(Me.lst_reactions)
		Me.Frame2.Controls.Add(Me.cmd_von_mises)
		Me.Frame2.Controls.Add(Me.lbl_max_fv)
		Me.Frame2.Controls.Add(Me.Label27)
		Me.Frame2.Controls.Add(Me.lbl_max_comb)
		Me.Frame2.Controls.Add(Me.Label25)
		Me.Frame2.Controls.Add(Me.Label24)
		Me.Frame2.Controls.Add(Me.lbl_max_fb)
		Me.Frame2.Controls.Add(Me.lbl_max_fa)
		Me.Frame2.Controls.Add(Me.Label23)
		Me.Frame2.Controls.Add(Me.Label22)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(469, 31)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(246, 477)
		Me.Frame2.TabIndex = 16
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Summary of Results "
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.chkPrintShearFlow)
		Me.Frame1.Controls.Add(Me.chk_definitions)
		Me.Frame1.Controls.Add(Me.chk_BMD)
		Me.Frame1.Controls.Add(Me.chk_general_rpt)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(77, 340)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(154, 134)
		Me.Frame1.TabIndex = 20
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Printed output contents"
		Me.Frame1.Visible = False
		'
		'chkPrintShearFlow
		'
		Me.chkPrintShearFlow.BackColor = System.Drawing.SystemColors.Control
		Me.chkPrintShearFlow.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPrintShearFlow.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPrintShearFlow.Location = New System.Drawing.Point(8, 44)
		Me.chkPrintShearFlow.Name = "chkPrintShearFlow"
		Me.chkPrintShearFlow.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPrintShearFlow.Size = New System.Drawing.Size(161, 25)
		Me.chkPrintShearFlow.TabIndex = 34
		Me.chkPrintShearFlow.Text = "Shear flow in ring"
		Me.chkPrintShearFlow.UseVisualStyleBackColor = False
		'
		'chk_definitions
		'
		Me.chk_definitions.BackColor = System.Drawing.SystemColors.Control
		Me.chk_definitions.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_definitions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_definitions.Location = New System.Drawing.Point(8, 99)
		Me.chk_definitions.Name = "chk_definitions"
		Me.chk_definitions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_definitions.Size = New System.Drawing.Size(161, 20)
		Me.chk_definitions.TabIndex = 33
		Me.chk_definitions.Text = "Load case definition diags"
		Me.chk_definitions.UseVisualStyleBackColor = False
		'
		'chk_BMD
		'
		Me.chk_BMD.BackColor = System.Drawing.SystemColors.Control
		Me.chk_BMD.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_BMD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_BMD.Location = New System.Drawing.Point(8, 75)
		Me.chk_BMD.Name = "chk_BMD"
		Me.chk_BMD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_BMD.Size = New System.Drawing.Size(161, 18)
		Me.chk_BMD.TabIndex = 32
		Me.chk_BMD.Text = "Plots of BMD etc"
		Me.chk_BMD.UseVisualStyleBackColor = False
		'
		'chk_general_rpt
		'
		Me.chk_general_rpt.BackColor = System.Drawing.SystemColors.Control
		Me.chk_general_rpt.Checked = True
		Me.chk_general_rpt.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chk_general_rpt.Cursor = System.Windows.Forms.Cursors.Default
		Me.chk_general_rpt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chk_general_rpt.Location = New System.Drawing.Point(8, 22)
		Me.chk_general_rpt.Name = "chk_general_rpt"
		Me.chk_general_rpt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chk_general_rpt.Size = New System.Drawing.Size(143, 16)
		Me.chk_general_rpt.TabIndex = 31
		Me.chk_general_rpt.Text = "General output"
		Me.chk_general_rpt.UseVisualStyleBackColor = False
		'
		'cmd_view_plots
		'
		Me.cmd_view_plots.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_view_plots.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_view_plots.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_view_plots.Location = New System.Drawing.Point(41, 299)
		Me.cmd_view_plots.Name = "cmd_view_plots"
		Me.cmd_view_plots.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_view_plots.Size = New System.Drawing.Size(184, 25)
		Me.cmd_view_plots.TabIndex = 19
		Me.cmd_view_plots.Text = "View results plots"
		Me.cmd_view_plots.UseVisualStyleBackColor = True
		'
		'lst_reactions
		'
		Me.lst_reactions.BackColor = System.Drawing.SystemColors.Window
		Me.lst_reactions.Cursor = System.Windows.Forms.Cursors.Default
		Me.lst_reactions.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lst_reactions.Location = New System.Drawing.Point(4, 52)
		Me.lst_reactions.Name = "lst_reactions"
		Me.lst_reactions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lst_reactions.Size = New System.Drawing.Size(234, 95)
		Me.lst_reactions.TabIndex = 18
		'
		'cmd_von_mises
		'
		Me.cmd_von_mises.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_von_mises.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_von_mises.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_von_mises.Location = New System.Drawing.Point(41, 260)
		Me.cmd_von_mises.Name = "cmd_von_mises"
		Me.cmd_von_mises.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_von_mises.Size = New System.Drawing.Size(184, 25)
		Me.cmd_von_mises.TabIndex = 17
		Me.cmd_von_mises.Text = "Von Mises stresses"
		Me.cmd_von_mises.UseVisualStyleBackColor = True
		'
		'lbl_max_fv
		'
		Me.lbl_max_fv.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_max_fv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_max_fv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_max_fv.Location = New System.Drawing.Point(123, 228)
		Me.lbl_max_fv.Name = "lbl_max_fv"
		Me.lbl_max_fv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_max_fv.Size = New System.Drawing.Size(66, 17)
		Me.lbl_max_fv.TabIndex = 30
		Me.lbl_max_fv.Text = " "
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label27.Location = New System.Drawing.Point(46, 228)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(73, 17)
		Me.Label27.TabIndex = 29
		Me.Label27.Text = "shear             ="
		'
		'lbl_max_comb
		'
		Me.lbl_max_comb.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_max_comb.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_max_comb.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_max_comb.Location = New System.Drawing.Point(123, 209)
		Me.lbl_max_comb.Name = "lbl_max_comb"
		Me.lbl_max_comb.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_max_comb.Size = New System.Drawing.Size(66, 17)
		Me.lbl_max_comb.TabIndex = 28
		Me.lbl_max_comb.Text = " "
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label25.Location = New System.Drawing.Point(46, 193)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(73, 17)
		Me.Label25.TabIndex = 27
		Me.Label25.Text = "f bend            ="
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label24.Location = New System.Drawing.Point(46, 209)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(73, 17)
		Me.Label24.TabIndex = 26
		Me.Label24.Text = "max (fax + fb) ="
		'
		'lbl_max_fb
		'
		Me.lbl_max_fb.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_max_fb.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_max_fb.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_max_fb.Location = New System.Drawing.Point(123, 193)
		Me.lbl_max_fb.Name = "lbl_max_fb"
		Me.lbl_max_fb.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_max_fb.Size = New System.Drawing.Size(66, 17)
		Me.lbl_max_fb.TabIndex = 25
		Me.lbl_max_fb.Text = " "
		'
		'lbl_max_fa
		'
		Me.lbl_max_fa.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_max_fa.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_max_fa.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lbl_max_fa.Location = New System.Drawing.Point(123, 177)
		Me.lbl_max_fa.Name = "lbl_max_fa"
		Me.lbl_max_fa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_max_fa.Size = New System.Drawing.Size(66, 17)
		Me.lbl_max_fa.TabIndex = 24
		Me.lbl_max_fa.Text = " "
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label23.Location = New System.Drawing.Point(46, 177)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(73, 17)
		Me.Label23.TabIndex = 23
		Me.Label23.Text = "f axial             ="
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label22.Location = New System.Drawing.Point(38, 157)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(193, 17)
		Me.Label22.TabIndex = 22
		Me.Label22.Text = "Maximum section stresses (MPa)"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(4, 34)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(234, 19)
		Me.Label5.TabIndex = 21
		Me.Label5.Text = "Reactions, kN, kN-m"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'cmdClearAnalysis
		'
		Me.cmdClearAnalysis.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClearAnalysis.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClearAnalysis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClearAnalysis.Location = New System.Drawing.Point(369, 458)
		Me.cmdClearAnalysis.Name = "cmdClearAnalysis"
		Me.cmdClearAnalysis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClearAnalysis.Size = New System.Drawing.Size(94, 22)
		Me.cmdClearAnalysis.TabIndex = 15
		Me.cmdClearAnalysis.Text = "Clear analysis"
		Me.cmdClearAnalysis.UseVisualStyleBackColor = True
		'
		'cmdToGeometry
		'
		Me.cmdToGeometry.BackColor = System.Drawing.SystemColors.Control
		Me.cmdToGeometry.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdToGeometry.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdToGeometry.Location = New System.Drawing.Point(211, 486)
		Me.cmdToGeometry.Name = "cmdToGeometry"
		Me.cmdToGeometry.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdToGeometry.Size = New System.Drawing.Size(250, 22)
		Me.cmdToGeometry.TabIndex = 14
		Me.cmdToGeometry.Text = "<<  Change section geometry"
		Me.cmdToGeometry.UseVisualStyleBackColor = True
		'
		'cmd_new_load
		'
		Me.cmd_new_load.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_new_load.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_new_load.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_new_load.Location = New System.Drawing.Point(391, 514)
		Me.cmd_new_load.Name = "cmd_new_load"
		Me.cmd_new_load.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_new_load.Size = New System.Drawing.Size(100, 19)
		Me.cmd_new_load.TabIndex = 11
		Me.cmd_new_load.Text = "New load case"
		Me.cmd_new_load.UseVisualStyleBackColor = False
		Me.cmd_new_load.Visible = False
		'
		'lst_nodes
		'
		Me.lst_nodes.BackColor = System.Drawing.SystemColors.Window
		Me.lst_nodes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lst_nodes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lst_nodes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lst_nodes.Location = New System.Drawing.Point(3, 312)
		Me.lst_nodes.Name = "lst_nodes"
		Me.lst_nodes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lst_nodes.Size = New System.Drawing.Size(199, 158)
		Me.lst_nodes.TabIndex = 10
		'
		'cmd_analyse
		'
		Me.cmd_analyse.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_analyse.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_analyse.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_analyse.Location = New System.Drawing.Point(211, 388)
		Me.cmd_analyse.Name = "cmd_analyse"
		Me.cmd_analyse.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_analyse.Size = New System.Drawing.Size(250, 30)
		Me.cmd_analyse.TabIndex = 6
		Me.cmd_analyse.Text = "Proceed with analysis"
		Me.cmd_analyse.UseVisualStyleBackColor = True
		'
		'cmdClearSupports
		'
		Me.cmdClearSupports.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClearSupports.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClearSupports.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClearSupports.Location = New System.Drawing.Point(212, 458)
		Me.cmdClearSupports.Name = "cmdClearSupports"
		Me.cmdClearSupports.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClearSupports.Size = New System.Drawing.Size(97, 22)
		Me.cmdClearSupports.TabIndex = 5
		Me.cmdClearSupports.Text = "Clear supports"
		Me.cmdClearSupports.UseVisualStyleBackColor = True
		'
		'cmd_add_supp
		'
		Me.cmd_add_supp.BackColor = System.Drawing.SystemColors.Control
		Me.cmd_add_supp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmd_add_supp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmd_add_supp.Location = New System.Drawing.Point(211, 361)
		Me.cmd_add_supp.Name = "cmd_add_supp"
		Me.cmd_add_supp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmd_add_supp.Size = New System.Drawing.Size(250, 22)
		Me.cmd_add_supp.TabIndex = 4
		Me.cmd_add_supp.Text = "Add support to analysis model"
		Me.cmd_add_supp.UseVisualStyleBackColor = True
		'
		'pic_comb
		'
		Me.pic_comb.BackColor = System.Drawing.Color.White
		Me.pic_comb.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pic_comb.Cursor = System.Windows.Forms.Cursors.Default
		Me.pic_comb.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pic_comb.Location = New System.Drawing.Point(211, 105)
		Me.pic_comb.Name = "pic_comb"
		Me.pic_comb.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.pic_comb.Size = New System.Drawing.Size(250, 250)
		Me.pic_comb.TabIndex = 3
		Me.pic_comb.TabStop = False
		'
		'pic_support
		'
		Me.pic_support.BackColor = System.Drawing.Color.White
		Me.pic_support.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.pic_support.Cursor = System.Windows.Forms.Cursors.Default
		Me.pic_support.ForeColor = System.Drawing.SystemColors.ControlText
		Me.pic_support.Location = New System.Drawing.Point(3, 99)
		Me.pic_support.Name = "pic_support"
		Me.pic_support.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.pic_support.Size = New System.Drawing.Size(197, 196)
		Me.pic_support.TabIndex = 2
		Me.pic_support.TabStop = False
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(3, 477)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(199, 31)
		Me.Label7.TabIndex = 13
		Me.Label7.Text = "Click on node to place support, then 'Add support to analysis model'"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(220, 37)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(241, 32)
		Me.Label6.TabIndex = 12
		Me.Label6.Text = "For information on input data, select 'Help/This screen ' from the menu above."
		'
		'lbl_warn
		'
		Me.lbl_warn.BackColor = System.Drawing.SystemColors.Control
		Me.lbl_warn.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_warn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_warn.ForeColor = System.Drawing.Color.White
		Me.lbl_warn.Location = New System.Drawing.Point(209, 421)
		Me.lbl_warn.Name = "lbl_warn"
		Me.lbl_warn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_warn.Size = New System.Drawing.Size(252, 28)
		Me.lbl_warn.TabIndex = 9
		Me.lbl_warn.Text = " "
		Me.lbl_warn.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(212, 86)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(249, 16)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "Analysis model"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(3, 30)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(197, 17)
		Me.Label3.TabIndex = 7
		Me.Label3.Text = "Support condition"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Window
		Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(3, 297)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(199, 19)
		Me.Label2.TabIndex = 1
		Me.Label2.Text = "Set support node position"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(3, 50)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(197, 19)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Click on selected support condition"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'img_support5
		'
		Me.img_support5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_support5.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_support5.Image = CType(resources.GetObject("img_support5.Image"), System.Drawing.Image)
		Me.img_support5.Location = New System.Drawing.Point(168, 69)
		Me.img_support5.Name = "img_support5"
		Me.img_support5.Size = New System.Drawing.Size(32, 32)
		Me.img_support5.TabIndex = 17
		Me.img_support5.TabStop = False
		'
		'img_support4
		'
		Me.img_support4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_support4.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_support4.Image = CType(resources.GetObject("img_support4.Image"), System.Drawing.Image)
		Me.img_support4.Location = New System.Drawing.Point(135, 69)
		Me.img_support4.Name = "img_support4"
		Me.img_support4.Size = New System.Drawing.Size(32, 32)
		Me.img_support4.TabIndex = 18
		Me.img_support4.TabStop = False
		'
		'img_support3
		'
		Me.img_support3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_support3.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_support3.Image = CType(resources.GetObject("img_support3.Image"), System.Drawing.Image)
		Me.img_support3.Location = New System.Drawing.Point(102, 69)
		Me.img_support3.Name = "img_support3"
		Me.img_support3.Size = New System.Drawing.Size(32, 32)
		Me.img_support3.TabIndex = 19
		Me.img_support3.TabStop = False
		'
		'img_support2
		'
		Me.img_support2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_support2.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_support2.Image = CType(resources.GetObject("img_support2.Image"), System.Drawing.Image)
		Me.img_support2.Location = New System.Drawing.Point(69, 69)
		Me.img_support2.Name = "img_support2"
		Me.img_support2.Size = New System.Drawing.Size(32, 32)
		Me.img_support2.TabIndex = 20
		Me.img_support2.TabStop = False
		'
		'img_support1
		'
		Me.img_support1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_support1.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_support1.Image = CType(resources.GetObject("img_support1.Image"), System.Drawing.Image)
		Me.img_support1.Location = New System.Drawing.Point(36, 69)
		Me.img_support1.Name = "img_support1"
		Me.img_support1.Size = New System.Drawing.Size(32, 32)
		Me.img_support1.TabIndex = 21
		Me.img_support1.TabStop = False
		'
		'img_support0
		'
		Me.img_support0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.img_support0.Cursor = System.Windows.Forms.Cursors.Default
		Me.img_support0.Image = CType(resources.GetObject("img_support0.Image"), System.Drawing.Image)
		Me.img_support0.Location = New System.Drawing.Point(3, 69)
		Me.img_support0.Name = "img_support0"
		Me.img_support0.Size = New System.Drawing.Size(32, 32)
		Me.img_support0.TabIndex = 22
		Me.img_support0.TabStop = False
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
		'txt2Ddebug
		'
		Me.txt2Ddebug.ContextMenuStrip = Me.ContextMenuStrip1
		Me.txt2Ddebug.Location = New System.Drawing.Point(706, 37)
		Me.txt2Ddebug.Name = "txt2Ddebug"
		Me.txt2Ddebug.Size = New System.Drawing.Size(25, 468)
		Me.txt2Ddebug.TabIndex = 24
		Me.txt2Ddebug.Text = ""
		Me.txt2Ddebug.Visible = False
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContexCut, Me.mnuContextCopy, Me.mnuContextPaste})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(103, 70)
		'
		'mnuContexCut
		'
		Me.mnuContexCut.Name = "mnuContexCut"
		Me.mnuContexCut.Size = New System.Drawing.Size(102, 22)
		Me.mnuContexCut.Text = "Cut"
		'
		'mnuContextCopy
		'
		Me.mnuContextCopy.Name = "mnuContextCopy"
		Me.mnuContextCopy.Size = New System.Drawing.Size(102, 22)
		Me.mnuContextCopy.Text = "Copy"
		'
		'mnuContextPaste
		'
		Me.mnuContextPaste.Name = "mnuContextPaste"
		Me.mnuContextPaste.Size = New System.Drawing.Size(102, 22)
		Me.mnuContextPaste.Text = "Paste"
		'
		'frm_calc_forces
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(713, 515)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.txt2Ddebug)
		Me.Controls.Add(Me.cmdClearAnalysis)
		Me.Controls.Add(Me.cmdToGeometry)
		Me.Controls.Add(Me.cmd_new_load)
		Me.Controls.Add(Me.lst_nodes)
		Me.Controls.Add(Me.cmd_analyse)
		Me.Controls.Add(Me.cmdClearSupports)
		Me.Controls.Add(Me.cmd_add_supp)
		Me.Controls.Add(Me.pic_comb)
		Me.Controls.Add(Me.pic_support)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.lbl_warn)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.img_support5)
		Me.Controls.Add(Me.img_support4)
		Me.Controls.Add(Me.img_support3)
		Me.Controls.Add(Me.img_support2)
		Me.Controls.Add(Me.img_support1)
		Me.Controls.Add(Me.img_support0)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(51, 110)
		Me.Name = "frm_calc_forces"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Support conditions and analysis"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		CType(Me.pic_comb, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.pic_support, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_support5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_support4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_support3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_support2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_support1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.img_support0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ContextMenuStrip1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
