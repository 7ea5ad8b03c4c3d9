Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cboHoistClass = New System.Windows.Forms.ComboBox
		Me.lblResults10 = New System.Windows.Forms.Label
		Me.lblResults8 = New System.Windows.Forms.Label
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuFileM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuBar = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuMRU = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintOutputM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.cmdDefinitions = New System.Windows.Forms.Button
		Me.picBeam = New System.Windows.Forms.PictureBox
		Me.cmdUserSection = New System.Windows.Forms.Button
		Me.lstWarnings = New System.Windows.Forms.ListBox
		Me.lstErrors = New System.Windows.Forms.ListBox
		Me.cmdViewCalcDetails = New System.Windows.Forms.Button
		Me.txtSpan2_K_LTB = New System.Windows.Forms.TextBox
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.optWelded = New System.Windows.Forms.RadioButton
		Me.optRolled = New System.Windows.Forms.RadioButton
		Me.txtEndStopDistance = New System.Windows.Forms.TextBox
		Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.fraFlanges = New System.Windows.Forms.GroupBox
		Me.optFlangeTaper = New System.Windows.Forms.RadioButton
		Me.optFlangeParallel = New System.Windows.Forms.RadioButton
		Me.lstSections = New System.Windows.Forms.ListBox
		Me.Combo_sect = New System.Windows.Forms.ComboBox
		Me.txtSpan1 = New System.Windows.Forms.TextBox
		Me.txtSpan2 = New System.Windows.Forms.TextBox
		Me.txtSpan1_K_LTB = New System.Windows.Forms.TextBox
		Me.chkEndStop = New System.Windows.Forms.CheckBox
		Me.Frame1 = New System.Windows.Forms.Panel
		Me.picSpanCant = New System.Windows.Forms.PictureBox
		Me.picSpanSS = New System.Windows.Forms.PictureBox
		Me.optSpanSimple = New System.Windows.Forms.RadioButton
		Me.optSpanCantilever = New System.Windows.Forms.RadioButton
		Me.Label15 = New System.Windows.Forms.Label
		Me.txtFy = New System.Windows.Forms.TextBox
		Me.txtWheelDistance = New System.Windows.Forms.TextBox
		Me.txtHoistVelocity = New System.Windows.Forms.TextBox
		Me.txtWheelCentres = New System.Windows.Forms.TextBox
		Me.txtTrolleyWeight = New System.Windows.Forms.TextBox
		Me.txtSWL = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.lblSection = New System.Windows.Forms.Label
		Me.lblNotes = New System.Windows.Forms.Label
		Me.lblPassFail_7_5_2 = New System.Windows.Forms.Label
		Me.lblPassFail_7_5_1 = New System.Windows.Forms.Label
		Me.lblIR24 = New System.Windows.Forms.Label
		Me.lblIR23 = New System.Windows.Forms.Label
		Me.lblIR22 = New System.Windows.Forms.Label
		Me.lblIR21 = New System.Windows.Forms.Label
		Me.lblIR20 = New System.Windows.Forms.Label
		Me.lblPassFail_end_A_1 = New System.Windows.Forms.Label
		Me.lblIR14 = New System.Windows.Forms.Label
		Me.lblIR13 = New System.Windows.Forms.Label
		Me.lblIR12 = New System.Windows.Forms.Label
		Me.lblIR11 = New System.Windows.Forms.Label
		Me.lblPassFail_span_A_1 = New System.Windows.Forms.Label
		Me.lblIR10 = New System.Windows.Forms.Label
		Me.lblIR9 = New System.Windows.Forms.Label
		Me.lblIR8 = New System.Windows.Forms.Label
		Me.lblIR7 = New System.Windows.Forms.Label
		Me.lblIR6 = New System.Windows.Forms.Label
		Me.lblPassFail_end_6_7 = New System.Windows.Forms.Label
		Me.lblIR5 = New System.Windows.Forms.Label
		Me.lblIR4 = New System.Windows.Forms.Label
		Me.lblPassFail_span_6_7 = New System.Windows.Forms.Label
		Me.lblIR3 = New System.Windows.Forms.Label
		Me.lblIR2 = New System.Windows.Forms.Label
		Me.lblIR1 = New System.Windows.Forms.Label
		Me.lblResults9 = New System.Windows.Forms.Label
		Me.lblResults7 = New System.Windows.Forms.Label
		Me.lblResults6 = New System.Windows.Forms.Label
		Me.lblResults5 = New System.Windows.Forms.Label
		Me.lblResults4 = New System.Windows.Forms.Label
		Me.lblResults3 = New System.Windows.Forms.Label
		Me.lblResults2 = New System.Windows.Forms.Label
		Me.lblResults1 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.lblLine1 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.lblspan2_K_LTB = New System.Windows.Forms.Label
		Me.lblspan1_K_LTB = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.label9 = New System.Windows.Forms.Label
		Me.lblSpan1 = New System.Windows.Forms.Label
		Me.lblSpan2 = New System.Windows.Forms.Label
		Me.lblError = New System.Windows.Forms.Label
		Me.label8 = New System.Windows.Forms.Label
		Me.label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
		Me.dlgSave = New System.Windows.Forms.SaveFileDialog
		Me.MainMenu1.SuspendLayout()
		CType(Me.picBeam, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame2.SuspendLayout()
		Me.fraFlanges.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.picSpanCant, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picSpanSS, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cboHoistClass
		'
		Me.cboHoistClass.BackColor = System.Drawing.SystemColors.Window
		Me.cboHoistClass.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboHoistClass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboHoistClass.Location = New System.Drawing.Point(153, 117)
		Me.cboHoistClass.Name = "cboHoistClass"
		Me.cboHoistClass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboHoistClass.Size = New System.Drawing.Size(67, 21)
		Me.cboHoistClass.TabIndex = 3
		Me.cboHoistClass.Text = "HC1"
		Me.ToolTip1.SetToolTip(Me.cboHoistClass, " BS EN 1991-3 Annex B ")
		'
		'lblResults10
		'
		Me.lblResults10.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults10.Location = New System.Drawing.Point(822, 258)
		Me.lblResults10.Name = "lblResults10"
		Me.lblResults10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults10.Size = New System.Drawing.Size(64, 16)
		Me.lblResults10.TabIndex = 58
		Me.lblResults10.Text = " "
		Me.ToolTip1.SetToolTip(Me.lblResults10, "For span2 / delta 2 > 250 this turns yellow ")
		'
		'lblResults8
		'
		Me.lblResults8.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults8.Location = New System.Drawing.Point(822, 237)
		Me.lblResults8.Name = "lblResults8"
		Me.lblResults8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults8.Size = New System.Drawing.Size(64, 16)
		Me.lblResults8.TabIndex = 56
		Me.lblResults8.Text = " "
		Me.ToolTip1.SetToolTip(Me.lblResults8, "For span1 / delta1 > 500 this turns yellow ")
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileM, Me.mnuPrintOutputM, Me.mnuHelpM})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(904, 24)
		Me.MainMenu1.TabIndex = 91
		'
		'mnuFileM
		'
		Me.mnuFileM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.mnuBar, Me.mnuExit, Me.ToolStripMenuItem1, Me.mnuMRU})
		Me.mnuFileM.Name = "mnuFileM"
		Me.mnuFileM.Size = New System.Drawing.Size(37, 20)
		Me.mnuFileM.Text = "File"
		'
		'mnuOpen
		'
		Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
		Me.mnuOpen.Name = "mnuOpen"
		Me.mnuOpen.Size = New System.Drawing.Size(155, 22)
		Me.mnuOpen.Text = "Open input file"
		'
		'mnuSave
		'
		Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
		Me.mnuSave.Name = "mnuSave"
		Me.mnuSave.Size = New System.Drawing.Size(155, 22)
		Me.mnuSave.Text = "Save input data"
		'
		'mnuBar
		'
		Me.mnuBar.Name = "mnuBar"
		Me.mnuBar.Size = New System.Drawing.Size(152, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(155, 22)
		Me.mnuExit.Text = "Exit"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(152, 6)
		'
		'mnuMRU
		'
		Me.mnuMRU.Name = "mnuMRU"
		Me.mnuMRU.Size = New System.Drawing.Size(155, 22)
		Me.mnuMRU.Text = "Recent files..."
		'
		'mnuPrintOutputM
		'
		Me.mnuPrintOutputM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrint, Me.mnuPrintPreview})
		Me.mnuPrintOutputM.Name = "mnuPrintOutputM"
		Me.mnuPrintOutputM.Size = New System.Drawing.Size(83, 20)
		Me.mnuPrintOutputM.Text = "Print output"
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
		'mnuHelpM
		'
		Me.mnuHelpM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout})
		Me.mnuHelpM.Name = "mnuHelpM"
		Me.mnuHelpM.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelpM.Text = "Help"
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(107, 22)
		Me.mnuHelpAbout.Text = "About"
		'
		'cmdDefinitions
		'
		Me.cmdDefinitions.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDefinitions.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDefinitions.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDefinitions.Location = New System.Drawing.Point(507, 48)
		Me.cmdDefinitions.Name = "cmdDefinitions"
		Me.cmdDefinitions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDefinitions.Size = New System.Drawing.Size(79, 37)
		Me.cmdDefinitions.TabIndex = 89
		Me.cmdDefinitions.Text = "View Definitions"
		Me.cmdDefinitions.UseVisualStyleBackColor = True
		'
		'picBeam
		'
		Me.picBeam.BackColor = System.Drawing.Color.White
		Me.picBeam.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picBeam.Cursor = System.Windows.Forms.Cursors.Default
		Me.picBeam.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picBeam.Location = New System.Drawing.Point(627, 66)
		Me.picBeam.Name = "picBeam"
		Me.picBeam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picBeam.Size = New System.Drawing.Size(265, 64)
		Me.picBeam.TabIndex = 88
		Me.picBeam.TabStop = False
		'
		'cmdUserSection
		'
		Me.cmdUserSection.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUserSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUserSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUserSection.Location = New System.Drawing.Point(255, 456)
		Me.cmdUserSection.Name = "cmdUserSection"
		Me.cmdUserSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUserSection.Size = New System.Drawing.Size(166, 28)
		Me.cmdUserSection.TabIndex = 87
		Me.cmdUserSection.Text = "Input section directly"
		Me.cmdUserSection.UseVisualStyleBackColor = True
		'
		'lstWarnings
		'
		Me.lstWarnings.BackColor = System.Drawing.SystemColors.Window
		Me.lstWarnings.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstWarnings.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstWarnings.Location = New System.Drawing.Point(429, 368)
		Me.lstWarnings.Name = "lstWarnings"
		Me.lstWarnings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstWarnings.Size = New System.Drawing.Size(175, 30)
		Me.lstWarnings.TabIndex = 51
		Me.lstWarnings.Visible = False
		'
		'lstErrors
		'
		Me.lstErrors.BackColor = System.Drawing.SystemColors.Window
		Me.lstErrors.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstErrors.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstErrors.Location = New System.Drawing.Point(429, 334)
		Me.lstErrors.Name = "lstErrors"
		Me.lstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstErrors.Size = New System.Drawing.Size(175, 30)
		Me.lstErrors.TabIndex = 50
		Me.lstErrors.Visible = False
		'
		'cmdViewCalcDetails
		'
		Me.cmdViewCalcDetails.BackColor = System.Drawing.SystemColors.Control
		Me.cmdViewCalcDetails.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdViewCalcDetails.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdViewCalcDetails.Location = New System.Drawing.Point(432, 456)
		Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
		Me.cmdViewCalcDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdViewCalcDetails.Size = New System.Drawing.Size(175, 28)
		Me.cmdViewCalcDetails.TabIndex = 43
		Me.cmdViewCalcDetails.Text = "View calculation details"
		Me.cmdViewCalcDetails.UseVisualStyleBackColor = True
		'
		'txtSpan2_K_LTB
		'
		Me.txtSpan2_K_LTB.AcceptsReturn = True
		Me.txtSpan2_K_LTB.BackColor = System.Drawing.SystemColors.Window
		Me.txtSpan2_K_LTB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSpan2_K_LTB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpan2_K_LTB.Location = New System.Drawing.Point(153, 378)
		Me.txtSpan2_K_LTB.MaxLength = 0
		Me.txtSpan2_K_LTB.Name = "txtSpan2_K_LTB"
		Me.txtSpan2_K_LTB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSpan2_K_LTB.Size = New System.Drawing.Size(67, 20)
		Me.txtSpan2_K_LTB.TabIndex = 9
		Me.txtSpan2_K_LTB.Text = "2.0"
		Me.txtSpan2_K_LTB.Visible = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.optWelded)
		Me.Frame2.Controls.Add(Me.optRolled)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(429, 294)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(175, 34)
		Me.Frame2.TabIndex = 37
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Section is "
		'
		'optWelded
		'
		Me.optWelded.BackColor = System.Drawing.SystemColors.Control
		Me.optWelded.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optWelded.Cursor = System.Windows.Forms.Cursors.Default
		Me.optWelded.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optWelded.Location = New System.Drawing.Point(96, 15)
		Me.optWelded.Name = "optWelded"
		Me.optWelded.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optWelded.Size = New System.Drawing.Size(70, 16)
		Me.optWelded.TabIndex = 39
		Me.optWelded.TabStop = True
		Me.optWelded.Text = "Welded"
		Me.optWelded.UseVisualStyleBackColor = False
		'
		'optRolled
		'
		Me.optRolled.BackColor = System.Drawing.SystemColors.Control
		Me.optRolled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optRolled.Checked = True
		Me.optRolled.Cursor = System.Windows.Forms.Cursors.Default
		Me.optRolled.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optRolled.Location = New System.Drawing.Point(9, 15)
		Me.optRolled.Name = "optRolled"
		Me.optRolled.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optRolled.Size = New System.Drawing.Size(70, 16)
		Me.optRolled.TabIndex = 38
		Me.optRolled.TabStop = True
		Me.optRolled.Text = "Rolled"
		Me.optRolled.UseVisualStyleBackColor = False
		'
		'txtEndStopDistance
		'
		Me.txtEndStopDistance.AcceptsReturn = True
		Me.txtEndStopDistance.BackColor = System.Drawing.SystemColors.Window
		Me.txtEndStopDistance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEndStopDistance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEndStopDistance.Location = New System.Drawing.Point(423, 93)
		Me.txtEndStopDistance.MaxLength = 0
		Me.txtEndStopDistance.Name = "txtEndStopDistance"
		Me.txtEndStopDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEndStopDistance.Size = New System.Drawing.Size(67, 20)
		Me.txtEndStopDistance.TabIndex = 12
		'
		'fraFlanges
		'
		Me.fraFlanges.BackColor = System.Drawing.SystemColors.Control
		Me.fraFlanges.Controls.Add(Me.optFlangeTaper)
		Me.fraFlanges.Controls.Add(Me.optFlangeParallel)
		Me.fraFlanges.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraFlanges.Location = New System.Drawing.Point(429, 258)
		Me.fraFlanges.Name = "fraFlanges"
		Me.fraFlanges.Padding = New System.Windows.Forms.Padding(0)
		Me.fraFlanges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraFlanges.Size = New System.Drawing.Size(175, 35)
		Me.fraFlanges.TabIndex = 30
		Me.fraFlanges.TabStop = False
		Me.fraFlanges.Text = "Flanges are "
		'
		'optFlangeTaper
		'
		Me.optFlangeTaper.BackColor = System.Drawing.SystemColors.Control
		Me.optFlangeTaper.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optFlangeTaper.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFlangeTaper.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFlangeTaper.Location = New System.Drawing.Point(96, 15)
		Me.optFlangeTaper.Name = "optFlangeTaper"
		Me.optFlangeTaper.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFlangeTaper.Size = New System.Drawing.Size(70, 18)
		Me.optFlangeTaper.TabIndex = 32
		Me.optFlangeTaper.TabStop = True
		Me.optFlangeTaper.Text = "Tapered"
		Me.optFlangeTaper.UseVisualStyleBackColor = False
		'
		'optFlangeParallel
		'
		Me.optFlangeParallel.BackColor = System.Drawing.SystemColors.Control
		Me.optFlangeParallel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optFlangeParallel.Checked = True
		Me.optFlangeParallel.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFlangeParallel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFlangeParallel.Location = New System.Drawing.Point(9, 15)
		Me.optFlangeParallel.Name = "optFlangeParallel"
		Me.optFlangeParallel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFlangeParallel.Size = New System.Drawing.Size(70, 16)
		Me.optFlangeParallel.TabIndex = 31
		Me.optFlangeParallel.TabStop = True
		Me.optFlangeParallel.Text = "Parallel"
		Me.optFlangeParallel.UseVisualStyleBackColor = False
		'
		'lstSections
		'
		Me.lstSections.BackColor = System.Drawing.SystemColors.Window
		Me.lstSections.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstSections.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstSections.Location = New System.Drawing.Point(255, 276)
		Me.lstSections.Name = "lstSections"
		Me.lstSections.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstSections.Size = New System.Drawing.Size(163, 173)
		Me.lstSections.TabIndex = 28
		'
		'Combo_sect
		'
		Me.Combo_sect.BackColor = System.Drawing.SystemColors.Control
		Me.Combo_sect.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo_sect.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo_sect.Location = New System.Drawing.Point(255, 255)
		Me.Combo_sect.Name = "Combo_sect"
		Me.Combo_sect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo_sect.Size = New System.Drawing.Size(163, 21)
		Me.Combo_sect.TabIndex = 27
		Me.Combo_sect.Text = "British"
		'
		'txtSpan1
		'
		Me.txtSpan1.AcceptsReturn = True
		Me.txtSpan1.BackColor = System.Drawing.SystemColors.Window
		Me.txtSpan1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSpan1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpan1.Location = New System.Drawing.Point(153, 267)
		Me.txtSpan1.MaxLength = 0
		Me.txtSpan1.Name = "txtSpan1"
		Me.txtSpan1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSpan1.Size = New System.Drawing.Size(67, 20)
		Me.txtSpan1.TabIndex = 6
		Me.txtSpan1.Text = " "
		Me.txtSpan1.Visible = False
		'
		'txtSpan2
		'
		Me.txtSpan2.AcceptsReturn = True
		Me.txtSpan2.BackColor = System.Drawing.SystemColors.Window
		Me.txtSpan2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSpan2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpan2.Location = New System.Drawing.Point(153, 288)
		Me.txtSpan2.MaxLength = 0
		Me.txtSpan2.Name = "txtSpan2"
		Me.txtSpan2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSpan2.Size = New System.Drawing.Size(67, 20)
		Me.txtSpan2.TabIndex = 7
		Me.txtSpan2.Visible = False
		'
		'txtSpan1_K_LTB
		'
		Me.txtSpan1_K_LTB.AcceptsReturn = True
		Me.txtSpan1_K_LTB.BackColor = System.Drawing.SystemColors.Window
		Me.txtSpan1_K_LTB.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSpan1_K_LTB.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpan1_K_LTB.Location = New System.Drawing.Point(153, 357)
		Me.txtSpan1_K_LTB.MaxLength = 0
		Me.txtSpan1_K_LTB.Name = "txtSpan1_K_LTB"
		Me.txtSpan1_K_LTB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSpan1_K_LTB.Size = New System.Drawing.Size(67, 20)
		Me.txtSpan1_K_LTB.TabIndex = 8
		Me.txtSpan1_K_LTB.Text = "1.0 "
		'
		'chkEndStop
		'
		Me.chkEndStop.BackColor = System.Drawing.SystemColors.Control
		Me.chkEndStop.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkEndStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEndStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEndStop.Location = New System.Drawing.Point(258, 123)
		Me.chkEndStop.Name = "chkEndStop"
		Me.chkEndStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEndStop.Size = New System.Drawing.Size(232, 19)
		Me.chkEndStop.TabIndex = 13
		Me.chkEndStop.Text = "End is fully supported (fig 6.2)"
		Me.chkEndStop.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.picSpanCant)
		Me.Frame1.Controls.Add(Me.picSpanSS)
		Me.Frame1.Controls.Add(Me.optSpanSimple)
		Me.Frame1.Controls.Add(Me.optSpanCantilever)
		Me.Frame1.Controls.Add(Me.Label15)
		Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(9, 159)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(202, 106)
		Me.Frame1.TabIndex = 22
		Me.Frame1.Text = "Span type"
		'
		'picSpanCant
		'
		Me.picSpanCant.BackColor = System.Drawing.SystemColors.Control
		Me.picSpanCant.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picSpanCant.Cursor = System.Windows.Forms.Cursors.Default
		Me.picSpanCant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picSpanCant.Image = CType(resources.GetObject("picSpanCant.Image"), System.Drawing.Image)
		Me.picSpanCant.Location = New System.Drawing.Point(10, 60)
		Me.picSpanCant.Name = "picSpanCant"
		Me.picSpanCant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picSpanCant.Size = New System.Drawing.Size(129, 40)
		Me.picSpanCant.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picSpanCant.TabIndex = 36
		Me.picSpanCant.TabStop = False
		Me.picSpanCant.Visible = False
		'
		'picSpanSS
		'
		Me.picSpanSS.BackColor = System.Drawing.SystemColors.Control
		Me.picSpanSS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.picSpanSS.Cursor = System.Windows.Forms.Cursors.Default
		Me.picSpanSS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.picSpanSS.Image = CType(resources.GetObject("picSpanSS.Image"), System.Drawing.Image)
		Me.picSpanSS.Location = New System.Drawing.Point(9, 60)
		Me.picSpanSS.Name = "picSpanSS"
		Me.picSpanSS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picSpanSS.Size = New System.Drawing.Size(129, 40)
		Me.picSpanSS.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picSpanSS.TabIndex = 35
		Me.picSpanSS.TabStop = False
		Me.picSpanSS.Visible = False
		'
		'optSpanSimple
		'
		Me.optSpanSimple.BackColor = System.Drawing.SystemColors.Control
		Me.optSpanSimple.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optSpanSimple.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSpanSimple.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpanSimple.Location = New System.Drawing.Point(10, 16)
		Me.optSpanSimple.Name = "optSpanSimple"
		Me.optSpanSimple.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSpanSimple.Size = New System.Drawing.Size(129, 19)
		Me.optSpanSimple.TabIndex = 4
		Me.optSpanSimple.TabStop = True
		Me.optSpanSimple.Text = "Simply supported"
		Me.optSpanSimple.UseVisualStyleBackColor = False
		'
		'optSpanCantilever
		'
		Me.optSpanCantilever.BackColor = System.Drawing.SystemColors.Control
		Me.optSpanCantilever.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.optSpanCantilever.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSpanCantilever.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpanCantilever.Location = New System.Drawing.Point(9, 39)
		Me.optSpanCantilever.Name = "optSpanCantilever"
		Me.optSpanCantilever.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSpanCantilever.Size = New System.Drawing.Size(130, 22)
		Me.optSpanCantilever.TabIndex = 5
		Me.optSpanCantilever.TabStop = True
		Me.optSpanCantilever.Text = "Cantilever"
		Me.optSpanCantilever.UseVisualStyleBackColor = False
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(0, 0)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(88, 13)
		Me.Label15.TabIndex = 42
		Me.Label15.Text = "Span type"
		'
		'txtFy
		'
		Me.txtFy.AcceptsReturn = True
		Me.txtFy.BackColor = System.Drawing.SystemColors.Window
		Me.txtFy.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFy.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFy.Location = New System.Drawing.Point(153, 405)
		Me.txtFy.MaxLength = 0
		Me.txtFy.Name = "txtFy"
		Me.txtFy.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFy.Size = New System.Drawing.Size(67, 20)
		Me.txtFy.TabIndex = 10
		'
		'txtWheelDistance
		'
		Me.txtWheelDistance.AcceptsReturn = True
		Me.txtWheelDistance.BackColor = System.Drawing.SystemColors.Window
		Me.txtWheelDistance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWheelDistance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWheelDistance.Location = New System.Drawing.Point(423, 168)
		Me.txtWheelDistance.MaxLength = 0
		Me.txtWheelDistance.Name = "txtWheelDistance"
		Me.txtWheelDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWheelDistance.Size = New System.Drawing.Size(67, 20)
		Me.txtWheelDistance.TabIndex = 14
		'
		'txtHoistVelocity
		'
		Me.txtHoistVelocity.AcceptsReturn = True
		Me.txtHoistVelocity.BackColor = System.Drawing.SystemColors.Window
		Me.txtHoistVelocity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHoistVelocity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHoistVelocity.Location = New System.Drawing.Point(153, 90)
		Me.txtHoistVelocity.MaxLength = 0
		Me.txtHoistVelocity.Name = "txtHoistVelocity"
		Me.txtHoistVelocity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHoistVelocity.Size = New System.Drawing.Size(67, 20)
		Me.txtHoistVelocity.TabIndex = 2
		'
		'txtWheelCentres
		'
		Me.txtWheelCentres.AcceptsReturn = True
		Me.txtWheelCentres.BackColor = System.Drawing.Color.White
		Me.txtWheelCentres.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtWheelCentres.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWheelCentres.Location = New System.Drawing.Point(423, 48)
		Me.txtWheelCentres.MaxLength = 0
		Me.txtWheelCentres.Name = "txtWheelCentres"
		Me.txtWheelCentres.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtWheelCentres.Size = New System.Drawing.Size(67, 20)
		Me.txtWheelCentres.TabIndex = 11
		'
		'txtTrolleyWeight
		'
		Me.txtTrolleyWeight.AcceptsReturn = True
		Me.txtTrolleyWeight.BackColor = System.Drawing.Color.White
		Me.txtTrolleyWeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTrolleyWeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTrolleyWeight.Location = New System.Drawing.Point(153, 48)
		Me.txtTrolleyWeight.MaxLength = 0
		Me.txtTrolleyWeight.Name = "txtTrolleyWeight"
		Me.txtTrolleyWeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTrolleyWeight.Size = New System.Drawing.Size(67, 20)
		Me.txtTrolleyWeight.TabIndex = 0
		'
		'txtSWL
		'
		Me.txtSWL.AcceptsReturn = True
		Me.txtSWL.BackColor = System.Drawing.SystemColors.Window
		Me.txtSWL.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSWL.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSWL.Location = New System.Drawing.Point(153, 69)
		Me.txtSWL.MaxLength = 0
		Me.txtSWL.Name = "txtSWL"
		Me.txtSWL.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSWL.Size = New System.Drawing.Size(67, 20)
		Me.txtSWL.TabIndex = 1
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(627, 48)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(265, 19)
		Me.Label11.TabIndex = 90
		Me.Label11.Text = "Beam arrangement (wheel diameter assumed)"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblSection
		'
		Me.lblSection.BackColor = System.Drawing.SystemColors.Control
		Me.lblSection.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSection.Location = New System.Drawing.Point(255, 234)
		Me.lblSection.Name = "lblSection"
		Me.lblSection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSection.Size = New System.Drawing.Size(358, 21)
		Me.lblSection.TabIndex = 86
		'
		'lblNotes
		'
		Me.lblNotes.BackColor = System.Drawing.SystemColors.Control
		Me.lblNotes.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNotes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNotes.Location = New System.Drawing.Point(12, 438)
		Me.lblNotes.Name = "lblNotes"
		Me.lblNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNotes.Size = New System.Drawing.Size(220, 52)
		Me.lblNotes.TabIndex = 85
		Me.lblNotes.Text = "Label13"
		'
		'lblPassFail_7_5_2
		'
		Me.lblPassFail_7_5_2.BackColor = System.Drawing.SystemColors.Control
		Me.lblPassFail_7_5_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_7_5_2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_7_5_2.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_7_5_2.Location = New System.Drawing.Point(873, 393)
		Me.lblPassFail_7_5_2.Name = "lblPassFail_7_5_2"
		Me.lblPassFail_7_5_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_7_5_2.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_7_5_2.TabIndex = 84
		Me.lblPassFail_7_5_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblPassFail_7_5_1
		'
		Me.lblPassFail_7_5_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPassFail_7_5_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_7_5_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_7_5_1.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_7_5_1.Location = New System.Drawing.Point(873, 375)
		Me.lblPassFail_7_5_1.Name = "lblPassFail_7_5_1"
		Me.lblPassFail_7_5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_7_5_1.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_7_5_1.TabIndex = 83
		Me.lblPassFail_7_5_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblIR24
		'
		Me.lblIR24.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR24.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR24.Location = New System.Drawing.Point(822, 393)
		Me.lblIR24.Name = "lblIR24"
		Me.lblIR24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR24.Size = New System.Drawing.Size(49, 13)
		Me.lblIR24.TabIndex = 82
		'
		'lblIR23
		'
		Me.lblIR23.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR23.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR23.Location = New System.Drawing.Point(663, 393)
		Me.lblIR23.Name = "lblIR23"
		Me.lblIR23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR23.Size = New System.Drawing.Size(127, 16)
		Me.lblIR23.TabIndex = 81
		Me.lblIR23.Text = "Span 2. (7.2d) / fy   = "
		'
		'lblIR22
		'
		Me.lblIR22.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR22.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR22.Location = New System.Drawing.Point(822, 375)
		Me.lblIR22.Name = "lblIR22"
		Me.lblIR22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR22.Size = New System.Drawing.Size(52, 13)
		Me.lblIR22.TabIndex = 80
		'
		'lblIR21
		'
		Me.lblIR21.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR21.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR21.Location = New System.Drawing.Point(663, 375)
		Me.lblIR21.Name = "lblIR21"
		Me.lblIR21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR21.Size = New System.Drawing.Size(127, 13)
		Me.lblIR21.TabIndex = 79
		Me.lblIR21.Text = "Span 1. (7.2d) / fy   =   "
		'
		'lblIR20
		'
		Me.lblIR20.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR20.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR20.Location = New System.Drawing.Point(645, 357)
		Me.lblIR20.Name = "lblIR20"
		Me.lblIR20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR20.Size = New System.Drawing.Size(187, 16)
		Me.lblIR20.TabIndex = 78
		Me.lblIR20.Text = "7.5 Equivalent stress check"
		'
		'lblPassFail_end_A_1
		'
		Me.lblPassFail_end_A_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPassFail_end_A_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_end_A_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_end_A_1.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_end_A_1.Location = New System.Drawing.Point(873, 462)
		Me.lblPassFail_end_A_1.Name = "lblPassFail_end_A_1"
		Me.lblPassFail_end_A_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_end_A_1.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_end_A_1.TabIndex = 77
		Me.lblPassFail_end_A_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblIR14
		'
		Me.lblIR14.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR14.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR14.Location = New System.Drawing.Point(822, 462)
		Me.lblIR14.Name = "lblIR14"
		Me.lblIR14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR14.Size = New System.Drawing.Size(49, 16)
		Me.lblIR14.TabIndex = 76
		Me.lblIR14.Text = " "
		'
		'lblIR13
		'
		Me.lblIR13.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR13.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR13.Location = New System.Drawing.Point(759, 462)
		Me.lblIR13.Name = "lblIR13"
		Me.lblIR13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR13.Size = New System.Drawing.Size(52, 16)
		Me.lblIR13.TabIndex = 75
		Me.lblIR13.Text = " "
		'
		'lblIR12
		'
		Me.lblIR12.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR12.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR12.Location = New System.Drawing.Point(699, 462)
		Me.lblIR12.Name = "lblIR12"
		Me.lblIR12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR12.Size = New System.Drawing.Size(52, 16)
		Me.lblIR12.TabIndex = 74
		Me.lblIR12.Text = " "
		'
		'lblIR11
		'
		Me.lblIR11.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR11.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR11.Location = New System.Drawing.Point(651, 462)
		Me.lblIR11.Name = "lblIR11"
		Me.lblIR11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR11.Size = New System.Drawing.Size(43, 16)
		Me.lblIR11.TabIndex = 73
		Me.lblIR11.Text = "Span 2"
		'
		'lblPassFail_span_A_1
		'
		Me.lblPassFail_span_A_1.BackColor = System.Drawing.SystemColors.Control
		Me.lblPassFail_span_A_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_span_A_1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_span_A_1.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_span_A_1.Location = New System.Drawing.Point(873, 444)
		Me.lblPassFail_span_A_1.Name = "lblPassFail_span_A_1"
		Me.lblPassFail_span_A_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_span_A_1.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_span_A_1.TabIndex = 72
		Me.lblPassFail_span_A_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblIR10
		'
		Me.lblIR10.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR10.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR10.Location = New System.Drawing.Point(822, 444)
		Me.lblIR10.Name = "lblIR10"
		Me.lblIR10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR10.Size = New System.Drawing.Size(49, 16)
		Me.lblIR10.TabIndex = 71
		Me.lblIR10.Text = " "
		'
		'lblIR9
		'
		Me.lblIR9.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR9.Location = New System.Drawing.Point(759, 444)
		Me.lblIR9.Name = "lblIR9"
		Me.lblIR9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR9.Size = New System.Drawing.Size(52, 16)
		Me.lblIR9.TabIndex = 70
		Me.lblIR9.Text = " "
		'
		'lblIR8
		'
		Me.lblIR8.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR8.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR8.Location = New System.Drawing.Point(699, 444)
		Me.lblIR8.Name = "lblIR8"
		Me.lblIR8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR8.Size = New System.Drawing.Size(52, 16)
		Me.lblIR8.TabIndex = 69
		Me.lblIR8.Text = " "
		'
		'lblIR7
		'
		Me.lblIR7.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR7.Location = New System.Drawing.Point(651, 444)
		Me.lblIR7.Name = "lblIR7"
		Me.lblIR7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR7.Size = New System.Drawing.Size(43, 16)
		Me.lblIR7.TabIndex = 68
		Me.lblIR7.Text = "Span 1"
		'
		'lblIR6
		'
		Me.lblIR6.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR6.Location = New System.Drawing.Point(645, 423)
		Me.lblIR6.Name = "lblIR6"
		Me.lblIR6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR6.Size = New System.Drawing.Size(214, 16)
		Me.lblIR6.TabIndex = 67
		Me.lblIR6.Text = "Annex A  LTB check"
		'
		'lblPassFail_end_6_7
		'
		Me.lblPassFail_end_6_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblPassFail_end_6_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_end_6_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_end_6_7.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_end_6_7.Location = New System.Drawing.Point(873, 327)
		Me.lblPassFail_end_6_7.Name = "lblPassFail_end_6_7"
		Me.lblPassFail_end_6_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_end_6_7.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_end_6_7.TabIndex = 66
		Me.lblPassFail_end_6_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblIR5
		'
		Me.lblIR5.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR5.Location = New System.Drawing.Point(822, 327)
		Me.lblIR5.Name = "lblIR5"
		Me.lblIR5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR5.Size = New System.Drawing.Size(46, 16)
		Me.lblIR5.TabIndex = 65
		'
		'lblIR4
		'
		Me.lblIR4.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR4.Location = New System.Drawing.Point(663, 327)
		Me.lblIR4.Name = "lblIR4"
		Me.lblIR4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR4.Size = New System.Drawing.Size(130, 16)
		Me.lblIR4.TabIndex = 64
		Me.lblIR4.Text = "End.    Fz.Ed / Ff.Rd = "
		'
		'lblPassFail_span_6_7
		'
		Me.lblPassFail_span_6_7.BackColor = System.Drawing.SystemColors.Control
		Me.lblPassFail_span_6_7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblPassFail_span_6_7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassFail_span_6_7.ForeColor = System.Drawing.Color.White
		Me.lblPassFail_span_6_7.Location = New System.Drawing.Point(873, 309)
		Me.lblPassFail_span_6_7.Name = "lblPassFail_span_6_7"
		Me.lblPassFail_span_6_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassFail_span_6_7.Size = New System.Drawing.Size(16, 16)
		Me.lblPassFail_span_6_7.TabIndex = 63
		Me.lblPassFail_span_6_7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblIR3
		'
		Me.lblIR3.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR3.Location = New System.Drawing.Point(822, 309)
		Me.lblIR3.Name = "lblIR3"
		Me.lblIR3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR3.Size = New System.Drawing.Size(46, 13)
		Me.lblIR3.TabIndex = 62
		'
		'lblIR2
		'
		Me.lblIR2.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR2.Location = New System.Drawing.Point(663, 309)
		Me.lblIR2.Name = "lblIR2"
		Me.lblIR2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR2.Size = New System.Drawing.Size(130, 13)
		Me.lblIR2.TabIndex = 61
		Me.lblIR2.Text = "Span1. Fz.Ed / Ff.Rd = "
		'
		'lblIR1
		'
		Me.lblIR1.BackColor = System.Drawing.SystemColors.Control
		Me.lblIR1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIR1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIR1.Location = New System.Drawing.Point(645, 288)
		Me.lblIR1.Name = "lblIR1"
		Me.lblIR1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIR1.Size = New System.Drawing.Size(223, 16)
		Me.lblIR1.TabIndex = 60
		Me.lblIR1.Text = "6.7 Flange local load (transverse stress)"
		'
		'lblResults9
		'
		Me.lblResults9.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults9.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults9.Location = New System.Drawing.Point(645, 258)
		Me.lblResults9.Name = "lblResults9"
		Me.lblResults9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults9.Size = New System.Drawing.Size(172, 16)
		Me.lblResults9.TabIndex = 59
		Me.lblResults9.Text = " "
		'
		'lblResults7
		'
		Me.lblResults7.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults7.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults7.Location = New System.Drawing.Point(645, 237)
		Me.lblResults7.Name = "lblResults7"
		Me.lblResults7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults7.Size = New System.Drawing.Size(172, 16)
		Me.lblResults7.TabIndex = 57
		Me.lblResults7.Text = " "
		'
		'lblResults6
		'
		Me.lblResults6.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults6.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults6.Location = New System.Drawing.Point(822, 216)
		Me.lblResults6.Name = "lblResults6"
		Me.lblResults6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults6.Size = New System.Drawing.Size(64, 16)
		Me.lblResults6.TabIndex = 55
		Me.lblResults6.Text = " "
		'
		'lblResults5
		'
		Me.lblResults5.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults5.Location = New System.Drawing.Point(645, 216)
		Me.lblResults5.Name = "lblResults5"
		Me.lblResults5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults5.Size = New System.Drawing.Size(172, 16)
		Me.lblResults5.TabIndex = 54
		Me.lblResults5.Text = " "
		'
		'lblResults4
		'
		Me.lblResults4.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults4.Location = New System.Drawing.Point(822, 195)
		Me.lblResults4.Name = "lblResults4"
		Me.lblResults4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults4.Size = New System.Drawing.Size(64, 16)
		Me.lblResults4.TabIndex = 53
		Me.lblResults4.Text = " "
		'
		'lblResults3
		'
		Me.lblResults3.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults3.Location = New System.Drawing.Point(645, 195)
		Me.lblResults3.Name = "lblResults3"
		Me.lblResults3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults3.Size = New System.Drawing.Size(172, 16)
		Me.lblResults3.TabIndex = 52
		Me.lblResults3.Text = " "
		'
		'lblResults2
		'
		Me.lblResults2.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults2.Location = New System.Drawing.Point(822, 174)
		Me.lblResults2.Name = "lblResults2"
		Me.lblResults2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults2.Size = New System.Drawing.Size(64, 16)
		Me.lblResults2.TabIndex = 49
		'
		'lblResults1
		'
		Me.lblResults1.BackColor = System.Drawing.SystemColors.Control
		Me.lblResults1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblResults1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblResults1.Location = New System.Drawing.Point(645, 174)
		Me.lblResults1.Name = "lblResults1"
		Me.lblResults1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblResults1.Size = New System.Drawing.Size(172, 16)
		Me.lblResults1.TabIndex = 48
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(642, 150)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(55, 19)
		Me.Label18.TabIndex = 47
		Me.Label18.Text = "Results"
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Black
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(627, 147)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(2, 340)
		Me.Label17.TabIndex = 46
		'
		'lblLine1
		'
		Me.lblLine1.BackColor = System.Drawing.Color.Black
		Me.lblLine1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLine1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLine1.Location = New System.Drawing.Point(240, 33)
		Me.lblLine1.Name = "lblLine1"
		Me.lblLine1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLine1.Size = New System.Drawing.Size(2, 454)
		Me.lblLine1.TabIndex = 45
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(258, 30)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(151, 16)
		Me.Label16.TabIndex = 44
		Me.Label16.Text = "Hoist geometry"
		'
		'lblspan2_K_LTB
		'
		Me.lblspan2_K_LTB.BackColor = System.Drawing.SystemColors.Control
		Me.lblspan2_K_LTB.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblspan2_K_LTB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblspan2_K_LTB.Location = New System.Drawing.Point(54, 381)
		Me.lblspan2_K_LTB.Name = "lblspan2_K_LTB"
		Me.lblspan2_K_LTB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblspan2_K_LTB.Size = New System.Drawing.Size(85, 13)
		Me.lblspan2_K_LTB.TabIndex = 41
		Me.lblspan2_K_LTB.Text = "Span 2   k.LTB"
		Me.lblspan2_K_LTB.Visible = False
		'
		'lblspan1_K_LTB
		'
		Me.lblspan1_K_LTB.BackColor = System.Drawing.SystemColors.Control
		Me.lblspan1_K_LTB.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblspan1_K_LTB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblspan1_K_LTB.Location = New System.Drawing.Point(54, 360)
		Me.lblspan1_K_LTB.Name = "lblspan1_K_LTB"
		Me.lblspan1_K_LTB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblspan1_K_LTB.Size = New System.Drawing.Size(91, 13)
		Me.lblspan1_K_LTB.TabIndex = 40
		Me.lblspan1_K_LTB.Text = "Span 1   k.LTB   "
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(258, 96)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(157, 14)
		Me.Label12.TabIndex = 34
		Me.Label12.Text = "Flange end distance Xe (mm)"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(9, 30)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(109, 16)
		Me.Label10.TabIndex = 33
		Me.Label10.Text = "Loading"
		'
		'label9
		'
		Me.label9.BackColor = System.Drawing.SystemColors.Control
		Me.label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.label9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label9.Location = New System.Drawing.Point(255, 219)
		Me.label9.Name = "label9"
		Me.label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label9.Size = New System.Drawing.Size(112, 13)
		Me.label9.TabIndex = 29
		Me.label9.Text = "Selected section:"
		'
		'lblSpan1
		'
		Me.lblSpan1.BackColor = System.Drawing.SystemColors.Control
		Me.lblSpan1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSpan1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSpan1.Location = New System.Drawing.Point(9, 270)
		Me.lblSpan1.Name = "lblSpan1"
		Me.lblSpan1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSpan1.Size = New System.Drawing.Size(139, 16)
		Me.lblSpan1.TabIndex = 26
		Me.lblSpan1.Text = "Span 1                     (mm)"
		Me.lblSpan1.Visible = False
		'
		'lblSpan2
		'
		Me.lblSpan2.BackColor = System.Drawing.SystemColors.Control
		Me.lblSpan2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSpan2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblSpan2.Location = New System.Drawing.Point(9, 291)
		Me.lblSpan2.Name = "lblSpan2"
		Me.lblSpan2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSpan2.Size = New System.Drawing.Size(139, 16)
		Me.lblSpan2.TabIndex = 25
		Me.lblSpan2.Text = "Span 2 (cantilever)   (mm)"
		Me.lblSpan2.Visible = False
		'
		'lblError
		'
		Me.lblError.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblError.ForeColor = System.Drawing.Color.White
		Me.lblError.Location = New System.Drawing.Point(432, 408)
		Me.lblError.Name = "lblError"
		Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblError.Size = New System.Drawing.Size(175, 43)
		Me.lblError.TabIndex = 24
		Me.lblError.Text = " "
		Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'label8
		'
		Me.label8.BackColor = System.Drawing.SystemColors.Control
		Me.label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label8.Location = New System.Drawing.Point(9, 324)
		Me.label8.Name = "label8"
		Me.label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label8.Size = New System.Drawing.Size(193, 31)
		Me.label8.TabIndex = 23
		Me.label8.Text = "Compression flange LTB length factors   ( Lc = Span * k.LTB)."
		'
		'label7
		'
		Me.label7.BackColor = System.Drawing.SystemColors.Control
		Me.label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.label7.Location = New System.Drawing.Point(12, 408)
		Me.label7.Name = "label7"
		Me.label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label7.Size = New System.Drawing.Size(115, 16)
		Me.label7.TabIndex = 21
		Me.label7.Text = "Fy      (N/mm2, MPa)"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(258, 165)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(157, 28)
		Me.Label6.TabIndex = 20
		Me.Label6.Text = "Distance from wheel centre to flange free edge, n  (mm)"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(9, 93)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(152, 20)
		Me.Label5.TabIndex = 19
		Me.Label5.Text = "Hoist velocity              (m/s)"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(9, 117)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(127, 31)
		Me.Label4.TabIndex = 18
		Me.Label4.Text = "Hoist class (BS EN 1991-3 Annex B)"
		'
		'label3
		'
		Me.label3.BackColor = System.Drawing.SystemColors.Control
		Me.label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.label3.Location = New System.Drawing.Point(258, 48)
		Me.label3.Name = "label3"
		Me.label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.label3.Size = New System.Drawing.Size(169, 41)
		Me.label3.TabIndex = 17
		Me.label3.Text = "Trolley wheel centres, Xw  (mm).   Zero for two wheeled trolleys"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(9, 72)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(152, 17)
		Me.Label2.TabIndex = 16
		Me.Label2.Text = "Safe working load       (kN)"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(9, 51)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(152, 16)
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "Trolley self weight        (kN)"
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
		'frmMain
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(904, 510)
		Me.Controls.Add(Me.cmdDefinitions)
		Me.Controls.Add(Me.picBeam)
		Me.Controls.Add(Me.cmdUserSection)
		Me.Controls.Add(Me.lstWarnings)
		Me.Controls.Add(Me.lstErrors)
		Me.Controls.Add(Me.cmdViewCalcDetails)
		Me.Controls.Add(Me.txtSpan2_K_LTB)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.txtEndStopDistance)
		Me.Controls.Add(Me.fraFlanges)
		Me.Controls.Add(Me.lstSections)
		Me.Controls.Add(Me.Combo_sect)
		Me.Controls.Add(Me.txtSpan1)
		Me.Controls.Add(Me.txtSpan2)
		Me.Controls.Add(Me.txtSpan1_K_LTB)
		Me.Controls.Add(Me.chkEndStop)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.txtFy)
		Me.Controls.Add(Me.txtWheelDistance)
		Me.Controls.Add(Me.txtHoistVelocity)
		Me.Controls.Add(Me.cboHoistClass)
		Me.Controls.Add(Me.txtWheelCentres)
		Me.Controls.Add(Me.txtTrolleyWeight)
		Me.Controls.Add(Me.txtSWL)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.lblSection)
		Me.Controls.Add(Me.lblNotes)
		Me.Controls.Add(Me.lblPassFail_7_5_2)
		Me.Controls.Add(Me.lblPassFail_7_5_1)
		Me.Controls.Add(Me.lblIR24)
		Me.Controls.Add(Me.lblIR23)
		Me.Controls.Add(Me.lblIR22)
		Me.Controls.Add(Me.lblIR21)
		Me.Controls.Add(Me.lblIR20)
		Me.Controls.Add(Me.lblPassFail_end_A_1)
		Me.Controls.Add(Me.lblIR14)
		Me.Controls.Add(Me.lblIR13)
		Me.Controls.Add(Me.lblIR12)
		Me.Controls.Add(Me.lblIR11)
		Me.Controls.Add(Me.lblPassFail_span_A_1)
		Me.Controls.Add(Me.lblIR10)
		Me.Controls.Add(Me.lblIR9)
		Me.Controls.Add(Me.lblIR8)
		Me.Controls.Add(Me.lblIR7)
		Me.Controls.Add(Me.lblIR6)
		Me.Controls.Add(Me.lblPassFail_end_6_7)
		Me.Controls.Add(Me.lblIR5)
		Me.Controls.Add(Me.lblIR4)
		Me.Controls.Add(Me.lblPassFail_span_6_7)
		Me.Controls.Add(Me.lblIR3)
		Me.Controls.Add(Me.lblIR2)
		Me.Controls.Add(Me.lblIR1)
		Me.Controls.Add(Me.lblResults9)
		Me.Controls.Add(Me.lblResults10)
		Me.Controls.Add(Me.lblResults7)
		Me.Controls.Add(Me.lblResults8)
		Me.Controls.Add(Me.lblResults6)
		Me.Controls.Add(Me.lblResults5)
		Me.Controls.Add(Me.lblResults4)
		Me.Controls.Add(Me.lblResults3)
		Me.Controls.Add(Me.lblResults2)
		Me.Controls.Add(Me.lblResults1)
		Me.Controls.Add(Me.Label18)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.lblLine1)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.lblspan2_K_LTB)
		Me.Controls.Add(Me.lblspan1_K_LTB)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.label9)
		Me.Controls.Add(Me.lblSpan1)
		Me.Controls.Add(Me.lblSpan2)
		Me.Controls.Add(Me.lblError)
		Me.Controls.Add(Me.label8)
		Me.Controls.Add(Me.label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(11, 57)
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Form1"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		CType(Me.picBeam, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame2.ResumeLayout(False)
		Me.fraFlanges.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.picSpanCant, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picSpanSS, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
