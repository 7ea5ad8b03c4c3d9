<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_geometry
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents mnuResults_1 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResults_2 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResults_3 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResults_4 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuResultsM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintWord_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuPrintM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp_0 As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpM As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents cmdBack As System.Windows.Forms.Button
	Public WithEvents Pic_draw As System.Windows.Forms.PictureBox
	Public WithEvents cmd_view_plots As System.Windows.Forms.Button
	Public WithEvents cmd_von_mises As System.Windows.Forms.Button
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lbl_k_out As System.Windows.Forms.Label
	Public WithEvents lbl_k_in As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents lbl_sect_area As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents lbl_sect_I As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents lbl_sect_z_out As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents lbl_sect_z_in As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents lbl_Rc As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents lbl_max_fa As System.Windows.Forms.Label
	Public WithEvents lbl_max_fb As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents lbl_max_comb As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents lbl_ring_rad As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents lbl_max_fv As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cboPreviousSections As System.Windows.Forms.ComboBox
	Public WithEvents txt_sect0 As System.Windows.Forms.TextBox
	Public WithEvents txt_sect1 As System.Windows.Forms.TextBox
	Public WithEvents txt_sect2 As System.Windows.Forms.TextBox
	Public WithEvents txt_sect3 As System.Windows.Forms.TextBox
	Public WithEvents txt_sect4 As System.Windows.Forms.TextBox
	Public WithEvents txt_sect5 As System.Windows.Forms.TextBox
	Public WithEvents txt_sect6 As System.Windows.Forms.TextBox
	Public WithEvents Pic_sec_1 As System.Windows.Forms.PictureBox
	Public WithEvents Pic_sec_13b As System.Windows.Forms.PictureBox
	Public WithEvents Pic_sec_13a As System.Windows.Forms.PictureBox
	Public WithEvents Pic_sec_15 As System.Windows.Forms.PictureBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents fraShape As System.Windows.Forms.GroupBox
	Public WithEvents Image4 As System.Windows.Forms.PictureBox
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lbl_W_out As System.Windows.Forms.Label
	Public WithEvents lbl_T_out As System.Windows.Forms.Label
	Public WithEvents lbl_W_in As System.Windows.Forms.Label
	Public WithEvents lbl_T_in As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lbl_T_web As System.Windows.Forms.Label
	Public WithEvents lbl_H_web As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents lbl_warning As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	
	'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_geometry))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.MainMenu1 = New System.Windows.Forms.MenuStrip
    Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
    Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
    Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
    Me.mnuRecentSections = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuResultsM = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuResults_1 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuResults_2 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuResults_3 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuResults_4 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrintM = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrintIndividualReports = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuFullReport = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuShearFlowInRing = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuDefinitionDiagrams = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrintPreview = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrintPreview_full = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrintPreview_shear = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrintPreview_definition = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuMSWord = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuMSWord_full = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuMSWord_shear = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuHelpM = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuPrintWord_0 = New System.Windows.Forms.ToolStripMenuItem
    Me.mnuHelp_0 = New System.Windows.Forms.ToolStripMenuItem
    Me.Frame1 = New System.Windows.Forms.GroupBox
    Me.cmdViewCalcDetails = New System.Windows.Forms.Button
    Me.cmdBack = New System.Windows.Forms.Button
    Me.Pic_draw = New System.Windows.Forms.PictureBox
    Me.cmd_view_plots = New System.Windows.Forms.Button
    Me.cmd_von_mises = New System.Windows.Forms.Button
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.lbl_k_out = New System.Windows.Forms.Label
    Me.lbl_k_in = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.lbl_sect_area = New System.Windows.Forms.Label
    Me.Label15 = New System.Windows.Forms.Label
    Me.lbl_sect_I = New System.Windows.Forms.Label
    Me.Label17 = New System.Windows.Forms.Label
    Me.lbl_sect_z_out = New System.Windows.Forms.Label
    Me.Label19 = New System.Windows.Forms.Label
    Me.lbl_sect_z_in = New System.Windows.Forms.Label
    Me.Label21 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.lbl_Rc = New System.Windows.Forms.Label
    Me.Label22 = New System.Windows.Forms.Label
    Me.Label23 = New System.Windows.Forms.Label
    Me.lbl_max_fa = New System.Windows.Forms.Label
    Me.lbl_max_fb = New System.Windows.Forms.Label
    Me.Label24 = New System.Windows.Forms.Label
    Me.Label25 = New System.Windows.Forms.Label
    Me.lbl_max_comb = New System.Windows.Forms.Label
    Me.Label26 = New System.Windows.Forms.Label
    Me.lbl_ring_rad = New System.Windows.Forms.Label
    Me.Label27 = New System.Windows.Forms.Label
    Me.lbl_max_fv = New System.Windows.Forms.Label
    Me.Frame2 = New System.Windows.Forms.GroupBox
    Me.cboPreviousSections = New System.Windows.Forms.ComboBox
    Me.txt_sect0 = New System.Windows.Forms.TextBox
    Me.txt_sect1 = New System.Windows.Forms.TextBox
    Me.txt_sect2 = New System.Windows.Forms.TextBox
    Me.txt_sect3 = New System.Windows.Forms.TextBox
    Me.txt_sect4 = New System.Windows.Forms.TextBox
    Me.txt_sect5 = New System.Windows.Forms.TextBox
    Me.txt_sect6 = New System.Windows.Forms.TextBox
    Me.fraShape = New System.Windows.Forms.GroupBox
    Me.Pic_sec_1 = New System.Windows.Forms.PictureBox
    Me.Pic_sec_13b = New System.Windows.Forms.PictureBox
    Me.Pic_sec_13a = New System.Windows.Forms.PictureBox
    Me.Pic_sec_15 = New System.Windows.Forms.PictureBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.Image4 = New System.Windows.Forms.PictureBox
    Me.Image3 = New System.Windows.Forms.PictureBox
    Me.Image2 = New System.Windows.Forms.PictureBox
    Me.Image1 = New System.Windows.Forms.PictureBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.lbl_W_out = New System.Windows.Forms.Label
    Me.lbl_T_out = New System.Windows.Forms.Label
    Me.lbl_W_in = New System.Windows.Forms.Label
    Me.lbl_T_in = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.lbl_T_web = New System.Windows.Forms.Label
    Me.lbl_H_web = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.lbl_warning = New System.Windows.Forms.Label
    Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
    Me.dlgSave = New System.Windows.Forms.SaveFileDialog
    Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
    Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
    Me.MainMenu1.SuspendLayout()
    Me.Frame1.SuspendLayout()
    CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Frame2.SuspendLayout()
    Me.fraShape.SuspendLayout()
    CType(Me.Pic_sec_1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Pic_sec_13b, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Pic_sec_13a, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Pic_sec_15, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Image4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Image3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Image2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'MainMenu1
    '
    Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuResultsM, Me.mnuPrintM, Me.mnuHelpM})
    Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
    Me.MainMenu1.Name = "MainMenu1"
    Me.MainMenu1.Size = New System.Drawing.Size(691, 24)
    Me.MainMenu1.TabIndex = 29
    '
    'mnuFile
    '
    Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpen, Me.mnuSave, Me.ToolStripMenuItem1, Me.mnuExit, Me.ToolStripMenuItem2, Me.mnuRecentSections})
    Me.mnuFile.Name = "mnuFile"
    Me.mnuFile.Size = New System.Drawing.Size(37, 20)
    Me.mnuFile.Text = "File"
    '
    'mnuOpen
    '
    Me.mnuOpen.Image = CType(resources.GetObject("mnuOpen.Image"), System.Drawing.Image)
    Me.mnuOpen.Name = "mnuOpen"
    Me.mnuOpen.Size = New System.Drawing.Size(172, 22)
    Me.mnuOpen.Text = "Open section file"
    '
    'mnuSave
    '
    Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
    Me.mnuSave.Name = "mnuSave"
    Me.mnuSave.Size = New System.Drawing.Size(172, 22)
    Me.mnuSave.Text = "Save section to file"
    '
    'ToolStripMenuItem1
    '
    Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
    Me.ToolStripMenuItem1.Size = New System.Drawing.Size(169, 6)
    '
    'mnuExit
    '
    Me.mnuExit.Name = "mnuExit"
    Me.mnuExit.Size = New System.Drawing.Size(172, 22)
    Me.mnuExit.Text = "Exit"
    '
    'ToolStripMenuItem2
    '
    Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
    Me.ToolStripMenuItem2.Size = New System.Drawing.Size(169, 6)
    '
    'mnuRecentSections
    '
    Me.mnuRecentSections.Name = "mnuRecentSections"
    Me.mnuRecentSections.Size = New System.Drawing.Size(172, 22)
    Me.mnuRecentSections.Text = "Recent sections..."
    '
    'mnuResultsM
    '
    Me.mnuResultsM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuResults_1, Me.mnuResults_2, Me.mnuResults_3, Me.mnuResults_4})
    Me.mnuResultsM.Name = "mnuResultsM"
    Me.mnuResultsM.Size = New System.Drawing.Size(56, 20)
    Me.mnuResultsM.Text = "Results"
    '
    'mnuResults_1
    '
    Me.mnuResults_1.Image = CType(resources.GetObject("mnuResults_1.Image"), System.Drawing.Image)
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
    Me.mnuPrintM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintIndividualReports, Me.mnuPrintPreview, Me.mnuMSWord})
    Me.mnuPrintM.Name = "mnuPrintM"
    Me.mnuPrintM.Size = New System.Drawing.Size(83, 20)
    Me.mnuPrintM.Text = "Print output"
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
    Me.mnuPrintPreview_full.Size = New System.Drawing.Size(178, 22)
    Me.mnuPrintPreview_full.Text = "General report"
    '
    'mnuPrintPreview_shear
    '
    Me.mnuPrintPreview_shear.Name = "mnuPrintPreview_shear"
    Me.mnuPrintPreview_shear.Size = New System.Drawing.Size(178, 22)
    Me.mnuPrintPreview_shear.Text = "Shear flow in ring"
    '
    'mnuPrintPreview_definition
    '
    Me.mnuPrintPreview_definition.Name = "mnuPrintPreview_definition"
    Me.mnuPrintPreview_definition.Size = New System.Drawing.Size(178, 22)
    Me.mnuPrintPreview_definition.Text = "Definition diagrams"
    '
    'mnuMSWord
    '
    Me.mnuMSWord.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMSWord_full, Me.mnuMSWord_shear})
    Me.mnuMSWord.Image = CType(resources.GetObject("mnuMSWord.Image"), System.Drawing.Image)
    Me.mnuMSWord.Name = "mnuMSWord"
    Me.mnuMSWord.Size = New System.Drawing.Size(143, 22)
    Me.mnuMSWord.Text = "To MS Word"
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
    'mnuHelpM
    '
    Me.mnuHelpM.Name = "mnuHelpM"
    Me.mnuHelpM.Size = New System.Drawing.Size(12, 20)
    '
    'mnuPrintWord_0
    '
    Me.mnuPrintWord_0.Name = "mnuPrintWord_0"
    Me.mnuPrintWord_0.Size = New System.Drawing.Size(166, 22)
    Me.mnuPrintWord_0.Text = "General report"
    '
    'mnuHelp_0
    '
    Me.mnuHelp_0.Name = "mnuHelp_0"
    Me.mnuHelp_0.Size = New System.Drawing.Size(133, 22)
    Me.mnuHelp_0.Text = "Contents"
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.cmdViewCalcDetails)
    Me.Frame1.Controls.Add(Me.cmdBack)
    Me.Frame1.Controls.Add(Me.Pic_draw)
    Me.Frame1.Controls.Add(Me.cmd_view_plots)
    Me.Frame1.Controls.Add(Me.cmd_von_mises)
    Me.Frame1.Controls.Add(Me.Label9)
    Me.Frame1.Controls.Add(Me.Label3)
    Me.Frame1.Controls.Add(Me.Label4)
    Me.Frame1.Controls.Add(Me.Label7)
    Me.Frame1.Controls.Add(Me.lbl_k_out)
    Me.Frame1.Controls.Add(Me.lbl_k_in)
    Me.Frame1.Controls.Add(Me.Label8)
    Me.Frame1.Controls.Add(Me.lbl_sect_area)
    Me.Frame1.Controls.Add(Me.Label15)
    Me.Frame1.Controls.Add(Me.lbl_sect_I)
    Me.Frame1.Controls.Add(Me.Label17)
    Me.Frame1.Controls.Add(Me.lbl_sect_z_out)
    Me.Frame1.Controls.Add(Me.Label19)
    Me.Frame1.Controls.Add(Me.lbl_sect_z_in)
    Me.Frame1.Controls.Add(Me.Label21)
    Me.Frame1.Controls.Add(Me.Label10)
    Me.Frame1.Controls.Add(Me.lbl_Rc)
    Me.Frame1.Controls.Add(Me.Label22)
    Me.Frame1.Controls.Add(Me.Label23)
    Me.Frame1.Controls.Add(Me.lbl_max_fa)
    Me.Frame1.Controls.Add(Me.lbl_max_fb)
    Me.Frame1.Controls.Add(Me.Label24)
    Me.Frame1.Controls.Add(Me.Label25)
    Me.Frame1.Controls.Add(Me.lbl_max_comb)
    Me.Frame1.Controls.Add(Me.Label26)
    Me.Frame1.Controls.Add(Me.lbl_ring_rad)
    Me.Frame1.Controls.Add(Me.Label27)
    Me.Frame1.Controls.Add(Me.lbl_max_fv)
    Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(10, 306)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
    Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Frame1.Size = New System.Drawing.Size(673, 214)
    Me.Frame1.TabIndex = 28
    Me.Frame1.TabStop = False
    Me.Frame1.Text = " Summary results output "
    '
    'cmdViewCalcDetails
    '
    Me.cmdViewCalcDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdViewCalcDetails.Location = New System.Drawing.Point(305, 174)
    Me.cmdViewCalcDetails.Name = "cmdViewCalcDetails"
    Me.cmdViewCalcDetails.Size = New System.Drawing.Size(131, 25)
    Me.cmdViewCalcDetails.TabIndex = 67
    Me.cmdViewCalcDetails.Text = "View calculation details"
    Me.cmdViewCalcDetails.UseVisualStyleBackColor = True
    Me.cmdViewCalcDetails.Visible = False
    '
    'cmdBack
    '
    Me.cmdBack.BackColor = System.Drawing.SystemColors.Control
    Me.cmdBack.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdBack.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdBack.Location = New System.Drawing.Point(45, 177)
    Me.cmdBack.Name = "cmdBack"
    Me.cmdBack.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdBack.Size = New System.Drawing.Size(70, 22)
    Me.cmdBack.TabIndex = 66
    Me.cmdBack.Text = "<< Back"
    Me.cmdBack.UseVisualStyleBackColor = True
    '
    'Pic_draw
    '
    Me.Pic_draw.BackColor = System.Drawing.Color.White
    Me.Pic_draw.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Pic_draw.Cursor = System.Windows.Forms.Cursors.Default
    Me.Pic_draw.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Pic_draw.Location = New System.Drawing.Point(12, 39)
    Me.Pic_draw.Name = "Pic_draw"
    Me.Pic_draw.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Pic_draw.Size = New System.Drawing.Size(130, 130)
    Me.Pic_draw.TabIndex = 30
    Me.Pic_draw.TabStop = False
    '
    'cmd_view_plots
    '
    Me.cmd_view_plots.BackColor = System.Drawing.SystemColors.Control
    Me.cmd_view_plots.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmd_view_plots.Enabled = False
    Me.cmd_view_plots.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_view_plots.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmd_view_plots.Location = New System.Drawing.Point(482, 174)
    Me.cmd_view_plots.Name = "cmd_view_plots"
    Me.cmd_view_plots.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmd_view_plots.Size = New System.Drawing.Size(124, 25)
    Me.cmd_view_plots.TabIndex = 14
    Me.cmd_view_plots.Text = "View results plots"
    Me.cmd_view_plots.UseVisualStyleBackColor = True
    '
    'cmd_von_mises
    '
    Me.cmd_von_mises.BackColor = System.Drawing.SystemColors.Control
    Me.cmd_von_mises.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmd_von_mises.Enabled = False
    Me.cmd_von_mises.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_von_mises.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmd_von_mises.Location = New System.Drawing.Point(482, 135)
    Me.cmd_von_mises.Name = "cmd_von_mises"
    Me.cmd_von_mises.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmd_von_mises.Size = New System.Drawing.Size(124, 25)
    Me.cmd_von_mises.TabIndex = 13
    Me.cmd_von_mises.Text = "Von Mises stresses"
    Me.cmd_von_mises.UseVisualStyleBackColor = True
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.SystemColors.Control
    Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label9.Location = New System.Drawing.Point(12, 21)
    Me.Label9.Name = "Label9"
    Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label9.Size = New System.Drawing.Size(133, 19)
    Me.Label9.TabIndex = 58
    Me.Label9.Text = "Section"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.SystemColors.Control
    Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label3.Location = New System.Drawing.Point(155, 135)
    Me.Label3.Name = "Label3"
    Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label3.Size = New System.Drawing.Size(113, 17)
    Me.Label3.TabIndex = 57
    Me.Label3.Text = "Curved beam factors"
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label4.Location = New System.Drawing.Point(155, 182)
    Me.Label4.Name = "Label4"
    Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label4.Size = New System.Drawing.Size(42, 17)
    Me.Label4.TabIndex = 56
    Me.Label4.Text = "k in   ="
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.SystemColors.Control
    Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label7.Location = New System.Drawing.Point(155, 167)
    Me.Label7.Name = "Label7"
    Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label7.Size = New System.Drawing.Size(42, 17)
    Me.Label7.TabIndex = 55
    Me.Label7.Text = "k out ="
    '
    'lbl_k_out
    '
    Me.lbl_k_out.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_k_out.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_k_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_k_out.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_k_out.Location = New System.Drawing.Point(196, 167)
    Me.lbl_k_out.Name = "lbl_k_out"
    Me.lbl_k_out.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_k_out.Size = New System.Drawing.Size(57, 17)
    Me.lbl_k_out.TabIndex = 54
    Me.lbl_k_out.Text = " "
    '
    'lbl_k_in
    '
    Me.lbl_k_in.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_k_in.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_k_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_k_in.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_k_in.Location = New System.Drawing.Point(196, 182)
    Me.lbl_k_in.Name = "lbl_k_in"
    Me.lbl_k_in.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_k_in.Size = New System.Drawing.Size(57, 17)
    Me.lbl_k_in.TabIndex = 53
    Me.lbl_k_in.Text = " "
    '
    'Label8
    '
    Me.Label8.BackColor = System.Drawing.SystemColors.Control
    Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label8.Location = New System.Drawing.Point(155, 47)
    Me.Label8.Name = "Label8"
    Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label8.Size = New System.Drawing.Size(113, 17)
    Me.Label8.TabIndex = 52
    Me.Label8.Text = "Area                 (mm2) ="
    '
    'lbl_sect_area
    '
    Me.lbl_sect_area.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_sect_area.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_sect_area.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_sect_area.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_sect_area.Location = New System.Drawing.Point(276, 47)
    Me.lbl_sect_area.Name = "lbl_sect_area"
    Me.lbl_sect_area.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_sect_area.Size = New System.Drawing.Size(82, 17)
    Me.lbl_sect_area.TabIndex = 51
    Me.lbl_sect_area.Text = " "
    '
    'Label15
    '
    Me.Label15.BackColor = System.Drawing.SystemColors.Control
    Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label15.Location = New System.Drawing.Point(155, 63)
    Me.Label15.Name = "Label15"
    Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label15.Size = New System.Drawing.Size(113, 17)
    Me.Label15.TabIndex = 50
    Me.Label15.Text = "I  cent.   x10^6 (mm4) ="
    '
    'lbl_sect_I
    '
    Me.lbl_sect_I.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_sect_I.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_sect_I.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_sect_I.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_sect_I.Location = New System.Drawing.Point(276, 63)
    Me.lbl_sect_I.Name = "lbl_sect_I"
    Me.lbl_sect_I.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_sect_I.Size = New System.Drawing.Size(82, 17)
    Me.lbl_sect_I.TabIndex = 49
    Me.lbl_sect_I.Text = " "
    '
    'Label17
    '
    Me.Label17.BackColor = System.Drawing.SystemColors.Control
    Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label17.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label17.Location = New System.Drawing.Point(155, 79)
    Me.Label17.Name = "Label17"
    Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label17.Size = New System.Drawing.Size(113, 17)
    Me.Label17.TabIndex = 48
    Me.Label17.Text = "z outer   x10^3 (mm3) ="
    '
    'lbl_sect_z_out
    '
    Me.lbl_sect_z_out.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_sect_z_out.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_sect_z_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_sect_z_out.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_sect_z_out.Location = New System.Drawing.Point(276, 79)
    Me.lbl_sect_z_out.Name = "lbl_sect_z_out"
    Me.lbl_sect_z_out.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_sect_z_out.Size = New System.Drawing.Size(82, 17)
    Me.lbl_sect_z_out.TabIndex = 47
    Me.lbl_sect_z_out.Text = " "
    '
    'Label19
    '
    Me.Label19.BackColor = System.Drawing.SystemColors.Control
    Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label19.Location = New System.Drawing.Point(155, 95)
    Me.Label19.Name = "Label19"
    Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label19.Size = New System.Drawing.Size(113, 17)
    Me.Label19.TabIndex = 46
    Me.Label19.Text = "z inner   x10^3 (mm3) ="
    '
    'lbl_sect_z_in
    '
    Me.lbl_sect_z_in.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_sect_z_in.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_sect_z_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_sect_z_in.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_sect_z_in.Location = New System.Drawing.Point(276, 95)
    Me.lbl_sect_z_in.Name = "lbl_sect_z_in"
    Me.lbl_sect_z_in.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_sect_z_in.Size = New System.Drawing.Size(82, 17)
    Me.lbl_sect_z_in.TabIndex = 45
    Me.lbl_sect_z_in.Text = " "
    '
    'Label21
    '
    Me.Label21.BackColor = System.Drawing.SystemColors.Control
    Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label21.Location = New System.Drawing.Point(148, 23)
    Me.Label21.Name = "Label21"
    Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label21.Size = New System.Drawing.Size(122, 17)
    Me.Label21.TabIndex = 44
    Me.Label21.Text = "Section properties"
    '
    'Label10
    '
    Me.Label10.BackColor = System.Drawing.SystemColors.Control
    Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label10.Location = New System.Drawing.Point(155, 151)
    Me.Label10.Name = "Label10"
    Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label10.Size = New System.Drawing.Size(42, 17)
    Me.Label10.TabIndex = 43
    Me.Label10.Text = "R/c  ="
    '
    'lbl_Rc
    '
    Me.lbl_Rc.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_Rc.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_Rc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_Rc.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_Rc.Location = New System.Drawing.Point(196, 151)
    Me.lbl_Rc.Name = "lbl_Rc"
    Me.lbl_Rc.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_Rc.Size = New System.Drawing.Size(66, 17)
    Me.lbl_Rc.TabIndex = 42
    Me.lbl_Rc.Text = " "
    '
    'Label22
    '
    Me.Label22.BackColor = System.Drawing.SystemColors.Control
    Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label22.Location = New System.Drawing.Point(459, 23)
    Me.Label22.Name = "Label22"
    Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label22.Size = New System.Drawing.Size(201, 17)
    Me.Label22.TabIndex = 41
    Me.Label22.Text = "Maximum section stresses (MPa)"
    '
    'Label23
    '
    Me.Label23.BackColor = System.Drawing.SystemColors.Control
    Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label23.Location = New System.Drawing.Point(459, 47)
    Me.Label23.Name = "Label23"
    Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label23.Size = New System.Drawing.Size(86, 17)
    Me.Label23.TabIndex = 40
    Me.Label23.Text = "f axial             ="
    '
    'lbl_max_fa
    '
    Me.lbl_max_fa.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_max_fa.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_max_fa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_max_fa.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_max_fa.Location = New System.Drawing.Point(543, 47)
    Me.lbl_max_fa.Name = "lbl_max_fa"
    Me.lbl_max_fa.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_max_fa.Size = New System.Drawing.Size(66, 17)
    Me.lbl_max_fa.TabIndex = 39
    Me.lbl_max_fa.Text = " "
    '
    'lbl_max_fb
    '
    Me.lbl_max_fb.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_max_fb.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_max_fb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_max_fb.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_max_fb.Location = New System.Drawing.Point(543, 63)
    Me.lbl_max_fb.Name = "lbl_max_fb"
    Me.lbl_max_fb.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_max_fb.Size = New System.Drawing.Size(66, 17)
    Me.lbl_max_fb.TabIndex = 38
    Me.lbl_max_fb.Text = " "
    '
    'Label24
    '
    Me.Label24.BackColor = System.Drawing.SystemColors.Control
    Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label24.Location = New System.Drawing.Point(459, 79)
    Me.Label24.Name = "Label24"
    Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label24.Size = New System.Drawing.Size(86, 17)
    Me.Label24.TabIndex = 37
    Me.Label24.Text = "max (fax + fb) ="
    '
    'Label25
    '
    Me.Label25.BackColor = System.Drawing.SystemColors.Control
    Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label25.Location = New System.Drawing.Point(459, 63)
    Me.Label25.Name = "Label25"
    Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label25.Size = New System.Drawing.Size(86, 17)
    Me.Label25.TabIndex = 36
    Me.Label25.Text = "f bend            ="
    '
    'lbl_max_comb
    '
    Me.lbl_max_comb.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_max_comb.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_max_comb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_max_comb.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_max_comb.Location = New System.Drawing.Point(543, 79)
    Me.lbl_max_comb.Name = "lbl_max_comb"
    Me.lbl_max_comb.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_max_comb.Size = New System.Drawing.Size(66, 17)
    Me.lbl_max_comb.TabIndex = 35
    Me.lbl_max_comb.Text = " "
    '
    'Label26
    '
    Me.Label26.BackColor = System.Drawing.SystemColors.Control
    Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label26.Location = New System.Drawing.Point(155, 111)
    Me.Label26.Name = "Label26"
    Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label26.Size = New System.Drawing.Size(113, 17)
    Me.Label26.TabIndex = 34
    Me.Label26.Text = "radius to centroid  (R) ="
    '
    'lbl_ring_rad
    '
    Me.lbl_ring_rad.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_ring_rad.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_ring_rad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_ring_rad.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_ring_rad.Location = New System.Drawing.Point(276, 111)
    Me.lbl_ring_rad.Name = "lbl_ring_rad"
    Me.lbl_ring_rad.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_ring_rad.Size = New System.Drawing.Size(82, 17)
    Me.lbl_ring_rad.TabIndex = 33
    Me.lbl_ring_rad.Text = " "
    '
    'Label27
    '
    Me.Label27.BackColor = System.Drawing.SystemColors.Control
    Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label27.Location = New System.Drawing.Point(459, 95)
    Me.Label27.Name = "Label27"
    Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label27.Size = New System.Drawing.Size(78, 17)
    Me.Label27.TabIndex = 32
    Me.Label27.Text = "shear             ="
    '
    'lbl_max_fv
    '
    Me.lbl_max_fv.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_max_fv.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_max_fv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_max_fv.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_max_fv.Location = New System.Drawing.Point(543, 95)
    Me.lbl_max_fv.Name = "lbl_max_fv"
    Me.lbl_max_fv.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_max_fv.Size = New System.Drawing.Size(66, 17)
    Me.lbl_max_fv.TabIndex = 31
    Me.lbl_max_fv.Text = " "
    '
    'Frame2
    '
    Me.Frame2.BackColor = System.Drawing.SystemColors.Control
    Me.Frame2.Controls.Add(Me.cboPreviousSections)
    Me.Frame2.Controls.Add(Me.txt_sect0)
    Me.Frame2.Controls.Add(Me.txt_sect1)
    Me.Frame2.Controls.Add(Me.txt_sect2)
    Me.Frame2.Controls.Add(Me.txt_sect3)
    Me.Frame2.Controls.Add(Me.txt_sect4)
    Me.Frame2.Controls.Add(Me.txt_sect5)
    Me.Frame2.Controls.Add(Me.txt_sect6)
    Me.Frame2.Controls.Add(Me.fraShape)
    Me.Frame2.Controls.Add(Me.Image4)
    Me.Frame2.Controls.Add(Me.Image3)
    Me.Frame2.Controls.Add(Me.Image2)
    Me.Frame2.Controls.Add(Me.Image1)
    Me.Frame2.Controls.Add(Me.Label2)
    Me.Frame2.Controls.Add(Me.lbl_W_out)
    Me.Frame2.Controls.Add(Me.lbl_T_out)
    Me.Frame2.Controls.Add(Me.lbl_W_in)
    Me.Frame2.Controls.Add(Me.lbl_T_in)
    Me.Frame2.Controls.Add(Me.Label5)
    Me.Frame2.Controls.Add(Me.lbl_T_web)
    Me.Frame2.Controls.Add(Me.lbl_H_web)
    Me.Frame2.Controls.Add(Me.Label11)
    Me.Frame2.Controls.Add(Me.Label13)
    Me.Frame2.Controls.Add(Me.lbl_warning)
    Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame2.Location = New System.Drawing.Point(10, 37)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
    Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Frame2.Size = New System.Drawing.Size(673, 263)
    Me.Frame2.TabIndex = 15
    Me.Frame2.TabStop = False
    Me.Frame2.Text = " Ring input data "
    '
    'cboPreviousSections
    '
    Me.cboPreviousSections.BackColor = System.Drawing.SystemColors.Window
    Me.cboPreviousSections.Cursor = System.Windows.Forms.Cursors.Default
    Me.cboPreviousSections.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboPreviousSections.ForeColor = System.Drawing.SystemColors.WindowText
    Me.cboPreviousSections.Location = New System.Drawing.Point(9, 216)
    Me.cboPreviousSections.Name = "cboPreviousSections"
    Me.cboPreviousSections.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboPreviousSections.Size = New System.Drawing.Size(283, 21)
    Me.cboPreviousSections.TabIndex = 62
    '
    'txt_sect0
    '
    Me.txt_sect0.AcceptsReturn = True
    Me.txt_sect0.BackColor = System.Drawing.SystemColors.Window
    Me.txt_sect0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txt_sect0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_sect0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txt_sect0.Location = New System.Drawing.Point(265, 47)
    Me.txt_sect0.MaxLength = 0
    Me.txt_sect0.Name = "txt_sect0"
    Me.txt_sect0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_sect0.Size = New System.Drawing.Size(57, 20)
    Me.txt_sect0.TabIndex = 4
    Me.txt_sect0.Text = " "
    '
    'txt_sect1
    '
    Me.txt_sect1.AcceptsReturn = True
    Me.txt_sect1.BackColor = System.Drawing.SystemColors.Window
    Me.txt_sect1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txt_sect1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_sect1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txt_sect1.Location = New System.Drawing.Point(265, 70)
    Me.txt_sect1.MaxLength = 0
    Me.txt_sect1.Name = "txt_sect1"
    Me.txt_sect1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_sect1.Size = New System.Drawing.Size(57, 20)
    Me.txt_sect1.TabIndex = 5
    Me.txt_sect1.Text = " "
    '
    'txt_sect2
    '
    Me.txt_sect2.AcceptsReturn = True
    Me.txt_sect2.BackColor = System.Drawing.SystemColors.Window
    Me.txt_sect2.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txt_sect2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_sect2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txt_sect2.Location = New System.Drawing.Point(265, 92)
    Me.txt_sect2.MaxLength = 0
    Me.txt_sect2.Name = "txt_sect2"
    Me.txt_sect2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_sect2.Size = New System.Drawing.Size(57, 20)
    Me.txt_sect2.TabIndex = 6
    Me.txt_sect2.Text = " "
    '
    'txt_sect3
    '
    Me.txt_sect3.AcceptsReturn = True
    Me.txt_sect3.BackColor = System.Drawing.SystemColors.Window
    Me.txt_sect3.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txt_sect3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_sect3.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txt_sect3.Location = New System.Drawing.Point(265, 114)
    Me.txt_sect3.MaxLength = 0
    Me.txt_sect3.Name = "txt_sect3"
    Me.txt_sect3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_sect3.Size = New System.Drawing.Size(57, 20)
    Me.txt_sect3.TabIndex = 7
    Me.txt_sect3.Text = " "
    '
    'txt_sect4
    '
    Me.txt_sect4.AcceptsReturn = True
    Me.txt_sect4.BackColor = System.Drawing.SystemColors.Window
    Me.txt_sect4.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txt_sect4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_sect4.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txt_sect4.Location = New System.Drawing.Point(265, 138)
    Me.txt_sect4.MaxLength = 0
    Me.txt_sect4.Name = "txt_sect4"
    Me.txt_sect4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_sect4.Size = New System.Drawing.Size(57, 20)
    Me.txt_sect4.TabIndex = 8
    Me.txt_sect4.Text = " "
    '
    'txt_sect5
    '
    Me.txt_sect5.AcceptsReturn = True
    Me.txt_sect5.BackColor = System.Drawing.SystemColors.Window
    Me.txt_sect5.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txt_sect5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_sect5.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txt_sect5.Location = New System.Drawing.Point(265, 163)
    Me.txt_sect5.MaxLength = 0
    Me.txt_sect5.Name = "txt_sect5"
    Me.txt_sect5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_sect5.Size = New System.Drawing.Size(57, 20)
    Me.txt_sect5.TabIndex = 9
    Me.txt_sect5.Text = " "
    '
    'txt_sect6
    '
    Me.txt_sect6.AcceptsReturn = True
    Me.txt_sect6.BackColor = System.Drawing.SystemColors.Window
    Me.txt_sect6.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txt_sect6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txt_sect6.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txt_sect6.Location = New System.Drawing.Point(556, 72)
    Me.txt_sect6.MaxLength = 0
    Me.txt_sect6.Name = "txt_sect6"
    Me.txt_sect6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txt_sect6.Size = New System.Drawing.Size(68, 20)
    Me.txt_sect6.TabIndex = 10
    Me.txt_sect6.Text = " "
    '
    'fraShape
    '
    Me.fraShape.BackColor = System.Drawing.SystemColors.Control
    Me.fraShape.Controls.Add(Me.Pic_sec_1)
    Me.fraShape.Controls.Add(Me.Pic_sec_13b)
    Me.fraShape.Controls.Add(Me.Pic_sec_13a)
    Me.fraShape.Controls.Add(Me.Pic_sec_15)
    Me.fraShape.Controls.Add(Me.Label1)
    Me.fraShape.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.fraShape.ForeColor = System.Drawing.SystemColors.ControlText
    Me.fraShape.Location = New System.Drawing.Point(12, 25)
    Me.fraShape.Name = "fraShape"
    Me.fraShape.Padding = New System.Windows.Forms.Padding(0)
    Me.fraShape.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.fraShape.Size = New System.Drawing.Size(130, 173)
    Me.fraShape.TabIndex = 16
    Me.fraShape.TabStop = False
    Me.fraShape.Text = "Select section "
    '
    'Pic_sec_1
    '
    Me.Pic_sec_1.BackColor = System.Drawing.Color.White
    Me.Pic_sec_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Pic_sec_1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Pic_sec_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Pic_sec_1.Image = CType(resources.GetObject("Pic_sec_1.Image"), System.Drawing.Image)
    Me.Pic_sec_1.Location = New System.Drawing.Point(65, 113)
    Me.Pic_sec_1.Name = "Pic_sec_1"
    Me.Pic_sec_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Pic_sec_1.Size = New System.Drawing.Size(49, 49)
    Me.Pic_sec_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.Pic_sec_1.TabIndex = 3
    Me.Pic_sec_1.TabStop = False
    '
    'Pic_sec_13b
    '
    Me.Pic_sec_13b.BackColor = System.Drawing.Color.White
    Me.Pic_sec_13b.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Pic_sec_13b.Cursor = System.Windows.Forms.Cursors.Default
    Me.Pic_sec_13b.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Pic_sec_13b.Image = CType(resources.GetObject("Pic_sec_13b.Image"), System.Drawing.Image)
    Me.Pic_sec_13b.Location = New System.Drawing.Point(13, 113)
    Me.Pic_sec_13b.Name = "Pic_sec_13b"
    Me.Pic_sec_13b.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Pic_sec_13b.Size = New System.Drawing.Size(49, 49)
    Me.Pic_sec_13b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.Pic_sec_13b.TabIndex = 2
    Me.Pic_sec_13b.TabStop = False
    '
    'Pic_sec_13a
    '
    Me.Pic_sec_13a.BackColor = System.Drawing.Color.White
    Me.Pic_sec_13a.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Pic_sec_13a.Cursor = System.Windows.Forms.Cursors.Default
    Me.Pic_sec_13a.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Pic_sec_13a.Image = CType(resources.GetObject("Pic_sec_13a.Image"), System.Drawing.Image)
    Me.Pic_sec_13a.Location = New System.Drawing.Point(65, 60)
    Me.Pic_sec_13a.Name = "Pic_sec_13a"
    Me.Pic_sec_13a.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Pic_sec_13a.Size = New System.Drawing.Size(49, 49)
    Me.Pic_sec_13a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.Pic_sec_13a.TabIndex = 1
    Me.Pic_sec_13a.TabStop = False
    '
    'Pic_sec_15
    '
    Me.Pic_sec_15.BackColor = System.Drawing.Color.White
    Me.Pic_sec_15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Pic_sec_15.Cursor = System.Windows.Forms.Cursors.Default
    Me.Pic_sec_15.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Pic_sec_15.Image = CType(resources.GetObject("Pic_sec_15.Image"), System.Drawing.Image)
    Me.Pic_sec_15.Location = New System.Drawing.Point(13, 60)
    Me.Pic_sec_15.Name = "Pic_sec_15"
    Me.Pic_sec_15.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Pic_sec_15.Size = New System.Drawing.Size(49, 49)
    Me.Pic_sec_15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.Pic_sec_15.TabIndex = 0
    Me.Pic_sec_15.TabStop = False
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label1.Location = New System.Drawing.Point(10, 14)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(117, 43)
    Me.Label1.TabIndex = 17
    Me.Label1.Text = "Click on shape icon.   The top surface is the outer surface."
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'Image4
    '
    Me.Image4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Image4.Cursor = System.Windows.Forms.Cursors.Default
    Me.Image4.Image = CType(resources.GetObject("Image4.Image"), System.Drawing.Image)
    Me.Image4.Location = New System.Drawing.Point(346, 45)
    Me.Image4.Name = "Image4"
    Me.Image4.Size = New System.Drawing.Size(199, 171)
    Me.Image4.TabIndex = 66
    Me.Image4.TabStop = False
    '
    'Image3
    '
    Me.Image3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Image3.Cursor = System.Windows.Forms.Cursors.Default
    Me.Image3.Image = CType(resources.GetObject("Image3.Image"), System.Drawing.Image)
    Me.Image3.Location = New System.Drawing.Point(346, 45)
    Me.Image3.Name = "Image3"
    Me.Image3.Size = New System.Drawing.Size(199, 171)
    Me.Image3.TabIndex = 67
    Me.Image3.TabStop = False
    '
    'Image2
    '
    Me.Image2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Image2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Image2.Image = CType(resources.GetObject("Image2.Image"), System.Drawing.Image)
    Me.Image2.Location = New System.Drawing.Point(346, 45)
    Me.Image2.Name = "Image2"
    Me.Image2.Size = New System.Drawing.Size(199, 171)
    Me.Image2.TabIndex = 68
    Me.Image2.TabStop = False
    '
    'Image1
    '
    Me.Image1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
    Me.Image1.Location = New System.Drawing.Point(346, 45)
    Me.Image1.Name = "Image1"
    Me.Image1.Size = New System.Drawing.Size(199, 171)
    Me.Image1.TabIndex = 69
    Me.Image1.TabStop = False
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Location = New System.Drawing.Point(12, 201)
    Me.Label2.Name = "Label2"
    Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label2.Size = New System.Drawing.Size(113, 12)
    Me.Label2.TabIndex = 63
    Me.Label2.Text = "Previous sections :"
    '
    'lbl_W_out
    '
    Me.lbl_W_out.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_W_out.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_W_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_W_out.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_W_out.Location = New System.Drawing.Point(152, 49)
    Me.lbl_W_out.Name = "lbl_W_out"
    Me.lbl_W_out.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_W_out.Size = New System.Drawing.Size(116, 20)
    Me.lbl_W_out.TabIndex = 27
    Me.lbl_W_out.Text = "Outer flange width "
    '
    'lbl_T_out
    '
    Me.lbl_T_out.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_T_out.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_T_out.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_T_out.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_T_out.Location = New System.Drawing.Point(152, 74)
    Me.lbl_T_out.Name = "lbl_T_out"
    Me.lbl_T_out.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_T_out.Size = New System.Drawing.Size(107, 16)
    Me.lbl_T_out.TabIndex = 26
    Me.lbl_T_out.Text = "Outer flange thick."
    '
    'lbl_W_in
    '
    Me.lbl_W_in.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_W_in.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_W_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_W_in.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_W_in.Location = New System.Drawing.Point(152, 166)
    Me.lbl_W_in.Name = "lbl_W_in"
    Me.lbl_W_in.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_W_in.Size = New System.Drawing.Size(101, 21)
    Me.lbl_W_in.TabIndex = 25
    Me.lbl_W_in.Text = "Inner flange width"
    '
    'lbl_T_in
    '
    Me.lbl_T_in.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_T_in.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_T_in.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_T_in.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_T_in.Location = New System.Drawing.Point(152, 142)
    Me.lbl_T_in.Name = "lbl_T_in"
    Me.lbl_T_in.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_T_in.Size = New System.Drawing.Size(101, 16)
    Me.lbl_T_in.TabIndex = 24
    Me.lbl_T_in.Text = "Inner flange thick."
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label5.Location = New System.Drawing.Point(152, 25)
    Me.Label5.Name = "Label5"
    Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label5.Size = New System.Drawing.Size(170, 17)
    Me.Label5.TabIndex = 23
    Me.Label5.Text = "Section dimensions (mm)"
    '
    'lbl_T_web
    '
    Me.lbl_T_web.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_T_web.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_T_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_T_web.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_T_web.Location = New System.Drawing.Point(152, 121)
    Me.lbl_T_web.Name = "lbl_T_web"
    Me.lbl_T_web.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_T_web.Size = New System.Drawing.Size(101, 17)
    Me.lbl_T_web.TabIndex = 22
    Me.lbl_T_web.Text = "Web thickness"
    '
    'lbl_H_web
    '
    Me.lbl_H_web.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_H_web.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_H_web.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_H_web.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lbl_H_web.Location = New System.Drawing.Point(152, 98)
    Me.lbl_H_web.Name = "lbl_H_web"
    Me.lbl_H_web.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_H_web.Size = New System.Drawing.Size(101, 23)
    Me.lbl_H_web.TabIndex = 21
    Me.lbl_H_web.Text = "Web height"
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.SystemColors.Control
    Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label11.Location = New System.Drawing.Point(553, 99)
    Me.Label11.Name = "Label11"
    Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label11.Size = New System.Drawing.Size(114, 138)
    Me.Label11.TabIndex = 20
    Me.Label11.Text = resources.GetString("Label11.Text")
    '
    'Label13
    '
    Me.Label13.BackColor = System.Drawing.SystemColors.Control
    Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Label13.Location = New System.Drawing.Point(553, 39)
    Me.Label13.Name = "Label13"
    Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label13.Size = New System.Drawing.Size(81, 33)
    Me.Label13.TabIndex = 19
    Me.Label13.Text = "Radius to outer surface (mm)"
    '
    'lbl_warning
    '
    Me.lbl_warning.BackColor = System.Drawing.SystemColors.Control
    Me.lbl_warning.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbl_warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_warning.ForeColor = System.Drawing.Color.White
    Me.lbl_warning.Location = New System.Drawing.Point(346, 18)
    Me.lbl_warning.Name = "lbl_warning"
    Me.lbl_warning.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lbl_warning.Size = New System.Drawing.Size(199, 24)
    Me.lbl_warning.TabIndex = 18
    Me.lbl_warning.Text = " "
    Me.lbl_warning.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
    'frm_geometry
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(691, 535)
    Me.ControlBox = False
    Me.Controls.Add(Me.Frame1)
    Me.Controls.Add(Me.Frame2)
    Me.Controls.Add(Me.MainMenu1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(78, 99)
    Me.Name = "frm_geometry"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Ring geometry"
    Me.MainMenu1.ResumeLayout(False)
    Me.MainMenu1.PerformLayout()
    Me.Frame1.ResumeLayout(False)
    CType(Me.Pic_draw, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Frame2.ResumeLayout(False)
    Me.Frame2.PerformLayout()
    Me.fraShape.ResumeLayout(False)
    CType(Me.Pic_sec_1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Pic_sec_13b, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Pic_sec_13a, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Pic_sec_15, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Image4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Image3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Image2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents mnuRecentSections As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
  Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
  Friend WithEvents mnuPrintIndividualReports As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuFullReport As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuShearFlowInRing As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuDefinitionDiagrams As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuPrintPreview As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuPrintPreview_full As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuPrintPreview_shear As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
  Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
  Friend WithEvents mnuPrintPreview_definition As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuMSWord As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuMSWord_full As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents mnuMSWord_shear As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents cmdViewCalcDetails As System.Windows.Forms.Button
#End Region
End Class
