Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.cmdMass_1 = New System.Windows.Forms.Button
		Me.cmdMass_0 = New System.Windows.Forms.Button
		Me.cmdMassGenProps = New System.Windows.Forms.Button
		Me.cmdMass_3 = New System.Windows.Forms.Button
		Me.cmdDataPoint_3 = New System.Windows.Forms.Button
		Me.cmdDataPoint_1 = New System.Windows.Forms.Button
		Me.cmdDataPoint_0 = New System.Windows.Forms.Button
		Me.cmdRunCP2012 = New System.Windows.Forms.Button
		Me.cmdPiles_1 = New System.Windows.Forms.Button
		Me.cmdPiles_0 = New System.Windows.Forms.Button
		Me.cmdGeneratePiles = New System.Windows.Forms.Button
		Me.cmdPilesPlot = New System.Windows.Forms.Button
		Me.cmdPilesGetProperties = New System.Windows.Forms.Button
		Me.cmdRunPiles = New System.Windows.Forms.Button
		Me.cmdPilesModelPlot = New System.Windows.Forms.Button
		Me.cmdPrintResultsDisplay_2 = New System.Windows.Forms.Button
		Me.cmdPrintResultsDisplay_0 = New System.Windows.Forms.Button
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
		Me._mnufile_3 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuRecentFiles = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuEditM = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuEdit_1 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuEdit_2 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuEdit_3 = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuViewDefinitions = New System.Windows.Forms.ToolStripMenuItem
		Me.mPrintOutputM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintMassM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMassPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuMassPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintPilesM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPileGroupPropertiesPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPileGroupPropertiesPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintCP2012M = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSlabPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSlabPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSlabWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintPileFoundM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPileAnalysisPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPileAnalysisPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPileAnalysisWord = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuHelp_2 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPlotM = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuPlot_0 = New System.Windows.Forms.ToolStripMenuItem
		Me._mnuPlot_1 = New System.Windows.Forms.ToolStripMenuItem
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.lstWarnings = New System.Windows.Forms.ListBox
		Me.lstErrors = New System.Windows.Forms.ListBox
		Me.Lbl_LstWarnings = New System.Windows.Forms.Label
		Me.lbl_lstErrors = New System.Windows.Forms.Label
		Me.lblConstUnits = New System.Windows.Forms.Label
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog
		Me.tabMain = New System.Windows.Forms.TabControl
		Me._tabMain_TabPage0 = New System.Windows.Forms.TabPage
		Me.gridMass = New System.Windows.Forms.DataGridView
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblBase = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me._Label20_1 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.txtGravity = New System.Windows.Forms.TextBox
		Me.cmdUnitsHelp_0 = New System.Windows.Forms.Button
		Me._tabMain_TabPage1 = New System.Windows.Forms.TabPage
		Me.gridDataPoints = New System.Windows.Forms.DataGridView
		Me.cmdUnitsHelp_1 = New System.Windows.Forms.Button
		Me.fraDynamic = New System.Windows.Forms.Panel
		Me.txtForcingLoads_11 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_10 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_9 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_8 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_7 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_6 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_0 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_1 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_2 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_3 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_4 = New System.Windows.Forms.TextBox
		Me.txtForcingLoads_5 = New System.Windows.Forms.TextBox
		Me.txtforcingFreq_0 = New System.Windows.Forms.TextBox
		Me.txtforcingFreq_1 = New System.Windows.Forms.TextBox
		Me.txtforcingFreq_2 = New System.Windows.Forms.TextBox
		Me.txtforcingFreq_3 = New System.Windows.Forms.TextBox
		Me.txtforcingFreq_4 = New System.Windows.Forms.TextBox
		Me.txtforcingFreq_5 = New System.Windows.Forms.TextBox
		Me._lblDynHeader_9 = New System.Windows.Forms.Label
		Me._lblDynHeader_8 = New System.Windows.Forms.Label
		Me._lblDynHeader_11 = New System.Windows.Forms.Label
		Me._lblDynHeader_10 = New System.Windows.Forms.Label
		Me._lblDynHeader_7 = New System.Windows.Forms.Label
		Me._lblDynHeader_6 = New System.Windows.Forms.Label
		Me._lblDynHeader_5 = New System.Windows.Forms.Label
		Me._lblDynHeader_4 = New System.Windows.Forms.Label
		Me._lblDynHeader_3 = New System.Windows.Forms.Label
		Me._lblDynHeader_2 = New System.Windows.Forms.Label
		Me._lblDynHeader_0 = New System.Windows.Forms.Label
		Me._lblDynHeader_1 = New System.Windows.Forms.Label
		Me._lblDynHeader_12 = New System.Windows.Forms.Label
		Me.Image1 = New System.Windows.Forms.PictureBox
		Me._Label21_1 = New System.Windows.Forms.Label
		Me._lblDynamic_4 = New System.Windows.Forms.Label
		Me._lblDynamic_3 = New System.Windows.Forms.Label
		Me._lblDynamic_2 = New System.Windows.Forms.Label
		Me._lblDynamic_1 = New System.Windows.Forms.Label
		Me._Label20_0 = New System.Windows.Forms.Label
		Me._lblDynamic_0 = New System.Windows.Forms.Label
		Me._tabMain_TabPage2 = New System.Windows.Forms.TabPage
		Me.cmdUnitsHelp_2 = New System.Windows.Forms.Button
		Me.cmdSlabModelPlot = New System.Windows.Forms.Button
		Me.picSlabPlot = New System.Windows.Forms.PictureBox
		Me.fraSlabDimensions = New System.Windows.Forms.GroupBox
		Me.optSlabDims_1 = New System.Windows.Forms.RadioButton
		Me.optSlabDims_0 = New System.Windows.Forms.RadioButton
		Me.fraSlabCoords = New System.Windows.Forms.GroupBox
		Me.cmdSlabPlot = New System.Windows.Forms.Button
		Me.txtSlabCoord_7 = New System.Windows.Forms.TextBox
		Me.txtSlabCoord_6 = New System.Windows.Forms.TextBox
		Me.txtSlabCoord_5 = New System.Windows.Forms.TextBox
		Me.txtSlabCoord_4 = New System.Windows.Forms.TextBox
		Me.txtSlabCoord_3 = New System.Windows.Forms.TextBox
		Me.txtSlabCoord_2 = New System.Windows.Forms.TextBox
		Me.txtSlabCoord_1 = New System.Windows.Forms.TextBox
		Me.txtSlabCoord_0 = New System.Windows.Forms.TextBox
		Me.Image2 = New System.Windows.Forms.PictureBox
		Me._lblSlabCoord_6 = New System.Windows.Forms.Label
		Me._lblSlabCoord_5 = New System.Windows.Forms.Label
		Me._lblSlabCoord_4 = New System.Windows.Forms.Label
		Me._lblSlabCoord_3 = New System.Windows.Forms.Label
		Me._lblSlabCoord_2 = New System.Windows.Forms.Label
		Me._lblSlabCoord_1 = New System.Windows.Forms.Label
		Me._lblSlabCoord_0 = New System.Windows.Forms.Label
		Me.txtSoilPropSlab_4 = New System.Windows.Forms.TextBox
		Me.txtSlabL_3 = New System.Windows.Forms.TextBox
		Me.txtSlabL_2 = New System.Windows.Forms.TextBox
		Me.txtSlabL_0 = New System.Windows.Forms.TextBox
		Me.txtSlabL_1 = New System.Windows.Forms.TextBox
		Me.txtSoilPropSlab_0 = New System.Windows.Forms.TextBox
		Me.txtSoilPropSlab_1 = New System.Windows.Forms.TextBox
		Me.txtSoilPropSlab_2 = New System.Windows.Forms.TextBox
		Me.txtSoilPropSlab_3 = New System.Windows.Forms.TextBox
		Me.lblslab_7 = New System.Windows.Forms.Label
		Me.lblslab_6 = New System.Windows.Forms.Label
		Me.lblslab_1 = New System.Windows.Forms.Label
		Me.lblslab_4 = New System.Windows.Forms.Label
		Me.lblslab_5 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me._Label20_2 = New System.Windows.Forms.Label
		Me.lblslab_2 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.imgSlabLxLy = New System.Windows.Forms.PictureBox
		Me.lblslab_0 = New System.Windows.Forms.Label
		Me.lblslab_3 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lblBarkanprops_0 = New System.Windows.Forms.Label
		Me.lblBarkanprops_1 = New System.Windows.Forms.Label
		Me.lblBarkanprops_2 = New System.Windows.Forms.Label
		Me.lblBarkanprops_3 = New System.Windows.Forms.Label
		Me._tabMain_TabPage3 = New System.Windows.Forms.TabPage
		Me.gridPiles = New System.Windows.Forms.DataGridView
		Me._lblPiles_6 = New System.Windows.Forms.Label
		Me._lblPiles_5 = New System.Windows.Forms.Label
		Me._lblPiles_3 = New System.Windows.Forms.Label
		Me._lblPiles_2 = New System.Windows.Forms.Label
		Me._lblPiles_1 = New System.Windows.Forms.Label
		Me._lblPiles_0 = New System.Windows.Forms.Label
		Me._lblPiles_4 = New System.Windows.Forms.Label
		Me._Label20_3 = New System.Windows.Forms.Label
		Me._lblPiles_7 = New System.Windows.Forms.Label
		Me._lblPiles_8 = New System.Windows.Forms.Label
		Me.lblPileGenError = New System.Windows.Forms.Label
		Me._lblPiles_17 = New System.Windows.Forms.Label
		Me.txtPiles_4 = New System.Windows.Forms.TextBox
		Me.txtPiles_3 = New System.Windows.Forms.TextBox
		Me.txtPiles_2 = New System.Windows.Forms.TextBox
		Me.txtPiles_1 = New System.Windows.Forms.TextBox
		Me.txtPiles_0 = New System.Windows.Forms.TextBox
		Me.txtPileData_0 = New System.Windows.Forms.TextBox
		Me.picPlotPiles = New System.Windows.Forms.PictureBox
		Me.Frame1 = New System.Windows.Forms.Panel
		Me.optPileShape_1 = New System.Windows.Forms.RadioButton
		Me.optPileShape_0 = New System.Windows.Forms.RadioButton
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.txtPileSoilProps_4 = New System.Windows.Forms.TextBox
		Me.txtPileSoilProps_3 = New System.Windows.Forms.TextBox
		Me.txtPileSoilProps_2 = New System.Windows.Forms.TextBox
		Me.txtPileSoilProps_1 = New System.Windows.Forms.TextBox
		Me.txtPileSoilProps_0 = New System.Windows.Forms.TextBox
		Me._lblPiles_16 = New System.Windows.Forms.Label
		Me._lblPiles_15 = New System.Windows.Forms.Label
		Me._lblPiles_14 = New System.Windows.Forms.Label
		Me._lblPiles_13 = New System.Windows.Forms.Label
		Me._lblPiles_12 = New System.Windows.Forms.Label
		Me._lblPiles_11 = New System.Windows.Forms.Label
		Me._lblPiles_10 = New System.Windows.Forms.Label
		Me._lblPiles_9 = New System.Windows.Forms.Label
		Me.cmdUnitsHelp_3 = New System.Windows.Forms.Button
		Me._tabMain_TabPage4 = New System.Windows.Forms.TabPage
		Me.txtResults = New System.Windows.Forms.RichTextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.dgvContextMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.dgvContextCopy = New System.Windows.Forms.ToolStripMenuItem
		Me.dgvContextPaste = New System.Windows.Forms.ToolStripMenuItem
		Me.MainMenu1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.tabMain.SuspendLayout()
		Me._tabMain_TabPage0.SuspendLayout()
		CType(Me.gridMass, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._tabMain_TabPage1.SuspendLayout()
		CType(Me.gridDataPoints, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraDynamic.SuspendLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._tabMain_TabPage2.SuspendLayout()
		CType(Me.picSlabPlot, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraSlabDimensions.SuspendLayout()
		Me.fraSlabCoords.SuspendLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgSlabLxLy, System.ComponentModel.ISupportInitialize).BeginInit()
		Me._tabMain_TabPage3.SuspendLayout()
		CType(Me.gridPiles, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picPlotPiles, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me._tabMain_TabPage4.SuspendLayout()
		Me.dgvContextMenuStrip.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdMass_1
		'
		Me.cmdMass_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMass_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMass_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMass_1.Location = New System.Drawing.Point(257, 395)
		Me.cmdMass_1.Name = "cmdMass_1"
		Me.cmdMass_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMass_1.Size = New System.Drawing.Size(115, 23)
		Me.cmdMass_1.TabIndex = 40
		Me.cmdMass_1.Text = "Delete selected line"
		Me.ToolTip1.SetToolTip(Me.cmdMass_1, "Click on the left-most cell to select line")
		Me.cmdMass_1.UseVisualStyleBackColor = True
		'
		'cmdMass_0
		'
		Me.cmdMass_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMass_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMass_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMass_0.Location = New System.Drawing.Point(105, 395)
		Me.cmdMass_0.Name = "cmdMass_0"
		Me.cmdMass_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMass_0.Size = New System.Drawing.Size(115, 23)
		Me.cmdMass_0.TabIndex = 41
		Me.cmdMass_0.Text = "Clear all data"
		Me.cmdMass_0.UseVisualStyleBackColor = True
		'
		'cmdMassGenProps
		'
		Me.cmdMassGenProps.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMassGenProps.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMassGenProps.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMassGenProps.Location = New System.Drawing.Point(560, 395)
		Me.cmdMassGenProps.Name = "cmdMassGenProps"
		Me.cmdMassGenProps.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMassGenProps.Size = New System.Drawing.Size(112, 23)
		Me.cmdMassGenProps.TabIndex = 42
		Me.cmdMassGenProps.Text = "* Mass properties *"
		Me.ToolTip1.SetToolTip(Me.cmdMassGenProps, "Displays foundation and equipment properties in the 'Results' tab for user inform" & _
				"ation")
		Me.cmdMassGenProps.UseVisualStyleBackColor = True
		'
		'cmdMass_3
		'
		Me.cmdMass_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMass_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMass_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMass_3.Location = New System.Drawing.Point(425, 395)
		Me.cmdMass_3.Name = "cmdMass_3"
		Me.cmdMass_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMass_3.Size = New System.Drawing.Size(49, 23)
		Me.cmdMass_3.TabIndex = 78
		Me.cmdMass_3.Text = "Plot"
		Me.cmdMass_3.UseVisualStyleBackColor = True
		'
		'cmdDataPoint_3
		'
		Me.cmdDataPoint_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDataPoint_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDataPoint_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDataPoint_3.Location = New System.Drawing.Point(414, 378)
		Me.cmdDataPoint_3.Name = "cmdDataPoint_3"
		Me.cmdDataPoint_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDataPoint_3.Size = New System.Drawing.Size(67, 23)
		Me.cmdDataPoint_3.TabIndex = 116
		Me.cmdDataPoint_3.TabStop = False
		Me.cmdDataPoint_3.Text = "Plot points"
		Me.cmdDataPoint_3.UseVisualStyleBackColor = True
		'
		'cmdDataPoint_1
		'
		Me.cmdDataPoint_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDataPoint_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDataPoint_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDataPoint_1.Location = New System.Drawing.Point(274, 378)
		Me.cmdDataPoint_1.Name = "cmdDataPoint_1"
		Me.cmdDataPoint_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDataPoint_1.Size = New System.Drawing.Size(123, 23)
		Me.cmdDataPoint_1.TabIndex = 113
		Me.cmdDataPoint_1.TabStop = False
		Me.cmdDataPoint_1.Text = "Delete selected line"
		Me.ToolTip1.SetToolTip(Me.cmdDataPoint_1, "Click on the left-most cell to select line")
		Me.cmdDataPoint_1.UseVisualStyleBackColor = True
		'
		'cmdDataPoint_0
		'
		Me.cmdDataPoint_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDataPoint_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDataPoint_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDataPoint_0.Location = New System.Drawing.Point(156, 378)
		Me.cmdDataPoint_0.Name = "cmdDataPoint_0"
		Me.cmdDataPoint_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDataPoint_0.Size = New System.Drawing.Size(61, 23)
		Me.cmdDataPoint_0.TabIndex = 112
		Me.cmdDataPoint_0.TabStop = False
		Me.cmdDataPoint_0.Text = "Clear all"
		Me.cmdDataPoint_0.UseVisualStyleBackColor = True
		'
		'cmdRunCP2012
		'
		Me.cmdRunCP2012.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRunCP2012.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRunCP2012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRunCP2012.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRunCP2012.Location = New System.Drawing.Point(613, 372)
		Me.cmdRunCP2012.Name = "cmdRunCP2012"
		Me.cmdRunCP2012.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRunCP2012.Size = New System.Drawing.Size(79, 25)
		Me.cmdRunCP2012.TabIndex = 72
		Me.cmdRunCP2012.Text = "RUN"
		Me.cmdRunCP2012.UseVisualStyleBackColor = True
		'
		'cmdPiles_1
		'
		Me.cmdPiles_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPiles_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPiles_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPiles_1.Location = New System.Drawing.Point(81, 349)
		Me.cmdPiles_1.Name = "cmdPiles_1"
		Me.cmdPiles_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPiles_1.Size = New System.Drawing.Size(116, 23)
		Me.cmdPiles_1.TabIndex = 64
		Me.cmdPiles_1.Text = "Delete selected line"
		Me.ToolTip1.SetToolTip(Me.cmdPiles_1, "Click on the left-most cell to select line")
		Me.cmdPiles_1.UseVisualStyleBackColor = True
		'
		'cmdPiles_0
		'
		Me.cmdPiles_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPiles_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPiles_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPiles_0.Location = New System.Drawing.Point(14, 349)
		Me.cmdPiles_0.Name = "cmdPiles_0"
		Me.cmdPiles_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPiles_0.Size = New System.Drawing.Size(52, 23)
		Me.cmdPiles_0.TabIndex = 65
		Me.cmdPiles_0.Text = "Clear all "
		Me.cmdPiles_0.UseVisualStyleBackColor = True
		'
		'cmdGeneratePiles
		'
		Me.cmdGeneratePiles.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGeneratePiles.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGeneratePiles.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGeneratePiles.Location = New System.Drawing.Point(389, 307)
		Me.cmdGeneratePiles.Name = "cmdGeneratePiles"
		Me.cmdGeneratePiles.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGeneratePiles.Size = New System.Drawing.Size(64, 23)
		Me.cmdGeneratePiles.TabIndex = 75
		Me.cmdGeneratePiles.Text = "Generate"
		Me.cmdGeneratePiles.UseVisualStyleBackColor = True
		'
		'cmdPilesPlot
		'
		Me.cmdPilesPlot.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPilesPlot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPilesPlot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPilesPlot.Location = New System.Drawing.Point(407, 53)
		Me.cmdPilesPlot.Name = "cmdPilesPlot"
		Me.cmdPilesPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPilesPlot.Size = New System.Drawing.Size(73, 21)
		Me.cmdPilesPlot.TabIndex = 77
		Me.cmdPilesPlot.Text = "Plot piles"
		Me.cmdPilesPlot.UseVisualStyleBackColor = True
		'
		'cmdPilesGetProperties
		'
		Me.cmdPilesGetProperties.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPilesGetProperties.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPilesGetProperties.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPilesGetProperties.Location = New System.Drawing.Point(233, 349)
		Me.cmdPilesGetProperties.Name = "cmdPilesGetProperties"
		Me.cmdPilesGetProperties.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPilesGetProperties.Size = New System.Drawing.Size(127, 23)
		Me.cmdPilesGetProperties.TabIndex = 79
		Me.cmdPilesGetProperties.Text = "* Pile group properties *"
		Me.cmdPilesGetProperties.UseVisualStyleBackColor = True
		'
		'cmdRunPiles
		'
		Me.cmdRunPiles.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRunPiles.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRunPiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRunPiles.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRunPiles.Location = New System.Drawing.Point(608, 349)
		Me.cmdRunPiles.Name = "cmdRunPiles"
		Me.cmdRunPiles.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRunPiles.Size = New System.Drawing.Size(79, 25)
		Me.cmdRunPiles.TabIndex = 87
		Me.cmdRunPiles.Text = "RUN"
		Me.cmdRunPiles.UseVisualStyleBackColor = True
		'
		'cmdPilesModelPlot
		'
		Me.cmdPilesModelPlot.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPilesModelPlot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPilesModelPlot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPilesModelPlot.Location = New System.Drawing.Point(380, 349)
		Me.cmdPilesModelPlot.Name = "cmdPilesModelPlot"
		Me.cmdPilesModelPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPilesModelPlot.Size = New System.Drawing.Size(85, 23)
		Me.cmdPilesModelPlot.TabIndex = 136
		Me.cmdPilesModelPlot.Text = "Plot model"
		Me.cmdPilesModelPlot.UseVisualStyleBackColor = True
		'
		'cmdPrintResultsDisplay_2
		'
		Me.cmdPrintResultsDisplay_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrintResultsDisplay_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrintResultsDisplay_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrintResultsDisplay_2.Location = New System.Drawing.Point(143, 10)
		Me.cmdPrintResultsDisplay_2.Name = "cmdPrintResultsDisplay_2"
		Me.cmdPrintResultsDisplay_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrintResultsDisplay_2.Size = New System.Drawing.Size(61, 26)
		Me.cmdPrintResultsDisplay_2.TabIndex = 120
		Me.cmdPrintResultsDisplay_2.Text = "MS Word"
		Me.cmdPrintResultsDisplay_2.UseVisualStyleBackColor = False
		Me.cmdPrintResultsDisplay_2.Visible = False
		'
		'cmdPrintResultsDisplay_0
		'
		Me.cmdPrintResultsDisplay_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPrintResultsDisplay_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrintResultsDisplay_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrintResultsDisplay_0.Location = New System.Drawing.Point(17, 10)
		Me.cmdPrintResultsDisplay_0.Name = "cmdPrintResultsDisplay_0"
		Me.cmdPrintResultsDisplay_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrintResultsDisplay_0.Size = New System.Drawing.Size(61, 26)
		Me.cmdPrintResultsDisplay_0.TabIndex = 118
		Me.cmdPrintResultsDisplay_0.Text = "Copy"
		Me.cmdPrintResultsDisplay_0.UseVisualStyleBackColor = False
		Me.cmdPrintResultsDisplay_0.Visible = False
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuEditM, Me.mnuViewDefinitions, Me.mPrintOutputM, Me.mnuHelpM, Me.mnuPlotM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(837, 24)
		Me.MainMenu1.TabIndex = 93
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me._mnufile_3, Me.mnuExit, Me.ToolStripMenuItem1, Me.mnuRecentFiles})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
		Me.mnuFileM.Text = "File"
		'
		'mnuFileOpen
		'
		Me.mnuFileOpen.Image = CType(resources.GetObject("mnuFileOpen.Image"), System.Drawing.Image)
		Me.mnuFileOpen.Name = "mnuFileOpen"
		Me.mnuFileOpen.Size = New System.Drawing.Size(143, 22)
		Me.mnuFileOpen.Text = "Open"
		'
		'mnuFileSave
		'
		Me.mnuFileSave.Image = CType(resources.GetObject("mnuFileSave.Image"), System.Drawing.Image)
		Me.mnuFileSave.Name = "mnuFileSave"
		Me.mnuFileSave.Size = New System.Drawing.Size(143, 22)
		Me.mnuFileSave.Text = "Save"
		'
		'_mnufile_3
		'
		Me._mnufile_3.Name = "_mnufile_3"
		Me._mnufile_3.Size = New System.Drawing.Size(140, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(143, 22)
		Me.mnuExit.Text = "Exit"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(140, 6)
		'
		'mnuRecentFiles
		'
		Me.mnuRecentFiles.Name = "mnuRecentFiles"
		Me.mnuRecentFiles.Size = New System.Drawing.Size(143, 22)
		Me.mnuRecentFiles.Text = "Recent files..."
		'
		'mnuEditM
		'
		Me.mnuEditM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuEdit_1, Me._mnuEdit_2, Me._mnuEdit_3})
		Me.mnuEditM.Name = "mnuEditM"
		Me.mnuEditM.Size = New System.Drawing.Size(39, 20)
		Me.mnuEditM.Text = "Edit"
		Me.mnuEditM.Visible = False
		'
		'_mnuEdit_1
		'
		Me._mnuEdit_1.Image = CType(resources.GetObject("_mnuEdit_1.Image"), System.Drawing.Image)
		Me._mnuEdit_1.Name = "_mnuEdit_1"
		Me._mnuEdit_1.Size = New System.Drawing.Size(102, 22)
		Me._mnuEdit_1.Text = "Cut"
		'
		'_mnuEdit_2
		'
		Me._mnuEdit_2.Image = CType(resources.GetObject("_mnuEdit_2.Image"), System.Drawing.Image)
		Me._mnuEdit_2.Name = "_mnuEdit_2"
		Me._mnuEdit_2.Size = New System.Drawing.Size(102, 22)
		Me._mnuEdit_2.Text = "Copy"
		'
		'_mnuEdit_3
		'
		Me._mnuEdit_3.Image = CType(resources.GetObject("_mnuEdit_3.Image"), System.Drawing.Image)
		Me._mnuEdit_3.Name = "_mnuEdit_3"
		Me._mnuEdit_3.Size = New System.Drawing.Size(102, 22)
		Me._mnuEdit_3.Text = "Paste"
		'
		'mnuViewDefinitions
		'
		Me.mnuViewDefinitions.Name = "mnuViewDefinitions"
		Me.mnuViewDefinitions.Size = New System.Drawing.Size(104, 20)
		Me.mnuViewDefinitions.Text = "View Definitions"
		'
		'mPrintOutputM
		'
		Me.mPrintOutputM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintMassM, Me.mnuPrintPilesM, Me.mnuPrintCP2012M, Me.mnuPrintPileFoundM})
		Me.mPrintOutputM.Name = "mPrintOutputM"
		Me.mPrintOutputM.Size = New System.Drawing.Size(85, 20)
		Me.mPrintOutputM.Text = "Print Output"
		'
		'mnuPrintMassM
		'
		Me.mnuPrintMassM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMassPrint, Me.mnuMassPrintPreview})
		Me.mnuPrintMassM.Name = "mnuPrintMassM"
		Me.mnuPrintMassM.Size = New System.Drawing.Size(199, 22)
		Me.mnuPrintMassM.Text = "Mass properties"
		'
		'mnuMassPrint
		'
		Me.mnuMassPrint.Image = CType(resources.GetObject("mnuMassPrint.Image"), System.Drawing.Image)
		Me.mnuMassPrint.Name = "mnuMassPrint"
		Me.mnuMassPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuMassPrint.Text = "Print"
		'
		'mnuMassPrintPreview
		'
		Me.mnuMassPrintPreview.Image = CType(resources.GetObject("mnuMassPrintPreview.Image"), System.Drawing.Image)
		Me.mnuMassPrintPreview.Name = "mnuMassPrintPreview"
		Me.mnuMassPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuMassPrintPreview.Text = "Print preview"
		'
		'mnuPrintPilesM
		'
		Me.mnuPrintPilesM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPileGroupPropertiesPrint, Me.mnuPileGroupPropertiesPrintPreview})
		Me.mnuPrintPilesM.Name = "mnuPrintPilesM"
		Me.mnuPrintPilesM.Size = New System.Drawing.Size(199, 22)
		Me.mnuPrintPilesM.Text = "Pile group properties"
		'
		'mnuPileGroupPropertiesPrint
		'
		Me.mnuPileGroupPropertiesPrint.Image = CType(resources.GetObject("mnuPileGroupPropertiesPrint.Image"), System.Drawing.Image)
		Me.mnuPileGroupPropertiesPrint.Name = "mnuPileGroupPropertiesPrint"
		Me.mnuPileGroupPropertiesPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuPileGroupPropertiesPrint.Text = "Print"
		'
		'mnuPileGroupPropertiesPrintPreview
		'
		Me.mnuPileGroupPropertiesPrintPreview.Image = CType(resources.GetObject("mnuPileGroupPropertiesPrintPreview.Image"), System.Drawing.Image)
		Me.mnuPileGroupPropertiesPrintPreview.Name = "mnuPileGroupPropertiesPrintPreview"
		Me.mnuPileGroupPropertiesPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuPileGroupPropertiesPrintPreview.Text = "Print preview"
		'
		'mnuPrintCP2012M
		'
		Me.mnuPrintCP2012M.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSlabPrint, Me.mnuSlabPrintPreview, Me.mnuSlabWord})
		Me.mnuPrintCP2012M.Enabled = False
		Me.mnuPrintCP2012M.Name = "mnuPrintCP2012M"
		Me.mnuPrintCP2012M.Size = New System.Drawing.Size(199, 22)
		Me.mnuPrintCP2012M.Text = "CP 2012 (slab) output"
		'
		'mnuSlabPrint
		'
		Me.mnuSlabPrint.Image = CType(resources.GetObject("mnuSlabPrint.Image"), System.Drawing.Image)
		Me.mnuSlabPrint.Name = "mnuSlabPrint"
		Me.mnuSlabPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuSlabPrint.Text = "Print"
		'
		'mnuSlabPrintPreview
		'
		Me.mnuSlabPrintPreview.Image = CType(resources.GetObject("mnuSlabPrintPreview.Image"), System.Drawing.Image)
		Me.mnuSlabPrintPreview.Name = "mnuSlabPrintPreview"
		Me.mnuSlabPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuSlabPrintPreview.Text = "Print preview"
		'
		'mnuSlabWord
		'
		Me.mnuSlabWord.Image = CType(resources.GetObject("mnuSlabWord.Image"), System.Drawing.Image)
		Me.mnuSlabWord.Name = "mnuSlabWord"
		Me.mnuSlabWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuSlabWord.Text = "To MS Word"
		'
		'mnuPrintPileFoundM
		'
		Me.mnuPrintPileFoundM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPileAnalysisPrint, Me.mnuPileAnalysisPrintPreview, Me.mnuPileAnalysisWord})
		Me.mnuPrintPileFoundM.Enabled = False
		Me.mnuPrintPileFoundM.Name = "mnuPrintPileFoundM"
		Me.mnuPrintPileFoundM.Size = New System.Drawing.Size(199, 22)
		Me.mnuPrintPileFoundM.Text = "Pile foundation analysis"
		'
		'mnuPileAnalysisPrint
		'
		Me.mnuPileAnalysisPrint.Image = CType(resources.GetObject("mnuPileAnalysisPrint.Image"), System.Drawing.Image)
		Me.mnuPileAnalysisPrint.Name = "mnuPileAnalysisPrint"
		Me.mnuPileAnalysisPrint.Size = New System.Drawing.Size(143, 22)
		Me.mnuPileAnalysisPrint.Text = "Print"
		'
		'mnuPileAnalysisPrintPreview
		'
		Me.mnuPileAnalysisPrintPreview.Image = CType(resources.GetObject("mnuPileAnalysisPrintPreview.Image"), System.Drawing.Image)
		Me.mnuPileAnalysisPrintPreview.Name = "mnuPileAnalysisPrintPreview"
		Me.mnuPileAnalysisPrintPreview.Size = New System.Drawing.Size(143, 22)
		Me.mnuPileAnalysisPrintPreview.Text = "Print preview"
		'
		'mnuPileAnalysisWord
		'
		Me.mnuPileAnalysisWord.Image = CType(resources.GetObject("mnuPileAnalysisWord.Image"), System.Drawing.Image)
		Me.mnuPileAnalysisWord.Name = "mnuPileAnalysisWord"
		Me.mnuPileAnalysisWord.Size = New System.Drawing.Size(143, 22)
		Me.mnuPileAnalysisWord.Text = "To MS Word"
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
		'mnuPlotM
		'
		Me.mnuPlotM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._mnuPlot_0, Me._mnuPlot_1})
		Me.mnuPlotM.Name = "mnuPlotM"
		Me.mnuPlotM.Size = New System.Drawing.Size(78, 20)
		Me.mnuPlotM.Text = "Plot option"
		Me.mnuPlotM.Visible = False
		'
		'_mnuPlot_0
		'
		Me._mnuPlot_0.Checked = True
		Me._mnuPlot_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._mnuPlot_0.Name = "_mnuPlot_0"
		Me._mnuPlot_0.Size = New System.Drawing.Size(136, 22)
		Me._mnuPlot_0.Text = "Home brew"
		'
		'_mnuPlot_1
		'
		Me._mnuPlot_1.Name = "_mnuPlot_1"
		Me._mnuPlot_1.Size = New System.Drawing.Size(136, 22)
		Me._mnuPlot_1.Text = "Pure API"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.lstWarnings)
		Me.Frame3.Controls.Add(Me.lstErrors)
		Me.Frame3.Controls.Add(Me.Lbl_LstWarnings)
		Me.Frame3.Controls.Add(Me.lbl_lstErrors)
		Me.Frame3.Controls.Add(Me.lblConstUnits)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(12, 501)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(787, 79)
		Me.Frame3.TabIndex = 92
		Me.Frame3.TabStop = False
		Me.Frame3.Text = " Messages  "
		'
		'lstWarnings
		'
		Me.lstWarnings.BackColor = System.Drawing.Color.White
		Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstWarnings.Location = New System.Drawing.Point(278, 30)
		Me.lstWarnings.Name = "lstWarnings"
		Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstWarnings.Size = New System.Drawing.Size(241, 43)
		Me.lstWarnings.TabIndex = 99
		Me.lstWarnings.Visible = False
		'
		'lstErrors
		'
		Me.lstErrors.BackColor = System.Drawing.Color.White
		Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstErrors.ForeColor = System.Drawing.Color.White
		Me.lstErrors.Location = New System.Drawing.Point(546, 30)
		Me.lstErrors.Name = "lstErrors"
		Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstErrors.Size = New System.Drawing.Size(238, 43)
		Me.lstErrors.TabIndex = 98
		Me.lstErrors.Visible = False
		'
		'Lbl_LstWarnings
		'
		Me.Lbl_LstWarnings.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Lbl_LstWarnings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Lbl_LstWarnings.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl_LstWarnings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Lbl_LstWarnings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl_LstWarnings.Location = New System.Drawing.Point(278, 12)
		Me.Lbl_LstWarnings.Name = "Lbl_LstWarnings"
		Me.Lbl_LstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl_LstWarnings.Size = New System.Drawing.Size(241, 17)
		Me.Lbl_LstWarnings.TabIndex = 101
		Me.Lbl_LstWarnings.Text = "Warnings"
		Me.Lbl_LstWarnings.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.Lbl_LstWarnings.Visible = False
		'
		'lbl_lstErrors
		'
		Me.lbl_lstErrors.BackColor = System.Drawing.Color.OrangeRed
		Me.lbl_lstErrors.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lbl_lstErrors.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl_lstErrors.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl_lstErrors.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl_lstErrors.Location = New System.Drawing.Point(545, 12)
		Me.lbl_lstErrors.Name = "lbl_lstErrors"
		Me.lbl_lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl_lstErrors.Size = New System.Drawing.Size(238, 17)
		Me.lbl_lstErrors.TabIndex = 100
		Me.lbl_lstErrors.Text = "Errors"
		Me.lbl_lstErrors.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lbl_lstErrors.Visible = False
		'
		'lblConstUnits
		'
		Me.lblConstUnits.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblConstUnits.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblConstUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblConstUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblConstUnits.Location = New System.Drawing.Point(6, 21)
		Me.lblConstUnits.Name = "lblConstUnits"
		Me.lblConstUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblConstUnits.Size = New System.Drawing.Size(235, 46)
		Me.lblConstUnits.TabIndex = 93
		Me.lblConstUnits.Text = "Use Consistent Units for mass, force, length  e.g. (kg, N, m) or (t, kN, m) etc."
		Me.lblConstUnits.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'tabMain
		'
		Me.tabMain.Controls.Add(Me._tabMain_TabPage0)
		Me.tabMain.Controls.Add(Me._tabMain_TabPage1)
		Me.tabMain.Controls.Add(Me._tabMain_TabPage2)
		Me.tabMain.Controls.Add(Me._tabMain_TabPage3)
		Me.tabMain.Controls.Add(Me._tabMain_TabPage4)
		Me.tabMain.ItemSize = New System.Drawing.Size(42, 30)
		Me.tabMain.Location = New System.Drawing.Point(12, 39)
		Me.tabMain.Name = "tabMain"
		Me.tabMain.SelectedIndex = 0
		Me.tabMain.Size = New System.Drawing.Size(791, 460)
		Me.tabMain.TabIndex = 38
		'
		'_tabMain_TabPage0
		'
		Me._tabMain_TabPage0.Controls.Add(Me.gridMass)
		Me._tabMain_TabPage0.Controls.Add(Me.Label4)
		Me._tabMain_TabPage0.Controls.Add(Me.lblBase)
		Me._tabMain_TabPage0.Controls.Add(Me.Label11)
		Me._tabMain_TabPage0.Controls.Add(Me.Label12)
		Me._tabMain_TabPage0.Controls.Add(Me._Label20_1)
		Me._tabMain_TabPage0.Controls.Add(Me.Label22)
		Me._tabMain_TabPage0.Controls.Add(Me.cmdMass_1)
		Me._tabMain_TabPage0.Controls.Add(Me.cmdMass_0)
		Me._tabMain_TabPage0.Controls.Add(Me.cmdMassGenProps)
		Me._tabMain_TabPage0.Controls.Add(Me.cmdMass_3)
		Me._tabMain_TabPage0.Controls.Add(Me.txtGravity)
		Me._tabMain_TabPage0.Controls.Add(Me.cmdUnitsHelp_0)
		Me._tabMain_TabPage0.Location = New System.Drawing.Point(4, 34)
		Me._tabMain_TabPage0.Name = "_tabMain_TabPage0"
		Me._tabMain_TabPage0.Size = New System.Drawing.Size(783, 422)
		Me._tabMain_TabPage0.TabIndex = 0
		Me._tabMain_TabPage0.Text = "Foundation and Equipment data"
		'
		'gridMass
		'
		Me.gridMass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.gridMass.Location = New System.Drawing.Point(17, 148)
		Me.gridMass.Name = "gridMass"
		Me.gridMass.Size = New System.Drawing.Size(752, 241)
		Me.gridMass.TabIndex = 156
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(14, 43)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(622, 13)
		Me.Label4.TabIndex = 45
		Me.Label4.Text = "Classify each part as F or E. F is for all foundation parts and E is for engine/p" & _
			"ump/generator etc parts."
		'
		'lblBase
		'
		Me.lblBase.BackColor = System.Drawing.SystemColors.Control
		Me.lblBase.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBase.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBase.Location = New System.Drawing.Point(14, 13)
		Me.lblBase.Name = "lblBase"
		Me.lblBase.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBase.Size = New System.Drawing.Size(643, 28)
		Me.lblBase.TabIndex = 46
		Me.lblBase.Text = "Enter the MASS (e.g. kg or tonne) and coordinates of component parts of the mecha" & _
			"nical equipment and foundation slab, excluding any piles, to build the mass mode" & _
			"l."
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(14, 61)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(667, 18)
		Me.Label11.TabIndex = 48
		Me.Label11.Text = "Lx Ly Lz are the component's dimensions parallel to the global axes OR are the com" & _
			"ponent's mass moment of inertia about its own CofG."
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(14, 79)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(658, 40)
		Me.Label12.TabIndex = 49
		Me.Label12.Text = resources.GetString("Label12.Text")
		'
		'_Label20_1
		'
		Me._Label20_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label20_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label20_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label20_1.Location = New System.Drawing.Point(14, 127)
		Me._Label20_1.Name = "_Label20_1"
		Me._Label20_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label20_1.Size = New System.Drawing.Size(331, 19)
		Me._Label20_1.TabIndex = 73
		Me._Label20_1.Text = "NOTE. Units used here must be consistent with other input data"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(517, 127)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(163, 19)
		Me.Label22.TabIndex = 91
		Me.Label22.Text = "Gravitational acceleration (L/s/s)"
		'
		'txtGravity
		'
		Me.txtGravity.AcceptsReturn = True
		Me.txtGravity.BackColor = System.Drawing.SystemColors.Window
		Me.txtGravity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGravity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGravity.Location = New System.Drawing.Point(686, 124)
		Me.txtGravity.MaxLength = 0
		Me.txtGravity.Name = "txtGravity"
		Me.txtGravity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGravity.Size = New System.Drawing.Size(70, 20)
		Me.txtGravity.TabIndex = 90
		Me.txtGravity.Text = "9.81"
		'
		'cmdUnitsHelp_0
		'
		Me.cmdUnitsHelp_0.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUnitsHelp_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUnitsHelp_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUnitsHelp_0.Location = New System.Drawing.Point(734, 40)
		Me.cmdUnitsHelp_0.Name = "cmdUnitsHelp_0"
		Me.cmdUnitsHelp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUnitsHelp_0.Size = New System.Drawing.Size(22, 23)
		Me.cmdUnitsHelp_0.TabIndex = 155
		Me.cmdUnitsHelp_0.Text = "?"
		Me.cmdUnitsHelp_0.UseVisualStyleBackColor = False
		'
		'_tabMain_TabPage1
		'
		Me._tabMain_TabPage1.Controls.Add(Me.gridDataPoints)
		Me._tabMain_TabPage1.Controls.Add(Me.cmdUnitsHelp_1)
		Me._tabMain_TabPage1.Controls.Add(Me.fraDynamic)
		Me._tabMain_TabPage1.Controls.Add(Me.cmdDataPoint_3)
		Me._tabMain_TabPage1.Controls.Add(Me.cmdDataPoint_1)
		Me._tabMain_TabPage1.Controls.Add(Me.cmdDataPoint_0)
		Me._tabMain_TabPage1.Controls.Add(Me._lblDynHeader_12)
		Me._tabMain_TabPage1.Controls.Add(Me.Image1)
		Me._tabMain_TabPage1.Controls.Add(Me._Label21_1)
		Me._tabMain_TabPage1.Controls.Add(Me._lblDynamic_4)
		Me._tabMain_TabPage1.Controls.Add(Me._lblDynamic_3)
		Me._tabMain_TabPage1.Controls.Add(Me._lblDynamic_2)
		Me._tabMain_TabPage1.Controls.Add(Me._lblDynamic_1)
		Me._tabMain_TabPage1.Controls.Add(Me._Label20_0)
		Me._tabMain_TabPage1.Controls.Add(Me._lblDynamic_0)
		Me._tabMain_TabPage1.Location = New System.Drawing.Point(4, 34)
		Me._tabMain_TabPage1.Name = "_tabMain_TabPage1"
		Me._tabMain_TabPage1.Size = New System.Drawing.Size(783, 422)
		Me._tabMain_TabPage1.TabIndex = 1
		Me._tabMain_TabPage1.Text = "Dynamic data"
		'
		'gridDataPoints
		'
		Me.gridDataPoints.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.gridDataPoints.Location = New System.Drawing.Point(153, 261)
		Me.gridDataPoints.Name = "gridDataPoints"
		Me.gridDataPoints.Size = New System.Drawing.Size(243, 111)
		Me.gridDataPoints.TabIndex = 169
		Me.gridDataPoints.TabStop = False
		'
		'cmdUnitsHelp_1
		'
		Me.cmdUnitsHelp_1.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUnitsHelp_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUnitsHelp_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUnitsHelp_1.Location = New System.Drawing.Point(321, 195)
		Me.cmdUnitsHelp_1.Name = "cmdUnitsHelp_1"
		Me.cmdUnitsHelp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUnitsHelp_1.Size = New System.Drawing.Size(22, 23)
		Me.cmdUnitsHelp_1.TabIndex = 156
		Me.cmdUnitsHelp_1.Text = "?"
		Me.cmdUnitsHelp_1.UseVisualStyleBackColor = False
		'
		'fraDynamic
		'
		Me.fraDynamic.BackColor = System.Drawing.SystemColors.Control
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_11)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_10)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_9)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_8)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_7)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_6)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_0)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_1)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_2)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_3)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_4)
		Me.fraDynamic.Controls.Add(Me.txtForcingLoads_5)
		Me.fraDynamic.Controls.Add(Me.txtforcingFreq_0)
		Me.fraDynamic.Controls.Add(Me.txtforcingFreq_1)
		Me.fraDynamic.Controls.Add(Me.txtforcingFreq_2)
		Me.fraDynamic.Controls.Add(Me.txtforcingFreq_3)
		Me.fraDynamic.Controls.Add(Me.txtforcingFreq_4)
		Me.fraDynamic.Controls.Add(Me.txtforcingFreq_5)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_9)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_8)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_11)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_10)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_7)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_6)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_5)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_4)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_3)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_2)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_0)
		Me.fraDynamic.Controls.Add(Me._lblDynHeader_1)
		Me.fraDynamic.Cursor = System.Windows.Forms.Cursors.Default
		Me.fraDynamic.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fraDynamic.Location = New System.Drawing.Point(12, 50)
		Me.fraDynamic.Name = "fraDynamic"
		Me.fraDynamic.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraDynamic.Size = New System.Drawing.Size(492, 103)
		Me.fraDynamic.TabIndex = 144
		Me.fraDynamic.Text = "Frame4"
		'
		'txtForcingLoads_11
		'
		Me.txtForcingLoads_11.AcceptsReturn = True
		Me.txtForcingLoads_11.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_11.Location = New System.Drawing.Point(421, 81)
		Me.txtForcingLoads_11.MaxLength = 0
		Me.txtForcingLoads_11.Name = "txtForcingLoads_11"
		Me.txtForcingLoads_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_11.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_11.TabIndex = 17
		'
		'txtForcingLoads_10
		'
		Me.txtForcingLoads_10.AcceptsReturn = True
		Me.txtForcingLoads_10.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_10.Location = New System.Drawing.Point(241, 81)
		Me.txtForcingLoads_10.MaxLength = 0
		Me.txtForcingLoads_10.Name = "txtForcingLoads_10"
		Me.txtForcingLoads_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_10.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_10.TabIndex = 14
		'
		'txtForcingLoads_9
		'
		Me.txtForcingLoads_9.AcceptsReturn = True
		Me.txtForcingLoads_9.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_9.Location = New System.Drawing.Point(361, 81)
		Me.txtForcingLoads_9.MaxLength = 0
		Me.txtForcingLoads_9.Name = "txtForcingLoads_9"
		Me.txtForcingLoads_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_9.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_9.TabIndex = 16
		'
		'txtForcingLoads_8
		'
		Me.txtForcingLoads_8.AcceptsReturn = True
		Me.txtForcingLoads_8.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_8.Location = New System.Drawing.Point(181, 81)
		Me.txtForcingLoads_8.MaxLength = 0
		Me.txtForcingLoads_8.Name = "txtForcingLoads_8"
		Me.txtForcingLoads_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_8.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_8.TabIndex = 13
		'
		'txtForcingLoads_7
		'
		Me.txtForcingLoads_7.AcceptsReturn = True
		Me.txtForcingLoads_7.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_7.Location = New System.Drawing.Point(301, 81)
		Me.txtForcingLoads_7.MaxLength = 0
		Me.txtForcingLoads_7.Name = "txtForcingLoads_7"
		Me.txtForcingLoads_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_7.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_7.TabIndex = 15
		'
		'txtForcingLoads_6
		'
		Me.txtForcingLoads_6.AcceptsReturn = True
		Me.txtForcingLoads_6.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_6.Location = New System.Drawing.Point(121, 81)
		Me.txtForcingLoads_6.MaxLength = 0
		Me.txtForcingLoads_6.Name = "txtForcingLoads_6"
		Me.txtForcingLoads_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_6.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_6.TabIndex = 12
		'
		'txtForcingLoads_0
		'
		Me.txtForcingLoads_0.AcceptsReturn = True
		Me.txtForcingLoads_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_0.Location = New System.Drawing.Point(121, 39)
		Me.txtForcingLoads_0.MaxLength = 0
		Me.txtForcingLoads_0.Name = "txtForcingLoads_0"
		Me.txtForcingLoads_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_0.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_0.TabIndex = 0
		'
		'txtForcingLoads_1
		'
		Me.txtForcingLoads_1.AcceptsReturn = True
		Me.txtForcingLoads_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_1.Location = New System.Drawing.Point(301, 39)
		Me.txtForcingLoads_1.MaxLength = 0
		Me.txtForcingLoads_1.Name = "txtForcingLoads_1"
		Me.txtForcingLoads_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_1.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_1.TabIndex = 3
		'
		'txtForcingLoads_2
		'
		Me.txtForcingLoads_2.AcceptsReturn = True
		Me.txtForcingLoads_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_2.Location = New System.Drawing.Point(181, 39)
		Me.txtForcingLoads_2.MaxLength = 0
		Me.txtForcingLoads_2.Name = "txtForcingLoads_2"
		Me.txtForcingLoads_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_2.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_2.TabIndex = 1
		'
		'txtForcingLoads_3
		'
		Me.txtForcingLoads_3.AcceptsReturn = True
		Me.txtForcingLoads_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_3.Location = New System.Drawing.Point(361, 39)
		Me.txtForcingLoads_3.MaxLength = 0
		Me.txtForcingLoads_3.Name = "txtForcingLoads_3"
		Me.txtForcingLoads_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_3.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_3.TabIndex = 4
		'
		'txtForcingLoads_4
		'
		Me.txtForcingLoads_4.AcceptsReturn = True
		Me.txtForcingLoads_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_4.Location = New System.Drawing.Point(241, 39)
		Me.txtForcingLoads_4.MaxLength = 0
		Me.txtForcingLoads_4.Name = "txtForcingLoads_4"
		Me.txtForcingLoads_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_4.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_4.TabIndex = 2
		'
		'txtForcingLoads_5
		'
		Me.txtForcingLoads_5.AcceptsReturn = True
		Me.txtForcingLoads_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtForcingLoads_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtForcingLoads_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtForcingLoads_5.Location = New System.Drawing.Point(421, 39)
		Me.txtForcingLoads_5.MaxLength = 0
		Me.txtForcingLoads_5.Name = "txtForcingLoads_5"
		Me.txtForcingLoads_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtForcingLoads_5.Size = New System.Drawing.Size(61, 20)
		Me.txtForcingLoads_5.TabIndex = 5
		'
		'txtforcingFreq_0
		'
		Me.txtforcingFreq_0.AcceptsReturn = True
		Me.txtforcingFreq_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtforcingFreq_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtforcingFreq_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtforcingFreq_0.Location = New System.Drawing.Point(121, 60)
		Me.txtforcingFreq_0.MaxLength = 0
		Me.txtforcingFreq_0.Name = "txtforcingFreq_0"
		Me.txtforcingFreq_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtforcingFreq_0.Size = New System.Drawing.Size(61, 20)
		Me.txtforcingFreq_0.TabIndex = 6
		'
		'txtforcingFreq_1
		'
		Me.txtforcingFreq_1.AcceptsReturn = True
		Me.txtforcingFreq_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtforcingFreq_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtforcingFreq_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtforcingFreq_1.Location = New System.Drawing.Point(301, 60)
		Me.txtforcingFreq_1.MaxLength = 0
		Me.txtforcingFreq_1.Name = "txtforcingFreq_1"
		Me.txtforcingFreq_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtforcingFreq_1.Size = New System.Drawing.Size(61, 20)
		Me.txtforcingFreq_1.TabIndex = 9
		'
		'txtforcingFreq_2
		'
		Me.txtforcingFreq_2.AcceptsReturn = True
		Me.txtforcingFreq_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtforcingFreq_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtforcingFreq_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtforcingFreq_2.Location = New System.Drawing.Point(181, 60)
		Me.txtforcingFreq_2.MaxLength = 0
		Me.txtforcingFreq_2.Name = "txtforcingFreq_2"
		Me.txtforcingFreq_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtforcingFreq_2.Size = New System.Drawing.Size(61, 20)
		Me.txtforcingFreq_2.TabIndex = 7
		'
		'txtforcingFreq_3
		'
		Me.txtforcingFreq_3.AcceptsReturn = True
		Me.txtforcingFreq_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtforcingFreq_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtforcingFreq_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtforcingFreq_3.Location = New System.Drawing.Point(361, 60)
		Me.txtforcingFreq_3.MaxLength = 0
		Me.txtforcingFreq_3.Name = "txtforcingFreq_3"
		Me.txtforcingFreq_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtforcingFreq_3.Size = New System.Drawing.Size(61, 20)
		Me.txtforcingFreq_3.TabIndex = 10
		'
		'txtforcingFreq_4
		'
		Me.txtforcingFreq_4.AcceptsReturn = True
		Me.txtforcingFreq_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtforcingFreq_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtforcingFreq_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtforcingFreq_4.Location = New System.Drawing.Point(241, 60)
		Me.txtforcingFreq_4.MaxLength = 0
		Me.txtforcingFreq_4.Name = "txtforcingFreq_4"
		Me.txtforcingFreq_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtforcingFreq_4.Size = New System.Drawing.Size(61, 20)
		Me.txtforcingFreq_4.TabIndex = 8
		'
		'txtforcingFreq_5
		'
		Me.txtforcingFreq_5.AcceptsReturn = True
		Me.txtforcingFreq_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtforcingFreq_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtforcingFreq_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtforcingFreq_5.Location = New System.Drawing.Point(421, 60)
		Me.txtforcingFreq_5.MaxLength = 0
		Me.txtforcingFreq_5.Name = "txtforcingFreq_5"
		Me.txtforcingFreq_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtforcingFreq_5.Size = New System.Drawing.Size(61, 20)
		Me.txtforcingFreq_5.TabIndex = 11
		'
		'_lblDynHeader_9
		'
		Me._lblDynHeader_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_9.Location = New System.Drawing.Point(11, 0)
		Me._lblDynHeader_9.Name = "_lblDynHeader_9"
		Me._lblDynHeader_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_9.Size = New System.Drawing.Size(108, 37)
		Me._lblDynHeader_9.TabIndex = 166
		Me._lblDynHeader_9.Text = "(P) = Primary" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(S) = Secondary" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		'
		'_lblDynHeader_8
		'
		Me._lblDynHeader_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_8.Location = New System.Drawing.Point(11, 81)
		Me._lblDynHeader_8.Name = "_lblDynHeader_8"
		Me._lblDynHeader_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_8.Size = New System.Drawing.Size(108, 19)
		Me._lblDynHeader_8.TabIndex = 165
		Me._lblDynHeader_8.Text = "(S)  Force or moment"
		Me._lblDynHeader_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_lblDynHeader_11
		'
		Me._lblDynHeader_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_11.Location = New System.Drawing.Point(11, 63)
		Me._lblDynHeader_11.Name = "_lblDynHeader_11"
		Me._lblDynHeader_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_11.Size = New System.Drawing.Size(108, 15)
		Me._lblDynHeader_11.TabIndex = 154
		Me._lblDynHeader_11.Text = "Frequency (Hz)"
		Me._lblDynHeader_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'_lblDynHeader_10
		'
		Me._lblDynHeader_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_10.Location = New System.Drawing.Point(11, 39)
		Me._lblDynHeader_10.Name = "_lblDynHeader_10"
		Me._lblDynHeader_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_10.Size = New System.Drawing.Size(108, 19)
		Me._lblDynHeader_10.TabIndex = 153
		Me._lblDynHeader_10.Text = "(P)  Force or moment"
		Me._lblDynHeader_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_lblDynHeader_7
		'
		Me._lblDynHeader_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_7.Location = New System.Drawing.Point(301, 0)
		Me._lblDynHeader_7.Name = "_lblDynHeader_7"
		Me._lblDynHeader_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_7.Size = New System.Drawing.Size(181, 22)
		Me._lblDynHeader_7.TabIndex = 152
		Me._lblDynHeader_7.Text = "Moment (Force * Length)"
		Me._lblDynHeader_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_6
		'
		Me._lblDynHeader_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_6.Location = New System.Drawing.Point(121, 0)
		Me._lblDynHeader_6.Name = "_lblDynHeader_6"
		Me._lblDynHeader_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_6.Size = New System.Drawing.Size(181, 22)
		Me._lblDynHeader_6.TabIndex = 151
		Me._lblDynHeader_6.Text = "Force (mass*gravity) "
		Me._lblDynHeader_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_5
		'
		Me._lblDynHeader_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_5.Location = New System.Drawing.Point(361, 21)
		Me._lblDynHeader_5.Name = "_lblDynHeader_5"
		Me._lblDynHeader_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_5.Size = New System.Drawing.Size(61, 19)
		Me._lblDynHeader_5.TabIndex = 150
		Me._lblDynHeader_5.Text = "Myy"
		Me._lblDynHeader_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_4
		'
		Me._lblDynHeader_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_4.Location = New System.Drawing.Point(421, 21)
		Me._lblDynHeader_4.Name = "_lblDynHeader_4"
		Me._lblDynHeader_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_4.Size = New System.Drawing.Size(61, 19)
		Me._lblDynHeader_4.TabIndex = 149
		Me._lblDynHeader_4.Text = "Mzz"
		Me._lblDynHeader_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_3
		'
		Me._lblDynHeader_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_3.Location = New System.Drawing.Point(241, 21)
		Me._lblDynHeader_3.Name = "_lblDynHeader_3"
		Me._lblDynHeader_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_3.Size = New System.Drawing.Size(61, 19)
		Me._lblDynHeader_3.TabIndex = 148
		Me._lblDynHeader_3.Text = "Pz"
		Me._lblDynHeader_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_2
		'
		Me._lblDynHeader_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_2.Location = New System.Drawing.Point(301, 21)
		Me._lblDynHeader_2.Name = "_lblDynHeader_2"
		Me._lblDynHeader_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_2.Size = New System.Drawing.Size(61, 19)
		Me._lblDynHeader_2.TabIndex = 147
		Me._lblDynHeader_2.Text = "Mxx"
		Me._lblDynHeader_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_0
		'
		Me._lblDynHeader_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_0.Location = New System.Drawing.Point(121, 21)
		Me._lblDynHeader_0.Name = "_lblDynHeader_0"
		Me._lblDynHeader_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_0.Size = New System.Drawing.Size(61, 19)
		Me._lblDynHeader_0.TabIndex = 146
		Me._lblDynHeader_0.Text = "Px"
		Me._lblDynHeader_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_1
		'
		Me._lblDynHeader_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynHeader_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_1.Location = New System.Drawing.Point(181, 21)
		Me._lblDynHeader_1.Name = "_lblDynHeader_1"
		Me._lblDynHeader_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_1.Size = New System.Drawing.Size(61, 19)
		Me._lblDynHeader_1.TabIndex = 145
		Me._lblDynHeader_1.Text = "Py"
		Me._lblDynHeader_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynHeader_12
		'
		Me._lblDynHeader_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynHeader_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynHeader_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynHeader_12.Location = New System.Drawing.Point(12, 154)
		Me._lblDynHeader_12.Name = "_lblDynHeader_12"
		Me._lblDynHeader_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynHeader_12.Size = New System.Drawing.Size(460, 31)
		Me._lblDynHeader_12.TabIndex = 167
		Me._lblDynHeader_12.Text = "Loads are entered here as (P) and (S) however they are applied by the program as " & _
			"(P) + (S) at the primary frequency."
		'
		'Image1
		'
		Me.Image1.BackColor = System.Drawing.Color.White
		Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
		Me.Image1.Location = New System.Drawing.Point(556, 49)
		Me.Image1.Name = "Image1"
		Me.Image1.Size = New System.Drawing.Size(162, 134)
		Me.Image1.TabIndex = 168
		Me.Image1.TabStop = False
		'
		'_Label21_1
		'
		Me._Label21_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label21_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label21_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label21_1.Location = New System.Drawing.Point(553, 190)
		Me._Label21_1.Name = "_Label21_1"
		Me._Label21_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label21_1.Size = New System.Drawing.Size(166, 100)
		Me._Label21_1.TabIndex = 121
		Me._Label21_1.Text = "Moments are about the rotation point at Z=0 beneath the combined foundation+equip" & _
			"ment CofG. A vertical force (Pz) not passing through the CofG will cause addition" & _
			"al moments about horizontal axes."
		'
		'_lblDynamic_4
		'
		Me._lblDynamic_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynamic_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynamic_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynamic_4.Location = New System.Drawing.Point(486, 375)
		Me._lblDynamic_4.Name = "_lblDynamic_4"
		Me._lblDynamic_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynamic_4.Size = New System.Drawing.Size(127, 31)
		Me._lblDynamic_4.TabIndex = 117
		Me._lblDynamic_4.Text = "(Data points are shown as green circles)"
		'
		'_lblDynamic_3
		'
		Me._lblDynamic_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynamic_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblDynamic_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynamic_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynamic_3.Location = New System.Drawing.Point(153, 239)
		Me._lblDynamic_3.Name = "_lblDynamic_3"
		Me._lblDynamic_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynamic_3.Size = New System.Drawing.Size(244, 19)
		Me._lblDynamic_3.TabIndex = 115
		Me._lblDynamic_3.Text = "Data points"
		Me._lblDynamic_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblDynamic_2
		'
		Me._lblDynamic_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynamic_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynamic_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynamic_2.Location = New System.Drawing.Point(12, 263)
		Me._lblDynamic_2.Name = "_lblDynamic_2"
		Me._lblDynamic_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynamic_2.Size = New System.Drawing.Size(103, 94)
		Me._lblDynamic_2.TabIndex = 110
		Me._lblDynamic_2.Text = "Enter the coordinates of data points at which displacements due to dynamic loads " & _
			"are to be reported."
		'
		'_lblDynamic_1
		'
		Me._lblDynamic_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynamic_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynamic_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynamic_1.Location = New System.Drawing.Point(12, 239)
		Me._lblDynamic_1.Name = "_lblDynamic_1"
		Me._lblDynamic_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynamic_1.Size = New System.Drawing.Size(136, 19)
		Me._lblDynamic_1.TabIndex = 109
		Me._lblDynamic_1.Text = "Amplitude calculation "
		'
		'_Label20_0
		'
		Me._Label20_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label20_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label20_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label20_0.Location = New System.Drawing.Point(12, 190)
		Me._Label20_0.Name = "_Label20_0"
		Me._Label20_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label20_0.Size = New System.Drawing.Size(302, 31)
		Me._Label20_0.TabIndex = 50
		Me._Label20_0.Text = "NOTE. Units used here must be consistent with other input data   (e.g. N or kN fo" & _
			"r force and N-m or kN-m for moment)"
		'
		'_lblDynamic_0
		'
		Me._lblDynamic_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblDynamic_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblDynamic_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblDynamic_0.Location = New System.Drawing.Point(9, 20)
		Me._lblDynamic_0.Name = "_lblDynamic_0"
		Me._lblDynamic_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblDynamic_0.Size = New System.Drawing.Size(250, 19)
		Me._lblDynamic_0.TabIndex = 47
		Me._lblDynamic_0.Text = "Enter the dynamic (disturbing) FORCES."
		'
		'_tabMain_TabPage2
		'
		Me._tabMain_TabPage2.Controls.Add(Me.cmdUnitsHelp_2)
		Me._tabMain_TabPage2.Controls.Add(Me.cmdSlabModelPlot)
		Me._tabMain_TabPage2.Controls.Add(Me.picSlabPlot)
		Me._tabMain_TabPage2.Controls.Add(Me.fraSlabDimensions)
		Me._tabMain_TabPage2.Controls.Add(Me.fraSlabCoords)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSoilPropSlab_4)
		Me._tabMain_TabPage2.Controls.Add(Me.cmdRunCP2012)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSlabL_3)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSlabL_2)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSlabL_0)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSlabL_1)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSoilPropSlab_0)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSoilPropSlab_1)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSoilPropSlab_2)
		Me._tabMain_TabPage2.Controls.Add(Me.txtSoilPropSlab_3)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_7)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_6)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_1)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_4)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_5)
		Me._tabMain_TabPage2.Controls.Add(Me.Label24)
		Me._tabMain_TabPage2.Controls.Add(Me._Label20_2)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_2)
		Me._tabMain_TabPage2.Controls.Add(Me.Label7)
		Me._tabMain_TabPage2.Controls.Add(Me.Label6)
		Me._tabMain_TabPage2.Controls.Add(Me.imgSlabLxLy)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_0)
		Me._tabMain_TabPage2.Controls.Add(Me.lblslab_3)
		Me._tabMain_TabPage2.Controls.Add(Me.Label5)
		Me._tabMain_TabPage2.Controls.Add(Me.lblBarkanprops_0)
		Me._tabMain_TabPage2.Controls.Add(Me.lblBarkanprops_1)
		Me._tabMain_TabPage2.Controls.Add(Me.lblBarkanprops_2)
		Me._tabMain_TabPage2.Controls.Add(Me.lblBarkanprops_3)
		Me._tabMain_TabPage2.Location = New System.Drawing.Point(4, 34)
		Me._tabMain_TabPage2.Name = "_tabMain_TabPage2"
		Me._tabMain_TabPage2.Size = New System.Drawing.Size(783, 422)
		Me._tabMain_TabPage2.TabIndex = 2
		Me._tabMain_TabPage2.Text = "Slab     (to CP 2012:1974)"
		'
		'cmdUnitsHelp_2
		'
		Me.cmdUnitsHelp_2.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUnitsHelp_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUnitsHelp_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUnitsHelp_2.Location = New System.Drawing.Point(175, 176)
		Me.cmdUnitsHelp_2.Name = "cmdUnitsHelp_2"
		Me.cmdUnitsHelp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUnitsHelp_2.Size = New System.Drawing.Size(22, 23)
		Me.cmdUnitsHelp_2.TabIndex = 157
		Me.cmdUnitsHelp_2.Text = "?"
		Me.cmdUnitsHelp_2.UseVisualStyleBackColor = False
		'
		'cmdSlabModelPlot
		'
		Me.cmdSlabModelPlot.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSlabModelPlot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSlabModelPlot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSlabModelPlot.Location = New System.Drawing.Point(275, 372)
		Me.cmdSlabModelPlot.Name = "cmdSlabModelPlot"
		Me.cmdSlabModelPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSlabModelPlot.Size = New System.Drawing.Size(91, 25)
		Me.cmdSlabModelPlot.TabIndex = 135
		Me.cmdSlabModelPlot.Text = "Plot model"
		Me.cmdSlabModelPlot.UseVisualStyleBackColor = True
		'
		'picSlabPlot
		'
		Me.picSlabPlot.BackColor = System.Drawing.Color.White
		Me.picSlabPlot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picSlabPlot.Cursor = System.Windows.Forms.Cursors.Default
		Me.picSlabPlot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picSlabPlot.Location = New System.Drawing.Point(283, 44)
		Me.picSlabPlot.Name = "picSlabPlot"
		Me.picSlabPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picSlabPlot.Size = New System.Drawing.Size(148, 148)
		Me.picSlabPlot.TabIndex = 134
		Me.picSlabPlot.TabStop = False
		Me.picSlabPlot.Visible = False
		'
		'fraSlabDimensions
		'
		Me.fraSlabDimensions.BackColor = System.Drawing.SystemColors.Control
		Me.fraSlabDimensions.Controls.Add(Me.optSlabDims_1)
		Me.fraSlabDimensions.Controls.Add(Me.optSlabDims_0)
		Me.fraSlabDimensions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSlabDimensions.Location = New System.Drawing.Point(16, 123)
		Me.fraSlabDimensions.Name = "fraSlabDimensions"
		Me.fraSlabDimensions.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSlabDimensions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSlabDimensions.Size = New System.Drawing.Size(235, 40)
		Me.fraSlabDimensions.TabIndex = 131
		Me.fraSlabDimensions.TabStop = False
		Me.fraSlabDimensions.Text = "Slab dimensions input"
		'
		'optSlabDims_1
		'
		Me.optSlabDims_1.BackColor = System.Drawing.SystemColors.Control
		Me.optSlabDims_1.Checked = True
		Me.optSlabDims_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSlabDims_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSlabDims_1.Location = New System.Drawing.Point(12, 18)
		Me.optSlabDims_1.Name = "optSlabDims_1"
		Me.optSlabDims_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSlabDims_1.Size = New System.Drawing.Size(82, 18)
		Me.optSlabDims_1.TabIndex = 133
		Me.optSlabDims_1.TabStop = True
		Me.optSlabDims_1.Text = "Coordinates"
		Me.optSlabDims_1.UseVisualStyleBackColor = False
		'
		'optSlabDims_0
		'
		Me.optSlabDims_0.BackColor = System.Drawing.SystemColors.Control
		Me.optSlabDims_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSlabDims_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSlabDims_0.Location = New System.Drawing.Point(138, 18)
		Me.optSlabDims_0.Name = "optSlabDims_0"
		Me.optSlabDims_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSlabDims_0.Size = New System.Drawing.Size(67, 17)
		Me.optSlabDims_0.TabIndex = 132
		Me.optSlabDims_0.TabStop = True
		Me.optSlabDims_0.Text = "Length"
		Me.optSlabDims_0.UseVisualStyleBackColor = False
		'
		'fraSlabCoords
		'
		Me.fraSlabCoords.BackColor = System.Drawing.SystemColors.Control
		Me.fraSlabCoords.Controls.Add(Me.cmdSlabPlot)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_7)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_6)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_5)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_4)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_3)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_2)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_1)
		Me.fraSlabCoords.Controls.Add(Me.txtSlabCoord_0)
		Me.fraSlabCoords.Controls.Add(Me.Image2)
		Me.fraSlabCoords.Controls.Add(Me._lblSlabCoord_6)
		Me.fraSlabCoords.Controls.Add(Me._lblSlabCoord_5)
		Me.fraSlabCoords.Controls.Add(Me._lblSlabCoord_4)
		Me.fraSlabCoords.Controls.Add(Me._lblSlabCoord_3)
		Me.fraSlabCoords.Controls.Add(Me._lblSlabCoord_2)
		Me.fraSlabCoords.Controls.Add(Me._lblSlabCoord_1)
		Me.fraSlabCoords.Controls.Add(Me._lblSlabCoord_0)
		Me.fraSlabCoords.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraSlabCoords.Location = New System.Drawing.Point(460, 44)
		Me.fraSlabCoords.Name = "fraSlabCoords"
		Me.fraSlabCoords.Padding = New System.Windows.Forms.Padding(0)
		Me.fraSlabCoords.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraSlabCoords.Size = New System.Drawing.Size(193, 193)
		Me.fraSlabCoords.TabIndex = 1
		Me.fraSlabCoords.TabStop = False
		Me.fraSlabCoords.Text = " Slab corner coordinates "
		Me.fraSlabCoords.Visible = False
		'
		'cmdSlabPlot
		'
		Me.cmdSlabPlot.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSlabPlot.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSlabPlot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSlabPlot.Location = New System.Drawing.Point(99, 144)
		Me.cmdSlabPlot.Name = "cmdSlabPlot"
		Me.cmdSlabPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSlabPlot.Size = New System.Drawing.Size(55, 21)
		Me.cmdSlabPlot.TabIndex = 130
		Me.cmdSlabPlot.Text = "Plot slab"
		Me.cmdSlabPlot.UseVisualStyleBackColor = False
		'
		'txtSlabCoord_7
		'
		Me.txtSlabCoord_7.AcceptsReturn = True
		Me.txtSlabCoord_7.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_7.Location = New System.Drawing.Point(117, 90)
		Me.txtSlabCoord_7.MaxLength = 0
		Me.txtSlabCoord_7.Name = "txtSlabCoord_7"
		Me.txtSlabCoord_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_7.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_7.TabIndex = 7
		'
		'txtSlabCoord_6
		'
		Me.txtSlabCoord_6.AcceptsReturn = True
		Me.txtSlabCoord_6.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_6.Location = New System.Drawing.Point(45, 90)
		Me.txtSlabCoord_6.MaxLength = 0
		Me.txtSlabCoord_6.Name = "txtSlabCoord_6"
		Me.txtSlabCoord_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_6.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_6.TabIndex = 6
		'
		'txtSlabCoord_5
		'
		Me.txtSlabCoord_5.AcceptsReturn = True
		Me.txtSlabCoord_5.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_5.Location = New System.Drawing.Point(117, 72)
		Me.txtSlabCoord_5.MaxLength = 0
		Me.txtSlabCoord_5.Name = "txtSlabCoord_5"
		Me.txtSlabCoord_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_5.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_5.TabIndex = 5
		'
		'txtSlabCoord_4
		'
		Me.txtSlabCoord_4.AcceptsReturn = True
		Me.txtSlabCoord_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_4.Location = New System.Drawing.Point(45, 72)
		Me.txtSlabCoord_4.MaxLength = 0
		Me.txtSlabCoord_4.Name = "txtSlabCoord_4"
		Me.txtSlabCoord_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_4.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_4.TabIndex = 4
		'
		'txtSlabCoord_3
		'
		Me.txtSlabCoord_3.AcceptsReturn = True
		Me.txtSlabCoord_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_3.Location = New System.Drawing.Point(117, 54)
		Me.txtSlabCoord_3.MaxLength = 0
		Me.txtSlabCoord_3.Name = "txtSlabCoord_3"
		Me.txtSlabCoord_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_3.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_3.TabIndex = 3
		'
		'txtSlabCoord_2
		'
		Me.txtSlabCoord_2.AcceptsReturn = True
		Me.txtSlabCoord_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_2.Location = New System.Drawing.Point(45, 54)
		Me.txtSlabCoord_2.MaxLength = 0
		Me.txtSlabCoord_2.Name = "txtSlabCoord_2"
		Me.txtSlabCoord_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_2.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_2.TabIndex = 2
		'
		'txtSlabCoord_1
		'
		Me.txtSlabCoord_1.AcceptsReturn = True
		Me.txtSlabCoord_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_1.Location = New System.Drawing.Point(117, 36)
		Me.txtSlabCoord_1.MaxLength = 0
		Me.txtSlabCoord_1.Name = "txtSlabCoord_1"
		Me.txtSlabCoord_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_1.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_1.TabIndex = 1
		'
		'txtSlabCoord_0
		'
		Me.txtSlabCoord_0.AcceptsReturn = True
		Me.txtSlabCoord_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabCoord_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabCoord_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabCoord_0.Location = New System.Drawing.Point(45, 36)
		Me.txtSlabCoord_0.MaxLength = 0
		Me.txtSlabCoord_0.Name = "txtSlabCoord_0"
		Me.txtSlabCoord_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabCoord_0.Size = New System.Drawing.Size(70, 20)
		Me.txtSlabCoord_0.TabIndex = 0
		'
		'Image2
		'
		Me.Image2.BackColor = System.Drawing.Color.White
		Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
		Me.Image2.Location = New System.Drawing.Point(9, 117)
		Me.Image2.Name = "Image2"
		Me.Image2.Size = New System.Drawing.Size(69, 71)
		Me.Image2.TabIndex = 131
		Me.Image2.TabStop = False
		'
		'_lblSlabCoord_6
		'
		Me._lblSlabCoord_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblSlabCoord_6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblSlabCoord_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSlabCoord_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSlabCoord_6.Location = New System.Drawing.Point(6, 90)
		Me._lblSlabCoord_6.Name = "_lblSlabCoord_6"
		Me._lblSlabCoord_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSlabCoord_6.Size = New System.Drawing.Size(40, 19)
		Me._lblSlabCoord_6.TabIndex = 129
		Me._lblSlabCoord_6.Text = "4"
		Me._lblSlabCoord_6.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblSlabCoord_5
		'
		Me._lblSlabCoord_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblSlabCoord_5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblSlabCoord_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSlabCoord_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSlabCoord_5.Location = New System.Drawing.Point(6, 72)
		Me._lblSlabCoord_5.Name = "_lblSlabCoord_5"
		Me._lblSlabCoord_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSlabCoord_5.Size = New System.Drawing.Size(40, 19)
		Me._lblSlabCoord_5.TabIndex = 128
		Me._lblSlabCoord_5.Text = "3"
		Me._lblSlabCoord_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblSlabCoord_4
		'
		Me._lblSlabCoord_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblSlabCoord_4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblSlabCoord_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSlabCoord_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSlabCoord_4.Location = New System.Drawing.Point(6, 54)
		Me._lblSlabCoord_4.Name = "_lblSlabCoord_4"
		Me._lblSlabCoord_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSlabCoord_4.Size = New System.Drawing.Size(40, 19)
		Me._lblSlabCoord_4.TabIndex = 127
		Me._lblSlabCoord_4.Text = "2"
		Me._lblSlabCoord_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblSlabCoord_3
		'
		Me._lblSlabCoord_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblSlabCoord_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblSlabCoord_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSlabCoord_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSlabCoord_3.Location = New System.Drawing.Point(6, 36)
		Me._lblSlabCoord_3.Name = "_lblSlabCoord_3"
		Me._lblSlabCoord_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSlabCoord_3.Size = New System.Drawing.Size(40, 19)
		Me._lblSlabCoord_3.TabIndex = 126
		Me._lblSlabCoord_3.Text = "1"
		Me._lblSlabCoord_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblSlabCoord_2
		'
		Me._lblSlabCoord_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblSlabCoord_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblSlabCoord_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSlabCoord_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSlabCoord_2.Location = New System.Drawing.Point(6, 21)
		Me._lblSlabCoord_2.Name = "_lblSlabCoord_2"
		Me._lblSlabCoord_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSlabCoord_2.Size = New System.Drawing.Size(40, 16)
		Me._lblSlabCoord_2.TabIndex = 125
		Me._lblSlabCoord_2.Text = "Point"
		Me._lblSlabCoord_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblSlabCoord_1
		'
		Me._lblSlabCoord_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblSlabCoord_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblSlabCoord_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSlabCoord_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSlabCoord_1.Location = New System.Drawing.Point(117, 21)
		Me._lblSlabCoord_1.Name = "_lblSlabCoord_1"
		Me._lblSlabCoord_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSlabCoord_1.Size = New System.Drawing.Size(70, 16)
		Me._lblSlabCoord_1.TabIndex = 124
		Me._lblSlabCoord_1.Text = "Y"
		Me._lblSlabCoord_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblSlabCoord_0
		'
		Me._lblSlabCoord_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblSlabCoord_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me._lblSlabCoord_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblSlabCoord_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblSlabCoord_0.Location = New System.Drawing.Point(45, 21)
		Me._lblSlabCoord_0.Name = "_lblSlabCoord_0"
		Me._lblSlabCoord_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblSlabCoord_0.Size = New System.Drawing.Size(70, 16)
		Me._lblSlabCoord_0.TabIndex = 123
		Me._lblSlabCoord_0.Text = "X"
		Me._lblSlabCoord_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'txtSoilPropSlab_4
		'
		Me.txtSoilPropSlab_4.AcceptsReturn = True
		Me.txtSoilPropSlab_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtSoilPropSlab_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSoilPropSlab_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoilPropSlab_4.Location = New System.Drawing.Point(571, 167)
		Me.txtSoilPropSlab_4.MaxLength = 0
		Me.txtSoilPropSlab_4.Name = "txtSoilPropSlab_4"
		Me.txtSoilPropSlab_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSoilPropSlab_4.Size = New System.Drawing.Size(67, 20)
		Me.txtSoilPropSlab_4.TabIndex = 107
		Me.txtSoilPropSlab_4.Text = "1700"
		Me.txtSoilPropSlab_4.Visible = False
		'
		'txtSlabL_3
		'
		Me.txtSlabL_3.AcceptsReturn = True
		Me.txtSlabL_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabL_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabL_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabL_3.Location = New System.Drawing.Point(577, 143)
		Me.txtSlabL_3.MaxLength = 0
		Me.txtSlabL_3.Name = "txtSlabL_3"
		Me.txtSlabL_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabL_3.Size = New System.Drawing.Size(58, 20)
		Me.txtSlabL_3.TabIndex = 52
		Me.txtSlabL_3.Text = "2.29"
		Me.txtSlabL_3.Visible = False
		'
		'txtSlabL_2
		'
		Me.txtSlabL_2.AcceptsReturn = True
		Me.txtSlabL_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabL_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabL_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabL_2.Location = New System.Drawing.Point(583, 140)
		Me.txtSlabL_2.MaxLength = 0
		Me.txtSlabL_2.Name = "txtSlabL_2"
		Me.txtSlabL_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabL_2.Size = New System.Drawing.Size(58, 20)
		Me.txtSlabL_2.TabIndex = 51
		Me.txtSlabL_2.Text = "1.83"
		Me.txtSlabL_2.Visible = False
		'
		'txtSlabL_0
		'
		Me.txtSlabL_0.AcceptsReturn = True
		Me.txtSlabL_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabL_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabL_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabL_0.Location = New System.Drawing.Point(475, 116)
		Me.txtSlabL_0.MaxLength = 0
		Me.txtSlabL_0.Name = "txtSlabL_0"
		Me.txtSlabL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabL_0.Size = New System.Drawing.Size(58, 20)
		Me.txtSlabL_0.TabIndex = 23
		'
		'txtSlabL_1
		'
		Me.txtSlabL_1.AcceptsReturn = True
		Me.txtSlabL_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtSlabL_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSlabL_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSlabL_1.Location = New System.Drawing.Point(562, 116)
		Me.txtSlabL_1.MaxLength = 0
		Me.txtSlabL_1.Name = "txtSlabL_1"
		Me.txtSlabL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSlabL_1.Size = New System.Drawing.Size(58, 20)
		Me.txtSlabL_1.TabIndex = 24
		'
		'txtSoilPropSlab_0
		'
		Me.txtSoilPropSlab_0.AcceptsReturn = True
		Me.txtSoilPropSlab_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtSoilPropSlab_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSoilPropSlab_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoilPropSlab_0.Location = New System.Drawing.Point(178, 251)
		Me.txtSoilPropSlab_0.MaxLength = 0
		Me.txtSoilPropSlab_0.Name = "txtSoilPropSlab_0"
		Me.txtSoilPropSlab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSoilPropSlab_0.Size = New System.Drawing.Size(67, 20)
		Me.txtSoilPropSlab_0.TabIndex = 8
		'
		'txtSoilPropSlab_1
		'
		Me.txtSoilPropSlab_1.AcceptsReturn = True
		Me.txtSoilPropSlab_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtSoilPropSlab_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSoilPropSlab_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoilPropSlab_1.Location = New System.Drawing.Point(178, 272)
		Me.txtSoilPropSlab_1.MaxLength = 0
		Me.txtSoilPropSlab_1.Name = "txtSoilPropSlab_1"
		Me.txtSoilPropSlab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSoilPropSlab_1.Size = New System.Drawing.Size(67, 20)
		Me.txtSoilPropSlab_1.TabIndex = 9
		'
		'txtSoilPropSlab_2
		'
		Me.txtSoilPropSlab_2.AcceptsReturn = True
		Me.txtSoilPropSlab_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtSoilPropSlab_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSoilPropSlab_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoilPropSlab_2.Location = New System.Drawing.Point(178, 293)
		Me.txtSoilPropSlab_2.MaxLength = 0
		Me.txtSoilPropSlab_2.Name = "txtSoilPropSlab_2"
		Me.txtSoilPropSlab_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSoilPropSlab_2.Size = New System.Drawing.Size(67, 20)
		Me.txtSoilPropSlab_2.TabIndex = 10
		'
		'txtSoilPropSlab_3
		'
		Me.txtSoilPropSlab_3.AcceptsReturn = True
		Me.txtSoilPropSlab_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtSoilPropSlab_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSoilPropSlab_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSoilPropSlab_3.Location = New System.Drawing.Point(178, 314)
		Me.txtSoilPropSlab_3.MaxLength = 0
		Me.txtSoilPropSlab_3.Name = "txtSoilPropSlab_3"
		Me.txtSoilPropSlab_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSoilPropSlab_3.Size = New System.Drawing.Size(67, 20)
		Me.txtSoilPropSlab_3.TabIndex = 11
		'
		'lblslab_7
		'
		Me.lblslab_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_7.Location = New System.Drawing.Point(253, 251)
		Me.lblslab_7.Name = "lblslab_7"
		Me.lblslab_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_7.Size = New System.Drawing.Size(358, 31)
		Me.lblslab_7.TabIndex = 142
		Me.lblslab_7.Text = "These values can be obtained directly from Barkan's tables or by calculation from" & _
			" other sources (see Help file Theory section)."
		'
		'lblslab_6
		'
		Me.lblslab_6.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_6.Location = New System.Drawing.Point(253, 299)
		Me.lblslab_6.Name = "lblslab_6"
		Me.lblslab_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_6.Size = New System.Drawing.Size(391, 31)
		Me.lblslab_6.TabIndex = 141
		Me.lblslab_6.Text = "If mass units are tonne and gravity=9.81m/s/s then soil properties are kN/m3."
		'
		'lblslab_1
		'
		Me.lblslab_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_1.Location = New System.Drawing.Point(16, 47)
		Me.lblslab_1.Name = "lblslab_1"
		Me.lblslab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_1.Size = New System.Drawing.Size(238, 58)
		Me.lblslab_1.TabIndex = 140
		Me.lblslab_1.Text = "Select the Length option ONLY if the global axes origin is at the centre of the f" & _
			"oundation slab. The Coordinates option is general and can be used regardless of " & _
			"axes origin location."
		'
		'lblslab_4
		'
		Me.lblslab_4.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_4.Location = New System.Drawing.Point(460, 71)
		Me.lblslab_4.Name = "lblslab_4"
		Me.lblslab_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_4.Size = New System.Drawing.Size(142, 31)
		Me.lblslab_4.TabIndex = 139
		Me.lblslab_4.Text = "NOTE. Axes origin must be at centre of slab"
		'
		'lblslab_5
		'
		Me.lblslab_5.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_5.Location = New System.Drawing.Point(372, 378)
		Me.lblslab_5.Name = "lblslab_5"
		Me.lblslab_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_5.Size = New System.Drawing.Size(152, 17)
		Me.lblslab_5.TabIndex = 138
		Me.lblslab_5.Text = "(Slab corners are red circles)"
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(478, 164)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(136, 19)
		Me.Label24.TabIndex = 106
		Me.Label24.Text = "Soil mass density (m/L3)"
		Me.Label24.Visible = False
		'
		'_Label20_2
		'
		Me._Label20_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label20_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label20_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label20_2.Location = New System.Drawing.Point(16, 173)
		Me._Label20_2.Name = "_Label20_2"
		Me._Label20_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label20_2.Size = New System.Drawing.Size(163, 34)
		Me._Label20_2.TabIndex = 80
		Me._Label20_2.Text = "NOTE. Units used here must be consistent with other input data"
		'
		'lblslab_2
		'
		Me.lblslab_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_2.Location = New System.Drawing.Point(457, 119)
		Me.lblslab_2.Name = "lblslab_2"
		Me.lblslab_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_2.Size = New System.Drawing.Size(28, 19)
		Me.lblslab_2.TabIndex = 62
		Me.lblslab_2.Text = "Lx"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(478, 140)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(178, 16)
		Me.Label7.TabIndex = 61
		Me.Label7.Text = "Distance from origin to driveshaft"
		Me.Label7.Visible = False
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(472, 149)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(181, 19)
		Me.Label6.TabIndex = 60
		Me.Label6.Text = "Height of foundation block           (Lz) "
		Me.Label6.Visible = False
		'
		'imgSlabLxLy
		'
		Me.imgSlabLxLy.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.imgSlabLxLy.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgSlabLxLy.Image = CType(resources.GetObject("imgSlabLxLy.Image"), System.Drawing.Image)
		Me.imgSlabLxLy.Location = New System.Drawing.Point(289, 47)
		Me.imgSlabLxLy.Name = "imgSlabLxLy"
		Me.imgSlabLxLy.Size = New System.Drawing.Size(122, 147)
		Me.imgSlabLxLy.TabIndex = 158
		Me.imgSlabLxLy.TabStop = False
		'
		'lblslab_0
		'
		Me.lblslab_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_0.Location = New System.Drawing.Point(13, 17)
		Me.lblslab_0.Name = "lblslab_0"
		Me.lblslab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_0.Size = New System.Drawing.Size(568, 25)
		Me.lblslab_0.TabIndex = 59
		Me.lblslab_0.Text = "The origin of the global axes must be the same as that used on the ""Foundation an" & _
			"d Equipment data"" tab."
		'
		'lblslab_3
		'
		Me.lblslab_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblslab_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblslab_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblslab_3.Location = New System.Drawing.Point(544, 119)
		Me.lblslab_3.Name = "lblslab_3"
		Me.lblslab_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblslab_3.Size = New System.Drawing.Size(25, 19)
		Me.lblslab_3.TabIndex = 58
		Me.lblslab_3.Text = "Ly"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(22, 227)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(268, 19)
		Me.Label5.TabIndex = 57
		Me.Label5.Text = "Soil properties (F/L3)"
		'
		'lblBarkanprops_0
		'
		Me.lblBarkanprops_0.BackColor = System.Drawing.SystemColors.Control
		Me.lblBarkanprops_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBarkanprops_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBarkanprops_0.Location = New System.Drawing.Point(22, 254)
		Me.lblBarkanprops_0.Name = "lblBarkanprops_0"
		Me.lblBarkanprops_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBarkanprops_0.Size = New System.Drawing.Size(157, 19)
		Me.lblBarkanprops_0.TabIndex = 56
		Me.lblBarkanprops_0.Text = "Elastic uniform compression, Cu "
		'
		'lblBarkanprops_1
		'
		Me.lblBarkanprops_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblBarkanprops_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBarkanprops_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBarkanprops_1.Location = New System.Drawing.Point(22, 275)
		Me.lblBarkanprops_1.Name = "lblBarkanprops_1"
		Me.lblBarkanprops_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBarkanprops_1.Size = New System.Drawing.Size(157, 19)
		Me.lblBarkanprops_1.TabIndex = 55
		Me.lblBarkanprops_1.Text = "Elastic uniform shear,            Cr "
		'
		'lblBarkanprops_2
		'
		Me.lblBarkanprops_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblBarkanprops_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBarkanprops_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBarkanprops_2.Location = New System.Drawing.Point(22, 296)
		Me.lblBarkanprops_2.Name = "lblBarkanprops_2"
		Me.lblBarkanprops_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBarkanprops_2.Size = New System.Drawing.Size(157, 19)
		Me.lblBarkanprops_2.TabIndex = 54
		Me.lblBarkanprops_2.Text = "Non-uniform compression, Cphi "
		'
		'lblBarkanprops_3
		'
		Me.lblBarkanprops_3.BackColor = System.Drawing.SystemColors.Control
		Me.lblBarkanprops_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBarkanprops_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBarkanprops_3.Location = New System.Drawing.Point(22, 317)
		Me.lblBarkanprops_3.Name = "lblBarkanprops_3"
		Me.lblBarkanprops_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBarkanprops_3.Size = New System.Drawing.Size(157, 19)
		Me.lblBarkanprops_3.TabIndex = 53
		Me.lblBarkanprops_3.Text = "Non-uniform shear,               Cs "
		'
		'_tabMain_TabPage3
		'
		Me._tabMain_TabPage3.BackColor = System.Drawing.SystemColors.ButtonFace
		Me._tabMain_TabPage3.Controls.Add(Me.gridPiles)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_6)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_5)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_3)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_2)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_1)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_0)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_4)
		Me._tabMain_TabPage3.Controls.Add(Me._Label20_3)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_7)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_8)
		Me._tabMain_TabPage3.Controls.Add(Me.lblPileGenError)
		Me._tabMain_TabPage3.Controls.Add(Me._lblPiles_17)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdPiles_1)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdPiles_0)
		Me._tabMain_TabPage3.Controls.Add(Me.txtPiles_4)
		Me._tabMain_TabPage3.Controls.Add(Me.txtPiles_3)
		Me._tabMain_TabPage3.Controls.Add(Me.txtPiles_2)
		Me._tabMain_TabPage3.Controls.Add(Me.txtPiles_1)
		Me._tabMain_TabPage3.Controls.Add(Me.txtPiles_0)
		Me._tabMain_TabPage3.Controls.Add(Me.txtPileData_0)
		Me._tabMain_TabPage3.Controls.Add(Me.picPlotPiles)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdGeneratePiles)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdPilesPlot)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdPilesGetProperties)
		Me._tabMain_TabPage3.Controls.Add(Me.Frame1)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdRunPiles)
		Me._tabMain_TabPage3.Controls.Add(Me.Frame2)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdPilesModelPlot)
		Me._tabMain_TabPage3.Controls.Add(Me.cmdUnitsHelp_3)
		Me._tabMain_TabPage3.Location = New System.Drawing.Point(4, 34)
		Me._tabMain_TabPage3.Name = "_tabMain_TabPage3"
		Me._tabMain_TabPage3.Size = New System.Drawing.Size(783, 422)
		Me._tabMain_TabPage3.TabIndex = 3
		Me._tabMain_TabPage3.Text = "Piles"
		'
		'gridPiles
		'
		Me.gridPiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.gridPiles.Location = New System.Drawing.Point(12, 82)
		Me.gridPiles.Name = "gridPiles"
		Me.gridPiles.Size = New System.Drawing.Size(185, 242)
		Me.gridPiles.TabIndex = 159
		'
		'_lblPiles_6
		'
		Me._lblPiles_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_6.Location = New System.Drawing.Point(215, 264)
		Me._lblPiles_6.Name = "_lblPiles_6"
		Me._lblPiles_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_6.Size = New System.Drawing.Size(79, 16)
		Me._lblPiles_6.TabIndex = 66
		Me._lblPiles_6.Text = "Direction (X, Y)"
		'
		'_lblPiles_5
		'
		Me._lblPiles_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_5.Location = New System.Drawing.Point(215, 309)
		Me._lblPiles_5.Name = "_lblPiles_5"
		Me._lblPiles_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_5.Size = New System.Drawing.Size(103, 16)
		Me._lblPiles_5.TabIndex = 67
		Me._lblPiles_5.Text = "Coord increment"
		'
		'_lblPiles_3
		'
		Me._lblPiles_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_3.Location = New System.Drawing.Point(215, 285)
		Me._lblPiles_3.Name = "_lblPiles_3"
		Me._lblPiles_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_3.Size = New System.Drawing.Size(108, 16)
		Me._lblPiles_3.TabIndex = 68
		Me._lblPiles_3.Text = "First pile co-ords X= "
		'
		'_lblPiles_2
		'
		Me._lblPiles_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_2.Location = New System.Drawing.Point(383, 243)
		Me._lblPiles_2.Name = "_lblPiles_2"
		Me._lblPiles_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_2.Size = New System.Drawing.Size(31, 16)
		Me._lblPiles_2.TabIndex = 69
		Me._lblPiles_2.Text = "piles"
		'
		'_lblPiles_1
		'
		Me._lblPiles_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_1.Location = New System.Drawing.Point(215, 243)
		Me._lblPiles_1.Name = "_lblPiles_1"
		Me._lblPiles_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_1.Size = New System.Drawing.Size(91, 16)
		Me._lblPiles_1.TabIndex = 70
		Me._lblPiles_1.Text = "Generate (number)"
		'
		'_lblPiles_0
		'
		Me._lblPiles_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_0.Location = New System.Drawing.Point(11, 9)
		Me._lblPiles_0.Name = "_lblPiles_0"
		Me._lblPiles_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_0.Size = New System.Drawing.Size(418, 34)
		Me._lblPiles_0.TabIndex = 71
		Me._lblPiles_0.Text = "The origin of the pile axes system must be the same as that used for mass coordina" & _
			"tes on the ""Foundation and Equipment data"" tab."
		'
		'_lblPiles_4
		'
		Me._lblPiles_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_4.Location = New System.Drawing.Point(380, 285)
		Me._lblPiles_4.Name = "_lblPiles_4"
		Me._lblPiles_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_4.Size = New System.Drawing.Size(25, 16)
		Me._lblPiles_4.TabIndex = 76
		Me._lblPiles_4.Text = "Y= "
		'
		'_Label20_3
		'
		Me._Label20_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label20_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label20_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label20_3.Location = New System.Drawing.Point(9, 382)
		Me._Label20_3.Name = "_Label20_3"
		Me._Label20_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label20_3.Size = New System.Drawing.Size(322, 19)
		Me._Label20_3.TabIndex = 81
		Me._Label20_3.Text = "NOTE. Units used here must be consistent with other input data"
		'
		'_lblPiles_7
		'
		Me._lblPiles_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_7.Location = New System.Drawing.Point(11, 57)
		Me._lblPiles_7.Name = "_lblPiles_7"
		Me._lblPiles_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_7.Size = New System.Drawing.Size(64, 16)
		Me._lblPiles_7.TabIndex = 82
		Me._lblPiles_7.Text = "Pile breadth"
		'
		'_lblPiles_8
		'
		Me._lblPiles_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_8.Location = New System.Drawing.Point(163, 57)
		Me._lblPiles_8.Name = "_lblPiles_8"
		Me._lblPiles_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_8.Size = New System.Drawing.Size(44, 16)
		Me._lblPiles_8.TabIndex = 83
		Me._lblPiles_8.Text = "Shape"
		'
		'lblPileGenError
		'
		Me.lblPileGenError.BackColor = System.Drawing.SystemColors.Control
		Me.lblPileGenError.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPileGenError.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPileGenError.Location = New System.Drawing.Point(383, 379)
		Me.lblPileGenError.Name = "lblPileGenError"
		Me.lblPileGenError.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPileGenError.Size = New System.Drawing.Size(307, 19)
		Me.lblPileGenError.TabIndex = 103
		Me.lblPileGenError.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'_lblPiles_17
		'
		Me._lblPiles_17.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_17.Location = New System.Drawing.Point(467, 352)
		Me._lblPiles_17.Name = "_lblPiles_17"
		Me._lblPiles_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_17.Size = New System.Drawing.Size(118, 19)
		Me._lblPiles_17.TabIndex = 137
		Me._lblPiles_17.Text = "(Piles are black circles)"
		'
		'txtPiles_4
		'
		Me.txtPiles_4.AcceptsReturn = True
		Me.txtPiles_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtPiles_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPiles_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPiles_4.Location = New System.Drawing.Point(329, 261)
		Me.txtPiles_4.MaxLength = 0
		Me.txtPiles_4.Name = "txtPiles_4"
		Me.txtPiles_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPiles_4.Size = New System.Drawing.Size(46, 20)
		Me.txtPiles_4.TabIndex = 1
		'
		'txtPiles_3
		'
		Me.txtPiles_3.AcceptsReturn = True
		Me.txtPiles_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtPiles_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPiles_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPiles_3.Location = New System.Drawing.Point(329, 306)
		Me.txtPiles_3.MaxLength = 0
		Me.txtPiles_3.Name = "txtPiles_3"
		Me.txtPiles_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPiles_3.Size = New System.Drawing.Size(46, 20)
		Me.txtPiles_3.TabIndex = 4
		'
		'txtPiles_2
		'
		Me.txtPiles_2.AcceptsReturn = True
		Me.txtPiles_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtPiles_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPiles_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPiles_2.Location = New System.Drawing.Point(407, 282)
		Me.txtPiles_2.MaxLength = 0
		Me.txtPiles_2.Name = "txtPiles_2"
		Me.txtPiles_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPiles_2.Size = New System.Drawing.Size(46, 20)
		Me.txtPiles_2.TabIndex = 3
		'
		'txtPiles_1
		'
		Me.txtPiles_1.AcceptsReturn = True
		Me.txtPiles_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtPiles_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPiles_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPiles_1.Location = New System.Drawing.Point(329, 282)
		Me.txtPiles_1.MaxLength = 0
		Me.txtPiles_1.Name = "txtPiles_1"
		Me.txtPiles_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPiles_1.Size = New System.Drawing.Size(46, 20)
		Me.txtPiles_1.TabIndex = 2
		'
		'txtPiles_0
		'
		Me.txtPiles_0.AcceptsReturn = True
		Me.txtPiles_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtPiles_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPiles_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPiles_0.Location = New System.Drawing.Point(329, 240)
		Me.txtPiles_0.MaxLength = 0
		Me.txtPiles_0.Name = "txtPiles_0"
		Me.txtPiles_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPiles_0.Size = New System.Drawing.Size(46, 20)
		Me.txtPiles_0.TabIndex = 0
		'
		'txtPileData_0
		'
		Me.txtPileData_0.AcceptsReturn = True
		Me.txtPileData_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtPileData_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPileData_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPileData_0.Location = New System.Drawing.Point(81, 54)
		Me.txtPileData_0.MaxLength = 0
		Me.txtPileData_0.Name = "txtPileData_0"
		Me.txtPileData_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPileData_0.Size = New System.Drawing.Size(76, 20)
		Me.txtPileData_0.TabIndex = 12
		'
		'picPlotPiles
		'
		Me.picPlotPiles.BackColor = System.Drawing.Color.White
		Me.picPlotPiles.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picPlotPiles.Cursor = System.Windows.Forms.Cursors.Default
		Me.picPlotPiles.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picPlotPiles.Location = New System.Drawing.Point(239, 84)
		Me.picPlotPiles.Name = "picPlotPiles"
		Me.picPlotPiles.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picPlotPiles.Size = New System.Drawing.Size(151, 151)
		Me.picPlotPiles.TabIndex = 74
		Me.picPlotPiles.TabStop = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optPileShape_1)
		Me.Frame1.Controls.Add(Me.optPileShape_0)
		Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(206, 50)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(154, 28)
		Me.Frame1.TabIndex = 84
		'
		'optPileShape_1
		'
		Me.optPileShape_1.BackColor = System.Drawing.SystemColors.Control
		Me.optPileShape_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPileShape_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPileShape_1.Location = New System.Drawing.Point(68, 5)
		Me.optPileShape_1.Name = "optPileShape_1"
		Me.optPileShape_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPileShape_1.Size = New System.Drawing.Size(64, 17)
		Me.optPileShape_1.TabIndex = 86
		Me.optPileShape_1.TabStop = True
		Me.optPileShape_1.Text = "circular"
		Me.optPileShape_1.UseVisualStyleBackColor = False
		'
		'optPileShape_0
		'
		Me.optPileShape_0.BackColor = System.Drawing.SystemColors.Control
		Me.optPileShape_0.Checked = True
		Me.optPileShape_0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPileShape_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPileShape_0.Location = New System.Drawing.Point(7, 6)
		Me.optPileShape_0.Name = "optPileShape_0"
		Me.optPileShape_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPileShape_0.Size = New System.Drawing.Size(72, 18)
		Me.optPileShape_0.TabIndex = 85
		Me.optPileShape_0.TabStop = True
		Me.optPileShape_0.Text = "square"
		Me.optPileShape_0.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txtPileSoilProps_4)
		Me.Frame2.Controls.Add(Me.txtPileSoilProps_3)
		Me.Frame2.Controls.Add(Me.txtPileSoilProps_2)
		Me.Frame2.Controls.Add(Me.txtPileSoilProps_1)
		Me.Frame2.Controls.Add(Me.txtPileSoilProps_0)
		Me.Frame2.Controls.Add(Me._lblPiles_16)
		Me.Frame2.Controls.Add(Me._lblPiles_15)
		Me.Frame2.Controls.Add(Me._lblPiles_14)
		Me.Frame2.Controls.Add(Me._lblPiles_13)
		Me.Frame2.Controls.Add(Me._lblPiles_12)
		Me.Frame2.Controls.Add(Me._lblPiles_11)
		Me.Frame2.Controls.Add(Me._lblPiles_10)
		Me.Frame2.Controls.Add(Me._lblPiles_9)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(542, 50)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(217, 274)
		Me.Frame2.TabIndex = 5
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Soil-Pile properties"
		'
		'txtPileSoilProps_4
		'
		Me.txtPileSoilProps_4.AcceptsReturn = True
		Me.txtPileSoilProps_4.BackColor = System.Drawing.SystemColors.Window
		Me.txtPileSoilProps_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPileSoilProps_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPileSoilProps_4.Location = New System.Drawing.Point(135, 213)
		Me.txtPileSoilProps_4.MaxLength = 0
		Me.txtPileSoilProps_4.Name = "txtPileSoilProps_4"
		Me.txtPileSoilProps_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPileSoilProps_4.Size = New System.Drawing.Size(76, 20)
		Me.txtPileSoilProps_4.TabIndex = 4
		Me.txtPileSoilProps_4.Text = "0"
		'
		'txtPileSoilProps_3
		'
		Me.txtPileSoilProps_3.AcceptsReturn = True
		Me.txtPileSoilProps_3.BackColor = System.Drawing.SystemColors.Window
		Me.txtPileSoilProps_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPileSoilProps_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPileSoilProps_3.Location = New System.Drawing.Point(135, 132)
		Me.txtPileSoilProps_3.MaxLength = 0
		Me.txtPileSoilProps_3.Name = "txtPileSoilProps_3"
		Me.txtPileSoilProps_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPileSoilProps_3.Size = New System.Drawing.Size(76, 20)
		Me.txtPileSoilProps_3.TabIndex = 3
		Me.txtPileSoilProps_3.Text = "1.0"
		'
		'txtPileSoilProps_2
		'
		Me.txtPileSoilProps_2.AcceptsReturn = True
		Me.txtPileSoilProps_2.BackColor = System.Drawing.SystemColors.Window
		Me.txtPileSoilProps_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPileSoilProps_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPileSoilProps_2.Location = New System.Drawing.Point(135, 111)
		Me.txtPileSoilProps_2.MaxLength = 0
		Me.txtPileSoilProps_2.Name = "txtPileSoilProps_2"
		Me.txtPileSoilProps_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPileSoilProps_2.Size = New System.Drawing.Size(76, 20)
		Me.txtPileSoilProps_2.TabIndex = 2
		Me.txtPileSoilProps_2.Text = "0.5"
		'
		'txtPileSoilProps_1
		'
		Me.txtPileSoilProps_1.AcceptsReturn = True
		Me.txtPileSoilProps_1.BackColor = System.Drawing.SystemColors.Window
		Me.txtPileSoilProps_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPileSoilProps_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPileSoilProps_1.Location = New System.Drawing.Point(135, 69)
		Me.txtPileSoilProps_1.MaxLength = 0
		Me.txtPileSoilProps_1.Name = "txtPileSoilProps_1"
		Me.txtPileSoilProps_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPileSoilProps_1.Size = New System.Drawing.Size(76, 20)
		Me.txtPileSoilProps_1.TabIndex = 1
		'
		'txtPileSoilProps_0
		'
		Me.txtPileSoilProps_0.AcceptsReturn = True
		Me.txtPileSoilProps_0.BackColor = System.Drawing.SystemColors.Window
		Me.txtPileSoilProps_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPileSoilProps_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPileSoilProps_0.Location = New System.Drawing.Point(135, 45)
		Me.txtPileSoilProps_0.MaxLength = 0
		Me.txtPileSoilProps_0.Name = "txtPileSoilProps_0"
		Me.txtPileSoilProps_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPileSoilProps_0.Size = New System.Drawing.Size(76, 20)
		Me.txtPileSoilProps_0.TabIndex = 0
		'
		'_lblPiles_16
		'
		Me._lblPiles_16.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_16.Location = New System.Drawing.Point(21, 114)
		Me._lblPiles_16.Name = "_lblPiles_16"
		Me._lblPiles_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_16.Size = New System.Drawing.Size(64, 16)
		Me._lblPiles_16.TabIndex = 108
		Me._lblPiles_16.Text = "vertical"
		'
		'_lblPiles_15
		'
		Me._lblPiles_15.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_15.Location = New System.Drawing.Point(9, 201)
		Me._lblPiles_15.Name = "_lblPiles_15"
		Me._lblPiles_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_15.Size = New System.Drawing.Size(124, 40)
		Me._lblPiles_15.TabIndex = 105
		Me._lblPiles_15.Text = "Z coordinate of horizontal plane about which rotation occurs (-ve)"
		'
		'_lblPiles_14
		'
		Me._lblPiles_14.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_14.Location = New System.Drawing.Point(21, 135)
		Me._lblPiles_14.Name = "_lblPiles_14"
		Me._lblPiles_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_14.Size = New System.Drawing.Size(94, 16)
		Me._lblPiles_14.TabIndex = 104
		Me._lblPiles_14.Text = "horizontal"
		'
		'_lblPiles_13
		'
		Me._lblPiles_13.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_13.Location = New System.Drawing.Point(9, 96)
		Me._lblPiles_13.Name = "_lblPiles_13"
		Me._lblPiles_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_13.Size = New System.Drawing.Size(160, 16)
		Me._lblPiles_13.TabIndex = 97
		Me._lblPiles_13.Text = "Pile group factors (<= 1)"
		'
		'_lblPiles_12
		'
		Me._lblPiles_12.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_12.Location = New System.Drawing.Point(9, 24)
		Me._lblPiles_12.Name = "_lblPiles_12"
		Me._lblPiles_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_12.Size = New System.Drawing.Size(199, 16)
		Me._lblPiles_12.TabIndex = 96
		Me._lblPiles_12.Text = "Stiffness values are those of a single pile"
		'
		'_lblPiles_11
		'
		Me._lblPiles_11.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_11.Location = New System.Drawing.Point(21, 156)
		Me._lblPiles_11.Name = "_lblPiles_11"
		Me._lblPiles_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_11.Size = New System.Drawing.Size(184, 31)
		Me._lblPiles_11.TabIndex = 95
		Me._lblPiles_11.Text = "Pile group factors = (group stiffness) / (single pile stiffness)"
		'
		'_lblPiles_10
		'
		Me._lblPiles_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_10.Location = New System.Drawing.Point(9, 72)
		Me._lblPiles_10.Name = "_lblPiles_10"
		Me._lblPiles_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_10.Size = New System.Drawing.Size(121, 16)
		Me._lblPiles_10.TabIndex = 94
		Me._lblPiles_10.Text = "Horizontal stiffness (F/L)"
		'
		'_lblPiles_9
		'
		Me._lblPiles_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblPiles_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPiles_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblPiles_9.Location = New System.Drawing.Point(9, 48)
		Me._lblPiles_9.Name = "_lblPiles_9"
		Me._lblPiles_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPiles_9.Size = New System.Drawing.Size(121, 16)
		Me._lblPiles_9.TabIndex = 89
		Me._lblPiles_9.Text = "Vertical stiffness     (F/L)"
		'
		'cmdUnitsHelp_3
		'
		Me.cmdUnitsHelp_3.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUnitsHelp_3.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUnitsHelp_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUnitsHelp_3.Location = New System.Drawing.Point(347, 378)
		Me.cmdUnitsHelp_3.Name = "cmdUnitsHelp_3"
		Me.cmdUnitsHelp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUnitsHelp_3.Size = New System.Drawing.Size(24, 21)
		Me.cmdUnitsHelp_3.TabIndex = 158
		Me.cmdUnitsHelp_3.Text = "?"
		Me.cmdUnitsHelp_3.UseVisualStyleBackColor = False
		'
		'_tabMain_TabPage4
		'
		Me._tabMain_TabPage4.Controls.Add(Me.cmdPrintResultsDisplay_2)
		Me._tabMain_TabPage4.Controls.Add(Me.cmdPrintResultsDisplay_0)
		Me._tabMain_TabPage4.Controls.Add(Me.txtResults)
		Me._tabMain_TabPage4.Controls.Add(Me.Label1)
		Me._tabMain_TabPage4.Location = New System.Drawing.Point(4, 34)
		Me._tabMain_TabPage4.Name = "_tabMain_TabPage4"
		Me._tabMain_TabPage4.Size = New System.Drawing.Size(783, 422)
		Me._tabMain_TabPage4.TabIndex = 4
		Me._tabMain_TabPage4.Text = "Results display"
		'
		'txtResults
		'
		Me.txtResults.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtResults.Location = New System.Drawing.Point(3, 32)
		Me.txtResults.Name = "txtResults"
		Me.txtResults.Size = New System.Drawing.Size(777, 387)
		Me.txtResults.TabIndex = 44
		Me.txtResults.Text = ""
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(227, 10)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(415, 19)
		Me.Label1.TabIndex = 143
		Me.Label1.Text = "For formatted and titled output select the 'Print Output' menu item."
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
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'dgvContextMenuStrip
		'
		Me.dgvContextMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.dgvContextCopy, Me.dgvContextPaste})
		Me.dgvContextMenuStrip.Name = "dgvContextMenuStrip"
		Me.dgvContextMenuStrip.Size = New System.Drawing.Size(103, 48)
		'
		'dgvContextCopy
		'
		Me.dgvContextCopy.Image = CType(resources.GetObject("dgvContextCopy.Image"), System.Drawing.Image)
		Me.dgvContextCopy.Name = "dgvContextCopy"
		Me.dgvContextCopy.Size = New System.Drawing.Size(102, 22)
		Me.dgvContextCopy.Text = "Copy"
		'
		'dgvContextPaste
		'
		Me.dgvContextPaste.Image = CType(resources.GetObject("dgvContextPaste.Image"), System.Drawing.Image)
		Me.dgvContextPaste.Name = "dgvContextPaste"
		Me.dgvContextPaste.Size = New System.Drawing.Size(102, 22)
		Me.dgvContextPaste.Text = "Paste"
		'
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.ButtonFace
		Me.ClientSize = New System.Drawing.Size(837, 590)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.tabMain)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(11, 40)
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Vibrating Machine Foundations"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.tabMain.ResumeLayout(False)
		Me._tabMain_TabPage0.ResumeLayout(False)
		Me._tabMain_TabPage0.PerformLayout()
		CType(Me.gridMass, System.ComponentModel.ISupportInitialize).EndInit()
		Me._tabMain_TabPage1.ResumeLayout(False)
		CType(Me.gridDataPoints, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraDynamic.ResumeLayout(False)
		Me.fraDynamic.PerformLayout()
		CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
		Me._tabMain_TabPage2.ResumeLayout(False)
		Me._tabMain_TabPage2.PerformLayout()
		CType(Me.picSlabPlot, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraSlabDimensions.ResumeLayout(False)
		Me.fraSlabCoords.ResumeLayout(False)
		Me.fraSlabCoords.PerformLayout()
		CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgSlabLxLy, System.ComponentModel.ISupportInitialize).EndInit()
		Me._tabMain_TabPage3.ResumeLayout(False)
		Me._tabMain_TabPage3.PerformLayout()
		CType(Me.gridPiles, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picPlotPiles, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me._tabMain_TabPage4.ResumeLayout(False)
		Me.dgvContextMenuStrip.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
